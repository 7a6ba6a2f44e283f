' Replaces the single profit-and-loss record for one assessee and the financial year in the shared
' field strFY with figures read from three spreadsheet sheets on frmITR3_19. The method first
' deletes any stored rows for that assessee and year. It then runs a select on the same criteria
' so that GetTable returns a table with the column layout but no rows. One new row is filled from
' fixed cells of the manufacturing, trading and P&L sheets. The table and the select text go to
' UpdateDataSet to be written back, and the shared field strsql is overwritten along the way.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' lnAssNoNew is turned into text and quoted in both WHERE clauses, and it is also stored as
    ''' AssesseeNo. Calling this twice with the same assessee and year still leaves one row, because
    ''' each call deletes before it inserts.
    ''' </summary>
    Public Sub SavePLIndOrHUF19(ByVal lnAssNoNew As Long)
        ' Every cell below is read from column index 6 of its sheet, so changing this value moves
        ' all reads at once; the row indices stay fixed per field.
        Dim Col As Short = 6
        ' The delete has to come first so that a repeat save replaces the earlier record instead
        ' of adding a second row for the same assessee and year.
        strsql = "Delete from FinPLIndOrHUF where AssesseeNo='" & lnAssNoNew.ToString & "' and FY='" & strFY.ToString & "'"
        RunSql(strsql)
        ' Since the delete has just run, this select matches no rows, so tbl serves as an empty
        ' schema holder; the same text is passed to UpdateDataSet later.
        strsql = "Select * from FinPLIndOrHUF where AssesseeNo='" & lnAssNoNew.ToString & "' and FY='" & strFY.ToString & "'"
        Dim tbl As DataTable = GetTable(strsql)
        Dim dr As DataRow
        ' NewRow gives a row with tbl's columns, and any column not assigned below keeps its
        ' default.
        dr = tbl.NewRow
        dr("AssesseeNo") = lnAssNoNew.ToString
        dr("FY") = strFY.ToString
        ' BusinessName is always saved blank by this method, whatever the form holds.
        dr("BusinessName") = ""

        ' Val turns each cell value into a Double, reading a string only up to its first
        ' non-numeric character, so text such as "12,500" becomes 12 and an empty string becomes
        ' 0.
        dr("OpeningStockRawMaterial") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(1, Col).Value)
        dr("OpeningStockWork") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(2, Col).Value)
        dr("manu_Purchase") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(4, Col).Value)
        dr("manu_DirectWages") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(5, Col).Value)
        dr("manu_Carriageinward") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(7, Col).Value)
        dr("manu_Power") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(8, Col).Value)
        dr("manu_OtherDirect") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(9, Col).Value)

        ' Manufacturing sheet rows 10 and 11 are not read; the indices jump from 9 to 12, and row
        ' 6 is likewise skipped above.
        dr("manu_Indirectwages") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(12, Col).Value)
        dr("manu_FactoryRent") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(13, Col).Value)
        dr("manu_FactoryInsu") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(14, Col).Value)
        dr("manu_FactoryFuel") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(15, Col).Value)
        dr("manu_FactoryGen") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(16, Col).Value)
        dr("manu_Depreciation") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(17, Col).Value)

        ' Rows 18 to 20 of the manufacturing sheet are skipped before the closing stock figures at
        ' rows 21 and 22.
        dr("ClosingStockRawMaterial") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(21, Col).Value)
        dr("ClosingStockWork") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(22, Col).Value)

        ' The trading sheet starts at row 2, and row 5 is not read.
        dr("Salesofgoods") = Val(frmITR3_19.sprTrading_Sheet1.Cells(2, Col).Value)
        dr("Salesofservices") = Val(frmITR3_19.sprTrading_Sheet1.Cells(3, Col).Value)
        dr("Otheroperating") = Val(frmITR3_19.sprTrading_Sheet1.Cells(4, Col).Value)
        dr("GrossProfession") = Val(frmITR3_19.sprTrading_Sheet1.Cells(6, Col).Value)

        ' Trading rows 8 to 15 are read as a block after row 7 is skipped.
        dr("UnionExciseDuties") = Val(frmITR3_19.sprTrading_Sheet1.Cells(8, Col).Value)
        dr("ServiceTax") = Val(frmITR3_19.sprTrading_Sheet1.Cells(9, Col).Value)
        dr("VAT") = Val(frmITR3_19.sprTrading_Sheet1.Cells(10, Col).Value)
        dr("CGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(11, Col).Value)
        dr("SGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(12, Col).Value)
        dr("IGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(13, Col).Value)
        dr("UGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(14, Col).Value)
        dr("AnyOtherDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(15, Col).Value)

        ' The closing finished stock comes from row 18, above the opening figure at row 20, so the
        ' sheet order differs from the column order; row 19 is not read.
        dr("ClosingStockFinished") = Val(frmITR3_19.sprTrading_Sheet1.Cells(18, Col).Value)
        dr("OpeningStockFinished") = Val(frmITR3_19.sprTrading_Sheet1.Cells(20, Col).Value)
        dr("Purchases") = Val(frmITR3_19.sprTrading_Sheet1.Cells(21, Col).Value)

        dr("tra_Carriageinward") = Val(frmITR3_19.sprTrading_Sheet1.Cells(23, Col).Value)
        dr("tra_power") = Val(frmITR3_19.sprTrading_Sheet1.Cells(24, Col).Value)
        dr("tra_otherExpe") = Val(frmITR3_19.sprTrading_Sheet1.Cells(25, Col).Value)
        ' Rows 26 and 27 are skipped here, and rows 28 to 38 are read in sequence.
        dr("CustomDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(28, Col).Value)
        dr("CounterVailingDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(29, Col).Value)
        dr("SpecialAdditionalDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(30, Col).Value)

        dr("UnionExciseDutyOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(31, Col).Value)
        dr("ServiceTaxOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(32, Col).Value)
        dr("VATOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(33, Col).Value)
        dr("CGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(34, Col).Value)
        dr("SGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(35, Col).Value)
        dr("IGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(36, Col).Value)
        dr("UGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(37, Col).Value)
        dr("AnyOtherTaxPaid") = Val(frmITR3_19.sprTrading_Sheet1.Cells(38, Col).Value)

        ' The P&L sheet reads start at row 2, and rows 13 and 14 are skipped before the expense
        ' entries from row 15.
        dr("Rent") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(2, Col).Value)
        dr("CommissionOthIncome") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(3, Col).Value)
        dr("Dividend") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(4, Col).Value)
        dr("Interest") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(5, Col).Value)
        dr("ProfitOnSaleOfFixedAsset") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(6, Col).Value)
        dr("ProfitOnSaleOnInvest") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(7, Col).Value)
        dr("ProfitOnSaleOfOtherInvestment") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(8, Col).Value)
        dr("ProfitOnCurrencyFluctuation") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(9, Col).Value)
        dr("Inv_FMV") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(10, Col).Value)
        dr("AgricultureIncome") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(11, Col).Value)
        dr("AnyOtherIncome") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(12, Col).Value)

        dr("Freight") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(15, Col).Value)
        dr("Consumption") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(16, Col).Value)
        dr("PowerAndFuel") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(17, Col).Value)
        dr("Rents") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(18, Col).Value)
        dr("RepairsToBuilding") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(19, Col).Value)
        dr("RepairsToMachinery") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(20, Col).Value)

        ' Row 21 is not read; employee cost rows run from 22 to 31, with row 32 skipped.
        dr("SalaryAndWages") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(22, Col).Value)
        dr("Bonus") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(23, Col).Value)
        dr("Reimbursement") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(24, Col).Value)
        dr("LeaveEncashment") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(25, Col).Value)
        dr("LeaveTravelBenefit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(26, Col).Value)
        dr("ContributionToSuperAnnuation") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(27, Col).Value)
        dr("ContributionToRecgPF") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(28, Col).Value)
        dr("ContributionToGradutyFund") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(29, Col).Value)
        dr("ContributionToOtherFund") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(30, Col).Value)
        dr("AnyOtherBenefit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(31, Col).Value)
        ' This field is read with Text rather than Val, so it is stored as the displayed string,
        ' and a blank cell saves an empty string rather than 0.
        dr("CompenstionYesNo") = frmITR3_19.sprPLAccount_Sheet1.Cells(33, Col).Text
        ' The amount is read and stored regardless of what the yes/no cell above holds.
        dr("AmountIfYes") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(34, Col).Value)

        dr("MedicalInsurance") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(36, Col).Value)
        dr("LIP") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(37, Col).Value)
        dr("KeyMansInsurance") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(38, Col).Value)
        dr("OtherInsurance") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(39, Col).Value)
        dr("WorkExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(41, Col).Value)
        dr("Entertainment") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(42, Col).Value)
        dr("Hospitality") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(43, Col).Value)
        dr("Conference") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(44, Col).Value)
        dr("SalesAndPromotion") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(45, Col).Value)
        dr("Advertisement") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(46, Col).Value)
        ' The P&L rows read from here on have gaps at 47, 50, 51, 54, 55 and 58, so each field's
        ' index must match its own sheet row.
        dr("CommissionPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(48, Col).Value)
        dr("CommissionOthers") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(49, Col).Value)
        dr("RoyaltyPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(52, Col).Value)
        dr("RoyaltyWork") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(53, Col).Value)
        dr("ProfesionalPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(56, Col).Value)
        dr("ProfesionalWork") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(57, Col).Value)
        dr("HotelBoarding") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(59, Col).Value)
        dr("TravelingExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(60, Col).Value)
        dr("Foreignexpenses") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(61, Col).Value)
        dr("ConveyanceExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(62, Col).Value)
        dr("TelephoneExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(63, Col).Value)
        dr("GuestHouseExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(64, Col).Value)
        dr("ClubExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(65, Col).Value)
        dr("FestivalCelebrationExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(66, Col).Value)
        dr("ScholarShip") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(67, Col).Value)
        dr("Gift") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(68, Col).Value)
        dr("Donation") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(69, Col).Value)
        ' Rows 71 to 79 are read as one consecutive block of taxes paid, after row 70 is skipped.
        dr("UnionExciseDutyTaxPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(71, Col).Value)
        dr("ServiceTaxPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(72, Col).Value)
        dr("VATPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(73, Col).Value)
        dr("CessPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(74, Col).Value)
        dr("CGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(75, Col).Value)
        dr("SGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(76, Col).Value)
        dr("IGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(77, Col).Value)
        dr("UGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(78, Col).Value)

        dr("AnyOtherRatePaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(79, Col).Value)
        dr("AuditFee") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(81, Col).Value)
        dr("OtherExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(82, Col).Value)
        dr("BadDebts") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(83, Col).Value)
        dr("BaddebtsOthersmorethanRsonelakh") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(84, Col).Value)
        dr("BaddebtsOtherslessthanRsonelakh") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(85, Col).Value)
        ' Rows 86, 89, 90 and 93 are not read in this stretch.
        dr("ProvisionForBadDebts") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(87, Col).Value)
        dr("OtherProvision") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(88, Col).Value)
        dr("InterestAmount") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(91, Col).Value)
        dr("InterestOthers") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(92, Col).Value)
        dr("DepreciationAmount") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(94, Col).Value)
        dr("FBTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(95, Col).Value)
        dr("ProvisionForCurrentTax") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(96, Col).Value)
        dr("ProfitForDeferredTax") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(97, Col).Value)
        ' Rows 98 and 100 are skipped between the tax provisions and these two balance fields.
        dr("BalanceBFFromPreviousYear") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(99, Col).Value)
        dr("TransferToReserveSurplus") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(101, Col).Value)

        ' Rows 102, 103, 106, 107, 110 and 111 are not read, so this group picks rows 104, 105,
        ' 108, 109, 112 and 113 only.
        dr("PL_44AD_acgr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(104, Col).Value)
        dr("PL_44AD_othgr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(105, Col).Value)
        dr("PL_44AD_6per") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(108, Col).Value)
        dr("PL_44AD_8per") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(109, Col).Value)
        dr("PL_44ADA_gr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(112, Col).Value)
        dr("PL_44ADA") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(113, Col).Value)
        dr("PL_44AEgr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(113, Col).Value)

        ' Rows 116 to 121 are read in order, after rows 114 and 115 are skipped.
        dr("GrossReceipts") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(116, Col).Value)
        dr("GrossReceiptsAcc") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(117, Col).Value)
        dr("GrossReceiptsOth") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(118, Col).Value)
        dr("GrossProfit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(119, Col).Value)
        dr("ExpencesPY") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(120, Col).Value)
        dr("NetProfitPY") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(121, Col).Value)

        ' Rows 122 and 123 are skipped; this block reads rows 124 to 128.
        dr("PL_profe_gr_ac") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(124, Col).Value)
        dr("GrossReceiptsProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(125, Col).Value)
        dr("GrossProfitProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(126, Col).Value)
        dr("ExpencesPYProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(127, Col).Value)
        dr("NetProfitPYProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(128, Col).Value)

        ' The last reads are rows 131 to 133; rows 129 and 130 are not read.
        dr("PL_spe_gr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(131, Col).Value)
        dr("PL_spe_profit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(132, Col).Value)
        dr("PL_spe_exp") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(133, Col).Value)

        ' The row must be added to tbl before the update call, otherwise the table handed over
        ' still holds no rows.
        tbl.Rows.Add(dr)
        ' The select text is passed along with the table, matching the query that produced tbl's
        ' schema.
        UpdateDataSet(strsql, tbl)
        ' tbl is disposed once it has been written, and nothing below uses it or dr again.
        tbl.Dispose()

    End Sub
End Class
