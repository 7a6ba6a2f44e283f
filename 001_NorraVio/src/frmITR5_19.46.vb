' Fills column 7 of the sprBalanceSheet_Sheet1 grid for the current assessee from two database
' tables. It first zeroes rows 124 to 127 and rebuilds them by adding up matching descriptions in
' BussBSDetails for the assessment year in strAY. It then checks FinBSFirm for the financial year
' in strFY. When no record exists, only those four totals change. When records exist, one row of
' summed figures is written into fixed grid rows, and this replaces the four totals just built;
' intAssesseeNo, strAY and strFY must hold the current values before the call, and strsql is
' overwritten.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub FillBalanceSheet()
        ' Holds the BussBSDetails rows first, then is reused for the single FinBSFirm summary row.
        Dim tblBussBSDetails As DataTable
        ' A Short index, so it can address result rows 0 to 32767 only.
        Dim intBussBSDetailsRows As Short
        Dim strLiaDescriptions As String
        Dim strAssDescriptions As String
        ' Every figure this method writes goes into this one grid column; the row number selects
        ' the balance sheet line.
        Dim intResultCol As Integer = 7
        With sprBalanceSheet_Sheet1
            'Balance sheet reset total value
            .Cells(124, intResultCol).Value = 0
            ' Zeroing rows 124 to 127 first makes the loop below a fresh sum rather than adding
            ' onto figures left in the grid by an earlier call.
            .Cells(125, intResultCol).Value = 0
            .Cells(126, intResultCol).Value = 0
            .Cells(127, intResultCol).Value = 0

            ' Single quotes in strAY are doubled so the year stays inside the SQL string literal;
            ' intAssesseeNo is numeric and is inserted without quotes.
            strsql = "select * from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & Replace(strAY, "'", "''") & "'"
            tblBussBSDetails = GetTable(strsql)
            ' Each BussBSDetails row carries a liability entry and an asset entry side by side, so
            ' both sides are checked on every row, independently of each other.
            For intBussBSDetailsRows = 0 To tblBussBSDetails.Rows.Count - 1
                strLiaDescriptions = tblBussBSDetails.Rows(intBussBSDetailsRows).Item("LiaDescriptions").ToString
                ' Only the exact description text in the Case counts; any other liability
                ' description leaves the totals unchanged.
                Select Case strLiaDescriptions
                    Case "Sundry Creditors"
                        ' Val reads only a leading number and turns blank text, including a null
                        ' amount, into 0. Example: two rows with Sundry Creditors amounts 300 and
                        ' 200 leave row 125 at 0 + 300 + 200 = 500.
                        .Cells(125, intResultCol).Value = Val(.Cells(125, intResultCol).Value) + Val(tblBussBSDetails.Rows(intBussBSDetailsRows).Item("LiaAmount").ToString)
                End Select
                strAssDescriptions = tblBussBSDetails.Rows(intBussBSDetailsRows).Item("AssDescriptions").ToString
                ' Three asset descriptions feed three separate totals: debtors go to row 124,
                ' inventories to row 126 and cash in hand to row 127; other descriptions add
                ' nothing.
                Select Case strAssDescriptions
                    Case "Sundry Debtors"
                        .Cells(124, intResultCol).Value = Val(.Cells(124, intResultCol).Value) + Val(tblBussBSDetails.Rows(intBussBSDetailsRows).Item("AssAmount").ToString)
                    Case "Inventories"
                        .Cells(126, intResultCol).Value = Val(.Cells(126, intResultCol).Value) + Val(tblBussBSDetails.Rows(intBussBSDetailsRows).Item("AssAmount").ToString)
                    Case "Cash-in-Hand"
                        .Cells(127, intResultCol).Value = Val(.Cells(127, intResultCol).Value) + Val(tblBussBSDetails.Rows(intBussBSDetailsRows).Item("AssAmount").ToString)
                End Select
            Next

            ' FinBSFirm is filtered by the financial year in strFY, whereas BussBSDetails above is
            ' filtered by the assessment year in strAY.
            strsql = "SELECT count(*) FROM FinBSFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY.ToString, "'", "''") & "'"
            ' With no FinBSFirm record the method ends here, keeping the BussBSDetails totals in
            ' rows 124 to 127 and leaving every other row of the column as it already was.
            ' Non-numeric text from the count query also gives 0 through Val and ends the method
            ' the same way.
            If Val(Getsqlvalue(strsql, Nothing).ToString) <= 0 Then Exit Sub
            ' Summing across all FinBSFirm records for the assessee and year folds several records
            ' into one figure per column. Each alias matches the Item name read below, so renaming
            ' one side breaks the lookup.
            strsql = "SELECT SUM(PartenerCapital) AS PartenerCapital, SUM(RevaluationReserve) AS RevaluationReserve, SUM(CapitalReserve) AS CapitalReserve, SUM(StatutoryReserve) AS StatutoryReserve, SUM(AnyOtherReserve) AS AnyOtherReserve," & _
                             "SUM(CreditBalPLAccount) AS CreditBalPLAccount, SUM(SecForeignCurrencyLoan) AS SecForeignCurrencyLoan, SUM(SecBankLoan) AS SecBankLoan, SUM(SecOthLoan) AS SecOthLoan," & _
                             "SUM(UnSecForeignCurrencyLoan) AS UnSecForeignCurrencyLoan, SUM(UnSecBankLoan) AS UnSecBankLoan, SUM(UnSecFrmPersonSpecUS40A2b) AS UnSecFrmPersonSpecUS40A2b, SUM(UnSecOthLoan) " & _
                             " AS UnSecOthLoan,SUM(DeferredTaxLiability) AS DeferredTaxLiability, SUM(AdvFrmPersonSpecUS40A2b) AS AdvFrmPersonSpecUS40A2b, SUM(AdvFrmOther) AS AdvFrmOther, SUM(FAGrossBlock) " & _
                             " AS FAGrossBlock,SUM(FADepreciation) AS FADepreciation, SUM(FACapWorkInProgress) AS FACapWorkInProgress, SUM(LTInvestInProperty) AS LTInvestInProperty, SUM(LTListedEquity) AS LTListedEquity," & _
                             "SUM(LTUnlistedEquity) AS LTUnlistedEquity, SUM(LTPreferenceShares) AS LTPreferenceShares, SUM(LTGovtSecurities) AS LTGovtSecurities, SUM(LTDebuntureBonds) AS LTDebuntureBonds," & _
                             "SUM(LTMutualFund) AS LTMutualFund, SUM(LTOther) AS LTOther, SUM(STListedEquity) AS STListedEquity, SUM(STUnlistedEquity) AS STUnlistedEquity, SUM(STPreferenceShares) AS STPreferenceShares," & _
                             "SUM(STGovtSecurities) AS STGovtSecurities, SUM(STDebuntureBonds) AS STDebuntureBonds, SUM(STMutualFunds) AS STMutualFunds, SUM(STOthers) AS STOthers, SUM(CARawMaterial) AS CARawMaterial," & _
                             "SUM(CAWorkInProgress) AS CAWorkInProgress, SUM(CAFinishedGoods) AS CAFinishedGoods, SUM(CAStockInTrade) AS CAStockInTrade, SUM(CAStoreConsumable) AS CAStoreConsumable, SUM(CALooseTools) AS CALooseTools," & _
                             "SUM(CAOthers) AS CAOthers, SUM(CASDOutstandingMoreThanYr) AS CASDOutstandingMoreThanYr, SUM(CASDOthers) AS CASDOthers, SUM(CABalanceWithBank) AS CABalanceWithBank," & _
                             "SUM(CACashInHand) AS CACashInHand, SUM(CACBBOthers) AS CACBBOthers, SUM(CAOthCurAssets) AS CAOthCurAssets, SUM(CAAdvanceRecoverable) AS CAAdvanceRecoverable, SUM(CADeposits) " & _
                             " AS CADeposits,SUM(CABalWithRevenueAuth) AS CABalWithRevenueAuth, SUM(CAForBussPurpose) AS CAForBussPurpose, SUM(CANotForBussPurpose) AS CANotForBussPurpose," & _
                             "SUM(CAOutstandingMoreThanYr) AS CAOutstandingMoreThanYr, SUM(CACurrentLiabilityOthers) AS CACurrentLiabilityOthers, SUM(CALeasedLiabilityAssets) AS CALeasedLiabilityAssets, SUM(CAInterestAccured) AS CAInterestAccured," & _
                             "SUM(CAIntrAccuredNotDueLoan) AS CAIntrAccuredNotDueLoan, SUM(CAIncomeRcvdInAdvance) AS CAIncomeRcvdInAdvance, SUM(CAOTHERPayable) AS CAOTHERPayable," & _
                             "SUM(CAIncomeTaxProvision) AS CAIncomeTaxProvision, SUM(CAWealthTaxProvision) AS CAWealthTaxProvision, SUM(CALeaveEncashmentProvision) AS CALeaveEncashmentProvision, SUM(CAOtherProvision) " & _
                             " AS CAOtherProvision,SUM(MiscExpendNotWrittenOFF) AS MiscExpendNotWrittenOFF, SUM(DeferredTaxAssets) AS DeferredTaxAssets, SUM(ProfitLossAccount) AS ProfitLossAccount, SUM(TotalSundryDebtor) " & _
                             " AS TotalSundryDebtor,SUM(TotalSundryCreditor) AS TotalSundryCreditor, SUM(TotalStockInTrade) AS TotalStockInTrade, SUM(TotalCashBalance) AS TotalCashBalance" & _
                             " FROM FinBSFirm Where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & Replace(strFY.ToString, "'", "''") & "'"
            ' The earlier table is emptied and discarded before the summary result takes its place
            ' in the same variable.
            tblBussBSDetails.Clear()
            tblBussBSDetails = New DataTable
            tblBussBSDetails = GetTable(strsql)
            Dim i As Short
            ' An aggregate query without GROUP BY returns exactly one row, so row 0 is the only
            ' row read. The count check above means at least one record stands behind these sums.
            If tblBussBSDetails.Rows.Count > 0 Then
                i = 0
                ' Each sum passes through Val, so a null sum becomes 0, and the number is written
                ' as the cell text. Rows skipped in this list, such as 3 and 9 to 12, are not
                ' written by this method.
                .Cells(2, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("PartenerCapital").ToString)

                ' The reserve figures fill rows 4 to 8 in order.
                .Cells(4, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("RevaluationReserve").ToString)
                .Cells(5, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CapitalReserve").ToString)
                .Cells(6, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("StatutoryReserve").ToString)
                .Cells(7, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("AnyOtherReserve").ToString)
                .Cells(8, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CreditBalPLAccount").ToString)

                ' Secured loans fill rows 13, 15 and 16; row 14 is not written.
                .Cells(13, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("SecForeignCurrencyLoan").ToString)
                .Cells(15, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("SecBankLoan").ToString)
                .Cells(16, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("SecOthLoan").ToString)

                ' Unsecured loans fill rows 20 and 22 to 24; row 21 is not written.
                .Cells(20, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("UnSecForeignCurrencyLoan").ToString)
                .Cells(22, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("UnSecBankLoan").ToString)
                .Cells(23, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("UnSecFrmPersonSpecUS40A2b").ToString)
                .Cells(24, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("UnSecOthLoan").ToString)

                .Cells(28, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("DeferredTaxLiability").ToString)

                ' Advances fill rows 30 and 31, after the deferred tax liability in row 28.
                .Cells(30, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("AdvFrmPersonSpecUS40A2b").ToString)
                .Cells(31, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("AdvFrmOther").ToString)

                ' Fixed asset figures fill rows 36, 37 and 39; row 38 is not written here.
                .Cells(36, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("FAGrossBlock").ToString)
                .Cells(37, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("FADepreciation").ToString)
                .Cells(39, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("FACapWorkInProgress").ToString)

                ' Long-term investments fill rows 43, 45, 46 and 48 to 52; rows 44 and 47 are not
                ' written.
                .Cells(43, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTInvestInProperty").ToString)
                .Cells(45, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTListedEquity").ToString)
                .Cells(46, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTUnlistedEquity").ToString)
                .Cells(48, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTPreferenceShares").ToString)
                .Cells(49, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTGovtSecurities").ToString)
                .Cells(50, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTDebuntureBonds").ToString)
                .Cells(51, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTMutualFund").ToString)
                .Cells(52, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("LTOther").ToString)

                ' Short-term investments fill rows 56, 57 and 59 to 63; row 58 is not written.
                .Cells(56, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STListedEquity").ToString)
                .Cells(57, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STUnlistedEquity").ToString)
                .Cells(59, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STPreferenceShares").ToString)
                .Cells(60, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STGovtSecurities").ToString)
                .Cells(61, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STDebuntureBonds").ToString)
                .Cells(62, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STMutualFunds").ToString)
                .Cells(63, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("STOthers").ToString)

                ' The seven inventory items fill rows 69 to 75 in a continuous run.
                .Cells(69, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CARawMaterial").ToString)
                .Cells(70, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAWorkInProgress").ToString)
                .Cells(71, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAFinishedGoods").ToString)
                .Cells(72, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAStockInTrade").ToString)
                .Cells(73, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAStoreConsumable").ToString)
                .Cells(74, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CALooseTools").ToString)
                .Cells(75, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAOthers").ToString)

                ' The two sundry debtor figures fill rows 78 and 79.
                .Cells(78, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CASDOutstandingMoreThanYr").ToString)
                .Cells(79, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CASDOthers").ToString)

                ' The cash and bank figures fill rows 82 to 84.
                .Cells(82, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CABalanceWithBank").ToString)
                .Cells(83, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CACashInHand").ToString)
                .Cells(84, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CACBBOthers").ToString)

                .Cells(86, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAOthCurAssets").ToString)
                ' The figure in row 86 and the three in rows 89 to 91 are written with rows 87 and
                ' 88 left alone.
                .Cells(89, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAAdvanceRecoverable").ToString)
                .Cells(90, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CADeposits").ToString)
                .Cells(91, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CABalWithRevenueAuth").ToString)

                .Cells(94, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAForBussPurpose").ToString)
                .Cells(95, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CANotForBussPurpose").ToString)

                ' The liability figures fill rows 100, 101 and 103 to 107; row 102 is not written.
                .Cells(100, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAOutstandingMoreThanYr").ToString)
                .Cells(101, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CACurrentLiabilityOthers").ToString)
                .Cells(103, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CALeasedLiabilityAssets").ToString)
                .Cells(104, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAInterestAccured").ToString)
                .Cells(105, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAIntrAccuredNotDueLoan").ToString)
                .Cells(106, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAIncomeRcvdInAdvance").ToString)
                .Cells(107, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAOTHERPayable").ToString)

                ' The four provision figures fill rows 110 to 113.
                .Cells(110, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAIncomeTaxProvision").ToString)
                .Cells(111, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAWealthTaxProvision").ToString)
                .Cells(112, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CALeaveEncashmentProvision").ToString)
                .Cells(113, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("CAOtherProvision").ToString)

                ' The last three figures before the totals fill rows 117 to 119.
                .Cells(117, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("MiscExpendNotWrittenOFF").ToString)
                .Cells(118, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("DeferredTaxAssets").ToString)
                .Cells(119, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("ProfitLossAccount").ToString)

                ' These four lines overwrite the totals built from BussBSDetails at the start.
                ' Example: Sundry Debtors amounts of 1000 and 500 first give 1500 in row 124; a
                ' TotalSundryDebtor sum of 2000 then leaves 2000 there. The BussBSDetails figures
                ' therefore survive only when FinBSFirm has no record for the year.
                .Cells(124, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("TotalSundryDebtor").ToString)
                .Cells(125, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("TotalSundryCreditor").ToString)
                .Cells(126, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("TotalStockInTrade").ToString)
                ' Row 127 ends the grid rows written here; nothing beyond it is touched.
                .Cells(127, intResultCol).Text = Val(tblBussBSDetails.Rows(i).Item("TotalCashBalance").ToString)
            End If

        End With
    End Sub

End Class
