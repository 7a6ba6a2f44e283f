' Saves one profit and loss record for the current assessee and financial year by replacing the
' stored row with values read from three spreadsheet grids: the manufacturing account, the trading
' account and the firm P&L sheet. Every value is taken from a fixed row number in one shared
' column, so the grid row layout and the column names below must change together. The method
' relies on form state set elsewhere: intAssesseeNo, strFY and the business chosen in
' cboBusinessPL19. The order is delete, then select, then add the row, then write back, so a save
' replaces the old row instead of adding another.
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Grid
Imports Syncfusion.Pdf.Tables
Imports Syncfusion.Drawing
Imports Syncfusion.DocToPDFConverter
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    Private Sub SavePLFirm()
        ' One column index is used for every cell read in all three grids, so moving the amount
        ' column in any sheet means changing this value for all of them.
        Dim Col As Short = 6
        ' With exactly one business in the combo, every row for this assessee and year is deleted
        ' whatever its BusinessName, so rows saved under an older or blank name are cleared too.
        ' With two or more entries, only the row for the selected business is replaced and the
        ' other businesses keep their rows.
        If cboBusinessPL19.Items.Count = 1 Then
            StrSql = "Delete from FinPLFirm where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        Else
            ' Single quotes in the business name are doubled so that a name like O'Neil stays
            ' inside the SQL string literal.
            StrSql = "Delete from FinPLFirm where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
        End If
        ' The delete must run before the new row is added. Without it, each save would leave one
        ' more row for the same assessee, year and business.
        RunSql(StrSql)
        ' The filter matches rows just deleted, so this query mainly gives dsSave the table's
        ' columns for NewRow. The same string is passed again to UpdateDataSet when the new row is
        ' written.
        StrSql = "Select * from FinPLFirm where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL19.Text.Replace("'", "''") & "'"
        Dim dsSave As DataTable = GetTable(StrSql)
        Dim drSave As DataRow

        ' NewRow only builds a row with the table's columns. It is not part of dsSave until
        ' Rows.Add further down, so the fields can be filled first.
        drSave = dsSave.NewRow
        drSave("AssesseeNo") = intAssesseeNo.ToString
        drSave("FY") = strFY.ToString
        ' The raw combo text is stored. Quote doubling applies only where the name is pasted into
        ' SQL; the DataRow carries the value as typed.
        drSave("BusinessName") = cboBusinessPL19.Text

        ''GrossProfit
        drSave("RawMaterialOS") = Val(sprManu_Ac_Ind_Sheet1.Cells(1, Col).Value)
        ' Every field goes through Val, which reads the leading numeric part of the cell text as a
        ' Double. An empty cell gives 0, "12abc" gives 12, and "1,234" gives 1 because the comma
        ' ends the number.
        drSave("WorkInProgressOS") = Val(sprManu_Ac_Ind_Sheet1.Cells(2, Col).Value)
        ' Row 3 of the manufacturing grid is skipped, as are rows 6, 10, 11 and 18 to 20 below.
        ' Those cells are not saved, so a value placed there never reaches the table.
        drSave("manu_Purchase") = Val(sprManu_Ac_Ind_Sheet1.Cells(4, Col).Value)
        drSave("manu_DirectWages") = Val(sprManu_Ac_Ind_Sheet1.Cells(5, Col).Value)
        drSave("manu_Carriageinward") = Val(sprManu_Ac_Ind_Sheet1.Cells(7, Col).Value)
        drSave("manu_Power") = Val(sprManu_Ac_Ind_Sheet1.Cells(8, Col).Value)
        drSave("manu_OtherDirect") = Val(sprManu_Ac_Ind_Sheet1.Cells(9, Col).Value)
        drSave("manu_Indirectwages") = Val(sprManu_Ac_Ind_Sheet1.Cells(12, Col).Value)
        drSave("manu_FactoryRent") = Val(sprManu_Ac_Ind_Sheet1.Cells(13, Col).Value)
        drSave("manu_FactoryInsu") = Val(sprManu_Ac_Ind_Sheet1.Cells(14, Col).Value)
        drSave("manu_FactoryFuel") = Val(sprManu_Ac_Ind_Sheet1.Cells(15, Col).Value)
        drSave("manu_FactoryGen") = Val(sprManu_Ac_Ind_Sheet1.Cells(16, Col).Value)
        drSave("manu_Depreciation") = Val(sprManu_Ac_Ind_Sheet1.Cells(17, Col).Value)
        drSave("RawMaterialCS") = Val(sprManu_Ac_Ind_Sheet1.Cells(21, Col).Value)
        drSave("WorkInProgressCS") = Val(sprManu_Ac_Ind_Sheet1.Cells(22, Col).Value)
        ' From here values come from the trading grid, starting at its row 2, in the same column
        ' as before.
        drSave("SaleOfGoods") = Val(spr_Trading_Ind_Sheet1.Cells(2, Col).Value)
        drSave("SaleOfService") = Val(spr_Trading_Ind_Sheet1.Cells(3, Col).Value)
        drSave("OtherOperatingRevenue") = Val(spr_Trading_Ind_Sheet1.Cells(4, Col).Value)
        drSave("GrossProfession") = Val(spr_Trading_Ind_Sheet1.Cells(6, Col).Value)
        drSave("UnionExciseDuty") = Val(spr_Trading_Ind_Sheet1.Cells(8, Col).Value)
        drSave("ServiceTax") = Val(spr_Trading_Ind_Sheet1.Cells(9, Col).Value)
        drSave("VATSalesTax") = Val(spr_Trading_Ind_Sheet1.Cells(10, Col).Value)
        drSave("CGST") = Val(spr_Trading_Ind_Sheet1.Cells(11, Col).Value)
        drSave("SGST") = Val(spr_Trading_Ind_Sheet1.Cells(12, Col).Value)
        drSave("IGST") = Val(spr_Trading_Ind_Sheet1.Cells(13, Col).Value)
        drSave("UGST") = Val(spr_Trading_Ind_Sheet1.Cells(14, Col).Value)
        drSave("AnyOtherTax") = Val(spr_Trading_Ind_Sheet1.Cells(15, Col).Value)
        drSave("FinishedGoodsCS") = Val(spr_Trading_Ind_Sheet1.Cells(18, Col).Value)
        drSave("FinishedGoodsOS") = Val(spr_Trading_Ind_Sheet1.Cells(20, Col).Value)
        drSave("Purchases") = Val(spr_Trading_Ind_Sheet1.Cells(21, Col).Value)
        drSave("tra_Carriageinward") = Val(spr_Trading_Ind_Sheet1.Cells(23, Col).Value)
        drSave("tra_power") = Val(spr_Trading_Ind_Sheet1.Cells(24, Col).Value)
        drSave("tra_otherExpe") = Val(spr_Trading_Ind_Sheet1.Cells(25, Col).Value)
        drSave("CustomDuty") = Val(spr_Trading_Ind_Sheet1.Cells(28, Col).Value)
        drSave("CounterVailingDuty") = Val(spr_Trading_Ind_Sheet1.Cells(29, Col).Value)
        drSave("SplAdditionalDuty") = Val(spr_Trading_Ind_Sheet1.Cells(30, Col).Value)
        drSave("UnionExciseDutyDT") = Val(spr_Trading_Ind_Sheet1.Cells(31, Col).Value)
        drSave("ServiceTaxDT") = Val(spr_Trading_Ind_Sheet1.Cells(32, Col).Value)
        drSave("VatSalesTaxDT") = Val(spr_Trading_Ind_Sheet1.Cells(33, Col).Value)
        drSave("CGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(34, Col).Value)
        drSave("SGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(35, Col).Value)
        drSave("IGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(36, Col).Value)
        drSave("UGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(37, Col).Value)
        drSave("AnyOtherTaxDT") = Val(spr_Trading_Ind_Sheet1.Cells(38, Col).Value)
        ''Income
        drSave("IntraDayTurnover") = Val(spr_Trading_Ind_Sheet1.Cells(42, Col).Value)
        ' The intraday and F&O rows (42 to 45) are still read from the trading grid, even though
        ' they are stored under the income heading.
        drSave("IntraDayIncome") = Val(spr_Trading_Ind_Sheet1.Cells(43, Col).Value)
        drSave("FNOTurnover") = Val(spr_Trading_Ind_Sheet1.Cells(44, Col).Value)
        drSave("FNOIncome") = Val(spr_Trading_Ind_Sheet1.Cells(45, Col).Value)
        ' From here on every value comes from the firm P&L grid. Its row numbers run up to 146
        ' with gaps, and the gaps are not stored.
        drSave("RentOI") = Val(sprPLFirm_Sheet1.Cells(2, Col).Value)
        drSave("CommissionOI") = Val(sprPLFirm_Sheet1.Cells(3, Col).Value)
        drSave("DividendOI") = Val(sprPLFirm_Sheet1.Cells(4, Col).Value)
        drSave("InterestOI") = Val(sprPLFirm_Sheet1.Cells(5, Col).Value)
        drSave("ProfitOnFixdAssetOI") = Val(sprPLFirm_Sheet1.Cells(6, Col).Value)
        drSave("ProfitOnSaleOfInvestmentOI") = Val(sprPLFirm_Sheet1.Cells(7, Col).Value)
        drSave("ProfitOnSaleOfOtherInvestmentOI") = Val(sprPLFirm_Sheet1.Cells(8, Col).Value)
        drSave("ProfitOnCurrFluctationOI") = Val(sprPLFirm_Sheet1.Cells(9, Col).Value)
        drSave("Inv_FMV") = Val(sprPLFirm_Sheet1.Cells(10, Col).Value)
        drSave("ProfitOnAgriIncome") = Val(sprPLFirm_Sheet1.Cells(11, Col).Value)
        drSave("ProfitOnAnyOtherIncome") = Val(sprPLFirm_Sheet1.Cells(12, Col).Value)

        ''Operating expenses
        drSave("Freight") = Val(sprPLFirm_Sheet1.Cells(15, Col).Value)
        ' Each expense line is copied from one cell. This method adds no subtotals, so any total
        ' shown elsewhere in the sheet is saved only if it sits on one of the rows read here.
        drSave("ConsumptionToStores") = Val(sprPLFirm_Sheet1.Cells(16, Col).Value)
        drSave("PowerAndFuels") = Val(sprPLFirm_Sheet1.Cells(17, Col).Value)
        drSave("Rent") = Val(sprPLFirm_Sheet1.Cells(18, Col).Value)
        drSave("RepairToBuilding") = Val(sprPLFirm_Sheet1.Cells(19, Col).Value)
        drSave("RepairToMachinery") = Val(sprPLFirm_Sheet1.Cells(20, Col).Value)
        drSave("SalariesAndWages") = Val(sprPLFirm_Sheet1.Cells(22, Col).Value)
        drSave("Bonus") = Val(sprPLFirm_Sheet1.Cells(23, Col).Value)
        drSave("ReimbursementOfMedicalExpense") = Val(sprPLFirm_Sheet1.Cells(24, Col).Value)
        drSave("LeaveEncashment") = Val(sprPLFirm_Sheet1.Cells(25, Col).Value)
        drSave("LeaveTravelBenefit") = Val(sprPLFirm_Sheet1.Cells(26, Col).Value)
        drSave("ContSupernnuationFund") = Val(sprPLFirm_Sheet1.Cells(27, Col).Value)
        drSave("ContProvidentFund") = Val(sprPLFirm_Sheet1.Cells(28, Col).Value)
        drSave("ContGratuityFund") = Val(sprPLFirm_Sheet1.Cells(29, Col).Value)
        drSave("ContOtherFund") = Val(sprPLFirm_Sheet1.Cells(30, Col).Value)
        drSave("AnyOtherBenefitToEmp") = Val(sprPLFirm_Sheet1.Cells(31, Col).Value)
        ' This field also goes through Val, so only the numeric part of the cell is saved.
        drSave("WhetherCompesionatAmtPaid") = Val(sprPLFirm_Sheet1.Cells(34, Col).Value)
        drSave("MedicalInsurance") = Val(sprPLFirm_Sheet1.Cells(36, Col).Value)
        drSave("LifeInsurance") = Val(sprPLFirm_Sheet1.Cells(37, Col).Value)
        drSave("KeymanInsurance") = Val(sprPLFirm_Sheet1.Cells(38, Col).Value)
        drSave("OtherInsurance") = Val(sprPLFirm_Sheet1.Cells(39, Col).Value)
        drSave("WorkMenStaffExpense") = Val(sprPLFirm_Sheet1.Cells(41, Col).Value)
        drSave("Entertainment") = Val(sprPLFirm_Sheet1.Cells(42, Col).Value)
        drSave("Hospitality") = Val(sprPLFirm_Sheet1.Cells(43, Col).Value)
        drSave("Conference") = Val(sprPLFirm_Sheet1.Cells(44, Col).Value)
        drSave("SalesPromotion") = Val(sprPLFirm_Sheet1.Cells(45, Col).Value)
        drSave("Advertisement") = Val(sprPLFirm_Sheet1.Cells(46, Col).Value)
        drSave("CommissionForeignComp") = Val(sprPLFirm_Sheet1.Cells(48, Col).Value)
        drSave("CommissionOther") = Val(sprPLFirm_Sheet1.Cells(49, Col).Value)
        drSave("RoyaltyForeignComp") = Val(sprPLFirm_Sheet1.Cells(52, Col).Value)
        drSave("RoyaltyOther") = Val(sprPLFirm_Sheet1.Cells(53, Col).Value)
        drSave("ConsultForeignComp") = Val(sprPLFirm_Sheet1.Cells(56, Col).Value)
        drSave("ConsultOther") = Val(sprPLFirm_Sheet1.Cells(57, Col).Value)
        drSave("HotelLodging") = Val(sprPLFirm_Sheet1.Cells(59, Col).Value)
        drSave("TravellingExpense") = Val(sprPLFirm_Sheet1.Cells(60, Col).Value)
        drSave("ForeignTravellingExpense") = Val(sprPLFirm_Sheet1.Cells(61, Col).Value)
        drSave("ConveyanceExpense") = Val(sprPLFirm_Sheet1.Cells(62, Col).Value)
        drSave("TelephoneExpense") = Val(sprPLFirm_Sheet1.Cells(63, Col).Value)
        drSave("GuestHouseExpense") = Val(sprPLFirm_Sheet1.Cells(64, Col).Value)
        drSave("ClubExpense") = Val(sprPLFirm_Sheet1.Cells(65, Col).Value)
        drSave("FestivalExpense") = Val(sprPLFirm_Sheet1.Cells(66, Col).Value)
        drSave("Scholarship") = Val(sprPLFirm_Sheet1.Cells(67, Col).Value)
        drSave("Gift") = Val(sprPLFirm_Sheet1.Cells(68, Col).Value)
        drSave("Donation") = Val(sprPLFirm_Sheet1.Cells(69, Col).Value)
        drSave("UnionExciseDutyGT") = Val(sprPLFirm_Sheet1.Cells(71, Col).Value)
        drSave("ServiceTaxGT") = Val(sprPLFirm_Sheet1.Cells(72, Col).Value)
        drSave("VatSalesGT") = Val(sprPLFirm_Sheet1.Cells(73, Col).Value)
        drSave("CessGT") = Val(sprPLFirm_Sheet1.Cells(74, Col).Value)
        drSave("CGSTPaid") = Val(sprPLFirm_Sheet1.Cells(75, Col).Value)
        drSave("SGSTPaid") = Val(sprPLFirm_Sheet1.Cells(76, Col).Value)
        drSave("IGSTPaid") = Val(sprPLFirm_Sheet1.Cells(77, Col).Value)
        drSave("UGSTPaid") = Val(sprPLFirm_Sheet1.Cells(78, Col).Value)
        drSave("AnyOtherCessGT") = Val(sprPLFirm_Sheet1.Cells(79, Col).Value)
        drSave("AuditFee") = Val(sprPLFirm_Sheet1.Cells(81, Col).Value)
        drSave("SalaryRenumeration") = Val(sprPLFirm_Sheet1.Cells(82, Col).Value)
        drSave("OtherExpenses") = Val(sprPLFirm_Sheet1.Cells(83, Col).Value)
        drSave("BadDebts") = Val(sprPLFirm_Sheet1.Cells(84, Col).Value)
        drSave("BadDebtOneLakhMore") = Val(sprPLFirm_Sheet1.Cells(85, Col).Value)
        drSave("BadDebtOneLakhLess") = Val(sprPLFirm_Sheet1.Cells(86, Col).Value)
        drSave("ProvisoForDoubtfulDebt") = Val(sprPLFirm_Sheet1.Cells(88, Col).Value)
        drSave("OtherProvision") = Val(sprPLFirm_Sheet1.Cells(89, Col).Value)
        drSave("InterestForeignComp") = Val(sprPLFirm_Sheet1.Cells(93, Col).Value)
        drSave("InterstOthers") = Val(sprPLFirm_Sheet1.Cells(94, Col).Value)
        drSave("InterestAmountInindia") = Val(sprPLFirm_Sheet1.Cells(96, Col).Value)
        drSave("InterestOthersInIndia") = Val(sprPLFirm_Sheet1.Cells(97, Col).Value)
        drSave("Depreciation") = Val(sprPLFirm_Sheet1.Cells(99, Col).Value)
        ' Profit before tax is read from row 100 as shown in the grid, not worked out from the
        ' expense fields above. Whatever the sheet displays at the moment of saving is what gets
        ' stored.
        drSave("ProfitBeforeTax") = Val(sprPLFirm_Sheet1.Cells(100, Col).Value)
        drSave("CurrentTaxProvision") = Val(sprPLFirm_Sheet1.Cells(101, Col).Value)
        drSave("DeferredTaxProvision") = Val(sprPLFirm_Sheet1.Cells(102, Col).Value)
        drSave("BFLossesFrmPreviousYr") = Val(sprPLFirm_Sheet1.Cells(104, Col).Value)
        drSave("ReservedAndSurplus") = Val(sprPLFirm_Sheet1.Cells(106, Col).Value)
        ' Rows 109 to 122 hold the 44AD and 44ADA figures. Rows 112, 113, 116 and 117 are not
        ' read.
        drSave("PL_44AD_acgr") = Val(sprPLFirm_Sheet1.Cells(109, Col).Value)
        drSave("PL_44AD_Cash") = Val(sprPLFirm_Sheet1.Cells(110, Col).Value)
        drSave("PL_44AD_othgr") = Val(sprPLFirm_Sheet1.Cells(111, Col).Value)
        drSave("PL_44AD_6per") = Val(sprPLFirm_Sheet1.Cells(114, Col).Value)
        drSave("PL_44AD_8per") = Val(sprPLFirm_Sheet1.Cells(115, Col).Value)
        drSave("PL_44ADA_acgr") = Val(sprPLFirm_Sheet1.Cells(118, Col).Value)
        drSave("PL_44ADA_Cash") = Val(sprPLFirm_Sheet1.Cells(119, Col).Value)
        drSave("PL_44ADA_othgr") = Val(sprPLFirm_Sheet1.Cells(120, Col).Value)
        drSave("PL_44ADA_gr") = Val(sprPLFirm_Sheet1.Cells(121, Col).Value)
        drSave("PL_44ADA") = Val(sprPLFirm_Sheet1.Cells(122, Col).Value)
        drSave("GrossReceipt") = Val(sprPLFirm_Sheet1.Cells(125, Col).Value)
        drSave("GrossReceiptsAcc") = Val(sprPLFirm_Sheet1.Cells(126, Col).Value)
        drSave("GrossReceiptsOth") = Val(sprPLFirm_Sheet1.Cells(127, Col).Value)
        ' Gross profit, gross expenses and net profit are also copied from rows 128 to 130 as
        ' shown in the grid, so they match the sheet only if it has recalculated before the save.
        drSave("GrossProfit") = Val(sprPLFirm_Sheet1.Cells(128, Col).Value)
        drSave("GrossExpenses") = Val(sprPLFirm_Sheet1.Cells(129, Col).Value)
        drSave("NetProfit") = Val(sprPLFirm_Sheet1.Cells(130, Col).Value)
        drSave("PL_profe_gr_ac") = Val(sprPLFirm_Sheet1.Cells(133, Col).Value)
        ' Rows 133 to 137 fill the profession fields and rows 140 to 142 the speculative ones.
        ' Rows 138, 139, 143 and 144 are skipped.
        drSave("GrossReceiptsProfession") = Val(sprPLFirm_Sheet1.Cells(134, Col).Value)
        drSave("GrossProfitProfession") = Val(sprPLFirm_Sheet1.Cells(135, Col).Value)
        drSave("ExpencesPYProfession") = Val(sprPLFirm_Sheet1.Cells(136, Col).Value)
        drSave("NetProfitPYProfession") = Val(sprPLFirm_Sheet1.Cells(137, Col).Value)
        drSave("PL_spe_gr") = Val(sprPLFirm_Sheet1.Cells(140, Col).Value)
        drSave("PL_spe_profit") = Val(sprPLFirm_Sheet1.Cells(141, Col).Value)
        drSave("PL_spe_exp") = Val(sprPLFirm_Sheet1.Cells(142, Col).Value)
        drSave("NRITurnover") = Val(sprPLFirm_Sheet1.Cells(145, Col).Value)
        drSave("NRINetProfit") = Val(sprPLFirm_Sheet1.Cells(146, Col).Value)

        ' Adding the row marks it as new in dsSave, so the update below has exactly this one row
        ' to insert.
        dsSave.Rows.Add(drSave)
        ' UpdateDataSet gets the same select string used to load dsSave, so it writes to the same
        ' table and filter the schema came from.
        UpdateDataSet(StrSql, dsSave)
        ' The table is disposed once the update call has returned.
        dsSave.Dispose()
        ' A blank business name gives the shorter message. For example, with FY "2019-20" and no
        ' business the user sees "Profit & Loss Account for FY 2019-20 Saved Successfully"; with a
        ' business named "Shop", the name follows "of".
        If cboBusinessPL19.Text = "" Then
            ShowMessage("Profit & Loss Account for FY " & strFY & " Saved Successfully")
        Else
            ShowMessage("Profit & Loss Account of " & cboBusinessPL19.Text & " for FY " & strFY & " Saved Successfully")
        End If
    End Sub
End Class
