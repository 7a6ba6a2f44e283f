' Replaces one assessee's stored profit-and-loss record for the current financial year with a new
' row copied from three spreadsheet sheets on the ITR-3 form. The single method runs in a fixed
' order. It deletes the existing row, loads an empty copy of the table to get its columns, fills
' one new DataRow from column 6 of the manufacturing, trading and P&L sheets, and writes it back
' through UpdateDataSet. It writes to strsql and reads strFY, and neither is declared inside the
' method, so strFY must already hold the target year when the method is called. Each database
' column is tied to a fixed sheet row index, so inserting or removing a row on a sheet shifts
' every later mapping on that sheet.
Partial Public Class clsSaveData

    ''' <summary>
    ''' Saves the record keyed by lnAssNoNew and strFY using delete-then-insert, so saving the same
    ''' assessee and year twice still leaves a single row. The delete and the insert are separate
    ''' calls. If an exception occurs between them, that year is left with no row at all.
    ''' </summary>
    Public Sub SavePLIndOrHUF20(ByVal lnAssNoNew As Long)
        ' Every amount is read from this one column on all three sheets. Only the row index
        ' changes from field to field.
        Dim col As Short = 6
        ' The assessee number and year are quoted as strings and concatenated into the SQL text.
        ' The delete removes every matching row, whether there are none, one or several, before
        ' the new one is built.
        strsql = "Delete from FinPLIndOrHUF where AssesseeNo='" + lnAssNoNew.ToString + "' and FY='" + strFY.ToString + "'"
        RunSql(strsql)
        ' Because this select runs after the delete, the returned table is empty. It is used only
        ' for its column schema. The same text stays in strsql and is passed to UpdateDataSet
        ' below.
        strsql = "Select * from FinPLIndOrHUF where AssesseeNo='" + lnAssNoNew.ToString + "' and FY='" + strFY.ToString + "'"
        Dim ds As DataTable = GetTable(strsql)
        ' NewRow builds a detached row with the table's columns. Any column not assigned below
        ' keeps its DefaultValue, which is DBNull unless the table defines one.
        Dim dr As DataRow = ds.NewRow
        dr.Item("AssesseeNo") = lnAssNoNew.ToString
        dr.Item("FY") = strFY.ToString
        ' BusinessName is always stored as an empty string. Nothing on the sheets feeds it.
        dr.Item("BusinessName") = ""

        ' Val turns each cell into a Double. For text it reads leading numeric characters only: an
        ' empty string or "abc" gives 0, and "1,500" gives 1 because Val stops at the comma.
        ' Manufacturing rows 3, 6, 10, 11 and 18 to 20 are not read, so anything in them is not
        ' saved.
        dr.Item("OpeningStockRawMaterial") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(1, col).Value)
        dr.Item("OpeningStockWork") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(2, col).Value)
        dr.Item("manu_Purchase") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(4, col).Value)
        dr.Item("manu_DirectWages") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(5, col).Value)
        dr.Item("manu_Carriageinward") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(7, col).Value)
        dr.Item("manu_Power") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(8, col).Value)
        dr.Item("manu_OtherDirect") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(9, col).Value)
        dr.Item("manu_Indirectwages") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(12, col).Value)
        dr.Item("manu_FactoryRent") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(13, col).Value)
        dr.Item("manu_FactoryInsu") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(14, col).Value)
        dr.Item("manu_FactoryFuel") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(15, col).Value)
        dr.Item("manu_FactoryGen") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(16, col).Value)
        dr.Item("manu_Depreciation") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(17, col).Value)
        ' The closing raw-material and work stocks come from rows 21 and 22 of the same
        ' manufacturing sheet that supplied the opening stocks in rows 1 and 2.
        dr.Item("ClosingStockRawMaterial") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(21, col).Value)
        dr.Item("ClosingStockWork") = Val(frmITR3_20.sprManuAc_Sheet1.Cells(22, col).Value)
        ' The trading sheet starts here. Its row 1 is not read, and neither are rows 5, 7, 16, 17,
        ' 19, 22, 26 and 27 further down.
        dr.Item("Salesofgoods") = Val(frmITR3_20.sprTrading_Sheet1.Cells(2, col).Value)
        dr.Item("Salesofservices") = Val(frmITR3_20.sprTrading_Sheet1.Cells(3, col).Value)
        dr.Item("Otheroperating") = Val(frmITR3_20.sprTrading_Sheet1.Cells(4, col).Value)
        dr.Item("GrossProfession") = Val(frmITR3_20.sprTrading_Sheet1.Cells(6, col).Value)
        ' Rows 8 to 15 are duty and tax amounts on the sales side. Rows 28 to 38 further down hold
        ' the matching amounts on the purchase side, stored in the columns with the OnPurchase
        ' suffix.
        dr.Item("UnionExciseDuties") = Val(frmITR3_20.sprTrading_Sheet1.Cells(8, col).Value)
        dr.Item("ServiceTax") = Val(frmITR3_20.sprTrading_Sheet1.Cells(9, col).Value)
        dr.Item("VAT") = Val(frmITR3_20.sprTrading_Sheet1.Cells(10, col).Value)
        dr.Item("CGST") = Val(frmITR3_20.sprTrading_Sheet1.Cells(11, col).Value)
        dr.Item("SGST") = Val(frmITR3_20.sprTrading_Sheet1.Cells(12, col).Value)
        dr.Item("IGST") = Val(frmITR3_20.sprTrading_Sheet1.Cells(13, col).Value)
        dr.Item("UGST") = Val(frmITR3_20.sprTrading_Sheet1.Cells(14, col).Value)
        dr.Item("AnyOtherDuty") = Val(frmITR3_20.sprTrading_Sheet1.Cells(15, col).Value)
        ' The closing stock of finished goods is read from row 18, before the opening stock in row
        ' 20. The mapping follows the sheet's row numbers, not the order the names suggest.
        dr.Item("ClosingStockFinished") = Val(frmITR3_20.sprTrading_Sheet1.Cells(18, col).Value)
        dr.Item("OpeningStockFinished") = Val(frmITR3_20.sprTrading_Sheet1.Cells(20, col).Value)
        dr.Item("Purchases") = Val(frmITR3_20.sprTrading_Sheet1.Cells(21, col).Value)
        dr.Item("tra_Carriageinward") = Val(frmITR3_20.sprTrading_Sheet1.Cells(23, col).Value)
        dr.Item("tra_power") = Val(frmITR3_20.sprTrading_Sheet1.Cells(24, col).Value)
        dr.Item("tra_otherExpe") = Val(frmITR3_20.sprTrading_Sheet1.Cells(25, col).Value)
        dr.Item("CustomDuty") = Val(frmITR3_20.sprTrading_Sheet1.Cells(28, col).Value)
        dr.Item("CounterVailingDuty") = Val(frmITR3_20.sprTrading_Sheet1.Cells(29, col).Value)
        dr.Item("SpecialAdditionalDuty") = Val(frmITR3_20.sprTrading_Sheet1.Cells(30, col).Value)
        dr.Item("UnionExciseDutyOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(31, col).Value)
        dr.Item("ServiceTaxOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(32, col).Value)
        dr.Item("VATOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(33, col).Value)
        dr.Item("CGSTOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(34, col).Value)
        dr.Item("SGSTOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(35, col).Value)
        dr.Item("IGSTOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(36, col).Value)
        dr.Item("UGSTOnPurchase") = Val(frmITR3_20.sprTrading_Sheet1.Cells(37, col).Value)
        dr.Item("AnyOtherTaxPaid") = Val(frmITR3_20.sprTrading_Sheet1.Cells(38, col).Value)
        ' The P&L account sheet starts here, with income items in rows 2 to 12. Row 1 and rows 13
        ' and 14 are not read.
        dr.Item("Rent") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(2, col).Value)
        dr.Item("CommissionOthIncome") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(3, col).Value)
        dr.Item("Dividend") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(4, col).Value)
        dr.Item("Interest") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(5, col).Value)
        dr.Item("ProfitOnSaleOfFixedAsset") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(6, col).Value)
        dr.Item("ProfitOnSaleOnInvest") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(7, col).Value)
        dr.Item("ProfitOnSaleOfOtherInvestment") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(8, col).Value)
        dr.Item("ProfitOnCurrencyFluctuation") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(9, col).Value)
        dr.Item("Inv_FMV") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(10, col).Value)
        dr.Item("AgricultureIncome") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(11, col).Value)
        dr.Item("AnyOtherIncome") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(12, col).Value)
        ' Expense items begin at row 15. Gaps such as rows 21, 32, 35, 40 and 47 are skipped, so
        ' those cells never reach the table.
        dr.Item("Freight") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(15, col).Value)
        dr.Item("Consumption") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(16, col).Value)
        dr.Item("PowerAndFuel") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(17, col).Value)
        ' Rents (row 18) is a separate column from Rent (row 2) above. One comes from the income
        ' block and the other from the expense block.
        dr.Item("Rents") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(18, col).Value)
        dr.Item("RepairsToBuilding") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(19, col).Value)
        dr.Item("RepairsToMachinery") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(20, col).Value)
        dr.Item("SalaryAndWages") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(22, col).Value)
        dr.Item("Bonus") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(23, col).Value)
        dr.Item("Reimbursement") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(24, col).Value)
        dr.Item("LeaveEncashment") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(25, col).Value)
        dr.Item("LeaveTravelBenefit") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(26, col).Value)
        dr.Item("ContributionToSuperAnnuation") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(27, col).Value)
        dr.Item("ContributionToRecgPF") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(28, col).Value)
        dr.Item("ContributionToGradutyFund") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(29, col).Value)
        dr.Item("ContributionToOtherFund") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(30, col).Value)
        dr.Item("AnyOtherBenefit") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(31, col).Value)

        ' This is the only field taken from Text instead of being converted with Val, so the
        ' cell's displayed text is stored exactly as shown. AmountIfYes is read on its own from
        ' row 34, whatever this text says.
        dr.Item("CompenstionYesNo") = frmITR3_20.sprPLAccount_Sheet1.Cells(33, col).Text
        dr.Item("AmountIfYes") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(34, col).Value)
        dr.Item("MedicalInsurance") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(36, col).Value)
        dr.Item("LIP") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(37, col).Value)
        dr.Item("KeyMansInsurance") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(38, col).Value)
        dr.Item("OtherInsurance") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(39, col).Value)
        dr.Item("WorkExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(41, col).Value)
        dr.Item("Entertainment") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(42, col).Value)
        dr.Item("Hospitality") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(43, col).Value)
        dr.Item("Conference") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(44, col).Value)
        dr.Item("SalesAndPromotion") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(45, col).Value)
        dr.Item("Advertisement") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(46, col).Value)
        ' Commission is split between rows 48 and 49, royalty between rows 52 and 53, and
        ' professional fees between rows 56 and 57. The rows in between are not stored.
        dr.Item("CommissionPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(48, col).Value)
        dr.Item("CommissionOthers") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(49, col).Value)
        dr.Item("RoyaltyPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(52, col).Value)
        dr.Item("RoyaltyWork") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(53, col).Value)
        dr.Item("ProfesionalPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(56, col).Value)
        dr.Item("ProfesionalWork") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(57, col).Value)
        dr.Item("HotelBoarding") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(59, col).Value)
        dr.Item("TravelingExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(60, col).Value)
        dr.Item("Foreignexpenses") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(61, col).Value)
        dr.Item("ConveyanceExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(62, col).Value)
        dr.Item("TelephoneExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(63, col).Value)
        dr.Item("GuestHouseExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(64, col).Value)
        dr.Item("ClubExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(65, col).Value)
        dr.Item("FestivalCelebrationExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(66, col).Value)
        dr.Item("ScholarShip") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(67, col).Value)
        dr.Item("Gift") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(68, col).Value)
        dr.Item("Donation") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(69, col).Value)
        ' Rows 71 to 79 are taxes and rates paid shown as expenses. They are separate from the
        ' trading-sheet tax rows, even where the names are similar.
        dr.Item("UnionExciseDutyTaxPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(71, col).Value)
        dr.Item("ServiceTaxPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(72, col).Value)
        dr.Item("VATPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(73, col).Value)
        dr.Item("CessPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(74, col).Value)
        dr.Item("CGSTPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(75, col).Value)
        dr.Item("SGSTPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(76, col).Value)
        dr.Item("IGSTPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(77, col).Value)
        dr.Item("UGSTPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(78, col).Value)
        dr.Item("AnyOtherRatePaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(79, col).Value)
        dr.Item("AuditFee") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(81, col).Value)
        dr.Item("OtherExpences") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(82, col).Value)
        dr.Item("BadDebts") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(83, col).Value)
        ' The two bad-debt breakdowns come from rows 84 and 85, directly after the BadDebts total
        ' in row 83. The values are stored as entered and are not checked against the total.
        dr.Item("BaddebtsOthersmorethanRsonelakh") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(84, col).Value)
        dr.Item("BaddebtsOtherslessthanRsonelakh") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(85, col).Value)
        dr.Item("ProvisionForBadDebts") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(87, col).Value)
        dr.Item("OtherProvision") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(88, col).Value)
        ' Interest is split across rows 91 and 92 in the same way as commission and royalty. Row
        ' 90 is not read.
        dr.Item("InterestAmount") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(91, col).Value)
        dr.Item("InterestOthers") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(92, col).Value)
        dr.Item("DepreciationAmount") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(94, col).Value)
        dr.Item("FBTPaid") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(95, col).Value)
        dr.Item("ProvisionForCurrentTax") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(96, col).Value)
        dr.Item("ProfitForDeferredTax") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(97, col).Value)
        ' The balance brought forward and the transfer to reserves come from rows 99 and 101. Row
        ' 100 in between is not read.
        dr.Item("BalanceBFFromPreviousYear") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(99, col).Value)
        dr.Item("TransferToReserveSurplus") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(101, col).Value)

        ' This block, from row 104 onward, fills the PL_44AD and PL_44ADA columns. They are
        ' written together with the regular P&L fields above in the same single row.
        dr.Item("PL_44AD_acgr") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(104, col).Value)
        dr.Item("PL_44AD_othgr") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(105, col).Value)
        dr.Item("PL_44AD_6per") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(108, col).Value)
        dr.Item("PL_44AD_8per") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(109, col).Value)
        dr.Item("PL_44ADA_gr") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(112, col).Value)
        dr.Item("PL_44ADA") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(113, col).Value)
        dr.Item("PL_44AEgr") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(113, col).Value)
        ' Rows 116 to 121 fill the gross receipts, gross profit, expense and net profit columns.
        ' None of these are computed here; each is copied from its cell like every other amount.
        dr.Item("GrossReceipts") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(116, col).Value)
        dr.Item("GrossReceiptsAcc") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(117, col).Value)
        dr.Item("GrossReceiptsOth") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(118, col).Value)
        dr.Item("GrossProfit") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(119, col).Value)
        dr.Item("ExpencesPY") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(120, col).Value)
        dr.Item("NetProfitPY") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(121, col).Value)

        ' Rows 124 to 128 fill the profession-specific counterparts of the receipts, profit and
        ' expense columns above.
        dr.Item("PL_profe_gr_ac") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(124, col).Value)
        dr.Item("GrossReceiptsProfession") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(125, col).Value)
        dr.Item("GrossProfitProfession") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(126, col).Value)
        dr.Item("ExpencesPYProfession") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(127, col).Value)
        dr.Item("NetProfitPYProfession") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(128, col).Value)

        ' Rows 131 to 133 are the last values read. Anything below row 133 on the P&L sheet is not
        ' saved.
        dr.Item("PL_spe_gr") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(131, col).Value)
        dr.Item("PL_spe_profit") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(132, col).Value)
        dr.Item("PL_spe_exp") = Val(frmITR3_20.sprPLAccount_Sheet1.Cells(133, col).Value)


        ' Adding the row marks it as Added, so UpdateDataSet, given the same select text, has
        ' exactly one new row to write and nothing to update or delete.
        ds.Rows.Add(dr)
        UpdateDataSet(strsql, ds)
        ' The table is disposed after the write. The row object built above is not used again.
        ds.Dispose()
    End Sub

End Class
