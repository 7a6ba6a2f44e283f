' Loads a saved profit and loss statement for an individual or HUF into the form's three grids:
' the manufacturing account, the trading account and the profit and loss account. LoadPLIndOrHUF
' queries FinPLIndOrHUF by assessee number, financial year and the business selected in
' cboBusinessPL19. It copies the first matching record field by field into fixed grid rows,
' writing to column 6 or column 7 depending on whether the requested year equals strPreFY.
' Afterwards it moves focus to the P&L grid and runs the three grids' change handlers directly.
' When called for a year other than strPreFY, it calls itself once more for strPreFY so that both
' columns get filled.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.Pdf

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

#Region "Load Profit and loss statement of Individual or HUF for previous year"
    ''' <summary>
    ''' Fills one column of all three grids for financial year StrPLFY, and the year decides the
    ''' column. The query also uses intAssesseeNo and the current text of cboBusinessPL19, so both
    ''' must be set before the call. If no record matches, the mapped cells in that column are not
    ''' cleared and keep whatever they held; only the depreciation fallback in row 95 is written.
    ''' </summary>
    Private Sub LoadPLIndOrHUF(ByVal StrPLFY As String)
        Dim dtPLHUF As DataTable = Nothing

        ' StrSql is form-level state and is overwritten here. Single quotes in the year and
        ' business name are doubled, so a business named A'B is sent as A''B and stays inside its
        ' SQL string literal. The assessee number goes in as its ToString text, with no doubling.
        StrSql = "Select * from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & StrPLFY.ToString.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
        Dim icolIndex As Int16
        ' Only Rows(0) is read below, so if several records share the same assessee, year and
        ' business, every one after the first is ignored.
        dtPLHUF = Connect.GetTable(StrSql)
        ' Column 7 holds the year named by strPreFY and column 6 any other year. For example, a
        ' first call with another year writes column 6, then the recursive call at the end passes
        ' strPreFY and writes column 7.
        If StrPLFY = strPreFY Then
            icolIndex = 7
        Else
            icolIndex = 6
        End If
        'Par A, Manufacturing account
        If dtPLHUF.Rows.Count > 0 Then
            ' Each value passes through Val on the field's string form. A DBNull field becomes an
            ' empty string and so 0, text such as 12abc becomes 12, and text not starting with a
            ' number becomes 0, so the cells receive Doubles. The grid rows are fixed positions,
            ' so adding or moving a row in a grid means renumbering each matching assignment here.
            sprManu_Ac_Ind_Sheet1.Cells(1, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("OpeningStockRawMaterial").ToString.ToString)
            sprManu_Ac_Ind_Sheet1.Cells(2, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("OpeningStockWork").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(4, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_Purchase").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(5, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_DirectWages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(7, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_Carriageinward").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(8, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_Power").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(9, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_OtherDirect").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(12, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_Indirectwages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(13, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_FactoryRent").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(14, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_FactoryInsu").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(15, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_FactoryFuel").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(16, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_FactoryGen").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(17, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("manu_Depreciation").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(21, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ClosingStockRawMaterial").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(22, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ClosingStockWork").ToString)
            'Part B, Trading Account
            spr_Trading_Ind_Sheet1.Cells(2, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Salesofgoods").ToString)
            ' The Part B mapping leaves trading rows 1, 5, 7, 16, 17, 19, 22, 26, 27 and 39 to 41
            ' unwritten; whatever those rows show is not taken from this table.
            spr_Trading_Ind_Sheet1.Cells(3, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Salesofservices").ToString)
            spr_Trading_Ind_Sheet1.Cells(4, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Otheroperating").ToString)
            spr_Trading_Ind_Sheet1.Cells(6, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossProfession").ToString)
            spr_Trading_Ind_Sheet1.Cells(8, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("UnionExciseDuties").ToString)
            spr_Trading_Ind_Sheet1.Cells(9, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ServiceTax").ToString)
            spr_Trading_Ind_Sheet1.Cells(10, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("VAT").ToString)
            spr_Trading_Ind_Sheet1.Cells(11, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(12, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("SGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(13, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("IGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(14, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("UGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(15, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AnyOtherDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(18, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ClosingStockFinished").ToString)
            spr_Trading_Ind_Sheet1.Cells(20, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("OpeningStockFinished").ToString)
            spr_Trading_Ind_Sheet1.Cells(21, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Purchases").ToString)
            spr_Trading_Ind_Sheet1.Cells(23, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("tra_Carriageinward").ToString)
            spr_Trading_Ind_Sheet1.Cells(24, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("tra_power").ToString)
            spr_Trading_Ind_Sheet1.Cells(25, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("tra_otherExpe").ToString)
            spr_Trading_Ind_Sheet1.Cells(28, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CustomDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(29, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CounterVailingDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(30, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("SpecialAdditionalDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(31, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("UnionExciseDutyOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(32, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ServiceTaxOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(33, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("VATOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(34, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(35, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("SGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(36, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("IGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(37, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("UGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(38, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AnyOtherTaxPaid").ToString)
            ' Rows 42 to 45 hold two turnover and income pairs, IntraDay first and then FNO, with
            ' each turnover directly above its income.
            spr_Trading_Ind_Sheet1.Cells(42, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("IntraDayTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(43, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("IntraDayIncome").ToString)
            spr_Trading_Ind_Sheet1.Cells(44, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("FNOTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(45, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("FNOIncome").ToString)

            'Part C
            sprPLAccountInd_Sheet1.Cells(2, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Rent").ToString)
            ' Part C fills the P&L grid from row 2 down to row 141 in groups. The rows between
            ' groups, for example 13, 14, 21, 32 and 35, are not written here.
            sprPLAccountInd_Sheet1.Cells(3, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CommissionOthIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(4, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Dividend").ToString)
            sprPLAccountInd_Sheet1.Cells(5, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Interest").ToString)
            sprPLAccountInd_Sheet1.Cells(6, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString)
            sprPLAccountInd_Sheet1.Cells(7, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfitOnSaleOnInvest").ToString)
            sprPLAccountInd_Sheet1.Cells(8, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLAccountInd_Sheet1.Cells(9, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString)
            sprPLAccountInd_Sheet1.Cells(10, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Inv_FMV").ToString)
            sprPLAccountInd_Sheet1.Cells(11, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AgricultureIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(12, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AnyOtherIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(15, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Freight").ToString)
            sprPLAccountInd_Sheet1.Cells(16, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Consumption").ToString)
            sprPLAccountInd_Sheet1.Cells(17, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PowerAndFuel").ToString)
            sprPLAccountInd_Sheet1.Cells(18, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Rents").ToString)
            sprPLAccountInd_Sheet1.Cells(19, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("RepairsToBuilding").ToString)
            sprPLAccountInd_Sheet1.Cells(20, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("RepairsToMachinery").ToString)
            sprPLAccountInd_Sheet1.Cells(22, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("SalaryAndWages").ToString)
            sprPLAccountInd_Sheet1.Cells(23, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Bonus").ToString)
            sprPLAccountInd_Sheet1.Cells(24, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Reimbursement").ToString)
            sprPLAccountInd_Sheet1.Cells(25, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("LeaveEncashment").ToString)
            sprPLAccountInd_Sheet1.Cells(26, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("LeaveTravelBenefit").ToString)
            sprPLAccountInd_Sheet1.Cells(27, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ContributionToSuperAnnuation").ToString)
            sprPLAccountInd_Sheet1.Cells(28, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ContributionToRecgPF").ToString)
            sprPLAccountInd_Sheet1.Cells(29, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ContributionToGradutyFund").ToString)
            sprPLAccountInd_Sheet1.Cells(30, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ContributionToOtherFund").ToString)
            sprPLAccountInd_Sheet1.Cells(31, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AnyOtherBenefit").ToString)
            sprPLAccountInd_Sheet1.Cells(33, icolIndex).Text = Val(dtPLHUF.Rows(0).Item("CompenstionYesNo").ToString)
            sprPLAccountInd_Sheet1.Cells(34, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AmountIfYes").ToString)
            sprPLAccountInd_Sheet1.Cells(36, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("MedicalInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(37, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("LIP").ToString)
            sprPLAccountInd_Sheet1.Cells(38, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("KeyMansInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(39, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("OtherInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(41, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("WorkExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(42, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Entertainment").ToString)
            sprPLAccountInd_Sheet1.Cells(43, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Hospitality").ToString)
            sprPLAccountInd_Sheet1.Cells(44, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Conference").ToString)
            sprPLAccountInd_Sheet1.Cells(45, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("SalesAndPromotion").ToString)
            sprPLAccountInd_Sheet1.Cells(46, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Advertisement").ToString)
            sprPLAccountInd_Sheet1.Cells(48, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CommissionPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(49, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CommissionOthers").ToString)
            sprPLAccountInd_Sheet1.Cells(52, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("RoyaltyPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(53, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("RoyaltyWork").ToString)
            sprPLAccountInd_Sheet1.Cells(56, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfesionalPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(57, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfesionalWork").ToString)
            sprPLAccountInd_Sheet1.Cells(59, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("HotelBoarding").ToString)
            sprPLAccountInd_Sheet1.Cells(60, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("TravelingExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(61, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Foreignexpenses").ToString)
            sprPLAccountInd_Sheet1.Cells(62, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ConveyanceExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(63, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("TelephoneExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(64, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GuestHouseExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(65, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ClubExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(66, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("FestivalCelebrationExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(67, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ScholarShip").ToString)
            sprPLAccountInd_Sheet1.Cells(68, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Gift").ToString)
            sprPLAccountInd_Sheet1.Cells(69, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("Donation").ToString)

            sprPLAccountInd_Sheet1.Cells(71, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("UnionExciseDutyTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(72, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ServiceTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(73, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("VATPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(74, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CessPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(75, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("CGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(76, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("SGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(77, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("IGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(78, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("UGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(79, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AnyOtherRatePaid").ToString)

            sprPLAccountInd_Sheet1.Cells(81, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("AuditFee").ToString)
            sprPLAccountInd_Sheet1.Cells(82, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("OtherExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(83, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("BadDebts").ToString)
            sprPLAccountInd_Sheet1.Cells(84, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("BaddebtsOthersmorethanRsonelakh").ToString)
            sprPLAccountInd_Sheet1.Cells(85, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("BaddebtsOtherslessthanRsonelakh").ToString)

            sprPLAccountInd_Sheet1.Cells(87, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProvisionForBadDebts").ToString)
            sprPLAccountInd_Sheet1.Cells(88, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("OtherProvision").ToString)

            sprPLAccountInd_Sheet1.Cells(91, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("InterestAmount").ToString)
            sprPLAccountInd_Sheet1.Cells(92, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("InterestOthers").ToString)
            ' Depreciation loaded from the table lands in row 94, which is the row the
            ' auto-populate check below reads for column 6. The no-record branch writes row 95
            ' instead.
            sprPLAccountInd_Sheet1.Cells(94, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("DepreciationAmount").ToString)
            sprPLAccountInd_Sheet1.Cells(96, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProvisionForCurrentTax").ToString)
            sprPLAccountInd_Sheet1.Cells(97, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ProfitForDeferredTax").ToString)

            ' Row 99 takes the balance brought forward and row 101 the transfer to reserves; row
            ' 100 between them is not written from the table.
            sprPLAccountInd_Sheet1.Cells(99, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("BalanceBFFromPreviousYear").ToString)
            sprPLAccountInd_Sheet1.Cells(101, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("TransferToReserveSurplus").ToString)
            '44AD,44ADA,44AE
            sprPLAccountInd_Sheet1.Cells(104, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44AD_acgr").ToString)
            ' The 44AD block uses rows 104 to 110 but skips 107 and 108. 44ADA follows in rows 113
            ' to 117 and 44AE in row 118, all in the column chosen above.
            sprPLAccountInd_Sheet1.Cells(105, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44AD_Cash").ToString)
            sprPLAccountInd_Sheet1.Cells(106, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44AD_othgr").ToString)
            sprPLAccountInd_Sheet1.Cells(109, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44AD_6per").ToString)
            sprPLAccountInd_Sheet1.Cells(110, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44AD_8per").ToString)

            sprPLAccountInd_Sheet1.Cells(113, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44ADA_acgr").ToString)
            sprPLAccountInd_Sheet1.Cells(114, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44ADA_Cash").ToString)
            sprPLAccountInd_Sheet1.Cells(115, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44ADA_othgr").ToString)
            sprPLAccountInd_Sheet1.Cells(116, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44ADA_gr").ToString)
            sprPLAccountInd_Sheet1.Cells(117, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44ADA").ToString)

            sprPLAccountInd_Sheet1.Cells(118, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_44AEgr").ToString)


            ' Rows 120 to 125 take gross receipts in total, Acc and Oth parts, followed by gross
            ' profit, expenses and net profit. Each comes straight from its own field, with no
            ' arithmetic between them here.
            sprPLAccountInd_Sheet1.Cells(120, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossReceipts").ToString)
            sprPLAccountInd_Sheet1.Cells(121, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossReceiptsAcc").ToString)
            sprPLAccountInd_Sheet1.Cells(122, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossReceiptsOth").ToString)
            sprPLAccountInd_Sheet1.Cells(123, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossProfit").ToString)

            sprPLAccountInd_Sheet1.Cells(124, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ExpencesPY").ToString)
            sprPLAccountInd_Sheet1.Cells(125, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("NetProfitPY").ToString)

            sprPLAccountInd_Sheet1.Cells(129, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_profe_gr_ac").ToString)
            sprPLAccountInd_Sheet1.Cells(129, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossReceiptsProfession").ToString)
            sprPLAccountInd_Sheet1.Cells(130, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("GrossProfitProfession").ToString)

            sprPLAccountInd_Sheet1.Cells(131, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("ExpencesPYProfession").ToString)
            sprPLAccountInd_Sheet1.Cells(132, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("NetProfitPYProfession").ToString)

            'Part E
            sprPLAccountInd_Sheet1.Cells(135, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_spe_gr").ToString)
            ' Part E fills rows 135 to 137 from the PL_spe fields in the order gross, profit,
            ' expenses.
            sprPLAccountInd_Sheet1.Cells(136, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_spe_profit").ToString)
            sprPLAccountInd_Sheet1.Cells(137, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("PL_spe_exp").ToString)

            'Part F
            sprPLAccountInd_Sheet1.Cells(140, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("NRITurnover").ToString)
            ' Part F ends the mapping at row 141. NRITurnover and NRINetProfit are copied like the
            ' rest, so a missing record leaves both cells as they were.
            sprPLAccountInd_Sheet1.Cells(141, icolIndex).Value = Val(dtPLHUF.Rows(0).Item("NRINetProfit").ToString)
        Else
            ' With no record for the year, only the depreciation cell is prefilled, from
            ' PopulateDepreciationValue for the same year, into row 95 of the chosen column. This
            ' happens whether or not the auto-populate box below is ticked.
            sprPLAccountInd_Sheet1.Cells(95, icolIndex).Value = PopulateDepreciationValue(StrPLFY.ToString)
        End If
        ' The table is released once its values sit in the grids; nothing below reads it again.
        dtPLHUF.Dispose()
        ' When chkDepAutoPopulate on frmBalanceSheet_PL is unticked and row 94 of column 6 still
        ' reads zero, that cell is filled from PopulateDepreciationValue. The cell checked is
        ' column 6 on every pass, while the year passed is the one this call loaded.
        If frmBalanceSheet_PL.chkDepAutoPopulate.Checked = False Then
            ' Val turns an empty cell or one holding non-numeric text into 0, so a blank cell is
            ' treated the same as an explicit zero here.
            If Val(sprPLAccountInd_Sheet1.Cells(94, 6).Value) = 0.0 Then
                sprPLAccountInd_Sheet1.Cells(94, 6).Value = Val(PopulateDepreciationValue(StrPLFY.ToString))
            End If
        End If

        ' Focus and the active cell are set before the handlers run, which leaves the cursor on
        ' row 2, column 6 of the P&L grid.
        sprPLAccountInd.Focus()
        sprPLAccountInd_Sheet1.SetActiveCell(2, 6)
        ' The three change handlers are called directly with Nothing for both sender and event
        ' arguments, so they must not dereference either one. Because they run after all loading,
        ' they see both the loaded cells and any depreciation prefill. The manufacturing handler
        ' runs first, then trading, then P&L.
        sprManu_Ac_Ind_Change(Nothing, Nothing)
        spr_Trading_Ind_Change(Nothing, Nothing)
        sprPLAccountInd_Change(Nothing, Nothing)
        ' The recursion stops after one level, because the nested call receives strPreFY and this
        ' test is false there. The nested call repeats the focus, active cell and handler steps.
        ' As a result, the handlers run twice for a top-level load of another year and once when
        ' the top-level year is strPreFY.
        If StrPLFY <> strPreFY Then
            LoadPLIndOrHUF(strPreFY)
        End If
    End Sub

#End Region
End Class
