' Saves one profit-and-loss record for an assessee and financial year. It builds that record from
' the values shown on the three grids of the frmITR5_20 form: manufacturing, trading and
' profit-and-loss. The existing FinPLFirm row for the same AssesseeNo and strFY is deleted first.
' A select with the same filter then supplies the table that the new row is built in. That table,
' with the one new row added, goes to UpdateDataSet together with the same select text. strFY and
' strsql are shared class-level state, so strFY must hold the intended year before the call.
Imports System.Data
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Fills every saved column from column J of a grid, converting each cell with Val. The caller
    ''' supplies the assessee number, and the class field strFY supplies the year.
    ''' </summary>
    Public Sub SavePLFirm19(ByVal lnAssNoNew As String)
        ' Every cell read below uses this one column index, so changing J moves all of the reads
        ' at once. Only the row numbers differ from line to line.
        Dim J As Short = 6
        ' Backslashes are doubled and single quotes are doubled before the values go inside the
        ' quoted literals. For example, O'Neil\A becomes O''Neil\\A. This delete is what keeps
        ' this method from adding a second row for the same assessee and year.
        strsql = "Delete from FinPLFirm where AssesseeNo='" & lnAssNoNew.ToString.Replace("\", "\\").Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        ' The delete runs before the select and the insert. The new row replaces whatever this
        ' assessee and year held before, rather than sitting alongside it.
        RunSql(strsql)
        ' Same filter as the delete. The text stays in strsql and is passed again to UpdateDataSet
        ' at the end, so no other statement should be assigned to strsql in between.
        strsql = "Select * from FinPLFirm where AssesseeNo='" & lnAssNoNew.ToString.Replace("\", "\\").Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        Dim dttable As DataTable
        ' The returned table provides the column layout for NewRow. Assigning a column name that
        ' the table lacks raises an ArgumentException from DataRow.
        dttable = GetTable(strsql)

        Dim dtrow As DataRow
        ' NewRow only creates a row that matches the table's schema. The row is not part of the
        ' table until Rows.Add near the end.
        dtrow = dttable.NewRow
        ' Values stored in the DataRow are not part of SQL text, so they are kept as given,
        ' without the escaping used in the filters.
        dtrow("AssesseeNo") = lnAssNoNew.ToString
        dtrow("FY") = strFY.ToString


        ' The business name is always stored as an empty string, whatever the form holds.
        dtrow("BusinessName") = ""
        ' Val reads only the leading numeric part of the cell text. A blank cell gives 0, "12abc"
        ' gives 12, and "1,200" gives 1 because the comma ends the number. Manufacturing rows not
        ' read here, such as 3, 6, 10, 11 and 18 to 20, are not saved.
        dtrow("RawMaterialOS") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(1, J).Value)
        dtrow("WorkInProgressOS") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(2, J).Value)
        dtrow("manu_Purchase") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(4, J).Value)
        dtrow("manu_DirectWages") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(5, J).Value)
        dtrow("manu_Carriageinward") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(7, J).Value)
        dtrow("manu_Power") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(8, J).Value)
        dtrow("manu_OtherDirect") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(9, J).Value)

        dtrow("manu_Indirectwages") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(12, J).Value)
        dtrow("manu_FactoryRent") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(13, J).Value)
        dtrow("manu_FactoryInsu") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(14, J).Value)
        dtrow("manu_FactoryFuel") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(15, J).Value)
        dtrow("manu_FactoryGen") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(16, J).Value)
        dtrow("manu_Depreciation") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(17, J).Value)
        ' Closing stocks come from rows 21 and 22, directly below the gap after the factory
        ' overhead rows. The opening stocks use rows 1 and 2 of the same grid.
        dtrow("RawMaterialCS") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(21, J).Value)
        dtrow("WorkInProgressCS") = Val(My.Forms.frmITR5_20.sprManuAc_Sheet1.Cells(22, J).Value)
        ' The trading grid is read from row 2 onward. Rows 5, 7, 16, 17, 19, 22, 26 and 27 are
        ' skipped, so values on those rows are not stored.
        dtrow("SaleOfGoods") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(2, J).Value)
        dtrow("SaleOfService") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(3, J).Value)
        dtrow("OtherOperatingRevenue") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(4, J).Value)

        dtrow("GrossProfession") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(6, J).Value)
        dtrow("UnionExciseDuty") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(8, J).Value)
        dtrow("ServiceTax") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(9, J).Value)
        dtrow("VATSalesTax") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(10, J).Value)
        dtrow("CGST") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(11, J).Value)
        dtrow("SGST") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(12, J).Value)
        dtrow("IGST") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(13, J).Value)
        dtrow("UGST") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(14, J).Value)
        dtrow("AnyOtherTax") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(15, J).Value)
        ' On the trading grid, closing finished goods are on row 18, above opening finished goods
        ' on row 20. This is the reverse of the order used for stocks on the manufacturing grid.
        dtrow("FinishedGoodsCS") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(18, J).Value)
        ' Row 19, between the two finished-goods rows, is not saved.
        dtrow("FinishedGoodsOS") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(20, J).Value)
        dtrow("Purchases") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(21, J).Value)
        dtrow("tra_Carriageinward") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(23, J).Value)
        dtrow("tra_power") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(24, J).Value)
        dtrow("tra_otherExpe") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(25, J).Value)

        dtrow("CustomDuty") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(28, J).Value)
        dtrow("CounterVailingDuty") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(29, J).Value)
        dtrow("SplAdditionalDuty") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(30, J).Value)

        dtrow("UnionExciseDutyDT") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(31, J).Value)
        dtrow("ServiceTaxDT") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(32, J).Value)
        dtrow("VatSalesTaxDT") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(33, J).Value)
        dtrow("CGSTOnPurchase") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(34, J).Value)
        dtrow("SGSTOnPurchase") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(35, J).Value)
        dtrow("IGSTOnPurchase") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(36, J).Value)
        dtrow("UGSTOnPurchase") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(37, J).Value)
        dtrow("AnyOtherTaxDT") = Val(My.Forms.frmITR5_20.sprTrading_Sheet1.Cells(38, J).Value)
        ' Other-income rows 2 to 12 of the profit-and-loss grid map in sequence onto the income
        ' columns below. Expense rows start at 15.
        dtrow("RentOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(2, J).Value)
        dtrow("CommissionOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(3, J).Value)
        dtrow("DividendOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(4, J).Value)
        dtrow("InterestOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(5, J).Value)
        dtrow("ProfitOnFixdAssetOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(6, J).Value)
        dtrow("ProfitOnSaleOfInvestmentOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(7, J).Value)
        dtrow("ProfitOnSaleOfOtherInvestmentOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(8, J).Value)
        dtrow("ProfitOnCurrFluctationOI") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(9, J).Value)
        dtrow("Inv_FMV") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(10, J).Value)
        dtrow("ProfitOnAgriIncome") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(11, J).Value)
        dtrow("ProfitOnAnyOtherIncome") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(12, J).Value)
        dtrow("Freight") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(15, J).Value)
        dtrow("ConsumptionToStores") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(16, J).Value)
        dtrow("PowerAndFuels") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(17, J).Value)

        dtrow("Rent") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(18, J).Value)
        dtrow("RepairToBuilding") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(19, J).Value)
        dtrow("RepairToMachinery") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(20, J).Value)
        dtrow("SalariesAndWages") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(22, J).Value)
        dtrow("Bonus") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(23, J).Value)
        dtrow("ReimbursementOfMedicalExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(24, J).Value)
        dtrow("LeaveEncashment") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(25, J).Value)
        dtrow("LeaveTravelBenefit") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(26, J).Value)
        dtrow("ContSupernnuationFund") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(27, J).Value)
        dtrow("ContProvidentFund") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(28, J).Value)
        dtrow("ContGratuityFund") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(29, J).Value)
        dtrow("ContOtherFund") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(30, J).Value)
        dtrow("AnyOtherBenefitToEmp") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(31, J).Value)
        ' Rows 21, 32, 33 and 35 of the grid are skipped around this block. The column order here
        ' follows the grid rows, not the table.
        dtrow("WhetherCompesionatAmtPaid") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(34, J).Value)
        dtrow("MedicalInsurance") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(36, J).Value)
        dtrow("LifeInsurance") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(37, J).Value)
        dtrow("KeymanInsurance") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(38, J).Value)
        dtrow("OtherInsurance") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(39, J).Value)
        dtrow("WorkMenStaffExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(41, J).Value)
        dtrow("Entertainment") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(42, J).Value)
        dtrow("Hospitality") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(43, J).Value)
        dtrow("Conference") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(44, J).Value)
        dtrow("SalesPromotion") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(45, J).Value)
        dtrow("Advertisement") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(46, J).Value)
        dtrow("CommissionForeignComp") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(48, J).Value)
        dtrow("CommissionOther") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(49, J).Value)
        dtrow("RoyaltyForeignComp") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(52, J).Value)
        dtrow("RoyaltyOther") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(53, J).Value)
        dtrow("ConsultForeignComp") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(56, J).Value)
        dtrow("ConsultOther") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(57, J).Value)
        dtrow("HotelLodging") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(59, J).Value)
        dtrow("TravellingExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(60, J).Value)
        dtrow("ForeignTravellingExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(61, J).Value)
        dtrow("ConveyanceExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(62, J).Value)
        dtrow("TelephoneExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(63, J).Value)
        dtrow("GuestHouseExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(64, J).Value)
        dtrow("ClubExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(65, J).Value)
        dtrow("FestivalExpense") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(66, J).Value)
        dtrow("Scholarship") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(67, J).Value)
        dtrow("Gift") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(68, J).Value)
        dtrow("Donation") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(69, J).Value)
        ' Rows 71 to 79 hold the taxes and cess paid. They are stored in the same order as the
        ' matching trading-grid tax rows 8 to 15.
        dtrow("UnionExciseDutyGT") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(71, J).Value)
        dtrow("ServiceTaxGT") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(72, J).Value)
        dtrow("VatSalesGT") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(73, J).Value)
        dtrow("CessGT") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(74, J).Value)
        dtrow("CGSTPaid") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(75, J).Value)
        dtrow("SGSTPaid") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(76, J).Value)
        dtrow("IGSTPaid") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(77, J).Value)
        dtrow("UGSTPaid") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(78, J).Value)
        dtrow("AnyOtherCessGT") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(79, J).Value)
        dtrow("AuditFee") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(81, J).Value)
        dtrow("SalaryRenumeration") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(82, J).Value)
        dtrow("OtherExpenses") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(83, J).Value)
        dtrow("BadDebts") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(84, J).Value)
        dtrow("BadDebtOneLakhMore") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(85, J).Value)
        dtrow("BadDebtOneLakhLess") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(86, J).Value)
        dtrow("ProvisoForDoubtfulDebt") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(88, J).Value)
        dtrow("OtherProvision") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(89, J).Value)
        ' Interest is read from rows 93, 94, 96 and 97. Rows 90 to 92 and 95 are not saved.
        dtrow("InterestForeignComp") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(93, J).Value)
        dtrow("InterstOthers") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(94, J).Value)
        dtrow("InterestAmountInindia") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(96, J).Value)
        dtrow("InterestOthersInIndia") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(97, J).Value)
        dtrow("Depreciation") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(99, J).Value)

        ' Profit before tax and the tax provisions are copied as shown on the grid, not recomputed
        ' from the expense columns above. They agree with those columns only as far as the grid's
        ' own figures do.
        dtrow("ProfitBeforeTax") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(100, J).Value)
        dtrow("CurrentTaxProvision") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(101, J).Value)
        dtrow("DeferredTaxProvision") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(102, J).Value)
        ' Rows 103 and 105 lie between the brought-forward losses and the reserves, and neither is
        ' saved.
        dtrow("BFLossesFrmPreviousYr") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(104, J).Value)
        dtrow("ReservedAndSurplus") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(106, J).Value)
        'PL 44AD gr
        dtrow("PL_44AD_acgr") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(109, J).Value)
        dtrow("PL_44AD_othgr") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(110, J).Value)

        ' Rows 111 and 112 are skipped. Only rows 113 and 114 are stored for this group.
        dtrow("PL_44AD_6per") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(113, J).Value)
        dtrow("PL_44AD_8per") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(114, J).Value)


        ' Rows 117 and 118 form the next pair. Rows 115 and 116 are not read.
        dtrow("PL_44ADA_gr") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(117, J).Value)
        dtrow("PL_44ADA") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(118, J).Value)

        ' Gross receipts and the two receipt columns after it come from consecutive rows 121 to
        ' 123.
        dtrow("GrossReceipt") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(121, J).Value)

        dtrow("GrossReceiptsAcc") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(122, J).Value)
        dtrow("GrossReceiptsOth") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(123, J).Value)

        ' Gross profit, expenses and net profit for this block are taken from rows 124 to 126 as
        ' displayed, with no check that profit minus expenses matches.
        dtrow("GrossProfit") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(124, J).Value)
        dtrow("GrossExpenses") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(125, J).Value)
        dtrow("NetProfit") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(126, J).Value)


        'PL 44ADa gr
        dtrow("PL_profe_gr_ac") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(129, J).Value)

        ' Rows 130 to 133 supply the professional receipts, profit, expenses and net profit, one
        ' column per row.
        dtrow("GrossReceiptsProfession") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(130, J).Value)
        dtrow("GrossProfitProfession") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(131, J).Value)
        dtrow("ExpencesPYProfession") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(132, J).Value)
        dtrow("NetProfitPYProfession") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(133, J).Value)


        'Pl spe business

        dtrow("PL_spe_gr") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(136, J).Value)
        dtrow("PL_spe_profit") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(137, J).Value)
        dtrow("PL_spe_exp") = Val(My.Forms.frmITR5_20.sprPLAccount_Sheet1.Cells(138, J).Value)


        ' Only one row is added, so the table given to UpdateDataSet holds this record plus
        ' whatever rows the select returned.
        dttable.Rows.Add(dtrow)
        ' Receives the same select text used to load the table and the table with the new row. The
        ' row is written only if this call succeeds; the earlier delete has already run either
        ' way.
        UpdateDataSet(strsql, dttable)

        ' The table is disposed once the update call returns. No reference to it remains after
        ' this method ends.
        dttable.Dispose()

    End Sub


End Class
