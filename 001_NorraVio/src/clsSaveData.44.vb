' Writes one firm's profit-and-loss figures for the current year into the FinPLFirm table, reading
' fixed cells of three grids on frmITR5_19. The single routine first removes any stored row for
' the assessee and strFY. It then runs the same filter again to get an empty DataTable shaped like
' the table, fills one new row and hands it back through UpdateDataSet. It relies on the shared
' names strsql and strFY and the RunSql, GetTable and UpdateDataSet helpers, so strFY must already
' hold the year before the call.
Partial Public Class clsSaveData
    ''' <summary>
    ''' lnAssNoNew is the assessee key, written both into the WHERE clauses and into the new row; it
    ''' is used as given, with no check for Nothing or empty text.
    ''' </summary>
    Sub SavePLFirm20(ByVal lnAssNoNew As String)
        ' Every cell read below uses this column index, so all three grids must keep the stored
        ' amounts in column 6; changing this value moves every figure at once.
        Dim lnColNo As Short = 6
        ' Deleting first makes a save replace rather than accumulate: saving twice for the same
        ' assessee and year leaves one row, not two.
        strsql = "Delete from FinPLFirm where AssesseeNo='" & lnAssNoNew.ToString & "' and FY='" & strFY.ToString & "'"
        RunSql(strsql)

        ' The filter is reused after the delete, so this query returns the table's columns with no
        ' data rows; it serves to give the DataTable its schema, and this exact text is later
        ' passed to UpdateDataSet.
        strsql = "Select * from FinPLFirm where AssesseeNo='" & lnAssNoNew.ToString & "' and FY='" & strFY.ToString & "'"
        Dim dt As DataTable = GetTable(strsql)
        ' NewRow takes its columns from dt, so every name used below must match a FinPLFirm column
        ' exactly, otherwise the indexer throws an ArgumentException before anything is saved.
        Dim dr As DataRow = dt.NewRow
        dr("AssesseeNo") = lnAssNoNew.ToString
        dr("FY") = strFY.ToString
        ' BusinessName is stored empty; this routine never reads a name from the form.
        dr("BusinessName") = ""
        ' Manufacturing account block. Val turns each cell into a Double: an empty or non-numeric
        ' cell becomes 0, and parsing stops at the first character that cannot belong to a number,
        ' so a cell holding the text 1,250 is stored as 1. Rows 3, 6, 10 and 11 of this grid are
        ' not read.
        dr("RawMaterialOS") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(1, lnColNo).Value)
        dr("WorkInProgressOS") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(2, lnColNo).Value)
        dr("manu_Purchase") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(4, lnColNo).Value)
        dr("manu_DirectWages") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(5, lnColNo).Value)
        dr("manu_Carriageinward") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(7, lnColNo).Value)
        dr("manu_Power") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(8, lnColNo).Value)
        dr("manu_OtherDirect") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(9, lnColNo).Value)
        dr("manu_Indirectwages") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(12, lnColNo).Value)
        dr("manu_FactoryRent") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(13, lnColNo).Value)
        dr("manu_FactoryInsu") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(14, lnColNo).Value)
        dr("manu_FactoryFuel") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(15, lnColNo).Value)
        dr("manu_FactoryGen") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(16, lnColNo).Value)
        dr("manu_Depreciation") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(17, lnColNo).Value)
        ' Closing stocks come from rows 21 and 22, after the unread rows 18 to 20, while the
        ' matching opening stocks came from rows 1 and 2.
        dr("RawMaterialCS") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(21, lnColNo).Value)
        dr("WorkInProgressCS") = Val(frmITR5_19.sprManuAc_Sheet1.Cells(22, lnColNo).Value)

        ' Trading account block, read from the second grid with the same column index; rows 1, 5
        ' and 7 are not read, and rows 8 to 15 give the taxes on sales, one per row.
        dr("SaleOfGoods") = Val(frmITR5_19.sprTrading_Sheet1.Cells(2, lnColNo).Value)
        dr("SaleOfService") = Val(frmITR5_19.sprTrading_Sheet1.Cells(3, lnColNo).Value)
        dr("OtherOperatingRevenue") = Val(frmITR5_19.sprTrading_Sheet1.Cells(4, lnColNo).Value)
        dr("GrossProfession") = Val(frmITR5_19.sprTrading_Sheet1.Cells(6, lnColNo).Value)
        dr("UnionExciseDuty") = Val(frmITR5_19.sprTrading_Sheet1.Cells(8, lnColNo).Value)
        dr("ServiceTax") = Val(frmITR5_19.sprTrading_Sheet1.Cells(9, lnColNo).Value)
        dr("VATSalesTax") = Val(frmITR5_19.sprTrading_Sheet1.Cells(10, lnColNo).Value)
        dr("CGST") = Val(frmITR5_19.sprTrading_Sheet1.Cells(11, lnColNo).Value)
        dr("SGST") = Val(frmITR5_19.sprTrading_Sheet1.Cells(12, lnColNo).Value)
        dr("IGST") = Val(frmITR5_19.sprTrading_Sheet1.Cells(13, lnColNo).Value)
        dr("UGST") = Val(frmITR5_19.sprTrading_Sheet1.Cells(14, lnColNo).Value)
        dr("AnyOtherTax") = Val(frmITR5_19.sprTrading_Sheet1.Cells(15, lnColNo).Value)

        ' Closing finished goods sit at row 18, above opening stock at row 20, so the grid order
        ' differs from the order of the assignments; moving grid rows means editing these indexes
        ' one by one.
        dr("FinishedGoodsCS") = Val(frmITR5_19.sprTrading_Sheet1.Cells(18, lnColNo).Value)
        dr("FinishedGoodsOS") = Val(frmITR5_19.sprTrading_Sheet1.Cells(20, lnColNo).Value)
        dr("Purchases") = Val(frmITR5_19.sprTrading_Sheet1.Cells(21, lnColNo).Value)
        dr("tra_Carriageinward") = Val(frmITR5_19.sprTrading_Sheet1.Cells(23, lnColNo).Value)
        dr("tra_power") = Val(frmITR5_19.sprTrading_Sheet1.Cells(24, lnColNo).Value)
        dr("tra_otherExpe") = Val(frmITR5_19.sprTrading_Sheet1.Cells(25, lnColNo).Value)
        ' Rows 28 to 38 hold duties and taxes on purchases; each goes to a column with a DT or
        ' OnPurchase suffix so it does not overwrite the sales-side tax of the same kind set
        ' above.
        dr("CustomDuty") = Val(frmITR5_19.sprTrading_Sheet1.Cells(28, lnColNo).Value)
        dr("CounterVailingDuty") = Val(frmITR5_19.sprTrading_Sheet1.Cells(29, lnColNo).Value)
        dr("SplAdditionalDuty") = Val(frmITR5_19.sprTrading_Sheet1.Cells(30, lnColNo).Value)
        dr("UnionExciseDutyDT") = Val(frmITR5_19.sprTrading_Sheet1.Cells(31, lnColNo).Value)
        dr("ServiceTaxDT") = Val(frmITR5_19.sprTrading_Sheet1.Cells(32, lnColNo).Value)
        dr("VatSalesTaxDT") = Val(frmITR5_19.sprTrading_Sheet1.Cells(33, lnColNo).Value)
        dr("CGSTOnPurchase") = Val(frmITR5_19.sprTrading_Sheet1.Cells(34, lnColNo).Value)
        dr("SGSTOnPurchase") = Val(frmITR5_19.sprTrading_Sheet1.Cells(35, lnColNo).Value)
        dr("IGSTOnPurchase") = Val(frmITR5_19.sprTrading_Sheet1.Cells(36, lnColNo).Value)
        dr("UGSTOnPurchase") = Val(frmITR5_19.sprTrading_Sheet1.Cells(37, lnColNo).Value)
        dr("AnyOtherTaxDT") = Val(frmITR5_19.sprTrading_Sheet1.Cells(38, lnColNo).Value)

        ' Profit and loss block from the third grid: other income in rows 2 to 12, then expense
        ' heads; rows such as 13, 14, 21, 32, 33 and 35 are not read.
        dr("RentOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(2, lnColNo).Value)
        dr("CommissionOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(3, lnColNo).Value)
        dr("DividendOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(4, lnColNo).Value)
        dr("InterestOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(5, lnColNo).Value)
        dr("ProfitOnFixdAssetOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(6, lnColNo).Value)
        dr("ProfitOnSaleOfInvestmentOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(7, lnColNo).Value)
        dr("ProfitOnSaleOfOtherInvestmentOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(8, lnColNo).Value)
        dr("ProfitOnCurrFluctationOI") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(9, lnColNo).Value)
        dr("Inv_FMV") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(10, lnColNo).Value)
        dr("ProfitOnAgriIncome") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(11, lnColNo).Value)
        dr("ProfitOnAnyOtherIncome") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(12, lnColNo).Value)
        dr("Freight") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(15, lnColNo).Value)
        dr("ConsumptionToStores") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(16, lnColNo).Value)
        dr("PowerAndFuels") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(17, lnColNo).Value)
        dr("Rent") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(18, lnColNo).Value)
        dr("RepairToBuilding") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(19, lnColNo).Value)
        dr("RepairToMachinery") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(20, lnColNo).Value)
        dr("SalariesAndWages") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(22, lnColNo).Value)
        dr("Bonus") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(23, lnColNo).Value)
        dr("ReimbursementOfMedicalExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(24, lnColNo).Value)
        dr("LeaveEncashment") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(25, lnColNo).Value)
        dr("LeaveTravelBenefit") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(26, lnColNo).Value)
        dr("ContSupernnuationFund") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(27, lnColNo).Value)
        dr("ContProvidentFund") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(28, lnColNo).Value)
        dr("ContGratuityFund") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(29, lnColNo).Value)
        dr("ContOtherFund") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(30, lnColNo).Value)
        dr("AnyOtherBenefitToEmp") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(31, lnColNo).Value)
        ' This column receives the numeric value of row 34 through Val, so any non-numeric text in
        ' that cell is stored as 0.
        dr("WhetherCompesionatAmtPaid") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(34, lnColNo).Value)
        dr("MedicalInsurance") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(36, lnColNo).Value)
        dr("LifeInsurance") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(37, lnColNo).Value)
        dr("KeymanInsurance") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(38, lnColNo).Value)
        dr("OtherInsurance") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(39, lnColNo).Value)
        dr("WorkMenStaffExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(41, lnColNo).Value)
        dr("Entertainment") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(42, lnColNo).Value)
        dr("Hospitality") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(43, lnColNo).Value)
        dr("Conference") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(44, lnColNo).Value)
        dr("SalesPromotion") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(45, lnColNo).Value)
        dr("Advertisement") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(46, lnColNo).Value)
        dr("CommissionForeignComp") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(48, lnColNo).Value)
        dr("CommissionOther") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(49, lnColNo).Value)
        dr("RoyaltyForeignComp") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(52, lnColNo).Value)
        dr("RoyaltyOther") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(53, lnColNo).Value)
        dr("ConsultForeignComp") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(56, lnColNo).Value)
        dr("ConsultOther") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(57, lnColNo).Value)
        dr("HotelLodging") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(59, lnColNo).Value)
        dr("TravellingExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(60, lnColNo).Value)
        dr("ForeignTravellingExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(61, lnColNo).Value)
        dr("ConveyanceExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(62, lnColNo).Value)
        dr("TelephoneExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(63, lnColNo).Value)
        dr("GuestHouseExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(64, lnColNo).Value)
        dr("ClubExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(65, lnColNo).Value)
        dr("FestivalExpense") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(66, lnColNo).Value)
        dr("Scholarship") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(67, lnColNo).Value)
        dr("Gift") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(68, lnColNo).Value)
        dr("Donation") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(69, lnColNo).Value)
        dr("UnionExciseDutyGT") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(71, lnColNo).Value)
        dr("ServiceTaxGT") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(72, lnColNo).Value)
        dr("VatSalesGT") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(73, lnColNo).Value)
        dr("CessGT") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(74, lnColNo).Value)
        dr("CGSTPaid") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(75, lnColNo).Value)
        dr("SGSTPaid") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(76, lnColNo).Value)
        dr("IGSTPaid") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(77, lnColNo).Value)
        dr("UGSTPaid") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(78, lnColNo).Value)
        dr("AnyOtherCessGT") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(79, lnColNo).Value)
        dr("AuditFee") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(81, lnColNo).Value)
        dr("SalaryRenumeration") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(82, lnColNo).Value)
        dr("OtherExpenses") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(83, lnColNo).Value)
        ' Bad debts are stored both as a total from row 84 and split across rows 85 and 86;
        ' nothing here checks that the parts add up to the total.
        dr("BadDebts") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(84, lnColNo).Value)
        dr("BadDebtOneLakhMore") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(85, lnColNo).Value)
        dr("BadDebtOneLakhLess") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(86, lnColNo).Value)
        dr("ProvisoForDoubtfulDebt") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(88, lnColNo).Value)
        dr("OtherProvision") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(89, lnColNo).Value)
        ' Interest is read in pairs from rows 93 and 94 and from rows 96 and 97; rows 90 to 92 and
        ' 95 are not read.
        dr("InterestForeignComp") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(93, lnColNo).Value)
        dr("InterstOthers") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(94, lnColNo).Value)
        dr("InterestAmountInindia") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(96, lnColNo).Value)
        dr("InterestOthersInIndia") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(97, lnColNo).Value)
        dr("Depreciation") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(99, lnColNo).Value)
        ' Profit before tax and the tax provisions are copied from the grid as they stand, not
        ' recomputed from the expense rows above, so any total must already be right on the form.
        dr("ProfitBeforeTax") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(100, lnColNo).Value)
        dr("CurrentTaxProvision") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(101, lnColNo).Value)
        dr("DeferredTaxProvision") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(102, lnColNo).Value)
        dr("BFLossesFrmPreviousYr") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(104, lnColNo).Value)
        dr("ReservedAndSurplus") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(106, lnColNo).Value)
        ' Rows 109 to 118 feed the 44AD and 44ADA columns; the 6per and 8per columns come from
        ' rows 113 and 114, and rows 111, 112, 115 and 116 are skipped.
        dr("PL_44AD_acgr") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(109, lnColNo).Value)
        dr("PL_44AD_othgr") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(110, lnColNo).Value)
        dr("PL_44AD_6per") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(113, lnColNo).Value)
        dr("PL_44AD_8per") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(114, lnColNo).Value)
        dr("PL_44ADA_gr") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(117, lnColNo).Value)
        dr("PL_44ADA") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(118, lnColNo).Value)
        ' Gross receipts, gross profit, expenses and net profit for rows 121 to 126 are again
        ' taken as entered, with no check that net profit equals gross profit less expenses.
        dr("GrossReceipt") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(121, lnColNo).Value)
        dr("GrossReceiptsAcc") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(122, lnColNo).Value)
        dr("GrossReceiptsOth") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(123, lnColNo).Value)
        dr("GrossProfit") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(124, lnColNo).Value)
        dr("GrossExpenses") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(125, lnColNo).Value)
        dr("NetProfit") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(126, lnColNo).Value)
        dr("PL_profe_gr_ac") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(129, lnColNo).Value)
        dr("GrossReceiptsProfession") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(130, lnColNo).Value)
        dr("GrossProfitProfession") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(131, lnColNo).Value)
        dr("ExpencesPYProfession") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(132, lnColNo).Value)
        dr("NetProfitPYProfession") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(133, lnColNo).Value)
        ' Rows 136 to 138 are the last cells read; anything further down the third grid is not
        ' saved.
        dr("PL_spe_gr") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(136, lnColNo).Value)
        dr("PL_spe_profit") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(137, lnColNo).Value)
        dr("PL_spe_exp") = Val(frmITR5_19.sprPLAccount_Sheet1.Cells(138, lnColNo).Value)
        ' Adding the row gives it the Added state, which is what lets UpdateDataSet insert it. If
        ' any read above throws, the delete has already run, so the earlier row for this assessee
        ' and year is gone with no replacement.
        dt.Rows.Add(dr)
        ' strsql still holds the Select from above here, so the helper receives the query that
        ' matches dt's columns; any statement added in between that reassigns strsql would break
        ' that pairing.
        UpdateDataSet(strsql, dt)
        ' Releases the table once its row has been handed to UpdateDataSet; neither dt nor dr is
        ' used after this.
        dt.Dispose()
    End Sub

End Class
