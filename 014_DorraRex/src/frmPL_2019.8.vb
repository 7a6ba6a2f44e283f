' Partial form class whose shown part fills three spreadsheet grids from one saved row of the
' FinPLFirm table: a manufacturing account sheet, a trading account sheet and a profit-and-loss
' sheet. LoadPLFirm picks the row by assessee, year and the business chosen in cboBusinessPL19. It
' writes the values into a single column: 7 when the year equals strPreFY, otherwise 6. It then
' runs the three grids' change handlers, so figures computed from these cells are refreshed. A
' call for any year other than strPreFY ends by calling itself for strPreFY, so one call fills
' both columns.
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads one year's figures into column 6 or 7 of all three grids, fills the depreciation cell,
    ''' refreshes the grids and then recurses at most once. For example, LoadPLFirm(X) with X
    ''' different from strPreFY fills column 6 and then calls LoadPLFirm(strPreFY). That inner call
    ''' fills column 7 and stops at the final If. Calling it directly with strPreFY fills only
    ''' column 7.
    ''' </summary>
    Private Sub LoadPLFirm(ByVal StrPLFY As String)
        ' Single quotes in the year and the business name are doubled, so a value containing an
        ' apostrophe still forms one SQL string literal. The query depends on intAssesseeNo,
        ' strPreFY and the combo text at the moment of the call. Both the outer call and the
        ' recursive call read the same combo, so both columns come from the same business.
        StrSql = "Select * from FinPLFirm where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & StrPLFY.ToString.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
        ' Despite its prefix, this is a Short holding the target column index shared by every
        ' Cells(row, column) write below.
        Dim strColmnCheck As Short
        ' Only Rows(0) is read below. If several rows match the filter, the others are ignored. If
        ' none match, the Else branch further down runs instead.
        Dim rsPL As DataTable = Connect.GetTable(StrSql)
        ' Column 7 receives the strPreFY year and column 6 any other year. The recursion at the
        ' end depends on this split: the outer call and the inner call write to different columns
        ' and do not overwrite each other.
        If StrPLFY = strPreFY Then
            strColmnCheck = 7
        Else
            strColmnCheck = 6
        End If
        ' Every field below is turned into a number with Val(...ToString). A DBNull field gives an
        ' empty string and therefore 0. A text such as "125.50" gives 125.5, and leading digits
        ' before any non-numeric character are kept, so "12abc" gives 12.
        If rsPL.Rows.Count > 0 Then
            ' Manufacturing account sheet: opening stocks go in rows 1–2, direct costs in rows
            ' 4–9, factory overheads in rows 12–17 and closing stocks in rows 21–22. Rows 3, 6,
            ' 10, 11 and 18–20 are not written by this method.
            sprManu_Ac_Ind_Sheet1.Cells(1, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RawMaterialOS").ToString.ToString)
            sprManu_Ac_Ind_Sheet1.Cells(2, strColmnCheck).Value = Val(rsPL.Rows(0).Item("WorkInProgressOS").ToString)

            ' Row 3 is skipped, so any value already in that cell is left unchanged by this load.
            sprManu_Ac_Ind_Sheet1.Cells(4, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_Purchase").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(5, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_DirectWages").ToString)

            sprManu_Ac_Ind_Sheet1.Cells(7, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_Carriageinward").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(8, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_Power").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(9, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_OtherDirect").ToString)

            ' Rows 10 and 11 are skipped between the direct costs and the factory overheads.
            sprManu_Ac_Ind_Sheet1.Cells(12, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_Indirectwages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(13, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_FactoryRent").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(14, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_FactoryInsu").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(15, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_FactoryFuel").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(16, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_FactoryGen").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(17, strColmnCheck).Value = Val(rsPL.Rows(0).Item("manu_Depreciation").ToString)

            ' The closing raw material and work-in-progress stocks are placed apart from the
            ' opening stocks in rows 1–2.
            sprManu_Ac_Ind_Sheet1.Cells(21, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RawMaterialCS").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(22, strColmnCheck).Value = Val(rsPL.Rows(0).Item("WorkInProgressCS").ToString)

            ' Trading account sheet: revenue lines start at row 2. Rows 1, 5 and 7 are not written
            ' here.
            spr_Trading_Ind_Sheet1.Cells(2, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SaleOfGoods").ToString)
            spr_Trading_Ind_Sheet1.Cells(3, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SaleOfService").ToString)
            spr_Trading_Ind_Sheet1.Cells(4, strColmnCheck).Value = Val(rsPL.Rows(0).Item("OtherOperatingRevenue").ToString)
            spr_Trading_Ind_Sheet1.Cells(6, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossProfession").ToString)
            ' Duties and taxes on sales occupy rows 8–15 of the trading sheet, one row per
            ' database column.
            spr_Trading_Ind_Sheet1.Cells(8, strColmnCheck).Value = Val(rsPL.Rows(0).Item("UnionExciseDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(9, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ServiceTax").ToString)
            spr_Trading_Ind_Sheet1.Cells(10, strColmnCheck).Value = Val(rsPL.Rows(0).Item("VATSalesTax").ToString)

            ' The GST split follows the older duties in rows 11–14, and AnyOtherTax closes the
            ' block in row 15.
            spr_Trading_Ind_Sheet1.Cells(11, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(12, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(13, strColmnCheck).Value = Val(rsPL.Rows(0).Item("IGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(14, strColmnCheck).Value = Val(rsPL.Rows(0).Item("UGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(15, strColmnCheck).Value = Val(rsPL.Rows(0).Item("AnyOtherTax").ToString)

            ' Closing finished goods go in row 18, above opening finished goods in row 20. Keep
            ' this order if the rows are rearranged, since both come from separately named
            ' columns.
            spr_Trading_Ind_Sheet1.Cells(18, strColmnCheck).Value = Val(rsPL.Rows(0).Item("FinishedGoodsCS").ToString)
            spr_Trading_Ind_Sheet1.Cells(20, strColmnCheck).Value = Val(rsPL.Rows(0).Item("FinishedGoodsOS").ToString)
            spr_Trading_Ind_Sheet1.Cells(21, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Purchases").ToString)
            spr_Trading_Ind_Sheet1.Cells(23, strColmnCheck).Value = Val(rsPL.Rows(0).Item("tra_Carriageinward").ToString)
            spr_Trading_Ind_Sheet1.Cells(24, strColmnCheck).Value = Val(rsPL.Rows(0).Item("tra_power").ToString)
            spr_Trading_Ind_Sheet1.Cells(25, strColmnCheck).Value = Val(rsPL.Rows(0).Item("tra_otherExpe").ToString)
            ' Duties paid on purchases fill rows 28–38. The *DT and *OnPurchase columns are
            ' separate fields from the sales-side tax columns written above.
            spr_Trading_Ind_Sheet1.Cells(28, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CustomDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(29, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CounterVailingDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(30, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SplAdditionalDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(31, strColmnCheck).Value = Val(rsPL.Rows(0).Item("UnionExciseDutyDT").ToString)
            spr_Trading_Ind_Sheet1.Cells(32, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ServiceTaxDT").ToString)
            spr_Trading_Ind_Sheet1.Cells(33, strColmnCheck).Value = Val(rsPL.Rows(0).Item("VatSalesTaxDT").ToString)

            spr_Trading_Ind_Sheet1.Cells(34, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(35, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(36, strColmnCheck).Value = Val(rsPL.Rows(0).Item("IGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(37, strColmnCheck).Value = Val(rsPL.Rows(0).Item("UGSTOnPurchase").ToString)

            spr_Trading_Ind_Sheet1.Cells(38, strColmnCheck).Value = Val(rsPL.Rows(0).Item("AnyOtherTaxDT").ToString)

            ' Intraday and F&O turnover and income take rows 42–45. Rows 39–41 of the trading
            ' sheet are skipped.
            spr_Trading_Ind_Sheet1.Cells(42, strColmnCheck).Value = Val(rsPL.Rows(0).Item("IntraDayTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(43, strColmnCheck).Value = Val(rsPL.Rows(0).Item("IntraDayIncome").ToString)
            spr_Trading_Ind_Sheet1.Cells(44, strColmnCheck).Value = Val(rsPL.Rows(0).Item("FNOTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(45, strColmnCheck).Value = Val(rsPL.Rows(0).Item("FNOIncome").ToString)

            '-----Load ProfiLoss Firm and Company---
            sprPLFirm_Sheet1.Cells(2, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RentOI").ToString)
            ' The profit-and-loss sheet continues the pattern: other income goes in rows 2–12 and
            ' expenses from row 15 onward. Gaps such as rows 13–14 and 21 are not written.
            sprPLFirm_Sheet1.Cells(3, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CommissionOI").ToString)
            sprPLFirm_Sheet1.Cells(4, strColmnCheck).Value = Val(rsPL.Rows(0).Item("DividendOI").ToString)
            sprPLFirm_Sheet1.Cells(5, strColmnCheck).Value = Val(rsPL.Rows(0).Item("InterestOI").ToString)
            sprPLFirm_Sheet1.Cells(6, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProfitOnFixdAssetOI").ToString)
            sprPLFirm_Sheet1.Cells(7, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProfitOnSaleOfInvestmentOI").ToString)
            sprPLFirm_Sheet1.Cells(8, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProfitOnSaleOfOtherInvestmentOI").ToString)
            sprPLFirm_Sheet1.Cells(9, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProfitOnCurrFluctationOI").ToString)
            sprPLFirm_Sheet1.Cells(10, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Inv_FMV").ToString)
            sprPLFirm_Sheet1.Cells(11, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProfitOnAgriIncome").ToString)
            sprPLFirm_Sheet1.Cells(12, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProfitOnAnyOtherIncome").ToString)

            sprPLFirm_Sheet1.Cells(15, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Freight").ToString)
            sprPLFirm_Sheet1.Cells(16, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ConsumptionToStores").ToString)
            sprPLFirm_Sheet1.Cells(17, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PowerAndFuels").ToString)
            sprPLFirm_Sheet1.Cells(18, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Rent").ToString)
            sprPLFirm_Sheet1.Cells(19, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RepairToBuilding").ToString)
            sprPLFirm_Sheet1.Cells(20, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RepairToMachinery").ToString)

            ' Employee cost lines fill rows 22–31 in a fixed order, one database column per row.
            sprPLFirm_Sheet1.Cells(22, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SalariesAndWages").ToString)
            sprPLFirm_Sheet1.Cells(23, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Bonus").ToString)
            sprPLFirm_Sheet1.Cells(24, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ReimbursementOfMedicalExpense").ToString)
            sprPLFirm_Sheet1.Cells(25, strColmnCheck).Value = Val(rsPL.Rows(0).Item("LeaveEncashment").ToString)
            sprPLFirm_Sheet1.Cells(26, strColmnCheck).Value = Val(rsPL.Rows(0).Item("LeaveTravelBenefit").ToString)
            sprPLFirm_Sheet1.Cells(27, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ContSupernnuationFund").ToString)
            sprPLFirm_Sheet1.Cells(28, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ContProvidentFund").ToString)
            sprPLFirm_Sheet1.Cells(29, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ContGratuityFund").ToString)
            sprPLFirm_Sheet1.Cells(30, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ContOtherFund").ToString)
            sprPLFirm_Sheet1.Cells(31, strColmnCheck).Value = Val(rsPL.Rows(0).Item("AnyOtherBenefitToEmp").ToString)
            ' The amount goes in row 34. Row 33 holds the text answer for the same item.
            sprPLFirm_Sheet1.Cells(34, strColmnCheck).Value = Val(rsPL.Rows(0).Item("WhetherCompesionatAmtPaid").ToString)
            ' Row 33 is set to "Yes" only when the amount is non-zero. A zero amount leaves row 33
            ' untouched, so an earlier "Yes" already in the cell stays there.
            If Val(rsPL.Rows(0).Item("WhetherCompesionatAmtPaid").ToString) <> 0 Then
                sprPLFirm_Sheet1.Cells(33, strColmnCheck).Text = "Yes"
            End If
            sprPLFirm_Sheet1.Cells(36, strColmnCheck).Value = Val(rsPL.Rows(0).Item("MedicalInsurance").ToString)
            sprPLFirm_Sheet1.Cells(37, strColmnCheck).Value = Val(rsPL.Rows(0).Item("LifeInsurance").ToString)
            sprPLFirm_Sheet1.Cells(38, strColmnCheck).Value = Val(rsPL.Rows(0).Item("KeymanInsurance").ToString)
            sprPLFirm_Sheet1.Cells(39, strColmnCheck).Value = Val(rsPL.Rows(0).Item("OtherInsurance").ToString)

            sprPLFirm_Sheet1.Cells(41, strColmnCheck).Value = Val(rsPL.Rows(0).Item("WorkMenStaffExpense").ToString)
            sprPLFirm_Sheet1.Cells(42, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Entertainment").ToString)
            sprPLFirm_Sheet1.Cells(43, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Hospitality").ToString)
            sprPLFirm_Sheet1.Cells(44, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Conference").ToString)
            sprPLFirm_Sheet1.Cells(45, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SalesPromotion").ToString)
            sprPLFirm_Sheet1.Cells(46, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Advertisement").ToString)

            sprPLFirm_Sheet1.Cells(48, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CommissionForeignComp").ToString)
            sprPLFirm_Sheet1.Cells(49, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CommissionOther").ToString)
            ' Commission, royalty and consultancy each occupy a pair of rows (48–49, 52–53,
            ' 56–57). The rows between the pairs are not written.
            sprPLFirm_Sheet1.Cells(52, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RoyaltyForeignComp").ToString)
            sprPLFirm_Sheet1.Cells(53, strColmnCheck).Value = Val(rsPL.Rows(0).Item("RoyaltyOther").ToString)
            sprPLFirm_Sheet1.Cells(56, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ConsultForeignComp").ToString)
            sprPLFirm_Sheet1.Cells(57, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ConsultOther").ToString)

            sprPLFirm_Sheet1.Cells(59, strColmnCheck).Value = Val(rsPL.Rows(0).Item("HotelLodging").ToString)
            sprPLFirm_Sheet1.Cells(60, strColmnCheck).Value = Val(rsPL.Rows(0).Item("TravellingExpense").ToString)
            sprPLFirm_Sheet1.Cells(61, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ForeignTravellingExpense").ToString)
            sprPLFirm_Sheet1.Cells(62, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ConveyanceExpense").ToString)
            sprPLFirm_Sheet1.Cells(63, strColmnCheck).Value = Val(rsPL.Rows(0).Item("TelephoneExpense").ToString)
            sprPLFirm_Sheet1.Cells(64, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GuestHouseExpense").ToString)
            sprPLFirm_Sheet1.Cells(65, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ClubExpense").ToString)
            sprPLFirm_Sheet1.Cells(66, strColmnCheck).Value = Val(rsPL.Rows(0).Item("FestivalExpense").ToString)
            sprPLFirm_Sheet1.Cells(67, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Scholarship").ToString)
            sprPLFirm_Sheet1.Cells(68, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Gift").ToString)
            sprPLFirm_Sheet1.Cells(69, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Donation").ToString)

            ' Rates and taxes paid fill rows 71–79, with the GST-paid rows 75–78 between the older
            ' cess row and AnyOtherCessGT.
            sprPLFirm_Sheet1.Cells(71, strColmnCheck).Value = Val(rsPL.Rows(0).Item("UnionExciseDutyGT").ToString)
            sprPLFirm_Sheet1.Cells(72, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ServiceTaxGT").ToString)
            sprPLFirm_Sheet1.Cells(73, strColmnCheck).Value = Val(rsPL.Rows(0).Item("VatSalesGT").ToString)
            sprPLFirm_Sheet1.Cells(74, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CessGT").ToString)

            sprPLFirm_Sheet1.Cells(75, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CGSTPaid").ToString)
            sprPLFirm_Sheet1.Cells(76, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SGSTPaid").ToString)
            sprPLFirm_Sheet1.Cells(77, strColmnCheck).Value = Val(rsPL.Rows(0).Item("IGSTPaid").ToString)
            sprPLFirm_Sheet1.Cells(78, strColmnCheck).Value = Val(rsPL.Rows(0).Item("UGSTPaid").ToString)
            sprPLFirm_Sheet1.Cells(79, strColmnCheck).Value = Val(rsPL.Rows(0).Item("AnyOtherCessGT").ToString)

            sprPLFirm_Sheet1.Cells(81, strColmnCheck).Value = Val(rsPL.Rows(0).Item("AuditFee").ToString)
            sprPLFirm_Sheet1.Cells(82, strColmnCheck).Value = Val(rsPL.Rows(0).Item("SalaryRenumeration").ToString)
            sprPLFirm_Sheet1.Cells(83, strColmnCheck).Value = Val(rsPL.Rows(0).Item("OtherExpenses").ToString)

            ' Bad debts take three rows: a combined figure and two split figures from separate
            ' columns. No arithmetic links them here.
            sprPLFirm_Sheet1.Cells(84, strColmnCheck).Value = Val(rsPL.Rows(0).Item("BadDebts").ToString)
            sprPLFirm_Sheet1.Cells(85, strColmnCheck).Value = Val(rsPL.Rows(0).Item("BadDebtOneLakhMore").ToString)
            sprPLFirm_Sheet1.Cells(86, strColmnCheck).Value = Val(rsPL.Rows(0).Item("BadDebtOneLakhLess").ToString)

            sprPLFirm_Sheet1.Cells(88, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ProvisoForDoubtfulDebt").ToString)
            sprPLFirm_Sheet1.Cells(89, strColmnCheck).Value = Val(rsPL.Rows(0).Item("OtherProvision").ToString)

            sprPLFirm_Sheet1.Cells(93, strColmnCheck).Value = Val(rsPL.Rows(0).Item("InterestForeignComp").ToString)
            sprPLFirm_Sheet1.Cells(94, strColmnCheck).Value = Val(rsPL.Rows(0).Item("InterstOthers").ToString)

            sprPLFirm_Sheet1.Cells(96, strColmnCheck).Value = Val(rsPL.Rows(0).Item("InterestAmountInindia").ToString)
            sprPLFirm_Sheet1.Cells(97, strColmnCheck).Value = Val(rsPL.Rows(0).Item("InterestOthersInIndia").ToString)

            ' Row 99 first gets the stored Depreciation value. The block after row 146 may replace
            ' it.
            sprPLFirm_Sheet1.Cells(99, strColmnCheck).Value = Val(rsPL.Rows(0).Item("Depreciation").ToString)

            sprPLFirm_Sheet1.Cells(101, strColmnCheck).Value = Val(rsPL.Rows(0).Item("CurrentTaxProvision").ToString)
            sprPLFirm_Sheet1.Cells(102, strColmnCheck).Value = Val(rsPL.Rows(0).Item("DeferredTaxProvision").ToString)
            ' Rows 101–106 hold tax provisions, brought-forward losses and reserves. Rows 100, 103
            ' and 105 are skipped.
            sprPLFirm_Sheet1.Cells(104, strColmnCheck).Value = Val(rsPL.Rows(0).Item("BFLossesFrmPreviousYr").ToString)
            sprPLFirm_Sheet1.Cells(106, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ReservedAndSurplus").ToString)

            ' The presumptive-income blocks start here. The 44AD rows are 109–111 and 114–115, and
            ' the 44ADA rows are 118–122. Each cell copies its own column.
            sprPLFirm_Sheet1.Cells(109, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44AD_acgr").ToString)
            sprPLFirm_Sheet1.Cells(110, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44AD_Cash").ToString)
            sprPLFirm_Sheet1.Cells(111, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44AD_othgr").ToString)

            sprPLFirm_Sheet1.Cells(114, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44AD_6per").ToString)
            sprPLFirm_Sheet1.Cells(115, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44AD_8per").ToString)

            sprPLFirm_Sheet1.Cells(118, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44ADA_acgr").ToString)
            sprPLFirm_Sheet1.Cells(119, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44ADA_Cash").ToString)
            sprPLFirm_Sheet1.Cells(120, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44ADA_othgr").ToString)
            sprPLFirm_Sheet1.Cells(121, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44ADA_gr").ToString)
            sprPLFirm_Sheet1.Cells(122, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_44ADA").ToString)

            ' The gross receipts, gross profit, expenses and net profit summary lines take rows
            ' 125–130. Their values come straight from the table, not from the cells above.
            sprPLFirm_Sheet1.Cells(125, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossReceipt").ToString)
            sprPLFirm_Sheet1.Cells(126, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossReceiptsAcc").ToString)
            sprPLFirm_Sheet1.Cells(127, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossReceiptsOth").ToString)
            sprPLFirm_Sheet1.Cells(128, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossProfit").ToString)
            sprPLFirm_Sheet1.Cells(129, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossExpenses").ToString)
            sprPLFirm_Sheet1.Cells(130, strColmnCheck).Value = Val(rsPL.Rows(0).Item("NetProfit").ToString)

            ' Professional receipts and profit fill rows 133–137.
            sprPLFirm_Sheet1.Cells(133, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_profe_gr_ac").ToString)
            sprPLFirm_Sheet1.Cells(134, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossReceiptsProfession").ToString)
            sprPLFirm_Sheet1.Cells(135, strColmnCheck).Value = Val(rsPL.Rows(0).Item("GrossProfitProfession").ToString)
            sprPLFirm_Sheet1.Cells(136, strColmnCheck).Value = Val(rsPL.Rows(0).Item("ExpencesPYProfession").ToString)
            sprPLFirm_Sheet1.Cells(137, strColmnCheck).Value = Val(rsPL.Rows(0).Item("NetProfitPYProfession").ToString)

            ' The rows for the PL_spe_* fields are 140–142. Rows 143–144 are left empty before the
            ' NRI figures in rows 145–146.
            sprPLFirm_Sheet1.Cells(140, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_spe_gr").ToString)
            sprPLFirm_Sheet1.Cells(141, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_spe_profit").ToString)
            sprPLFirm_Sheet1.Cells(142, strColmnCheck).Value = Val(rsPL.Rows(0).Item("PL_spe_exp").ToString)


            ' NRI turnover and net profit are the last cells loaded from the row.
            sprPLFirm_Sheet1.Cells(145, strColmnCheck).Value = Val(rsPL.Rows(0).Item("NRITurnover").ToString)
            sprPLFirm_Sheet1.Cells(146, strColmnCheck).Value = Val(rsPL.Rows(0).Item("NRINetProfit").ToString)

            'Depreciation from add Asssets end Date
            If Not frmBalanceSheet_PL.chkDepAutoPopulate.Checked Then
                ' When the checkbox on frmBalanceSheet_PL is not checked, the stored depreciation
                ' in row 99 is overwritten with PopulateDepreciationValue for this year. When it
                ' is checked, the value from FinPLFirm stays.
                sprPLFirm_Sheet1.Cells(99, strColmnCheck).Value = Val(PopulateDepreciationValue(StrPLFY.ToString))
            End If
        Else
            ' When no saved row exists, only row 99 is filled, with PopulateDepreciationValue used
            ' as returned and not passed through Val. Every other cell of the column keeps
            ' whatever it held before this call.
            sprPLFirm_Sheet1.Cells(99, strColmnCheck).Value = PopulateDepreciationValue(StrPLFY.ToString)
        End If

        ' The table is disposed once all fields are copied. Nothing below reads rsPL.
        rsPL.Dispose()
        ' Focus and the active cell are set to row 2, column 6 of the manufacturing sheet before
        ' the change handlers run, regardless of which column was just filled.
        sprManu_Ac_Ind.Focus()
        sprManu_Ac_Ind_Sheet1.SetActiveCell(2, 6)
        ' The change handlers are called directly with Nothing as sender and event args, so code
        ' in them that reads either argument would find Nothing. They run in the order
        ' manufacturing, trading, profit and loss.
        sprManu_Ac_Ind_Change(Nothing, Nothing)

        ' The trading handler runs after the manufacturing handler, so it sees the refreshed
        ' manufacturing figures.
        spr_Trading_Ind_Change(Nothing, Nothing)
        sprPLFirm_Change(Nothing, Nothing)
        ' This is the recursion stop. A call for strPreFY returns here, so at most two loads run
        ' per outer call.
        If StrPLFY = strPreFY Then
            Exit Sub
        Else
            ' The recursive call repeats the query, the cell writes and all three change handlers
            ' for column 7. After an outer call, the handlers have therefore run twice.
            LoadPLFirm(strPreFY)
        End If
    End Sub

End Class
