' Loads one business's stored company profit-and-loss figures into three spreadsheet grids:
' manufacturing, trading and the profit-and-loss sheet. The current year goes in column 6 and the
' previous year in column 7, and the grid change handlers then recalculate the derived cells. The
' load needs the shared fields intAssesseeNo, strPreFY and cboBusinessPL19 to be set, and it
' reuses the shared StrSql for every query. A business rename rewrites BusinessName for the
' current strFY in the P&L table picked by intPANStatusType and in the PL rows of
' FinAmountDetails. The detail panel's save stores the amounts, then checks description length and
' amount sign for five headings.
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one year column from the first FinPLCompany row that matches the assessee, year and
    ''' business. It then calls itself once with strPreFY, so a single call with the current year
    ''' fills both columns. The call made with strPreFY stops at the check further down, which keeps
    ''' the recursion to one level.
    ''' </summary>
    Private Sub LoadPLCompany(ByVal StrPLFY As String) 'PL Calculation ' load Profit And Loss Claculation 
        ' Single quotes in the business name are doubled, so a name such as O'Neil is matched as
        ' literal text. Only Rows(0) is read, so any further matching rows are ignored.
        StrSql = "Select * from FinPLCompany where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & StrPLFY.ToString & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
        Dim dtPLComp As DataTable = GetTable(StrSql)
        Dim ColNo As Int16
        ' Any year other than strPreFY is written to column 6. The previous year goes to column 7,
        ' so both years sit side by side on the same row layout.
        If StrPLFY = strPreFY Then
            ColNo = 7
        Else
            ColNo = 6
        End If
        ' When no row matches, none of the cells below are written and they keep whatever they
        ' held before. Only the depreciation cell in the Else branch is set.
        If dtPLComp.Rows.Count > 0 Then
            ' Val reads the leading numeric part of the text, so an empty string (for example from
            ' a DBNull field) gives 0 and "12abc" gives 12. Row numbers skipped here, such as 3,
            ' 6, 10 and 11, are not loaded from the table.
            sprManu_Ac_Ind_Sheet1.Cells(1, ColNo).Value = Val(dtPLComp.Rows(0).Item("OpeningStock").ToString.ToString)
            sprManu_Ac_Ind_Sheet1.Cells(2, ColNo).Value = Val(dtPLComp.Rows(0).Item("OpeningStockWorkInProgress").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(4, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_Purchase").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(5, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_DirectWages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(7, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_Carriageinward").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(8, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_Power").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(9, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_OtherDirect").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(12, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_Indirectwages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(13, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_FactoryRent").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(14, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_FactoryInsu").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(15, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_FactoryFuel").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(16, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_FactoryGen").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(17, ColNo).Value = Val(dtPLComp.Rows(0).Item("manu_Depreciation").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(21, ColNo).Value = Val(dtPLComp.Rows(0).Item("ClosingStock").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(22, ColNo).Value = Val(dtPLComp.Rows(0).Item("ClosingStockWorkInProgress").ToString)

            '--------------------------------------------------------------------------------'
            spr_Trading_Ind_Sheet1.Cells(2, ColNo).Value = Val(dtPLComp.Rows(0).Item("GrossReceiptSales").ToString)
            spr_Trading_Ind_Sheet1.Cells(3, ColNo).Value = Val(dtPLComp.Rows(0).Item("GrossReceiptService").ToString)
            spr_Trading_Ind_Sheet1.Cells(4, ColNo).Value = Val(dtPLComp.Rows(0).Item("GrossReceiptRevenue").ToString)
            spr_Trading_Ind_Sheet1.Cells(6, ColNo).Value = Val(dtPLComp.Rows(0).Item("GrossReceiptFinancial").ToString)
            spr_Trading_Ind_Sheet1.Cells(8, ColNo).Value = Val(dtPLComp.Rows(0).Item("UnionExciseDuties").ToString)
            spr_Trading_Ind_Sheet1.Cells(9, ColNo).Value = Val(dtPLComp.Rows(0).Item("ServiceTax").ToString)
            spr_Trading_Ind_Sheet1.Cells(10, ColNo).Value = Val(dtPLComp.Rows(0).Item("VAT").ToString)
            spr_Trading_Ind_Sheet1.Cells(11, ColNo).Value = Val(dtPLComp.Rows(0).Item("CGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(12, ColNo).Value = Val(dtPLComp.Rows(0).Item("SGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(13, ColNo).Value = Val(dtPLComp.Rows(0).Item("IGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(14, ColNo).Value = Val(dtPLComp.Rows(0).Item("UGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(15, ColNo).Value = Val(dtPLComp.Rows(0).Item("AnyOtherDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(18, ColNo).Value = Val(dtPLComp.Rows(0).Item("ClosingStockFinishedGood").ToString)
            spr_Trading_Ind_Sheet1.Cells(20, ColNo).Value = Val(dtPLComp.Rows(0).Item("OpeningStockFinishedGood").ToString)
            spr_Trading_Ind_Sheet1.Cells(21, ColNo).Value = Val(dtPLComp.Rows(0).Item("Purchases").ToString)
            spr_Trading_Ind_Sheet1.Cells(23, ColNo).Value = Val(dtPLComp.Rows(0).Item("tra_Carriageinward").ToString)
            spr_Trading_Ind_Sheet1.Cells(24, ColNo).Value = Val(dtPLComp.Rows(0).Item("tra_power").ToString)
            spr_Trading_Ind_Sheet1.Cells(25, ColNo).Value = Val(dtPLComp.Rows(0).Item("tra_otherExpe").ToString)
            spr_Trading_Ind_Sheet1.Cells(28, ColNo).Value = Val(dtPLComp.Rows(0).Item("CustomDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(29, ColNo).Value = Val(dtPLComp.Rows(0).Item("CounterVailingDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(30, ColNo).Value = Val(dtPLComp.Rows(0).Item("SpecialAdditionalDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(31, ColNo).Value = Val(dtPLComp.Rows(0).Item("UnionExciseDutyOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(32, ColNo).Value = Val(dtPLComp.Rows(0).Item("ServiceTaxOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(33, ColNo).Value = Val(dtPLComp.Rows(0).Item("VATOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(34, ColNo).Value = Val(dtPLComp.Rows(0).Item("CGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(35, ColNo).Value = Val(dtPLComp.Rows(0).Item("SGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(36, ColNo).Value = Val(dtPLComp.Rows(0).Item("IGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(37, ColNo).Value = Val(dtPLComp.Rows(0).Item("UGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(38, ColNo).Value = Val(dtPLComp.Rows(0).Item("AnyOtherTaxPaid").ToString)

            ' Rows 42 to 45 take intraday and F&O turnover and income, each pair stored as a
            ' turnover figure followed by an income figure.
            spr_Trading_Ind_Sheet1.Cells(42, ColNo).Value = Val(dtPLComp.Rows(0).Item("IntraDayTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(43, ColNo).Value = Val(dtPLComp.Rows(0).Item("IntraDayIncome").ToString)
            spr_Trading_Ind_Sheet1.Cells(44, ColNo).Value = Val(dtPLComp.Rows(0).Item("FNOTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(45, ColNo).Value = Val(dtPLComp.Rows(0).Item("FNOIncome").ToString)


            '-------------------------------------------------------------------------------'
            sprPLComp_Sheet1.Cells(2, ColNo).Value = Val(dtPLComp.Rows(0).Item("Rent").ToString)
            sprPLComp_Sheet1.Cells(3, ColNo).Value = Val(dtPLComp.Rows(0).Item("CommissionOthIncome").ToString)
            sprPLComp_Sheet1.Cells(4, ColNo).Value = Val(dtPLComp.Rows(0).Item("Dividend").ToString)
            sprPLComp_Sheet1.Cells(5, ColNo).Value = Val(dtPLComp.Rows(0).Item("Interest").ToString)
            sprPLComp_Sheet1.Cells(6, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString)
            sprPLComp_Sheet1.Cells(7, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfitOnSaleOnInvest").ToString)
            sprPLComp_Sheet1.Cells(8, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLComp_Sheet1.Cells(9, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString)
            sprPLComp_Sheet1.Cells(10, ColNo).Value = Val(dtPLComp.Rows(0).Item("Inv_FMV").ToString)
            sprPLComp_Sheet1.Cells(11, ColNo).Value = Val(dtPLComp.Rows(0).Item("AgricultureIncome").ToString)
            sprPLComp_Sheet1.Cells(12, ColNo).Value = Val(dtPLComp.Rows(0).Item("AnyOtherIncome").ToString)

            sprPLComp_Sheet1.Cells(15, ColNo).Value = Val(dtPLComp.Rows(0).Item("Freight").ToString)
            sprPLComp_Sheet1.Cells(16, ColNo).Value = Val(dtPLComp.Rows(0).Item("Consumption").ToString)
            sprPLComp_Sheet1.Cells(17, ColNo).Value = Val(dtPLComp.Rows(0).Item("PowerAndFuel").ToString)
            sprPLComp_Sheet1.Cells(18, ColNo).Value = Val(dtPLComp.Rows(0).Item("Rents").ToString)
            sprPLComp_Sheet1.Cells(19, ColNo).Value = Val(dtPLComp.Rows(0).Item("RepairsToBuilding").ToString)
            sprPLComp_Sheet1.Cells(20, ColNo).Value = Val(dtPLComp.Rows(0).Item("RepairsToMachinery").ToString)
            sprPLComp_Sheet1.Cells(22, ColNo).Value = Val(dtPLComp.Rows(0).Item("SalaryAndWages").ToString)
            sprPLComp_Sheet1.Cells(23, ColNo).Value = Val(dtPLComp.Rows(0).Item("Bonus").ToString)
            sprPLComp_Sheet1.Cells(24, ColNo).Value = Val(dtPLComp.Rows(0).Item("Reimbursement").ToString)
            sprPLComp_Sheet1.Cells(25, ColNo).Value = Val(dtPLComp.Rows(0).Item("LeaveEncashment").ToString)
            sprPLComp_Sheet1.Cells(26, ColNo).Value = Val(dtPLComp.Rows(0).Item("LeaveTravelBenefit").ToString)
            sprPLComp_Sheet1.Cells(27, ColNo).Value = Val(dtPLComp.Rows(0).Item("ContributionToSuperAnnuation").ToString)
            sprPLComp_Sheet1.Cells(28, ColNo).Value = Val(dtPLComp.Rows(0).Item("ContributionToRecgPF").ToString)
            sprPLComp_Sheet1.Cells(29, ColNo).Value = Val(dtPLComp.Rows(0).Item("ContributionToGradutyFund").ToString)
            sprPLComp_Sheet1.Cells(30, ColNo).Value = Val(dtPLComp.Rows(0).Item("ContributionToOtherFund").ToString)
            sprPLComp_Sheet1.Cells(31, ColNo).Value = Val(dtPLComp.Rows(0).Item("AnyOtherBenefit").ToString)
            ' Row 34 holds the FBT amount. Row 33 is a text flag that is only ever set to "Yes"
            ' here, when that amount is non-zero; a zero amount leaves row 33 as it was.
            sprPLComp_Sheet1.Cells(34, ColNo).Value = Val(dtPLComp.Rows(0).Item("FBTPaid").ToString)
            If Val(dtPLComp.Rows(0).Item("FBTPaid").ToString) <> 0 Then
                sprPLComp_Sheet1.Cells(33, ColNo).Text = "Yes"
            End If
            sprPLComp_Sheet1.Cells(36, ColNo).Value = Val(dtPLComp.Rows(0).Item("MedicalInsurance").ToString)
            sprPLComp_Sheet1.Cells(37, ColNo).Value = Val(dtPLComp.Rows(0).Item("LIP").ToString)
            sprPLComp_Sheet1.Cells(38, ColNo).Value = Val(dtPLComp.Rows(0).Item("KeyMansInsurance").ToString)
            sprPLComp_Sheet1.Cells(39, ColNo).Value = Val(dtPLComp.Rows(0).Item("OtherInsurance").ToString)
            sprPLComp_Sheet1.Cells(41, ColNo).Value = Val(dtPLComp.Rows(0).Item("WorkExpences").ToString)
            sprPLComp_Sheet1.Cells(42, ColNo).Value = Val(dtPLComp.Rows(0).Item("Entertainment").ToString)
            sprPLComp_Sheet1.Cells(43, ColNo).Value = Val(dtPLComp.Rows(0).Item("Hospitality").ToString)
            sprPLComp_Sheet1.Cells(44, ColNo).Value = Val(dtPLComp.Rows(0).Item("Conference").ToString)
            sprPLComp_Sheet1.Cells(45, ColNo).Value = Val(dtPLComp.Rows(0).Item("SalesAndPromotion").ToString)
            sprPLComp_Sheet1.Cells(46, ColNo).Value = Val(dtPLComp.Rows(0).Item("Advertisement").ToString)
            sprPLComp_Sheet1.Cells(48, ColNo).Value = Val(dtPLComp.Rows(0).Item("Commission").ToString)
            sprPLComp_Sheet1.Cells(49, ColNo).Value = Val(dtPLComp.Rows(0).Item("CommissionOthers").ToString)
            sprPLComp_Sheet1.Cells(52, ColNo).Value = Val(dtPLComp.Rows(0).Item("RoyaltyNonResident").ToString)
            sprPLComp_Sheet1.Cells(53, ColNo).Value = Val(dtPLComp.Rows(0).Item("RoyaltyOthers").ToString)
            sprPLComp_Sheet1.Cells(56, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfessionalNonResident").ToString)
            sprPLComp_Sheet1.Cells(57, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfessionalOthers").ToString)
            sprPLComp_Sheet1.Cells(59, ColNo).Value = Val(dtPLComp.Rows(0).Item("HotelBoarding").ToString)
            sprPLComp_Sheet1.Cells(60, ColNo).Value = Val(dtPLComp.Rows(0).Item("TravelingExpences").ToString)
            sprPLComp_Sheet1.Cells(61, ColNo).Value = Val(dtPLComp.Rows(0).Item("TravelingExpencesInclude").ToString)
            sprPLComp_Sheet1.Cells(62, ColNo).Value = Val(dtPLComp.Rows(0).Item("ConveyanceExpences").ToString)
            sprPLComp_Sheet1.Cells(63, ColNo).Value = Val(dtPLComp.Rows(0).Item("TelephoneExpences").ToString)
            sprPLComp_Sheet1.Cells(64, ColNo).Value = Val(dtPLComp.Rows(0).Item("GuestHouseExpences").ToString)
            sprPLComp_Sheet1.Cells(65, ColNo).Value = Val(dtPLComp.Rows(0).Item("ClubExpences").ToString)
            sprPLComp_Sheet1.Cells(66, ColNo).Value = Val(dtPLComp.Rows(0).Item("FestivalCelebrationExpences").ToString)
            sprPLComp_Sheet1.Cells(67, ColNo).Value = Val(dtPLComp.Rows(0).Item("ScholarShip").ToString)
            sprPLComp_Sheet1.Cells(68, ColNo).Value = Val(dtPLComp.Rows(0).Item("Gift").ToString)
            sprPLComp_Sheet1.Cells(69, ColNo).Value = Val(dtPLComp.Rows(0).Item("Donation").ToString)
            sprPLComp_Sheet1.Cells(71, ColNo).Value = Val(dtPLComp.Rows(0).Item("UnionExciseDutyTaxPaid").ToString)
            sprPLComp_Sheet1.Cells(72, ColNo).Value = Val(dtPLComp.Rows(0).Item("ServiceTaxPaid").ToString)
            sprPLComp_Sheet1.Cells(73, ColNo).Value = Val(dtPLComp.Rows(0).Item("VATPaid").ToString)
            sprPLComp_Sheet1.Cells(74, ColNo).Value = Val(dtPLComp.Rows(0).Item("CessPaid").ToString)
            sprPLComp_Sheet1.Cells(75, ColNo).Value = Val(dtPLComp.Rows(0).Item("CGSTPaid").ToString)
            sprPLComp_Sheet1.Cells(76, ColNo).Value = Val(dtPLComp.Rows(0).Item("SGSTPaid").ToString)
            sprPLComp_Sheet1.Cells(77, ColNo).Value = Val(dtPLComp.Rows(0).Item("IGSTPaid").ToString)
            sprPLComp_Sheet1.Cells(78, ColNo).Value = Val(dtPLComp.Rows(0).Item("UGSTPaid").ToString)
            sprPLComp_Sheet1.Cells(79, ColNo).Value = Val(dtPLComp.Rows(0).Item("AnyOtherRatePaid").ToString)
            sprPLComp_Sheet1.Cells(81, ColNo).Value = Val(dtPLComp.Rows(0).Item("AuditFee").ToString)
            sprPLComp_Sheet1.Cells(82, ColNo).Value = Val(dtPLComp.Rows(0).Item("OtherExpences").ToString)
            sprPLComp_Sheet1.Cells(83, ColNo).Value = Val(dtPLComp.Rows(0).Item("BadDebts").ToString)
            sprPLComp_Sheet1.Cells(84, ColNo).Value = Val(dtPLComp.Rows(0).Item("BadDebtsMoreThanLakh").ToString)
            sprPLComp_Sheet1.Cells(85, ColNo).Value = Val(dtPLComp.Rows(0).Item("BadDebtsLessThanLakh").ToString)
            sprPLComp_Sheet1.Cells(87, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProvisionForBadDebts").ToString)
            sprPLComp_Sheet1.Cells(88, ColNo).Value = Val(dtPLComp.Rows(0).Item("OtherProvision").ToString)
            sprPLComp_Sheet1.Cells(91, ColNo).Value = Val(dtPLComp.Rows(0).Item("InterestAmount").ToString)
            sprPLComp_Sheet1.Cells(92, ColNo).Value = Val(dtPLComp.Rows(0).Item("InterestOthers").ToString)
            ' Row 94 is loaded from the stored value first, and the checkbox test below may then
            ' overwrite it.
            sprPLComp_Sheet1.Cells(94, ColNo).Value = Val(dtPLComp.Rows(0).Item("DepreciationAmount").ToString)
            sprPLComp_Sheet1.Cells(96, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProvisionForCurrentTax").ToString)
            sprPLComp_Sheet1.Cells(97, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfitForDeferredTax").ToString)
            sprPLComp_Sheet1.Cells(98, ColNo).Value = Val(dtPLComp.Rows(0).Item("ProfitAfterTax").ToString)
            sprPLComp_Sheet1.Cells(99, ColNo).Value = Val(dtPLComp.Rows(0).Item("BalanceBFFromPreviousYear").ToString)
            sprPLComp_Sheet1.Cells(102, ColNo).Value = Val(dtPLComp.Rows(0).Item("TransferToReserveSurplus").ToString)
            sprPLComp_Sheet1.Cells(103, ColNo).Value = Val(dtPLComp.Rows(0).Item("Proposeddividend").ToString)
            sprPLComp_Sheet1.Cells(104, ColNo).Value = Val(dtPLComp.Rows(0).Item("taxondividend").ToString)
            sprPLComp_Sheet1.Cells(105, ColNo).Value = Val(dtPLComp.Rows(0).Item("taxondividendearlyyrs").ToString)
            sprPLComp_Sheet1.Cells(106, ColNo).Value = Val(dtPLComp.Rows(0).Item("AnyOtherApp").ToString)
            ' Rows 110 and 111 take the regular-book gross receipt and gross profit, the last two
            ' stored values loaded.
            sprPLComp_Sheet1.Cells(110, ColNo).Value = Val(dtPLComp.Rows(0).Item("RegularBookGrossReceipt").ToString)
            sprPLComp_Sheet1.Cells(111, ColNo).Value = Val(dtPLComp.Rows(0).Item("RegularBookGrossProfit").ToString)
            'set the value without updation
            If frmBalanceSheet_PL.chkDepAutoPopulate.Checked = False Then
                sprPLComp_Sheet1.Cells(94, ColNo).Value = Val(PopulateDepreciationValue(StrPLFY.ToString))
            End If
        Else ' call the depreciation function
            ' With no stored row, the depreciation-sheet total is always written, whatever the
            ' checkbox holds, so a year with no saved P&L still shows depreciation.
            sprPLComp_Sheet1.Cells(94, ColNo).Value = PopulateDepreciationValue(StrPLFY.ToString)
        End If
        ' The table is disposed here because every value from it has already been copied into the
        ' grids.
        dtPLComp.Dispose()
        ' Focus and the active cell (row 2, column 6) are set on the manufacturing grid before the
        ' change handlers run.
        sprManu_Ac_Ind.Focus()
        sprManu_Ac_Ind_Sheet1.SetActiveCell(2, 6)
        ' The three change handlers are called directly with Nothing for sender and e, so they
        ' must not rely on those arguments. They run after every cell for this year has been
        ' loaded, so their recalculation sees the complete column.
        sprManu_Ac_Ind_Change(Nothing, Nothing)
        spr_Trading_Ind_Change(Nothing, Nothing)
        sprPLComp_Change(Nothing, Nothing)
        ' Recursion guard: the pass for the previous year ends here, so LoadPLCompany(strPreFY)
        ' below runs only from the current-year pass.
        If StrPLFY = strPreFY Then ' for previous year
            Exit Sub
        End If
        ' Second pass: fills column 7 and reruns the focus and change-handler steps for the
        ' previous year.
        LoadPLCompany(strPreFY)
    End Sub

    ''' <summary>
    ''' Has no As clause, so it returns Object holding the Double from Val; the caller at the
    ''' checkbox test wraps it in Val again. The sum covers every FinDepreciationSheet row for the
    ''' assessee and year, with no filter on business name.
    ''' </summary>
    Private Function PopulateDepreciationValue(ByVal FY As String)
        ' AssesseeNo is compared unquoted here, unlike the quoted comparisons in the other
        ' queries.
        StrSql = "SELECT  SUM(TotDepreciation)AS Dep FROM FinDepreciationSheet WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND FY = '" & FY.ToString & "'"
        Return Val(Getsqlvalue(StrSql, Nothing))
    End Function

    ''' <summary>
    ''' Renames the selected business for the current strFY only; rows saved under strPreFY keep the
    ''' old name.
    ''' </summary>
    Private Sub picUpdateBussName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUpdateBussName.Click
        'Update the name in the table  
        Dim strBusinessName As String = InputBox("Update the name of Business ", "GalreRen Financial Desktop",
                                                 cboBusinessPL19.Text)
        ' Apostrophes are removed from the new name rather than doubled. An InputBox Cancel
        ' returns an empty string, which the next check treats as no rename.
        strBusinessName = strBusinessName.Replace("'", "")
        If strBusinessName <> "" Then
            ' The old name has its quotes doubled instead, so it still matches stored names that
            ' contain apostrophes.
            Dim strOldName As String = cboBusinessPL19.Text.Replace("'", "''")
            ' Status 0, 1 and 2 pick the individual/HUF, company and firm P&L tables. Any other
            ' value updates none of them, but the FinAmountDetails update below still runs.
            Select Case intPANStatusType
                Case 0
                    StrSql = "Update FinPLIndOrHUF set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & strOldName & "'"
                    RunSql(StrSql)
                Case 1
                    StrSql = "Update FinPLCompany set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & strOldName & "'"
                    RunSql(StrSql)
                Case 2
                    StrSql = "Update FinPLFirm set BusinessName='" & strBusinessName & "' where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "' and BusinessName='" & strOldName & "' "
                    RunSql(StrSql)
            End Select
            ' Detail amount rows are tied to the business by name, so their PL rows are renamed as
            ' well to stay linked to the renamed P&L row.
            StrSql = "Update FinAmountDetails set BusinessName='" & strBusinessName & "' where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & strOldName & "' and AccountType='PL'"
            RunSql(StrSql)
            ' The new name is added to the list and selected through Text. The old name's item is
            ' not removed from the list.
            cboBusinessPL19.Items.Add(strBusinessName)
            cboBusinessPL19.Text = strBusinessName
        End If
        ShowMessage("Business Rename Successfully...")
    End Sub

    ''' <summary>
    ''' Only hides the detail group box; nothing entered in it is saved by this handler.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        grbBSDetail.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the detail grid through SaveAmountDetails, using the group box caption as its
    ''' argument, then checks rows for the five headings listed below.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim DtDetails As DataTable = GetTable(StrSql)
        Call SaveAmountDetails(grbBSDetail.Text)
        ' lblHD.Text must match one of these captions exactly, spelling included, for the row
        ' checks to run.
        If lblHD.Text = "Any other income-PL Account" Or lblHD.Text = "Other Expences-PL Account" Or lblHD.Text = "Bad debts-PL Account" Or lblHD.Text = "Other operating revenues-Trading" Or lblHD.Text = "Other direct expenses-Trading" Then
            ' NonEmptyRowCount bounds the loop, so trailing empty rows are skipped. Messages give
            ' i + 1, so the first grid row is reported as row 1.
            For i As Integer = 0 To sprBSDetails_Sheet1.NonEmptyRowCount - 1
                ' Column 0 is the description. A text of 126 characters or more gets a message,
                ' and the loop moves on so that every offending row is reported.
                If sprBSDetails_Sheet1.Cells(i, 0).Text.Length > 125 Then
                    Dim msg As String = "Only 125 characters allowed in Description at row no  " & (i + 1).ToString
                    ShowMessage(msg)
                ElseIf Val(sprBSDetails_Sheet1.Cells(i, 1).Text) < 0 Then
                    Dim msg As String = "Only positive value allowed in Amount at row no  " & (i + 1).ToString
                    ShowMessage(msg)
                End If
            Next
        End If
        ' The group box is kept visible after saving so the grid stays open for further edits.
        grbBSDetail.Visible = True
    End Sub

End Class
