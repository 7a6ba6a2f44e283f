' Saves the profit and loss figures for the current assessee and financial year from the PL
' spreadsheet into the FinIASPL table as one row. The click handler first deletes any stored row
' for that assessee and year. It then selects with the same filter to get an empty table that
' carries the FinIASPL columns. It fills one new row from fixed grid row indexes in a single
' column, and hands the table back to UpdateDataSet with the same select text. StrSql,
' intAssesseeNo and strFY are declared outside this method, so their values at click time decide
' which record is replaced.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

#Region "PL Statement Save"
    '***************** PL SAVE **********************

    Private Sub btnSavePL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePL.Click
        ' Every amount is read from the same sheet column, index 6 in FarPoint's zero-based
        ' numbering; only the row index changes from field to field.
        Dim intCol As Short
        Dim ds As DataTable
        intCol = 6
        ds = New DataTable

        ' The whole record is replaced rather than edited in place, so the delete must run before
        ' the insert below, or a second row for the same assessee and year would be added. Single
        ' quotes in strFY are doubled so an apostrophe cannot close the SQL literal early.
        StrSql = "Delete from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Call RunSql(StrSql)

        ' Straight after the delete, this filter matches no rows, so the returned table serves as
        ' a column template for the new row. The same text in StrSql is passed to UpdateDataSet at
        ' the end, so it must stay a select on FinIASPL.
        StrSql = "Select * from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        ds = New DataTable
        ds = GetTable(StrSql)

        ' NewRow builds its columns from the fetched schema, so each name assigned below must be a
        ' real FinIASPL column, or the DataRow indexer throws and nothing is inserted.
        Dim newRow As DataRow = ds.NewRow

        newRow("AssesseeNo") = intAssesseeNo.ToString
        ' Both key columns are stored as text taken from the form-level values, matching the
        ' filter used for the delete.
        newRow("FY") = strFY.ToString
        ' Val reads only the leading numeric part of a cell's text, so "250abc" gives 250, and
        ' blank or non-numeric text gives 0. A missing entry is therefore saved as zero, not as
        ' null. Grid rows 7 and 8 sit between these groups and are not stored.
        newRow("GrossReceiptSales") = Val(sprPLComp_Sheet1.Cells(2, intCol).Value)
        newRow("GrossReceiptService") = Val(sprPLComp_Sheet1.Cells(3, intCol).Value)
        newRow("GrossReceiptRevenue") = Val(sprPLComp_Sheet1.Cells(4, intCol).Value)
        newRow("GrossReceiptInterest") = Val(sprPLComp_Sheet1.Cells(5, intCol).Value)
        newRow("GrossReceiptFinancial") = Val(sprPLComp_Sheet1.Cells(6, intCol).Value)
        ' Duty and tax rows 9 to 16 follow. Rows 17 to 19 are skipped before the next group.
        newRow("UnionExciseDuties") = Val(sprPLComp_Sheet1.Cells(9, intCol).Value)
        newRow("ServiceTax") = Val(sprPLComp_Sheet1.Cells(10, intCol).Value)
        newRow("VAT") = Val(sprPLComp_Sheet1.Cells(11, intCol).Value)
        newRow("CGST") = Val(sprPLComp_Sheet1.Cells(12, intCol).Value)
        newRow("SGST") = Val(sprPLComp_Sheet1.Cells(13, intCol).Value)
        newRow("IGST") = Val(sprPLComp_Sheet1.Cells(14, intCol).Value)
        newRow("UGST") = Val(sprPLComp_Sheet1.Cells(15, intCol).Value)
        newRow("AnyOtherDuty") = Val(sprPLComp_Sheet1.Cells(16, intCol).Value)
        ' Other income runs from row 20 to row 29. Rows 30 and 31 are not read.
        newRow("Interest") = Val(sprPLComp_Sheet1.Cells(20, intCol).Value)
        newRow("Dividend") = Val(sprPLComp_Sheet1.Cells(21, intCol).Value)
        newRow("ProfitOnSaleOfFixedAsset") = Val(sprPLComp_Sheet1.Cells(22, intCol).Value)
        newRow("ProfitOnSaleOnInvest") = Val(sprPLComp_Sheet1.Cells(23, intCol).Value)
        newRow("ProfitOnSaleOfOtherInvestment") = Val(sprPLComp_Sheet1.Cells(24, intCol).Value)
        newRow("Rent") = Val(sprPLComp_Sheet1.Cells(25, intCol).Value)
        newRow("CommissionOthIncome") = Val(sprPLComp_Sheet1.Cells(26, intCol).Value)
        newRow("ProfitOnCurrencyFluctuation") = Val(sprPLComp_Sheet1.Cells(27, intCol).Value)
        newRow("AgricultureIncome") = Val(sprPLComp_Sheet1.Cells(28, intCol).Value)
        newRow("AnyOtherIncome") = Val(sprPLComp_Sheet1.Cells(29, intCol).Value)
        ' Closing stock uses rows 32 to 34 and opening stock uses rows 38 to 40. Rows 35 to 37 and
        ' 41 are not saved.
        newRow("ClosingStock") = Val(sprPLComp_Sheet1.Cells(32, intCol).Value)
        newRow("ClosingStockWorkInProgress") = Val(sprPLComp_Sheet1.Cells(33, intCol).Value)
        newRow("ClosingStockFinishedGood") = Val(sprPLComp_Sheet1.Cells(34, intCol).Value)
        newRow("OpeningStock") = Val(sprPLComp_Sheet1.Cells(38, intCol).Value)
        newRow("OpeningStockWorkInProgress") = Val(sprPLComp_Sheet1.Cells(39, intCol).Value)
        newRow("OpeningStockFinishedGood") = Val(sprPLComp_Sheet1.Cells(40, intCol).Value)
        newRow("Purchases") = Val(sprPLComp_Sheet1.Cells(42, intCol).Value)
        ' Duties and taxes on purchases use rows 44 to 54. Row 43 between Purchases and these
        ' lines is skipped.
        newRow("CustomDuty") = Val(sprPLComp_Sheet1.Cells(44, intCol).Value)
        newRow("CounterVailingDuty") = Val(sprPLComp_Sheet1.Cells(45, intCol).Value)
        newRow("SpecialAdditionalDuty") = Val(sprPLComp_Sheet1.Cells(46, intCol).Value)
        newRow("UnionExciseDutyOnPurchase") = Val(sprPLComp_Sheet1.Cells(47, intCol).Value)
        newRow("ServiceTaxOnPurchase") = Val(sprPLComp_Sheet1.Cells(48, intCol).Value)
        newRow("VATOnPurchase") = Val(sprPLComp_Sheet1.Cells(49, intCol).Value)
        newRow("CGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(50, intCol).Value)
        newRow("SGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(51, intCol).Value)
        newRow("IGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(52, intCol).Value)
        newRow("UGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(53, intCol).Value)
        newRow("AnyOtherTaxPaid") = Val(sprPLComp_Sheet1.Cells(54, intCol).Value)
        newRow("Freight") = Val(sprPLComp_Sheet1.Cells(56, intCol).Value)
        newRow("Consumption") = Val(sprPLComp_Sheet1.Cells(57, intCol).Value)
        newRow("PowerAndFuel") = Val(sprPLComp_Sheet1.Cells(58, intCol).Value)
        newRow("Rents") = Val(sprPLComp_Sheet1.Cells(59, intCol).Value)
        newRow("RepairsToBuilding") = Val(sprPLComp_Sheet1.Cells(60, intCol).Value)
        newRow("RepairsToMachinery") = Val(sprPLComp_Sheet1.Cells(61, intCol).Value)
        ' Employee cost rows 63 to 72 are stored individually. Rows 62, 73 and 74 are not read, so
        ' the grid layout must keep these exact offsets.
        newRow("SalaryAndWages") = Val(sprPLComp_Sheet1.Cells(63, intCol).Value)
        newRow("Bonus") = Val(sprPLComp_Sheet1.Cells(64, intCol).Value)
        newRow("Reimbursement") = Val(sprPLComp_Sheet1.Cells(65, intCol).Value)
        newRow("LeaveEncashment") = Val(sprPLComp_Sheet1.Cells(66, intCol).Value)
        newRow("LeaveTravelBenefit") = Val(sprPLComp_Sheet1.Cells(67, intCol).Value)
        newRow("ContributionToSuperAnnuation") = Val(sprPLComp_Sheet1.Cells(68, intCol).Value)
        newRow("ContributionToRecgPF") = Val(sprPLComp_Sheet1.Cells(69, intCol).Value)
        newRow("ContributionToGradutyFund") = Val(sprPLComp_Sheet1.Cells(70, intCol).Value)
        newRow("ContributionToOtherFund") = Val(sprPLComp_Sheet1.Cells(71, intCol).Value)
        newRow("AnyOtherBenefit") = Val(sprPLComp_Sheet1.Cells(72, intCol).Value)
        newRow("FBTPaid") = Val(sprPLComp_Sheet1.Cells(75, intCol).Value)
        ' Insurance uses rows 77 to 80 and the expense lines that follow start at row 82. Moving a
        ' grid row shifts every later mapping unless these indexes are changed with it.
        newRow("MedicalInsurance") = Val(sprPLComp_Sheet1.Cells(77, intCol).Value)
        newRow("LIP") = Val(sprPLComp_Sheet1.Cells(78, intCol).Value)
        newRow("KeyMansInsurance") = Val(sprPLComp_Sheet1.Cells(79, intCol).Value)
        newRow("OtherInsurance") = Val(sprPLComp_Sheet1.Cells(80, intCol).Value)
        newRow("WorkExpences") = Val(sprPLComp_Sheet1.Cells(82, intCol).Value)
        newRow("Entertainment") = Val(sprPLComp_Sheet1.Cells(83, intCol).Value)
        newRow("Hospitality") = Val(sprPLComp_Sheet1.Cells(84, intCol).Value)
        newRow("Conference") = Val(sprPLComp_Sheet1.Cells(85, intCol).Value)
        newRow("SalesAndPromotion") = Val(sprPLComp_Sheet1.Cells(86, intCol).Value)
        newRow("Advertisement") = Val(sprPLComp_Sheet1.Cells(87, intCol).Value)
        newRow("Commission") = Val(sprPLComp_Sheet1.Cells(89, intCol).Value)
        newRow("CommissionOthers") = Val(sprPLComp_Sheet1.Cells(90, intCol).Value)
        newRow("RoyaltyNonResident") = Val(sprPLComp_Sheet1.Cells(93, intCol).Value)
        newRow("RoyaltyOthers") = Val(sprPLComp_Sheet1.Cells(94, intCol).Value)
        newRow("ProfessionalNonResident") = Val(sprPLComp_Sheet1.Cells(97, intCol).Value)
        newRow("ProfessionalOthers") = Val(sprPLComp_Sheet1.Cells(98, intCol).Value)
        newRow("HotelBoarding") = Val(sprPLComp_Sheet1.Cells(100, intCol).Value)
        newRow("TravelingExpences") = Val(sprPLComp_Sheet1.Cells(101, intCol).Value)
        newRow("TravelingExpencesInclude") = Val(sprPLComp_Sheet1.Cells(102, intCol).Value)
        newRow("ConveyanceExpences") = Val(sprPLComp_Sheet1.Cells(103, intCol).Value)
        newRow("TelephoneExpences") = Val(sprPLComp_Sheet1.Cells(104, intCol).Value)
        newRow("GuestHouseExpences") = Val(sprPLComp_Sheet1.Cells(105, intCol).Value)
        newRow("ClubExpences") = Val(sprPLComp_Sheet1.Cells(106, intCol).Value)
        newRow("FestivalCelebrationExpences") = Val(sprPLComp_Sheet1.Cells(107, intCol).Value)
        newRow("ScholarShip") = Val(sprPLComp_Sheet1.Cells(108, intCol).Value)
        newRow("Gift") = Val(sprPLComp_Sheet1.Cells(109, intCol).Value)
        newRow("Donation") = Val(sprPLComp_Sheet1.Cells(110, intCol).Value)
        ' Rates and taxes paid use rows 112 to 120. Audit fee and the bad-debt lines follow from
        ' row 122.
        newRow("UnionExciseDutyTaxPaid") = Val(sprPLComp_Sheet1.Cells(112, intCol).Value)
        newRow("ServiceTaxPaid") = Val(sprPLComp_Sheet1.Cells(113, intCol).Value)
        newRow("VATPaid") = Val(sprPLComp_Sheet1.Cells(114, intCol).Value)
        newRow("CessPaid") = Val(sprPLComp_Sheet1.Cells(115, intCol).Value)
        newRow("CGSTPaid") = Val(sprPLComp_Sheet1.Cells(116, intCol).Value)
        newRow("SGSTPaid") = Val(sprPLComp_Sheet1.Cells(117, intCol).Value)
        newRow("IGSTPaid") = Val(sprPLComp_Sheet1.Cells(118, intCol).Value)
        newRow("UGSTPaid") = Val(sprPLComp_Sheet1.Cells(119, intCol).Value)
        newRow("AnyOtherRatePaid") = Val(sprPLComp_Sheet1.Cells(120, intCol).Value)
        newRow("AuditFee") = Val(sprPLComp_Sheet1.Cells(122, intCol).Value)
        newRow("OtherExpences") = Val(sprPLComp_Sheet1.Cells(123, intCol).Value)
        newRow("BadDebts") = Val(sprPLComp_Sheet1.Cells(124, intCol).Value)
        newRow("BadDebtsMoreThanLakh") = Val(sprPLComp_Sheet1.Cells(125, intCol).Value)
        newRow("BadDebtsLessThanLakh") = Val(sprPLComp_Sheet1.Cells(126, intCol).Value)
        newRow("ProvisionForBadDebts") = Val(sprPLComp_Sheet1.Cells(128, intCol).Value)
        newRow("OtherProvision") = Val(sprPLComp_Sheet1.Cells(129, intCol).Value)
        ' Interest and depreciation come from rows 132, 133 and 135. The tax and appropriation
        ' lines that follow run from row 137 to row 147.
        newRow("InterestAmount") = Val(sprPLComp_Sheet1.Cells(132, intCol).Value)
        newRow("InterestOthers") = Val(sprPLComp_Sheet1.Cells(133, intCol).Value)
        newRow("DepreciationAmount") = Val(sprPLComp_Sheet1.Cells(135, intCol).Value)
        newRow("ProvisionForCurrentTax") = Val(sprPLComp_Sheet1.Cells(137, intCol).Value)
        newRow("ProfitForDeferredTax") = Val(sprPLComp_Sheet1.Cells(138, intCol).Value)
        newRow("ProfitAfterTax") = Val(sprPLComp_Sheet1.Cells(139, intCol).Value)
        newRow("BalanceBFFromPreviousYear") = Val(sprPLComp_Sheet1.Cells(140, intCol).Value)
        newRow("TransferToReserveSurplus") = Val(sprPLComp_Sheet1.Cells(143, intCol).Value)
        newRow("Proposeddividend") = Val(sprPLComp_Sheet1.Cells(144, intCol).Value)
        newRow("taxondividend") = Val(sprPLComp_Sheet1.Cells(145, intCol).Value)
        newRow("taxondividendearlyyrs") = Val(sprPLComp_Sheet1.Cells(146, intCol).Value)
        newRow("AnyOtherApp") = Val(sprPLComp_Sheet1.Cells(147, intCol).Value)
        ' The comprehensive income items come from two blocks, rows 152 to 158 and 161 to 166.
        ' Rows 159 and 160 between them are skipped.
        newRow("ComprehensiveSurplus") = Val(sprPLComp_Sheet1.Cells(152, intCol).Value)
        newRow("ComprehensiveRemeasurement") = Val(sprPLComp_Sheet1.Cells(153, intCol).Value)
        newRow("ComprehensiveEquity") = Val(sprPLComp_Sheet1.Cells(154, intCol).Value)
        newRow("ComprehensiveFairValue") = Val(sprPLComp_Sheet1.Cells(155, intCol).Value)
        newRow("ComprehensiveShare") = Val(sprPLComp_Sheet1.Cells(156, intCol).Value)
        newRow("ComprehensiveOtherExpenses") = Val(sprPLComp_Sheet1.Cells(157, intCol).Value)
        newRow("ComprehensiveIncomeTax") = Val(sprPLComp_Sheet1.Cells(158, intCol).Value)
        newRow("ComprehensiveExchange") = Val(sprPLComp_Sheet1.Cells(161, intCol).Value)
        newRow("ComprehensiveDebit") = Val(sprPLComp_Sheet1.Cells(162, intCol).Value)
        newRow("ComprehensiveEffective") = Val(sprPLComp_Sheet1.Cells(163, intCol).Value)
        newRow("ComprehensiveOCIShare") = Val(sprPLComp_Sheet1.Cells(164, intCol).Value)
        newRow("ComprehensiveOtherExpenses2") = Val(sprPLComp_Sheet1.Cells(165, intCol).Value)
        newRow("ComprehensiveIncomeTax2") = Val(sprPLComp_Sheet1.Cells(166, intCol).Value)
        ' The last four fields come from rows 170 to 173, the deepest rows read. The sheet must
        ' have at least 174 rows, or these cell reads fail.
        newRow("RegularBookGrossReceipt") = Val(sprPLComp_Sheet1.Cells(170, intCol).Value)
        newRow("RegularBookGrossProfit") = Val(sprPLComp_Sheet1.Cells(171, intCol).Value)
        newRow("RegularBookExpenses") = Val(sprPLComp_Sheet1.Cells(172, intCol).Value)
        newRow("RegularBookNetProfit") = Val(sprPLComp_Sheet1.Cells(173, intCol).Value)
        ' Adding the row to the table puts it in the Added state, so it is the only pending change
        ' in the table handed on below.
        ds.Rows.Add(newRow)
        ' The table and its select text go to UpdateDataSet together. If this call throws, nothing
        ' here restores the row removed by the delete at the top.
        Call UpdateDataSet(StrSql, ds)
        ds.Dispose()
        ' The message is reached only when the delete, select and update return without an
        ' exception, because this handler catches none.
        ShowMessage("Profit & Loss Account Saved Successfully")
    End Sub

#End Region
End Class
