' Fills the firm profit-and-loss grid sprPLFirm_Sheet1 from the FinPLFirm table for one assessee,
' financial year and business, then fills the previous year's column as well. Each query column is
' copied into a fixed grid row. The target column is col 6 for the requested year and col 7 when
' the year equals strPreFY. LoadFirmPL calls itself once with strPreFY, and that second call stops
' at the year check. When strPreFY is "2013-14", LoadPRYearDataFirm loads the previous-year data
' instead of a second query. StrSql, dr and col are assigned here without being declared locally,
' so each call overwrites whatever they held before.
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Intended to be called with the current year: that call writes column 6, then triggers the
    ''' previous-year load into column 7. If called directly with strPreFY, only column 7 is written
    ''' and no further load follows. If no row matches, only the depreciation cell is filled.
    ''' </summary>
    Public Sub LoadFirmPL(ByVal StrFY As String)
        ' Apostrophes in the business name are doubled so the SQL literal stays intact: a name
        ' such as O'Brien becomes O''Brien. The assessee number and year are concatenated as they
        ' are.
        StrSql = "select * from FinPLFirm where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & StrFY.ToString & "' and BusinessName='" & Replace(cboBusinessPL.Text, "'", "''") & "'"
        Dim dtpl As DataTable = Connect.GetTable(StrSql)
        ' Column selection is the only difference between the two passes. For example, when
        ' strPreFY holds the year before StrFY, the first pass writes column 6 and the recursive
        ' pass with strPreFY writes column 7.
        If StrFY = strPreFY Then col = 7 Else col = 6
        ' An empty result skips all cell writes except depreciation in the Else branch. Cells from
        ' an earlier load therefore keep their old values for every other row.
        If dtpl.Rows.Count > 0 Then
            ' Every matching row writes to the same cells, so with more than one row the last
            ' row's values are the ones left in the grid.
            For i As Integer = 0 To dtpl.Rows.Count - 1
                dr = dtpl.Rows(i)
                ' IIf evaluates both branches and returns the chosen one. A DBNull column becomes
                ' "", and Val("") is 0, so missing amounts show as 0 rather than failing. Val
                ' reads a leading number and stops at the first character it cannot parse:
                ' "1500.5" gives 1500.5 and "12abc" gives 12.
                sprPLFirm_Sheet1.Cells(2, col).Value = Val(IIf(IsDBNull(dr.Item("SaleOfGoods")), "", dr.Item("SaleOfGoods")))
                sprPLFirm_Sheet1.Cells(3, col).Value = Val(IIf(IsDBNull(dr.Item("SaleOfService")), "", dr.Item("SaleOfService")))
                sprPLFirm_Sheet1.Cells(5, col).Value = Val(IIf(IsDBNull(dr.Item("OtherOperatingRevenue")), "", dr.Item("OtherOperatingRevenue")))
                ' This row converts DBNull with ToString instead of IIf. DBNull.ToString is the
                ' empty string, so the result is also 0 for a null value.
                sprPLFirm_Sheet1.Cells(7, col).Value = Val(dr.Item("GrossProfession").ToString)
                sprPLFirm_Sheet1.Cells(9, col).Value = Val(IIf(IsDBNull(dr.Item("UnionExciseDuty")), "", dr.Item("UnionExciseDuty")))
                sprPLFirm_Sheet1.Cells(10, col).Value = Val(IIf(IsDBNull(dr.Item("ServiceTax")), "", dr.Item("ServiceTax")))
                sprPLFirm_Sheet1.Cells(11, col).Value = Val(IIf(IsDBNull(dr.Item("VATSalesTax")), "", dr.Item("VATSalesTax")))
                sprPLFirm_Sheet1.Cells(12, col).Value = Val(IIf(IsDBNull(dr.Item("CGST")), "", dr.Item("CGST")))
                sprPLFirm_Sheet1.Cells(13, col).Value = Val(IIf(IsDBNull(dr.Item("SGST")), "", dr.Item("SGST")))
                sprPLFirm_Sheet1.Cells(14, col).Value = Val(IIf(IsDBNull(dr.Item("IGST")), "", dr.Item("IGST")))
                sprPLFirm_Sheet1.Cells(15, col).Value = Val(IIf(IsDBNull(dr.Item("UGST")), "", dr.Item("UGST")))
                sprPLFirm_Sheet1.Cells(16, col).Value = Val(IIf(IsDBNull(dr.Item("AnyOtherTax")), "", dr.Item("AnyOtherTax")))
                ' Rows 20 to 30 hold the other-income items. The row gaps here and elsewhere are
                ' grid rows this method never writes.
                sprPLFirm_Sheet1.Cells(20, col).Value = Val(IIf(IsDBNull(dr.Item("RentOI")), "", dr.Item("RentOI")))
                sprPLFirm_Sheet1.Cells(21, col).Value = Val(IIf(IsDBNull(dr.Item("CommissionOI")), "", dr.Item("CommissionOI")))
                sprPLFirm_Sheet1.Cells(22, col).Value = Val(IIf(IsDBNull(dr.Item("DividendOI")), "", dr.Item("DividendOI")))
                sprPLFirm_Sheet1.Cells(23, col).Value = Val(IIf(IsDBNull(dr.Item("InterestOI")), "", dr.Item("InterestOI")))
                sprPLFirm_Sheet1.Cells(24, col).Value = Val(IIf(IsDBNull(dr.Item("ProfitOnFixdAssetOI")), "", dr.Item("ProfitOnFixdAssetOI")))
                sprPLFirm_Sheet1.Cells(25, col).Value = Val(IIf(IsDBNull(dr.Item("ProfitOnSaleOfInvestmentOI")), "", dr.Item("ProfitOnSaleOfInvestmentOI")))
                sprPLFirm_Sheet1.Cells(26, col).Value = Val(IIf(IsDBNull(dr.Item("ProfitOnSaleOfOtherInvestmentOI")), "", dr.Item("ProfitOnSaleOfOtherInvestmentOI")))
                sprPLFirm_Sheet1.Cells(27, col).Value = Val(IIf(IsDBNull(dr.Item("ProfitOnCurrFluctationOI")), "", dr.Item("ProfitOnCurrFluctationOI")))
                sprPLFirm_Sheet1.Cells(28, col).Value = Val(IIf(IsDBNull(dr.Item("ProfitOnAgriIncome")), "", dr.Item("ProfitOnAgriIncome")))
                sprPLFirm_Sheet1.Cells(30, col).Value = Val(IIf(IsDBNull(dr.Item("ProfitOnAnyOtherIncome")), "", dr.Item("ProfitOnAnyOtherIncome")))
                ' Closing stock rows 33 to 35 and opening stock rows 39 to 41 follow the same
                ' null-to-zero conversion.
                sprPLFirm_Sheet1.Cells(33, col).Value = Val(IIf(IsDBNull(dr.Item("RawMaterialCS")), "", dr.Item("RawMaterialCS")))
                sprPLFirm_Sheet1.Cells(34, col).Value = Val(IIf(IsDBNull(dr.Item("WorkInProgressCS")), "", dr.Item("WorkInProgressCS")))
                sprPLFirm_Sheet1.Cells(35, col).Value = Val(IIf(IsDBNull(dr.Item("FinishedGoodsCS")), "", dr.Item("FinishedGoodsCS")))
                sprPLFirm_Sheet1.Cells(39, col).Value = Val(IIf(IsDBNull(dr.Item("RawMaterialOS")), "", dr.Item("RawMaterialOS")))
                sprPLFirm_Sheet1.Cells(40, col).Value = Val(IIf(IsDBNull(dr.Item("WorkInProgressOS")), "", dr.Item("WorkInProgressOS")))
                sprPLFirm_Sheet1.Cells(41, col).Value = Val(IIf(IsDBNull(dr.Item("FinishedGoodsOS")), "", dr.Item("FinishedGoodsOS")))
                ' Purchases, then duties and taxes on purchases in rows 45 to 55. These use the
                ' DT- and OnPurchase-named columns, not the sales-side tax columns read earlier.
                sprPLFirm_Sheet1.Cells(43, col).Value = Val(IIf(IsDBNull(dr.Item("Purchases")), "", dr.Item("Purchases")))
                sprPLFirm_Sheet1.Cells(45, col).Value = Val(IIf(IsDBNull(dr.Item("CustomDuty")), "", dr.Item("CustomDuty")))
                sprPLFirm_Sheet1.Cells(46, col).Value = Val(IIf(IsDBNull(dr.Item("CounterVailingDuty")), "", dr.Item("CounterVailingDuty")))
                sprPLFirm_Sheet1.Cells(47, col).Value = Val(IIf(IsDBNull(dr.Item("SplAdditionalDuty")), "", dr.Item("SplAdditionalDuty")))
                sprPLFirm_Sheet1.Cells(48, col).Value = Val(IIf(IsDBNull(dr.Item("UnionExciseDutyDT")), "", dr.Item("UnionExciseDutyDT")))
                sprPLFirm_Sheet1.Cells(49, col).Value = Val(IIf(IsDBNull(dr.Item("ServiceTaxDT")), "", dr.Item("ServiceTaxDT")))
                sprPLFirm_Sheet1.Cells(50, col).Value = Val(IIf(IsDBNull(dr.Item("VatSalesTaxDT")), "", dr.Item("VatSalesTaxDT")))
                sprPLFirm_Sheet1.Cells(51, col).Value = Val(IIf(IsDBNull(dr.Item("CGSTOnPurchase")), "", dr.Item("CGSTOnPurchase")))
                sprPLFirm_Sheet1.Cells(52, col).Value = Val(IIf(IsDBNull(dr.Item("SGSTOnPurchase")), "", dr.Item("SGSTOnPurchase")))
                sprPLFirm_Sheet1.Cells(53, col).Value = Val(IIf(IsDBNull(dr.Item("IGSTOnPurchase")), "", dr.Item("IGSTOnPurchase")))
                sprPLFirm_Sheet1.Cells(54, col).Value = Val(IIf(IsDBNull(dr.Item("UGSTOnPurchase")), "", dr.Item("UGSTOnPurchase")))
                sprPLFirm_Sheet1.Cells(55, col).Value = Val(IIf(IsDBNull(dr.Item("AnyOtherTaxDT")), "", dr.Item("AnyOtherTaxDT")))
                sprPLFirm_Sheet1.Cells(57, col).Value = Val(IIf(IsDBNull(dr.Item("Freight")), "", dr.Item("Freight")))
                sprPLFirm_Sheet1.Cells(58, col).Value = Val(IIf(IsDBNull(dr.Item("ConsumptionToStores")), "", dr.Item("ConsumptionToStores")))
                sprPLFirm_Sheet1.Cells(59, col).Value = Val(IIf(IsDBNull(dr.Item("PowerAndFuels")), "", dr.Item("PowerAndFuels")))
                sprPLFirm_Sheet1.Cells(60, col).Value = Val(IIf(IsDBNull(dr.Item("Rent")), "", dr.Item("Rent")))
                sprPLFirm_Sheet1.Cells(61, col).Value = Val(IIf(IsDBNull(dr.Item("RepairToBuilding")), "", dr.Item("RepairToBuilding")))
                sprPLFirm_Sheet1.Cells(62, col).Value = Val(IIf(IsDBNull(dr.Item("RepairToMachinery")), "", dr.Item("RepairToMachinery")))
                ' Employee cost rows 64 to 73 are each read from their own column with no totals
                ' computed here.
                sprPLFirm_Sheet1.Cells(64, col).Value = Val(IIf(IsDBNull(dr.Item("SalariesAndWages")), "", dr.Item("SalariesAndWages")))
                sprPLFirm_Sheet1.Cells(65, col).Value = Val(IIf(IsDBNull(dr.Item("Bonus")), "", dr.Item("Bonus")))
                sprPLFirm_Sheet1.Cells(66, col).Value = Val(IIf(IsDBNull(dr.Item("ReimbursementOfMedicalExpense")), "", dr.Item("ReimbursementOfMedicalExpense")))
                sprPLFirm_Sheet1.Cells(67, col).Value = Val(IIf(IsDBNull(dr.Item("LeaveEncashment")), "", dr.Item("LeaveEncashment")))
                sprPLFirm_Sheet1.Cells(68, col).Value = Val(IIf(IsDBNull(dr.Item("LeaveTravelBenefit")), "", dr.Item("LeaveTravelBenefit")))
                sprPLFirm_Sheet1.Cells(69, col).Value = Val(IIf(IsDBNull(dr.Item("ContSupernnuationFund")), "", dr.Item("ContSupernnuationFund")))
                sprPLFirm_Sheet1.Cells(70, col).Value = Val(IIf(IsDBNull(dr.Item("ContProvidentFund")), "", dr.Item("ContProvidentFund")))
                sprPLFirm_Sheet1.Cells(71, col).Value = Val(IIf(IsDBNull(dr.Item("ContGratuityFund")), "", dr.Item("ContGratuityFund")))
                sprPLFirm_Sheet1.Cells(72, col).Value = Val(IIf(IsDBNull(dr.Item("ContOtherFund")), "", dr.Item("ContOtherFund")))
                sprPLFirm_Sheet1.Cells(73, col).Value = Val(IIf(IsDBNull(dr.Item("AnyOtherBenefitToEmp")), "", dr.Item("AnyOtherBenefitToEmp")))
                ' The compensation amount goes into the year column, and its value drives the flag
                ' set on the next line.
                sprPLFirm_Sheet1.Cells(76, col).Value = Val(IIf(IsDBNull(dr.Item("WhetherCompesionatAmtPaid")), "", dr.Item("WhetherCompesionatAmtPaid")))
                ' The flag cell is fixed at row 75, column 5, not at col. A positive amount from
                ' either pass sets it to "Yes". Nothing in this method resets it, so a "Yes" from
                ' an earlier load remains when both amounts are 0.
                If sprPLFirm_Sheet1.Cells(76, col).Value > 0 Then sprPLFirm_Sheet1.Cells(75, 5).Value = "Yes"
                sprPLFirm_Sheet1.Cells(78, col).Value = Val(IIf(IsDBNull(dr.Item("MedicalInsurance")), "", dr.Item("MedicalInsurance")))
                sprPLFirm_Sheet1.Cells(79, col).Value = Val(IIf(IsDBNull(dr.Item("LifeInsurance")), "", dr.Item("LifeInsurance")))
                sprPLFirm_Sheet1.Cells(80, col).Value = Val(IIf(IsDBNull(dr.Item("KeymanInsurance")), "", dr.Item("KeymanInsurance")))
                sprPLFirm_Sheet1.Cells(81, col).Value = Val(IIf(IsDBNull(dr.Item("OtherInsurance")), "", dr.Item("OtherInsurance")))
                sprPLFirm_Sheet1.Cells(83, col).Value = Val(IIf(IsDBNull(dr.Item("WorkMenStaffExpense")), "", dr.Item("WorkMenStaffExpense")))
                sprPLFirm_Sheet1.Cells(84, col).Value = Val(IIf(IsDBNull(dr.Item("Entertainment")), "", dr.Item("Entertainment")))
                sprPLFirm_Sheet1.Cells(85, col).Value = Val(IIf(IsDBNull(dr.Item("Hospitality")), "", dr.Item("Hospitality")))
                sprPLFirm_Sheet1.Cells(86, col).Value = Val(IIf(IsDBNull(dr.Item("Conference")), "", dr.Item("Conference")))
                sprPLFirm_Sheet1.Cells(87, col).Value = Val(IIf(IsDBNull(dr.Item("SalesPromotion")), "", dr.Item("SalesPromotion")))
                sprPLFirm_Sheet1.Cells(88, col).Value = Val(IIf(IsDBNull(dr.Item("Advertisement")), "", dr.Item("Advertisement")))
                ' Commission, royalty and consultancy are each split into a foreign-company row
                ' and an "other" row, at 90/91, 94/95 and 98/99.
                sprPLFirm_Sheet1.Cells(90, col).Value = Val(IIf(IsDBNull(dr.Item("CommissionForeignComp")), "", dr.Item("CommissionForeignComp")))
                sprPLFirm_Sheet1.Cells(91, col).Value = Val(IIf(IsDBNull(dr.Item("CommissionOther")), "", dr.Item("CommissionOther")))
                sprPLFirm_Sheet1.Cells(94, col).Value = Val(IIf(IsDBNull(dr.Item("RoyaltyForeignComp")), "", dr.Item("RoyaltyForeignComp")))
                sprPLFirm_Sheet1.Cells(95, col).Value = Val(IIf(IsDBNull(dr.Item("RoyaltyOther")), "", dr.Item("RoyaltyOther")))
                sprPLFirm_Sheet1.Cells(98, col).Value = Val(IIf(IsDBNull(dr.Item("ConsultForeignComp")), "", dr.Item("ConsultForeignComp")))
                sprPLFirm_Sheet1.Cells(99, col).Value = Val(IIf(IsDBNull(dr.Item("ConsultOther")), "", dr.Item("ConsultOther")))
                sprPLFirm_Sheet1.Cells(101, col).Value = Val(IIf(IsDBNull(dr.Item("HotelLodging")), "", dr.Item("HotelLodging")))
                sprPLFirm_Sheet1.Cells(102, col).Value = Val(IIf(IsDBNull(dr.Item("TravellingExpense")), "", dr.Item("TravellingExpense")))
                sprPLFirm_Sheet1.Cells(103, col).Value = Val(IIf(IsDBNull(dr.Item("ForeignTravellingExpense")), "", dr.Item("ForeignTravellingExpense")))
                sprPLFirm_Sheet1.Cells(104, col).Value = Val(IIf(IsDBNull(dr.Item("ConveyanceExpense")), "", dr.Item("ConveyanceExpense")))
                sprPLFirm_Sheet1.Cells(105, col).Value = Val(IIf(IsDBNull(dr.Item("TelephoneExpense")), "", dr.Item("TelephoneExpense")))
                sprPLFirm_Sheet1.Cells(106, col).Value = Val(IIf(IsDBNull(dr.Item("GuestHouseExpense")), "", dr.Item("GuestHouseExpense")))
                sprPLFirm_Sheet1.Cells(107, col).Value = Val(IIf(IsDBNull(dr.Item("ClubExpense")), "", dr.Item("ClubExpense")))
                sprPLFirm_Sheet1.Cells(108, col).Value = Val(IIf(IsDBNull(dr.Item("FestivalExpense")), "", dr.Item("FestivalExpense")))
                sprPLFirm_Sheet1.Cells(109, col).Value = Val(IIf(IsDBNull(dr.Item("Scholarship")), "", dr.Item("Scholarship")))
                sprPLFirm_Sheet1.Cells(110, col).Value = Val(IIf(IsDBNull(dr.Item("Gift")), "", dr.Item("Gift")))
                sprPLFirm_Sheet1.Cells(111, col).Value = Val(IIf(IsDBNull(dr.Item("Donation")), "", dr.Item("Donation")))
                ' Rows 113 to 121 read the GT- and Paid-named tax columns, which are separate from
                ' the sales-side taxes in rows 9 to 16 and the purchase-side taxes in rows 45 to
                ' 55.
                sprPLFirm_Sheet1.Cells(113, col).Value = Val(IIf(IsDBNull(dr.Item("UnionExciseDutyGT")), "", dr.Item("UnionExciseDutyGT")))
                sprPLFirm_Sheet1.Cells(114, col).Value = Val(IIf(IsDBNull(dr.Item("ServiceTaxGT")), "", dr.Item("ServiceTaxGT")))
                sprPLFirm_Sheet1.Cells(115, col).Value = Val(IIf(IsDBNull(dr.Item("VatSalesGT")), "", dr.Item("VatSalesGT")))
                sprPLFirm_Sheet1.Cells(116, col).Value = Val(IIf(IsDBNull(dr.Item("CessGT")), "", dr.Item("CessGT")))
                sprPLFirm_Sheet1.Cells(117, col).Value = Val(IIf(IsDBNull(dr.Item("CGSTPaid")), "", dr.Item("CGSTPaid")))
                sprPLFirm_Sheet1.Cells(118, col).Value = Val(IIf(IsDBNull(dr.Item("SGSTPaid")), "", dr.Item("SGSTPaid")))
                sprPLFirm_Sheet1.Cells(119, col).Value = Val(IIf(IsDBNull(dr.Item("IGSTPaid")), "", dr.Item("IGSTPaid")))
                sprPLFirm_Sheet1.Cells(120, col).Value = Val(IIf(IsDBNull(dr.Item("UGSTPaid")), "", dr.Item("UGSTPaid")))
                sprPLFirm_Sheet1.Cells(121, col).Value = Val(IIf(IsDBNull(dr.Item("AnyOtherCessGT")), "", dr.Item("AnyOtherCessGT")))
                sprPLFirm_Sheet1.Cells(123, col).Value = Val(IIf(IsDBNull(dr.Item("AuditFee")), "", dr.Item("AuditFee")))
                sprPLFirm_Sheet1.Cells(124, col).Value = Val(IIf(IsDBNull(dr.Item("SalaryRenumeration")), "", dr.Item("SalaryRenumeration")))
                sprPLFirm_Sheet1.Cells(126, col).Value = Val(IIf(IsDBNull(dr.Item("OtherExpenses")), "", dr.Item("OtherExpenses")))
                ' Bad debts fill three rows: the BadDebts total in 128 and the two amount-band
                ' columns in 129 and 130, each copied as stored.
                sprPLFirm_Sheet1.Cells(128, col).Value = Val(IIf(IsDBNull(dr.Item("BadDebts")), "", dr.Item("BadDebts")))
                sprPLFirm_Sheet1.Cells(129, col).Value = Val(IIf(IsDBNull(dr.Item("BadDebtOneLakhMore")), "", dr.Item("BadDebtOneLakhMore")))
                sprPLFirm_Sheet1.Cells(130, col).Value = Val(IIf(IsDBNull(dr.Item("BadDebtOneLakhLess")), "", dr.Item("BadDebtOneLakhLess")))
                sprPLFirm_Sheet1.Cells(132, col).Value = Val(IIf(IsDBNull(dr.Item("ProvisoForDoubtfulDebt")), "", dr.Item("ProvisoForDoubtfulDebt")))
                sprPLFirm_Sheet1.Cells(133, col).Value = Val(IIf(IsDBNull(dr.Item("OtherProvision")), "", dr.Item("OtherProvision")))
                sprPLFirm_Sheet1.Cells(137, col).Value = Val(IIf(IsDBNull(dr.Item("InterestForeignComp")), "", dr.Item("InterestForeignComp")))
                sprPLFirm_Sheet1.Cells(138, col).Value = Val(IIf(IsDBNull(dr.Item("InterstOthers")), "", dr.Item("InterstOthers")))
                sprPLFirm_Sheet1.Cells(140, col).Value = Val(IIf(IsDBNull(dr.Item("InterestAmountInindia")), "", dr.Item("InterestAmountInindia")))
                sprPLFirm_Sheet1.Cells(141, col).Value = Val(IIf(IsDBNull(dr.Item("InterestOthersInIndia")), "", dr.Item("InterestOthersInIndia")))
                ' Depreciation row 143 is the same cell the Else branch fills from
                ' PopulateDepreciationValue, so a year with data always uses the stored column
                ' instead.
                sprPLFirm_Sheet1.Cells(143, col).Value = Val(IIf(IsDBNull(dr.Item("Depreciation")), "", dr.Item("Depreciation")))
                sprPLFirm_Sheet1.Cells(145, col).Value = Val(IIf(IsDBNull(dr.Item("CurrentTaxProvision")), "", dr.Item("CurrentTaxProvision")))
                sprPLFirm_Sheet1.Cells(146, col).Value = Val(IIf(IsDBNull(dr.Item("DeferredTaxProvision")), "", dr.Item("DeferredTaxProvision")))
                sprPLFirm_Sheet1.Cells(148, col).Value = Val(IIf(IsDBNull(dr.Item("BFLossesFrmPreviousYr")), "", dr.Item("BFLossesFrmPreviousYr")))
                sprPLFirm_Sheet1.Cells(150, col).Value = Val(IIf(IsDBNull(dr.Item("ReservedAndSurplus")), "", dr.Item("ReservedAndSurplus")))
                ' The gross-receipt fields come from dtpl.Rows(0), not dr, so they always reflect
                ' the first row whatever the loop index. When both breakdown amounts are 0, the
                ' total goes alone into row 155.
                If Val(dtpl.Rows(0).Item("GrossReceiptsAcc").ToString) = 0 And Val(dtpl.Rows(0).Item("GrossReceiptsOth").ToString) = 0 Then
                    ' Example: GrossReceiptsAcc 0, GrossReceiptsOth 0 and GrossReceipt 500 put 500
                    ' in row 155 and leave rows 153 and 154 untouched. Text is assigned the
                    ' numeric result, which converts it to its string form.
                    sprPLFirm_Sheet1.Cells(155, col).Text = Val(dtpl.Rows(0).Item("GrossReceipt").ToString)
                Else
                    ' Example: GrossReceiptsAcc 300, GrossReceiptsOth 200 and GrossReceipt 500 put
                    ' 500 in row 153, 300 in row 154 and 200 in row 155. Row 155 therefore holds
                    ' either the total or the "other" part, depending on the branch.
                    sprPLFirm_Sheet1.Cells(153, col).Text = Val(dtpl.Rows(0).Item("GrossReceipt").ToString)
                    sprPLFirm_Sheet1.Cells(154, col).Text = Val(dtpl.Rows(0).Item("GrossReceiptsAcc").ToString)
                    sprPLFirm_Sheet1.Cells(155, col).Text = Val(dtpl.Rows(0).Item("GrossReceiptsOth").ToString)
                End If
                ' Gross profit, gross expenses and net profit in rows 156 to 158 are copied as
                ' stored, not derived from the rows above.
                sprPLFirm_Sheet1.Cells(156, col).Value = Val(IIf(IsDBNull(dr.Item("GrossProfit")), "", dr.Item("GrossProfit")))
                sprPLFirm_Sheet1.Cells(157, col).Value = Val(IIf(IsDBNull(dr.Item("GrossExpenses")), "", dr.Item("GrossExpenses")))
                sprPLFirm_Sheet1.Cells(158, col).Value = Val(IIf(IsDBNull(dr.Item("NetProfit")), "", dr.Item("NetProfit")))
                ' The four profession rows 160 to 163 are written through Text with the
                ' ToString-and-Val conversion, so a null column shows 0.
                sprPLFirm_Sheet1.Cells(160, col).Text = Val(dr.Item("GrossReceiptsProfession").ToString)
                sprPLFirm_Sheet1.Cells(161, col).Text = Val(dr.Item("GrossProfitProfession").ToString)
                sprPLFirm_Sheet1.Cells(162, col).Text = Val(dr.Item("ExpencesPYProfession").ToString)
                sprPLFirm_Sheet1.Cells(163, col).Text = Val(dr.Item("NetProfitPYProfession").ToString)
            Next
        Else
            ' With no FinPLFirm row for the year, depreciation is still shown, taken from
            ' PopulateDepreciationValue for StrFY. Val turns its result into a number, and a
            ' non-numeric result becomes 0.
            sprPLFirm_Sheet1.Cells(143, col).Value = Val(PopulateDepreciationValue(StrFY.ToString))
        End If
        ' This check ends the recursion: the pass made with strPreFY returns here, so at most two
        ' FinPLFirm loads happen per outer call.
        If StrFY = strPreFY Then Exit Sub
        ' For "2013-14", the previous-year data is loaded by LoadPRYearDataFirm, which takes no
        ' year argument, in place of the recursive query.
        If strPreFY = "2013-14" Then
            LoadPRYearDataFirm()
        Else
            ' The recursive call repeats the query for strPreFY with the same assessee and
            ' business combo text. Its column test selects col 7, and it then stops at the year
            ' check above.
            LoadFirmPL(strPreFY)
        End If
    End Sub
End Class
