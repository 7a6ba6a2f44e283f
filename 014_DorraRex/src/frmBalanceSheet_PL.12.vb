' Saves one profit and loss record for the current assessee and financial year from the firm P&L
' grid into the FinPLFirm table, replacing any earlier record rather than updating it in place.
' SavePLFirm first deletes the matching rows through RunSql. It then loads the same key with
' GetTable, fills one new row from fixed cells of sprPLFirm_Sheet1 and writes it back through
' UpdateDataSet with the same select text. The form-level fields col, dr and StrSql are
' overwritten by each call, and intAssesseeNo, strFY and the business combo must already hold the
' record's key.
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    Private Sub SavePLFirm()
        ' Column 6 of the grid holds the amounts; every Cells(row, col) read below uses it, and
        ' because col is a form field its previous value is lost.
        col = 6
        ' With exactly one entry in the business combo, the delete ignores BusinessName and clears
        ' every row for this assessee and year. For example, a row saved earlier under a different
        ' business name is also removed. With zero or several entries, only the selected
        ' business's row is deleted.
        If cboBusinessPL.Items.Count = 1 Then
            StrSql = "Delete from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
        Else

            ' Single quotes are doubled so a name such as O'Neil stays inside the SQL literal; the
            ' year value is inserted as it stands.
            StrSql = "Delete from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "' "
        End If

        ' The delete has to run before the insert below, otherwise a second save of the same key
        ' would add a duplicate row instead of replacing it.
        RunSql(StrSql)

        ' After the delete this query normally returns no rows, but it gives dtPL the table's
        ' column layout. StrSql keeps this text so that UpdateDataSet works against the same
        ' query.
        StrSql = "select * from FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "' "
        Dim dtPL As DataTable = GetTable(StrSql)
        ' dr is a form-level field, so the row stays reachable after this method returns until the
        ' next assignment.
        dr = dtPL.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("FY") = strFY.ToString
        ' The raw combo text is stored here; quote doubling is only needed where the name is
        ' spliced into SQL text.
        dr("BusinessName") = cboBusinessPL.Text
        ' Val reads only the leading numeric part of the cell, so "1,200" is stored as 1 and
        ' non-numeric text as 0. Grid rows that are not read, such as 4, 6 and 8, are never
        ' stored.
        dr("SaleOfGoods") = Val(sprPLFirm_Sheet1.Cells(2, col).Value)
        dr("SaleOfService") = Val(sprPLFirm_Sheet1.Cells(3, col).Value)
        dr("OtherOperatingRevenue") = Val(sprPLFirm_Sheet1.Cells(5, col).Value)
        dr("GrossProfession") = Val(sprPLFirm_Sheet1.Cells(7, col).Value)
        dr("UnionExciseDuty") = Val(sprPLFirm_Sheet1.Cells(9, col).Value)
        dr("ServiceTax") = Val(sprPLFirm_Sheet1.Cells(10, col).Value)
        dr("VATSalesTax") = Val(sprPLFirm_Sheet1.Cells(11, col).Value)
        dr("CGST") = Val(sprPLFirm_Sheet1.Cells(12, col).Value)
        dr("SGST") = Val(sprPLFirm_Sheet1.Cells(13, col).Value)
        dr("IGST") = Val(sprPLFirm_Sheet1.Cells(14, col).Value)
        dr("UGST") = Val(sprPLFirm_Sheet1.Cells(15, col).Value)
        dr("AnyOtherTax") = Val(sprPLFirm_Sheet1.Cells(16, col).Value)
        ' Rows 20 to 30 feed the OI-suffixed and other-income columns; row 29 is skipped.
        dr("RentOI") = Val(sprPLFirm_Sheet1.Cells(20, col).Value)
        dr("CommissionOI") = Val(sprPLFirm_Sheet1.Cells(21, col).Value)
        dr("DividendOI") = Val(sprPLFirm_Sheet1.Cells(22, col).Value)
        dr("InterestOI") = Val(sprPLFirm_Sheet1.Cells(23, col).Value)
        dr("ProfitOnFixdAssetOI") = Val(sprPLFirm_Sheet1.Cells(24, col).Value)
        dr("ProfitOnSaleOfInvestmentOI") = Val(sprPLFirm_Sheet1.Cells(25, col).Value)
        dr("ProfitOnSaleOfOtherInvestmentOI") = Val(sprPLFirm_Sheet1.Cells(26, col).Value)
        dr("ProfitOnCurrFluctationOI") = Val(sprPLFirm_Sheet1.Cells(27, col).Value)
        dr("ProfitOnAgriIncome") = Val(sprPLFirm_Sheet1.Cells(28, col).Value)
        dr("ProfitOnAnyOtherIncome") = Val(sprPLFirm_Sheet1.Cells(30, col).Value)
        ' The CS columns come from rows 33 to 35 and the matching OS columns from rows 39 to 41;
        ' the order of the grid rows and of the column names must stay aligned when either
        ' changes.
        dr("RawMaterialCS") = Val(sprPLFirm_Sheet1.Cells(33, col).Value)
        dr("WorkInProgressCS") = Val(sprPLFirm_Sheet1.Cells(34, col).Value)
        dr("FinishedGoodsCS") = Val(sprPLFirm_Sheet1.Cells(35, col).Value)
        dr("RawMaterialOS") = Val(sprPLFirm_Sheet1.Cells(39, col).Value)
        dr("WorkInProgressOS") = Val(sprPLFirm_Sheet1.Cells(40, col).Value)
        dr("FinishedGoodsOS") = Val(sprPLFirm_Sheet1.Cells(41, col).Value)
        dr("Purchases") = Val(sprPLFirm_Sheet1.Cells(43, col).Value)
        dr("CustomDuty") = Val(sprPLFirm_Sheet1.Cells(45, col).Value)
        dr("CounterVailingDuty") = Val(sprPLFirm_Sheet1.Cells(46, col).Value)
        dr("SplAdditionalDuty") = Val(sprPLFirm_Sheet1.Cells(47, col).Value)
        dr("UnionExciseDutyDT") = Val(sprPLFirm_Sheet1.Cells(48, col).Value)
        dr("ServiceTaxDT") = Val(sprPLFirm_Sheet1.Cells(49, col).Value)
        dr("VatSalesTaxDT") = Val(sprPLFirm_Sheet1.Cells(50, col).Value)
        dr("CGSTOnPurchase") = Val(sprPLFirm_Sheet1.Cells(51, col).Value)
        dr("SGSTOnPurchase") = Val(sprPLFirm_Sheet1.Cells(52, col).Value)
        dr("IGSTOnPurchase") = Val(sprPLFirm_Sheet1.Cells(53, col).Value)
        dr("UGSTOnPurchase") = Val(sprPLFirm_Sheet1.Cells(54, col).Value)
        dr("AnyOtherTaxDT") = Val(sprPLFirm_Sheet1.Cells(55, col).Value)
        dr("Freight") = Val(sprPLFirm_Sheet1.Cells(57, col).Value)
        dr("ConsumptionToStores") = Val(sprPLFirm_Sheet1.Cells(58, col).Value)
        dr("PowerAndFuels") = Val(sprPLFirm_Sheet1.Cells(59, col).Value)
        dr("Rent") = Val(sprPLFirm_Sheet1.Cells(60, col).Value)
        dr("RepairToBuilding") = Val(sprPLFirm_Sheet1.Cells(61, col).Value)
        dr("RepairToMachinery") = Val(sprPLFirm_Sheet1.Cells(62, col).Value)
        dr("SalariesAndWages") = Val(sprPLFirm_Sheet1.Cells(64, col).Value)
        dr("Bonus") = Val(sprPLFirm_Sheet1.Cells(65, col).Value)
        dr("ReimbursementOfMedicalExpense") = Val(sprPLFirm_Sheet1.Cells(66, col).Value)
        dr("LeaveEncashment") = Val(sprPLFirm_Sheet1.Cells(67, col).Value)
        dr("LeaveTravelBenefit") = Val(sprPLFirm_Sheet1.Cells(68, col).Value)
        dr("ContSupernnuationFund") = Val(sprPLFirm_Sheet1.Cells(69, col).Value)
        dr("ContProvidentFund") = Val(sprPLFirm_Sheet1.Cells(70, col).Value)
        dr("ContGratuityFund") = Val(sprPLFirm_Sheet1.Cells(71, col).Value)
        dr("ContOtherFund") = Val(sprPLFirm_Sheet1.Cells(72, col).Value)
        dr("AnyOtherBenefitToEmp") = Val(sprPLFirm_Sheet1.Cells(73, col).Value)
        ' This column is also filled through Val, so a text answer such as "Yes" in row 76 is
        ' saved as 0.
        dr("WhetherCompesionatAmtPaid") = Val(sprPLFirm_Sheet1.Cells(76, col).Value)
        dr("MedicalInsurance") = Val(sprPLFirm_Sheet1.Cells(78, col).Value)
        dr("LifeInsurance") = Val(sprPLFirm_Sheet1.Cells(79, col).Value)
        dr("KeymanInsurance") = Val(sprPLFirm_Sheet1.Cells(80, col).Value)
        dr("OtherInsurance") = Val(sprPLFirm_Sheet1.Cells(81, col).Value)
        dr("WorkMenStaffExpense") = Val(sprPLFirm_Sheet1.Cells(83, col).Value)
        dr("Entertainment") = Val(sprPLFirm_Sheet1.Cells(84, col).Value)
        dr("Hospitality") = Val(sprPLFirm_Sheet1.Cells(85, col).Value)
        dr("Conference") = Val(sprPLFirm_Sheet1.Cells(86, col).Value)
        dr("SalesPromotion") = Val(sprPLFirm_Sheet1.Cells(87, col).Value)
        dr("Advertisement") = Val(sprPLFirm_Sheet1.Cells(88, col).Value)
        dr("CommissionForeignComp") = Val(sprPLFirm_Sheet1.Cells(90, col).Value)
        dr("CommissionOther") = Val(sprPLFirm_Sheet1.Cells(91, col).Value)
        dr("RoyaltyForeignComp") = Val(sprPLFirm_Sheet1.Cells(94, col).Value)
        dr("RoyaltyOther") = Val(sprPLFirm_Sheet1.Cells(95, col).Value)
        dr("ConsultForeignComp") = Val(sprPLFirm_Sheet1.Cells(98, col).Value)
        dr("ConsultOther") = Val(sprPLFirm_Sheet1.Cells(99, col).Value)
        dr("HotelLodging") = Val(sprPLFirm_Sheet1.Cells(101, col).Value)
        dr("TravellingExpense") = Val(sprPLFirm_Sheet1.Cells(102, col).Value)
        dr("ForeignTravellingExpense") = Val(sprPLFirm_Sheet1.Cells(103, col).Value)
        dr("ConveyanceExpense") = Val(sprPLFirm_Sheet1.Cells(104, col).Value)
        dr("TelephoneExpense") = Val(sprPLFirm_Sheet1.Cells(105, col).Value)
        dr("GuestHouseExpense") = Val(sprPLFirm_Sheet1.Cells(106, col).Value)
        dr("ClubExpense") = Val(sprPLFirm_Sheet1.Cells(107, col).Value)
        dr("FestivalExpense") = Val(sprPLFirm_Sheet1.Cells(108, col).Value)
        dr("Scholarship") = Val(sprPLFirm_Sheet1.Cells(109, col).Value)
        dr("Gift") = Val(sprPLFirm_Sheet1.Cells(110, col).Value)
        dr("Donation") = Val(sprPLFirm_Sheet1.Cells(111, col).Value)
        dr("UnionExciseDutyGT") = Val(sprPLFirm_Sheet1.Cells(113, col).Value)
        dr("ServiceTaxGT") = Val(sprPLFirm_Sheet1.Cells(114, col).Value)
        dr("VatSalesGT") = Val(sprPLFirm_Sheet1.Cells(115, col).Value)
        dr("CessGT") = Val(sprPLFirm_Sheet1.Cells(116, col).Value)
        dr("CGSTPaid") = Val(sprPLFirm_Sheet1.Cells(117, col).Value)
        dr("SGSTPaid") = Val(sprPLFirm_Sheet1.Cells(118, col).Value)
        dr("IGSTPaid") = Val(sprPLFirm_Sheet1.Cells(119, col).Value)
        dr("UGSTPaid") = Val(sprPLFirm_Sheet1.Cells(120, col).Value)
        dr("AnyOtherCessGT") = Val(sprPLFirm_Sheet1.Cells(121, col).Value)
        dr("AuditFee") = Val(sprPLFirm_Sheet1.Cells(123, col).Value)
        dr("SalaryRenumeration") = Val(sprPLFirm_Sheet1.Cells(124, col).Value)
        dr("OtherExpenses") = Val(sprPLFirm_Sheet1.Cells(126, col).Value)
        ' Row 128 and its two sub-rows 129 and 130 are stored independently; nothing here checks
        ' that the parts add up to the total.
        dr("BadDebts") = Val(sprPLFirm_Sheet1.Cells(128, col).Value)
        dr("BadDebtOneLakhMore") = Val(sprPLFirm_Sheet1.Cells(129, col).Value)
        dr("BadDebtOneLakhLess") = Val(sprPLFirm_Sheet1.Cells(130, col).Value)
        dr("ProvisoForDoubtfulDebt") = Val(sprPLFirm_Sheet1.Cells(132, col).Value)
        dr("OtherProvision") = Val(sprPLFirm_Sheet1.Cells(133, col).Value)
        dr("InterestForeignComp") = Val(sprPLFirm_Sheet1.Cells(137, col).Value)
        dr("InterstOthers") = Val(sprPLFirm_Sheet1.Cells(138, col).Value)
        dr("InterestAmountInindia") = Val(sprPLFirm_Sheet1.Cells(140, col).Value)
        dr("InterestOthersInIndia") = Val(sprPLFirm_Sheet1.Cells(141, col).Value)
        dr("Depreciation") = Val(sprPLFirm_Sheet1.Cells(143, col).Value)
        dr("CurrentTaxProvision") = Val(sprPLFirm_Sheet1.Cells(145, col).Value)
        dr("DeferredTaxProvision") = Val(sprPLFirm_Sheet1.Cells(146, col).Value)
        dr("BFLossesFrmPreviousYr") = Val(sprPLFirm_Sheet1.Cells(148, col).Value)
        dr("ReservedAndSurplus") = Val(sprPLFirm_Sheet1.Cells(150, col).Value)
        ' The receipt, profit and expense figures in rows 153 to 163 are copied as the grid shows
        ' them and are not recomputed from the detail rows above.
        dr("GrossReceipt") = Val(sprPLFirm_Sheet1.Cells(153, col).Value)
        dr("GrossReceiptsAcc") = Val(sprPLFirm_Sheet1.Cells(154, col).Value)
        dr("GrossReceiptsOth") = Val(sprPLFirm_Sheet1.Cells(155, col).Value)
        dr("GrossProfit") = Val(sprPLFirm_Sheet1.Cells(156, col).Value)
        dr("GrossExpenses") = Val(sprPLFirm_Sheet1.Cells(157, col).Value)
        dr("NetProfit") = Val(sprPLFirm_Sheet1.Cells(158, col).Value)
        dr("GrossReceiptsProfession") = Val(sprPLFirm_Sheet1.Cells(160, col).Value)
        dr("GrossProfitProfession") = Val(sprPLFirm_Sheet1.Cells(161, col).Value)
        dr("ExpencesPYProfession") = Val(sprPLFirm_Sheet1.Cells(162, col).Value)
        dr("NetProfitPYProfession") = Val(sprPLFirm_Sheet1.Cells(163, col).Value)
        ' The single new row is added locally first; nothing reaches the database until
        ' UpdateDataSet runs with the same select text.
        dtPL.Rows.Add(dr)
        UpdateDataSet(StrSql, dtPL)
        ' The table is disposed only after the write, and the form field dr still refers to the
        ' row.
        dtPL.Dispose()
        ' An empty business name selects the shorter message. The year shown comes from
        ' cboFY.Text, while the SQL used strFY, so the two must match for the message to be
        ' accurate.
        If cboBusinessPL.Text = "" Then
            ShowMessage("Profit & Loss Account for FY " & cboFY.Text & " Saved Successfully")
        Else
            ShowMessage("Profit & Loss Account of " & cboBusinessPL.Text & " for FY " & cboFY.Text & " Saved Successfully")
        End If
    End Sub
End Class
