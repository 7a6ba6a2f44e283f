' Loads the previous financial year's saved profit-and-loss record for the current assessee and
' the selected business, and copies it into column 7 of three spreadsheet sheets: manufacturing
' account, trading account and profit-and-loss account. One query fetches the record, and each
' database column is written to a fixed row on its sheet. If no record exists, or depreciation is
' still zero and auto-populate is off, depreciation is taken from PopulateDepreciationValue
' instead. The three sheet change handlers then run, so the sheets recalculate with the loaded
' figures.
Imports System.Data
Imports System.Data.Odbc
Imports Word = Microsoft.Office.Interop.Word
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler that fills the previous-year column. It reads the assessee number, the previous
    ''' financial year string and the business combo text, all set elsewhere. Cells are addressed as
    ''' (row, column), and every write in this method goes to column 7. Rows not written here keep
    ''' whatever they already held. Any figures a user typed into those cells are overwritten
    ''' without confirmation.
    ''' </summary>
    Private Sub ViewPreviousYearPLDataForIndividualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewPreviousYearPLDataForIndividualToolStripMenuItem.Click
        ' The notice appears before the query runs, so the user sees it whether or not a saved
        ' record exists.
        ShowMessage("If Previous FY Data has filled in the P/L then It will show P/L Data in Previous Year Column.")
        ' The business name is embedded in a quoted SQL literal, so each apostrophe is doubled to
        ' keep the literal well formed. For example, A's Shop becomes A''s Shop. The assessee
        ' number and year are inserted as they stand.
        StrSql = "Select * from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString() & "' and FY='" & strPreFY.ToString() & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"

        ' Only the first row of the returned table is read below. If several rows match the three
        ' keys, the others are ignored.
        Dim Dt As DataTable = GetTable(StrSql)
        ' With a saved record, every mapped field is copied. With none, the Else branch below sets
        ' only depreciation.
        If Dt.Rows.Count > 0 Then

            ' Val parses the leading numeric part of the text and yields a Double. For example,
            ' "1250.50" gives 1250.5 and "12abc" gives 12. A DBNull field turns into an empty
            ' string, and Val of that is 0, so a missing amount shows as zero rather than raising
            ' an error. The doubled ToString returns the same string.
            sprManu_Ac_Ind_Sheet1.Cells(1, 7).Value = Val(Dt.Rows(0).Item("OpeningStockRawMaterial").ToString.ToString)
            sprManu_Ac_Ind_Sheet1.Cells(2, 7).Value = Val(Dt.Rows(0).Item("OpeningStockWork").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(4, 7).Value = Val(Dt.Rows(0).Item("manu_Purchase").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(5, 7).Value = Val(Dt.Rows(0).Item("manu_DirectWages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(7, 7).Value = Val(Dt.Rows(0).Item("manu_Carriageinward").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(8, 7).Value = Val(Dt.Rows(0).Item("manu_Power").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(9, 7).Value = Val(Dt.Rows(0).Item("manu_OtherDirect").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(12, 7).Value = Val(Dt.Rows(0).Item("manu_Indirectwages").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(13, 7).Value = Val(Dt.Rows(0).Item("manu_FactoryRent").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(14, 7).Value = Val(Dt.Rows(0).Item("manu_FactoryInsu").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(15, 7).Value = Val(Dt.Rows(0).Item("manu_FactoryFuel").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(16, 7).Value = Val(Dt.Rows(0).Item("manu_FactoryGen").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(17, 7).Value = Val(Dt.Rows(0).Item("manu_Depreciation").ToString)
            ' Closing raw-material and work-in-progress stock go to rows 21 and 22. Rows skipped
            ' between the writes on this sheet are left untouched.
            sprManu_Ac_Ind_Sheet1.Cells(21, 7).Value = Val(Dt.Rows(0).Item("ClosingStockRawMaterial").ToString)
            sprManu_Ac_Ind_Sheet1.Cells(22, 7).Value = Val(Dt.Rows(0).Item("ClosingStockWork").ToString)

            ' The trading sheet mapping starts at row 2. Rows 2–4 take sales of goods, sales of
            ' services and other operating revenue; row 6 takes gross receipts from profession.
            spr_Trading_Ind_Sheet1.Cells(2, 7).Value = Val(Dt.Rows(0).Item("Salesofgoods").ToString)
            spr_Trading_Ind_Sheet1.Cells(3, 7).Value = Val(Dt.Rows(0).Item("Salesofservices").ToString)
            spr_Trading_Ind_Sheet1.Cells(4, 7).Value = Val(Dt.Rows(0).Item("Otheroperating").ToString)
            spr_Trading_Ind_Sheet1.Cells(6, 7).Value = Val(Dt.Rows(0).Item("GrossProfession").ToString)
            ' Rows 8–15 hold the duties and taxes recorded on sales, one database column per row.
            spr_Trading_Ind_Sheet1.Cells(8, 7).Value = Val(Dt.Rows(0).Item("UnionExciseDuties").ToString)
            spr_Trading_Ind_Sheet1.Cells(9, 7).Value = Val(Dt.Rows(0).Item("ServiceTax").ToString)
            spr_Trading_Ind_Sheet1.Cells(10, 7).Value = Val(Dt.Rows(0).Item("VAT").ToString)
            spr_Trading_Ind_Sheet1.Cells(11, 7).Value = Val(Dt.Rows(0).Item("CGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(12, 7).Value = Val(Dt.Rows(0).Item("SGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(13, 7).Value = Val(Dt.Rows(0).Item("IGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(14, 7).Value = Val(Dt.Rows(0).Item("UGST").ToString)
            spr_Trading_Ind_Sheet1.Cells(15, 7).Value = Val(Dt.Rows(0).Item("AnyOtherDuty").ToString)
            ' Closing stock of finished goods comes before opening stock and purchases in the row
            ' order: rows 18, 20 and 21.
            spr_Trading_Ind_Sheet1.Cells(18, 7).Value = Val(Dt.Rows(0).Item("ClosingStockFinished").ToString)
            spr_Trading_Ind_Sheet1.Cells(20, 7).Value = Val(Dt.Rows(0).Item("OpeningStockFinished").ToString)
            spr_Trading_Ind_Sheet1.Cells(21, 7).Value = Val(Dt.Rows(0).Item("Purchases").ToString)
            spr_Trading_Ind_Sheet1.Cells(23, 7).Value = Val(Dt.Rows(0).Item("tra_Carriageinward").ToString)
            spr_Trading_Ind_Sheet1.Cells(24, 7).Value = Val(Dt.Rows(0).Item("tra_power").ToString)
            spr_Trading_Ind_Sheet1.Cells(25, 7).Value = Val(Dt.Rows(0).Item("tra_otherExpe").ToString)
            ' Rows 28–38 hold the duties and taxes recorded on purchases. They mirror the
            ' sales-side duty rows above with separate columns.
            spr_Trading_Ind_Sheet1.Cells(28, 7).Value = Val(Dt.Rows(0).Item("CustomDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(29, 7).Value = Val(Dt.Rows(0).Item("CounterVailingDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(30, 7).Value = Val(Dt.Rows(0).Item("SpecialAdditionalDuty").ToString)
            spr_Trading_Ind_Sheet1.Cells(31, 7).Value = Val(Dt.Rows(0).Item("UnionExciseDutyOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(32, 7).Value = Val(Dt.Rows(0).Item("ServiceTaxOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(33, 7).Value = Val(Dt.Rows(0).Item("VATOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(34, 7).Value = Val(Dt.Rows(0).Item("CGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(35, 7).Value = Val(Dt.Rows(0).Item("SGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(36, 7).Value = Val(Dt.Rows(0).Item("IGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(37, 7).Value = Val(Dt.Rows(0).Item("UGSTOnPurchase").ToString)
            spr_Trading_Ind_Sheet1.Cells(38, 7).Value = Val(Dt.Rows(0).Item("AnyOtherTaxPaid").ToString)
            ' Intraday and F&O turnover and income go to rows 42–45 at the end of the trading
            ' sheet.
            spr_Trading_Ind_Sheet1.Cells(42, 7).Value = Val(Dt.Rows(0).Item("IntraDayTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(43, 7).Value = Val(Dt.Rows(0).Item("IntraDayIncome").ToString)
            spr_Trading_Ind_Sheet1.Cells(44, 7).Value = Val(Dt.Rows(0).Item("FNOTurnover").ToString)
            spr_Trading_Ind_Sheet1.Cells(45, 7).Value = Val(Dt.Rows(0).Item("FNOIncome").ToString)

            ' The profit-and-loss sheet mapping begins here. Income items occupy rows 2–12, and
            ' expense items start at row 15.
            sprPLAccountInd_Sheet1.Cells(2, 7).Value = Val(Dt.Rows(0).Item("Rent").ToString)
            sprPLAccountInd_Sheet1.Cells(3, 7).Value = Val(Dt.Rows(0).Item("CommissionOthIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(4, 7).Value = Val(Dt.Rows(0).Item("Dividend").ToString)
            sprPLAccountInd_Sheet1.Cells(5, 7).Value = Val(Dt.Rows(0).Item("Interest").ToString)
            sprPLAccountInd_Sheet1.Cells(6, 7).Value = Val(Dt.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString)
            sprPLAccountInd_Sheet1.Cells(7, 7).Value = Val(Dt.Rows(0).Item("ProfitOnSaleOnInvest").ToString)
            sprPLAccountInd_Sheet1.Cells(8, 7).Value = Val(Dt.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLAccountInd_Sheet1.Cells(9, 7).Value = Val(Dt.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString)
            sprPLAccountInd_Sheet1.Cells(10, 7).Value = Val(Dt.Rows(0).Item("Inv_FMV").ToString)
            sprPLAccountInd_Sheet1.Cells(11, 7).Value = Val(Dt.Rows(0).Item("AgricultureIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(12, 7).Value = Val(Dt.Rows(0).Item("AnyOtherIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(15, 7).Value = Val(Dt.Rows(0).Item("Freight").ToString)
            sprPLAccountInd_Sheet1.Cells(16, 7).Value = Val(Dt.Rows(0).Item("Consumption").ToString)
            sprPLAccountInd_Sheet1.Cells(17, 7).Value = Val(Dt.Rows(0).Item("PowerAndFuel").ToString)
            sprPLAccountInd_Sheet1.Cells(18, 7).Value = Val(Dt.Rows(0).Item("Rents").ToString)
            sprPLAccountInd_Sheet1.Cells(19, 7).Value = Val(Dt.Rows(0).Item("RepairsToBuilding").ToString)
            sprPLAccountInd_Sheet1.Cells(20, 7).Value = Val(Dt.Rows(0).Item("RepairsToMachinery").ToString)
            ' Rows 22–31 hold the salary and employee-benefit breakdown.
            sprPLAccountInd_Sheet1.Cells(22, 7).Value = Val(Dt.Rows(0).Item("SalaryAndWages").ToString)
            sprPLAccountInd_Sheet1.Cells(23, 7).Value = Val(Dt.Rows(0).Item("Bonus").ToString)
            sprPLAccountInd_Sheet1.Cells(24, 7).Value = Val(Dt.Rows(0).Item("Reimbursement").ToString)
            sprPLAccountInd_Sheet1.Cells(25, 7).Value = Val(Dt.Rows(0).Item("LeaveEncashment").ToString)
            sprPLAccountInd_Sheet1.Cells(26, 7).Value = Val(Dt.Rows(0).Item("LeaveTravelBenefit").ToString)
            sprPLAccountInd_Sheet1.Cells(27, 7).Value = Val(Dt.Rows(0).Item("ContributionToSuperAnnuation").ToString)
            sprPLAccountInd_Sheet1.Cells(28, 7).Value = Val(Dt.Rows(0).Item("ContributionToRecgPF").ToString)
            sprPLAccountInd_Sheet1.Cells(29, 7).Value = Val(Dt.Rows(0).Item("ContributionToGradutyFund").ToString)
            sprPLAccountInd_Sheet1.Cells(30, 7).Value = Val(Dt.Rows(0).Item("ContributionToOtherFund").ToString)
            sprPLAccountInd_Sheet1.Cells(31, 7).Value = Val(Dt.Rows(0).Item("AnyOtherBenefit").ToString)
            ' This write goes through Text rather than Value, so the cell receives the Double from
            ' Val converted to its string form. For example, a stored "1" is written as the text
            ' 1.
            sprPLAccountInd_Sheet1.Cells(33, 7).Text = Val(Dt.Rows(0).Item("CompenstionYesNo").ToString)
            ' The amount that goes with the yes/no field sits one row below it, in row 34.
            sprPLAccountInd_Sheet1.Cells(34, 7).Value = Val(Dt.Rows(0).Item("AmountIfYes").ToString)
            ' Insurance items fill rows 36–39, and the entertainment and promotion group follows
            ' from row 41.
            sprPLAccountInd_Sheet1.Cells(36, 7).Value = Val(Dt.Rows(0).Item("MedicalInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(37, 7).Value = Val(Dt.Rows(0).Item("LIP").ToString)
            sprPLAccountInd_Sheet1.Cells(38, 7).Value = Val(Dt.Rows(0).Item("KeyMansInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(39, 7).Value = Val(Dt.Rows(0).Item("OtherInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(41, 7).Value = Val(Dt.Rows(0).Item("WorkExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(42, 7).Value = Val(Dt.Rows(0).Item("Entertainment").ToString)
            sprPLAccountInd_Sheet1.Cells(43, 7).Value = Val(Dt.Rows(0).Item("Hospitality").ToString)
            sprPLAccountInd_Sheet1.Cells(44, 7).Value = Val(Dt.Rows(0).Item("Conference").ToString)
            sprPLAccountInd_Sheet1.Cells(45, 7).Value = Val(Dt.Rows(0).Item("SalesAndPromotion").ToString)
            sprPLAccountInd_Sheet1.Cells(46, 7).Value = Val(Dt.Rows(0).Item("Advertisement").ToString)
            ' Commission, royalty and professional fees each take a pair of rows, with gaps
            ' between the pairs: rows 48–49, 52–53 and 56–57.
            sprPLAccountInd_Sheet1.Cells(48, 7).Value = Val(Dt.Rows(0).Item("CommissionPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(49, 7).Value = Val(Dt.Rows(0).Item("CommissionOthers").ToString)
            sprPLAccountInd_Sheet1.Cells(52, 7).Value = Val(Dt.Rows(0).Item("RoyaltyPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(53, 7).Value = Val(Dt.Rows(0).Item("RoyaltyWork").ToString)
            sprPLAccountInd_Sheet1.Cells(56, 7).Value = Val(Dt.Rows(0).Item("ProfesionalPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(57, 7).Value = Val(Dt.Rows(0).Item("ProfesionalWork").ToString)
            sprPLAccountInd_Sheet1.Cells(59, 7).Value = Val(Dt.Rows(0).Item("HotelBoarding").ToString)
            sprPLAccountInd_Sheet1.Cells(60, 7).Value = Val(Dt.Rows(0).Item("TravelingExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(61, 7).Value = Val(Dt.Rows(0).Item("Foreignexpenses").ToString)
            sprPLAccountInd_Sheet1.Cells(62, 7).Value = Val(Dt.Rows(0).Item("ConveyanceExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(63, 7).Value = Val(Dt.Rows(0).Item("TelephoneExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(64, 7).Value = Val(Dt.Rows(0).Item("GuestHouseExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(65, 7).Value = Val(Dt.Rows(0).Item("ClubExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(66, 7).Value = Val(Dt.Rows(0).Item("FestivalCelebrationExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(67, 7).Value = Val(Dt.Rows(0).Item("ScholarShip").ToString)
            sprPLAccountInd_Sheet1.Cells(68, 7).Value = Val(Dt.Rows(0).Item("Gift").ToString)
            sprPLAccountInd_Sheet1.Cells(69, 7).Value = Val(Dt.Rows(0).Item("Donation").ToString)
            ' Rows 71–79 hold rates and taxes paid, including the individual GST components.
            sprPLAccountInd_Sheet1.Cells(71, 7).Value = Val(Dt.Rows(0).Item("UnionExciseDutyTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(72, 7).Value = Val(Dt.Rows(0).Item("ServiceTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(73, 7).Value = Val(Dt.Rows(0).Item("VATPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(74, 7).Value = Val(Dt.Rows(0).Item("CessPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(75, 7).Value = Val(Dt.Rows(0).Item("CGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(76, 7).Value = Val(Dt.Rows(0).Item("SGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(77, 7).Value = Val(Dt.Rows(0).Item("IGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(78, 7).Value = Val(Dt.Rows(0).Item("UGSTPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(79, 7).Value = Val(Dt.Rows(0).Item("AnyOtherRatePaid").ToString)
            sprPLAccountInd_Sheet1.Cells(81, 7).Value = Val(Dt.Rows(0).Item("AuditFee").ToString)
            sprPLAccountInd_Sheet1.Cells(82, 7).Value = Val(Dt.Rows(0).Item("OtherExpences").ToString)
            ' Bad-debt items occupy rows 83–85, and the provisions follow in rows 87–88.
            sprPLAccountInd_Sheet1.Cells(83, 7).Value = Val(Dt.Rows(0).Item("BadDebts").ToString)
            sprPLAccountInd_Sheet1.Cells(84, 7).Value = Val(Dt.Rows(0).Item("BaddebtsOthersmorethanRsonelakh").ToString)
            sprPLAccountInd_Sheet1.Cells(85, 7).Value = Val(Dt.Rows(0).Item("BaddebtsOtherslessthanRsonelakh").ToString)
            sprPLAccountInd_Sheet1.Cells(87, 7).Value = Val(Dt.Rows(0).Item("ProvisionForBadDebts").ToString)
            sprPLAccountInd_Sheet1.Cells(88, 7).Value = Val(Dt.Rows(0).Item("OtherProvision").ToString)
            sprPLAccountInd_Sheet1.Cells(91, 7).Value = Val(Dt.Rows(0).Item("InterestAmount").ToString)
            sprPLAccountInd_Sheet1.Cells(92, 7).Value = Val(Dt.Rows(0).Item("InterestOthers").ToString)
            ' Depreciation loaded here lands in row 94. The check after the If block tests this
            ' same cell.
            sprPLAccountInd_Sheet1.Cells(94, 7).Value = Val(Dt.Rows(0).Item("DepreciationAmount").ToString)
            ' Current-tax and deferred-tax provisions go to rows 96–97. The balance brought
            ' forward and the transfer to reserves go to rows 99 and 101.
            sprPLAccountInd_Sheet1.Cells(96, 7).Value = Val(Dt.Rows(0).Item("ProvisionForCurrentTax").ToString)
            sprPLAccountInd_Sheet1.Cells(97, 7).Value = Val(Dt.Rows(0).Item("ProfitForDeferredTax").ToString)
            sprPLAccountInd_Sheet1.Cells(99, 7).Value = Val(Dt.Rows(0).Item("BalanceBFFromPreviousYear").ToString)
            sprPLAccountInd_Sheet1.Cells(101, 7).Value = Val(Dt.Rows(0).Item("TransferToReserveSurplus").ToString)
            ' Rows 104–118 hold the presumptive-income fields whose database columns carry 44AD,
            ' 44ADA and 44AE in their names.
            sprPLAccountInd_Sheet1.Cells(104, 7).Value = Val(Dt.Rows(0).Item("PL_44AD_acgr").ToString)
            sprPLAccountInd_Sheet1.Cells(105, 7).Value = Val(Dt.Rows(0).Item("PL_44AD_Cash").ToString)
            sprPLAccountInd_Sheet1.Cells(106, 7).Value = Val(Dt.Rows(0).Item("PL_44AD_othgr").ToString)
            sprPLAccountInd_Sheet1.Cells(109, 7).Value = Val(Dt.Rows(0).Item("PL_44AD_6per").ToString)
            sprPLAccountInd_Sheet1.Cells(110, 7).Value = Val(Dt.Rows(0).Item("PL_44AD_8per").ToString)
            sprPLAccountInd_Sheet1.Cells(113, 7).Value = Val(Dt.Rows(0).Item("PL_44ADA_acgr").ToString)
            sprPLAccountInd_Sheet1.Cells(114, 7).Value = Val(Dt.Rows(0).Item("PL_44ADA_Cash").ToString)
            sprPLAccountInd_Sheet1.Cells(115, 7).Value = Val(Dt.Rows(0).Item("PL_44ADA_othgr").ToString)
            sprPLAccountInd_Sheet1.Cells(116, 7).Value = Val(Dt.Rows(0).Item("PL_44ADA_gr").ToString)
            sprPLAccountInd_Sheet1.Cells(117, 7).Value = Val(Dt.Rows(0).Item("PL_44ADA").ToString)
            sprPLAccountInd_Sheet1.Cells(118, 7).Value = Val(Dt.Rows(0).Item("PL_44AEgr").ToString)

            ' Gross receipts, gross profit, expenses and net profit for this group go to rows
            ' 120–125.
            sprPLAccountInd_Sheet1.Cells(120, 7).Value = Val(Dt.Rows(0).Item("GrossReceipts").ToString)
            sprPLAccountInd_Sheet1.Cells(121, 7).Value = Val(Dt.Rows(0).Item("GrossReceiptsAcc").ToString)
            sprPLAccountInd_Sheet1.Cells(122, 7).Value = Val(Dt.Rows(0).Item("GrossReceiptsOth").ToString)
            sprPLAccountInd_Sheet1.Cells(123, 7).Value = Val(Dt.Rows(0).Item("GrossProfit").ToString)
            sprPLAccountInd_Sheet1.Cells(124, 7).Value = Val(Dt.Rows(0).Item("ExpencesPY").ToString)
            sprPLAccountInd_Sheet1.Cells(125, 7).Value = Val(Dt.Rows(0).Item("NetProfitPY").ToString)

            ' Row 129 is written again on the next line. The cell therefore ends up holding
            ' GrossReceiptsProfession, and the value from PL_profe_gr_ac does not remain.
            sprPLAccountInd_Sheet1.Cells(129, 7).Value = Val(Dt.Rows(0).Item("PL_profe_gr_ac").ToString)
            sprPLAccountInd_Sheet1.Cells(129, 7).Value = Val(Dt.Rows(0).Item("GrossReceiptsProfession").ToString)
            sprPLAccountInd_Sheet1.Cells(130, 7).Value = Val(Dt.Rows(0).Item("GrossProfitProfession").ToString)
            sprPLAccountInd_Sheet1.Cells(131, 7).Value = Val(Dt.Rows(0).Item("ExpencesPYProfession").ToString)
            sprPLAccountInd_Sheet1.Cells(132, 7).Value = Val(Dt.Rows(0).Item("NetProfitPYProfession").ToString)
            ' The last three mapped fields go to rows 135–137 and end the copy from the saved
            ' record.
            sprPLAccountInd_Sheet1.Cells(135, 7).Value = Val(Dt.Rows(0).Item("PL_spe_gr").ToString)
            sprPLAccountInd_Sheet1.Cells(136, 7).Value = Val(Dt.Rows(0).Item("PL_spe_profit").ToString)
            sprPLAccountInd_Sheet1.Cells(137, 7).Value = Val(Dt.Rows(0).Item("PL_spe_exp").ToString)
        Else
            ' With no saved record, only this cell is set: row 95, not row 94. The value returned
            ' for the previous year is assigned as it is, without passing through Val.
            sprPLAccountInd_Sheet1.Cells(95, 7).Value = PopulateDepreciationValue(strPreFY.ToString)
        End If
        ' The table is released once its single row has been copied, because nothing below reads
        ' it.
        Dt.Dispose()

        ' The checkbox belongs to another form's default instance. This branch runs only when that
        ' box is unchecked, and it runs whether or not a record was found.
        If frmBalanceSheet_PL.chkDepAutoPopulate.Checked = False Then
            ' Depreciation is filled only when row 94 evaluates to zero. For example, a saved
            ' DepreciationAmount of "0" or a blank field triggers the lookup, while a saved 4500
            ' is kept.
            If Val(sprPLAccountInd_Sheet1.Cells(94, 7).Value) = 0 Then
                sprPLAccountInd_Sheet1.Cells(94, 7).Value = Val(PopulateDepreciationValue(strPreFY.ToString))
            End If
        End If
        ' Focus moves to the profit-and-loss sheet, and the cursor is placed on row 2 of the
        ' previous-year column, the first cell this method wrote on that sheet.
        sprPLAccountInd.Focus()
        sprPLAccountInd_Sheet1.SetActiveCell(2, 7)

        ' The change handlers are called directly with Nothing for both sender and event
        ' arguments, so any use of those parameters inside them would fail. They run in the order
        ' the sheets were filled (manufacturing, then trading, then profit and loss), and they
        ' recompute whatever those handlers derive from the newly loaded cells.
        sprManu_Ac_Ind_Change(Nothing, Nothing)
        spr_Trading_Ind_Change(Nothing, Nothing)
        sprPLAccountInd_Change(Nothing, Nothing)
    End Sub
End Class
