' Part of a Windows form that saves one profit and loss record per assessee, financial year and
' business name into the FinPLIndOrHUF table. SavePLIndOrHUF first deletes the stored data for the
' current key. It then builds one replacement row from three spreadsheet sheets: the manufacturing
' account, the trading account and the profit and loss account. It depends on form state set
' elsewhere: intAssesseeNo, strFY, the business combo box, and the shared StrSql string that
' RunSql, GetTable and UpdateDataSet take. Because a save is a delete followed by an insert,
' saving again for the same key replaces the earlier data instead of adding a second row.
Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each figure from one fixed column of each sheet, converts it with Val, and writes the
    ''' whole record at once. Nothing is merged with values already stored, so a cell left blank is
    ''' saved as zero instead of keeping an older amount.
    ''' </summary>
    Private Sub SavePLIndOrHUF()
        Dim intCol As Short
        ' Every value below comes from column index 6 of its sheet. Row numbers differ per field,
        ' and a row not listed here is not saved.
        intCol = 6
        ' Single quotes are doubled so that a name such as O'Neil becomes O''Neil and stays one
        ' string literal inside the SQL text built below.
        Dim strBusiness As String = Replace(cboBusinessPL19.Text, "'", "''")
        ' When the list holds only one business, the delete ignores the business name and clears
        ' every row for this assessee and year. When there are several, only the selected
        ' business's row is removed and the others stay.
        If cboBusinessPL19.Items.Count = 1 Then
            StrSql = "Delete from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        Else
            StrSql = "Delete from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & strBusiness & "'"
        End If
        RunSql(StrSql)

        ' This uses the same assessee, year and business filter as the delete just run, so no
        ' stored row can match. The query serves to get the table's columns as an empty template.
        ' This exact StrSql is passed to UpdateDataSet later, so nothing may reassign it before
        ' then.
        StrSql = "Select * from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & strBusiness & "'"
        Dim dtPLIndOrHUF As DataTable
        dtPLIndOrHUF = GetTable(StrSql)
        Dim drPLIndOrHUF As DataRow
        ' NewRow only creates a row with the table's schema. The row does not belong to the table
        ' until Rows.Add further down.
        drPLIndOrHUF = dtPLIndOrHUF.NewRow
        drPLIndOrHUF("AssesseeNo") = intAssesseeNo.ToString
        drPLIndOrHUF("FY") = strFY.ToString
        ' The raw combo text is stored, not strBusiness, because this is a field value and not
        ' part of SQL text. Using the doubled form here would save O''Neil.
        drPLIndOrHUF("BusinessName") = cboBusinessPL19.Text
        ' Val reads leading numeric characters and stops at the first other character. A text cell
        ' showing 1,200 therefore saves 1, and an empty text cell saves 0. Opening stocks of raw
        ' material and work come from rows 1 and 2 of the manufacturing sheet. Row 3 is not read.
        drPLIndOrHUF("OpeningStockRawMaterial") = Val(sprManu_Ac_Ind_Sheet1.Cells(1, intCol).Value)
        drPLIndOrHUF("OpeningStockWork") = Val(sprManu_Ac_Ind_Sheet1.Cells(2, intCol).Value)
        drPLIndOrHUF("manu_Purchase") = Val(sprManu_Ac_Ind_Sheet1.Cells(4, intCol).Value)
        drPLIndOrHUF("manu_DirectWages") = Val(sprManu_Ac_Ind_Sheet1.Cells(5, intCol).Value)
        drPLIndOrHUF("manu_Carriageinward") = Val(sprManu_Ac_Ind_Sheet1.Cells(7, intCol).Value)
        drPLIndOrHUF("manu_Power") = Val(sprManu_Ac_Ind_Sheet1.Cells(8, intCol).Value)
        drPLIndOrHUF("manu_OtherDirect") = Val(sprManu_Ac_Ind_Sheet1.Cells(9, intCol).Value)
        ' Indirect factory costs take rows 12 to 17. Rows 10 and 11 between the direct and
        ' indirect blocks are skipped.
        drPLIndOrHUF("manu_Indirectwages") = Val(sprManu_Ac_Ind_Sheet1.Cells(12, intCol).Value)
        drPLIndOrHUF("manu_FactoryRent") = Val(sprManu_Ac_Ind_Sheet1.Cells(13, intCol).Value)
        drPLIndOrHUF("manu_FactoryInsu") = Val(sprManu_Ac_Ind_Sheet1.Cells(14, intCol).Value)
        drPLIndOrHUF("manu_FactoryFuel") = Val(sprManu_Ac_Ind_Sheet1.Cells(15, intCol).Value)
        drPLIndOrHUF("manu_FactoryGen") = Val(sprManu_Ac_Ind_Sheet1.Cells(16, intCol).Value)
        drPLIndOrHUF("manu_Depreciation") = Val(sprManu_Ac_Ind_Sheet1.Cells(17, intCol).Value)

        ' Closing stocks come from rows 21 and 22, after the factory expense rows. Rows 18 to 20
        ' are not stored.
        drPLIndOrHUF("ClosingStockRawMaterial") = Val(sprManu_Ac_Ind_Sheet1.Cells(21, intCol).Value)
        drPLIndOrHUF("ClosingStockWork") = Val(sprManu_Ac_Ind_Sheet1.Cells(22, intCol).Value)

        ' Reading switches to the trading sheet here. The sales figures start at row 2.
        drPLIndOrHUF("Salesofgoods") = Val(spr_Trading_Ind_Sheet1.Cells(2, intCol).Value)
        drPLIndOrHUF("Salesofservices") = Val(spr_Trading_Ind_Sheet1.Cells(3, intCol).Value)
        drPLIndOrHUF("Otheroperating") = Val(spr_Trading_Ind_Sheet1.Cells(4, intCol).Value)

        ' This field is stored as GrossProfession but is read from row 6 of the trading sheet. Row
        ' 5 is not read.
        drPLIndOrHUF("GrossProfession") = Val(spr_Trading_Ind_Sheet1.Cells(6, intCol).Value)

        ' Duties and taxes on sales take rows 8 to 15, with the four GST heads at rows 11 to 14.
        drPLIndOrHUF("UnionExciseDuties") = Val(spr_Trading_Ind_Sheet1.Cells(8, intCol).Value)
        drPLIndOrHUF("ServiceTax") = Val(spr_Trading_Ind_Sheet1.Cells(9, intCol).Value)
        drPLIndOrHUF("VAT") = Val(spr_Trading_Ind_Sheet1.Cells(10, intCol).Value)

        drPLIndOrHUF("CGST") = Val(spr_Trading_Ind_Sheet1.Cells(11, intCol).Value)
        drPLIndOrHUF("SGST") = Val(spr_Trading_Ind_Sheet1.Cells(12, intCol).Value)
        drPLIndOrHUF("IGST") = Val(spr_Trading_Ind_Sheet1.Cells(13, intCol).Value)
        drPLIndOrHUF("UGST") = Val(spr_Trading_Ind_Sheet1.Cells(14, intCol).Value)

        drPLIndOrHUF("AnyOtherDuty") = Val(spr_Trading_Ind_Sheet1.Cells(15, intCol).Value)

        ' Closing finished stock is row 18, but opening finished stock is row 20. The fields are
        ' therefore not in sheet order, and row 19 is skipped.
        drPLIndOrHUF("ClosingStockFinished") = Val(spr_Trading_Ind_Sheet1.Cells(18, intCol).Value)
        drPLIndOrHUF("OpeningStockFinished") = Val(spr_Trading_Ind_Sheet1.Cells(20, intCol).Value)
        drPLIndOrHUF("Purchases") = Val(spr_Trading_Ind_Sheet1.Cells(21, intCol).Value)
        drPLIndOrHUF("tra_Carriageinward") = Val(spr_Trading_Ind_Sheet1.Cells(23, intCol).Value)
        drPLIndOrHUF("tra_power") = Val(spr_Trading_Ind_Sheet1.Cells(24, intCol).Value)
        drPLIndOrHUF("tra_otherExpe") = Val(spr_Trading_Ind_Sheet1.Cells(25, intCol).Value)

        ' Duties and taxes on purchases take rows 28 to 38 and follow the same order as the sales
        ' tax block above.
        drPLIndOrHUF("CustomDuty") = Val(spr_Trading_Ind_Sheet1.Cells(28, intCol).Value)
        drPLIndOrHUF("CounterVailingDuty") = Val(spr_Trading_Ind_Sheet1.Cells(29, intCol).Value)
        drPLIndOrHUF("SpecialAdditionalDuty") = Val(spr_Trading_Ind_Sheet1.Cells(30, intCol).Value)
        drPLIndOrHUF("UnionExciseDutyOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(31, intCol).Value)
        drPLIndOrHUF("ServiceTaxOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(32, intCol).Value)
        drPLIndOrHUF("VATOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(33, intCol).Value)
        drPLIndOrHUF("CGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(34, intCol).Value)
        drPLIndOrHUF("SGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(35, intCol).Value)
        drPLIndOrHUF("IGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(36, intCol).Value)
        drPLIndOrHUF("UGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(37, intCol).Value)
        drPLIndOrHUF("AnyOtherTaxPaid") = Val(spr_Trading_Ind_Sheet1.Cells(38, intCol).Value)

        ' The IntraDay and FNO turnover and income figures come from rows 42 to 45 of the trading
        ' sheet. Rows 39 to 41 are not read.
        drPLIndOrHUF("IntraDayTurnover") = Val(spr_Trading_Ind_Sheet1.Cells(42, intCol).Value)
        drPLIndOrHUF("IntraDayIncome") = Val(spr_Trading_Ind_Sheet1.Cells(43, intCol).Value)
        drPLIndOrHUF("FNOTurnover") = Val(spr_Trading_Ind_Sheet1.Cells(44, intCol).Value)
        drPLIndOrHUF("FNOIncome") = Val(spr_Trading_Ind_Sheet1.Cells(45, intCol).Value)

        ' Reading switches to the profit and loss sheet. Other income takes rows 2 to 12.
        drPLIndOrHUF("Rent") = Val(sprPLAccountInd_Sheet1.Cells(2, intCol).Value)
        drPLIndOrHUF("CommissionOthIncome") = Val(sprPLAccountInd_Sheet1.Cells(3, intCol).Value)
        drPLIndOrHUF("Dividend") = Val(sprPLAccountInd_Sheet1.Cells(4, intCol).Value)
        drPLIndOrHUF("Interest") = Val(sprPLAccountInd_Sheet1.Cells(5, intCol).Value)
        drPLIndOrHUF("ProfitOnSaleOfFixedAsset") = Val(sprPLAccountInd_Sheet1.Cells(6, intCol).Value)
        drPLIndOrHUF("ProfitOnSaleOnInvest") = Val(sprPLAccountInd_Sheet1.Cells(7, intCol).Value)
        drPLIndOrHUF("ProfitOnSaleOfOtherInvestment") = Val(sprPLAccountInd_Sheet1.Cells(8, intCol).Value)
        drPLIndOrHUF("ProfitOnCurrencyFluctuation") = Val(sprPLAccountInd_Sheet1.Cells(9, intCol).Value)
        drPLIndOrHUF("Inv_FMV") = Val(sprPLAccountInd_Sheet1.Cells(10, intCol).Value)
        drPLIndOrHUF("AgricultureIncome") = Val(sprPLAccountInd_Sheet1.Cells(11, intCol).Value)
        drPLIndOrHUF("AnyOtherIncome") = Val(sprPLAccountInd_Sheet1.Cells(12, intCol).Value)

        ' The expense rows start at 15. Rows 13, 14 and 21 are not read.
        drPLIndOrHUF("Freight") = Val(sprPLAccountInd_Sheet1.Cells(15, intCol).Value)
        drPLIndOrHUF("Consumption") = Val(sprPLAccountInd_Sheet1.Cells(16, intCol).Value)
        drPLIndOrHUF("PowerAndFuel") = Val(sprPLAccountInd_Sheet1.Cells(17, intCol).Value)
        drPLIndOrHUF("Rents") = Val(sprPLAccountInd_Sheet1.Cells(18, intCol).Value)
        drPLIndOrHUF("RepairsToBuilding") = Val(sprPLAccountInd_Sheet1.Cells(19, intCol).Value)
        drPLIndOrHUF("RepairsToMachinery") = Val(sprPLAccountInd_Sheet1.Cells(20, intCol).Value)

        ' Employee costs take rows 22 to 31, followed by the compensation question at rows 33 and
        ' 34.
        drPLIndOrHUF("SalaryAndWages") = Val(sprPLAccountInd_Sheet1.Cells(22, intCol).Value)
        drPLIndOrHUF("Bonus") = Val(sprPLAccountInd_Sheet1.Cells(23, intCol).Value)
        drPLIndOrHUF("Reimbursement") = Val(sprPLAccountInd_Sheet1.Cells(24, intCol).Value)
        drPLIndOrHUF("LeaveEncashment") = Val(sprPLAccountInd_Sheet1.Cells(25, intCol).Value)
        drPLIndOrHUF("LeaveTravelBenefit") = Val(sprPLAccountInd_Sheet1.Cells(26, intCol).Value)
        drPLIndOrHUF("ContributionToSuperAnnuation") = Val(sprPLAccountInd_Sheet1.Cells(27, intCol).Value)
        drPLIndOrHUF("ContributionToRecgPF") = Val(sprPLAccountInd_Sheet1.Cells(28, intCol).Value)
        drPLIndOrHUF("ContributionToGradutyFund") = Val(sprPLAccountInd_Sheet1.Cells(29, intCol).Value)
        drPLIndOrHUF("ContributionToOtherFund") = Val(sprPLAccountInd_Sheet1.Cells(30, intCol).Value)
        drPLIndOrHUF("AnyOtherBenefit") = Val(sprPLAccountInd_Sheet1.Cells(31, intCol).Value)
        ' This is the only field taken from the cell's Text instead of through Val. A yes or no
        ' entry is kept as written instead of becoming 0.
        drPLIndOrHUF("CompenstionYesNo") = sprPLAccountInd_Sheet1.Cells(33, intCol).Text
        ' The amount is read whatever the answer in row 33 is. A value entered while the answer is
        ' no is still saved.
        drPLIndOrHUF("AmountIfYes") = Val(sprPLAccountInd_Sheet1.Cells(34, intCol).Value)
        drPLIndOrHUF("MedicalInsurance") = Val(sprPLAccountInd_Sheet1.Cells(36, intCol).Value)
        drPLIndOrHUF("LIP") = Val(sprPLAccountInd_Sheet1.Cells(37, intCol).Value)
        drPLIndOrHUF("KeyMansInsurance") = Val(sprPLAccountInd_Sheet1.Cells(38, intCol).Value)
        drPLIndOrHUF("OtherInsurance") = Val(sprPLAccountInd_Sheet1.Cells(39, intCol).Value)

        drPLIndOrHUF("WorkExpences") = Val(sprPLAccountInd_Sheet1.Cells(41, intCol).Value)
        drPLIndOrHUF("Entertainment") = Val(sprPLAccountInd_Sheet1.Cells(42, intCol).Value)
        drPLIndOrHUF("Hospitality") = Val(sprPLAccountInd_Sheet1.Cells(43, intCol).Value)
        drPLIndOrHUF("Conference") = Val(sprPLAccountInd_Sheet1.Cells(44, intCol).Value)
        drPLIndOrHUF("SalesAndPromotion") = Val(sprPLAccountInd_Sheet1.Cells(45, intCol).Value)
        drPLIndOrHUF("Advertisement") = Val(sprPLAccountInd_Sheet1.Cells(46, intCol).Value)

        ' Commission, royalty and professional fees are each split into two rows, 48 and 49, 52
        ' and 53, and 56 and 57. The rows between these pairs are skipped.
        drPLIndOrHUF("CommissionPaid") = Val(sprPLAccountInd_Sheet1.Cells(48, intCol).Value)
        drPLIndOrHUF("CommissionOthers") = Val(sprPLAccountInd_Sheet1.Cells(49, intCol).Value)

        drPLIndOrHUF("RoyaltyPaid") = Val(sprPLAccountInd_Sheet1.Cells(52, intCol).Value)
        drPLIndOrHUF("RoyaltyWork") = Val(sprPLAccountInd_Sheet1.Cells(53, intCol).Value)

        drPLIndOrHUF("ProfesionalPaid") = Val(sprPLAccountInd_Sheet1.Cells(56, intCol).Value)
        drPLIndOrHUF("ProfesionalWork") = Val(sprPLAccountInd_Sheet1.Cells(57, intCol).Value)

        drPLIndOrHUF("HotelBoarding") = Val(sprPLAccountInd_Sheet1.Cells(59, intCol).Value)
        drPLIndOrHUF("TravelingExpences") = Val(sprPLAccountInd_Sheet1.Cells(60, intCol).Value)
        drPLIndOrHUF("Foreignexpenses") = Val(sprPLAccountInd_Sheet1.Cells(61, intCol).Value)
        drPLIndOrHUF("ConveyanceExpences") = Val(sprPLAccountInd_Sheet1.Cells(62, intCol).Value)
        drPLIndOrHUF("TelephoneExpences") = Val(sprPLAccountInd_Sheet1.Cells(63, intCol).Value)
        drPLIndOrHUF("GuestHouseExpences") = Val(sprPLAccountInd_Sheet1.Cells(64, intCol).Value)
        drPLIndOrHUF("ClubExpences") = Val(sprPLAccountInd_Sheet1.Cells(65, intCol).Value)
        drPLIndOrHUF("FestivalCelebrationExpences") = Val(sprPLAccountInd_Sheet1.Cells(66, intCol).Value)
        drPLIndOrHUF("ScholarShip") = Val(sprPLAccountInd_Sheet1.Cells(67, intCol).Value)
        drPLIndOrHUF("Gift") = Val(sprPLAccountInd_Sheet1.Cells(68, intCol).Value)
        drPLIndOrHUF("Donation") = Val(sprPLAccountInd_Sheet1.Cells(69, intCol).Value)

        ' Taxes and rates paid take rows 71 to 79. The GST heads sit at rows 75 to 78, in the same
        ' order as the sales and purchase blocks.
        drPLIndOrHUF("UnionExciseDutyTaxPaid") = Val(sprPLAccountInd_Sheet1.Cells(71, intCol).Value)
        drPLIndOrHUF("ServiceTaxPaid") = Val(sprPLAccountInd_Sheet1.Cells(72, intCol).Value)
        drPLIndOrHUF("VATPaid") = Val(sprPLAccountInd_Sheet1.Cells(73, intCol).Value)
        drPLIndOrHUF("CessPaid") = Val(sprPLAccountInd_Sheet1.Cells(74, intCol).Value)
        drPLIndOrHUF("CGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(75, intCol).Value)
        drPLIndOrHUF("SGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(76, intCol).Value)
        drPLIndOrHUF("IGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(77, intCol).Value)
        drPLIndOrHUF("UGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(78, intCol).Value)
        drPLIndOrHUF("AnyOtherRatePaid") = Val(sprPLAccountInd_Sheet1.Cells(79, intCol).Value)

        drPLIndOrHUF("AuditFee") = Val(sprPLAccountInd_Sheet1.Cells(81, intCol).Value)
        drPLIndOrHUF("OtherExpences") = Val(sprPLAccountInd_Sheet1.Cells(82, intCol).Value)
        drPLIndOrHUF("BadDebts") = Val(sprPLAccountInd_Sheet1.Cells(83, intCol).Value)
        ' The two bad debt split rows, 84 and 85, are stored apart from the total at row 83. Row
        ' 86 is skipped before the provisions.
        drPLIndOrHUF("BaddebtsOthersmorethanRsonelakh") = Val(sprPLAccountInd_Sheet1.Cells(84, intCol).Value)
        drPLIndOrHUF("BaddebtsOtherslessthanRsonelakh") = Val(sprPLAccountInd_Sheet1.Cells(85, intCol).Value)
        drPLIndOrHUF("ProvisionForBadDebts") = Val(sprPLAccountInd_Sheet1.Cells(87, intCol).Value)
        drPLIndOrHUF("OtherProvision") = Val(sprPLAccountInd_Sheet1.Cells(88, intCol).Value)

        drPLIndOrHUF("InterestAmount") = Val(sprPLAccountInd_Sheet1.Cells(91, intCol).Value)
        drPLIndOrHUF("InterestOthers") = Val(sprPLAccountInd_Sheet1.Cells(92, intCol).Value)

        drPLIndOrHUF("DepreciationAmount") = Val(sprPLAccountInd_Sheet1.Cells(94, intCol).Value)
        drPLIndOrHUF("FBTPaid") = Val(sprPLAccountInd_Sheet1.Cells(95, intCol).Value)
        drPLIndOrHUF("ProvisionForCurrentTax") = Val(sprPLAccountInd_Sheet1.Cells(96, intCol).Value)
        drPLIndOrHUF("ProfitForDeferredTax") = Val(sprPLAccountInd_Sheet1.Cells(97, intCol).Value)

        ' The brought forward balance is row 99 and the transfer is row 101. Row 100 between them
        ' is not stored.
        drPLIndOrHUF("BalanceBFFromPreviousYear") = Val(sprPLAccountInd_Sheet1.Cells(99, intCol).Value)
        drPLIndOrHUF("TransferToReserveSurplus") = Val(sprPLAccountInd_Sheet1.Cells(101, intCol).Value)

        ' The presumptive income fields start at row 104. Rows 107, 108, 111, 112 and 119 are not
        ' read.
        drPLIndOrHUF("PL_44AD_acgr") = Val(sprPLAccountInd_Sheet1.Cells(104, intCol).Value)
        drPLIndOrHUF("PL_44AD_Cash") = Val(sprPLAccountInd_Sheet1.Cells(105, intCol).Value)
        drPLIndOrHUF("PL_44AD_othgr") = Val(sprPLAccountInd_Sheet1.Cells(106, intCol).Value)
        drPLIndOrHUF("PL_44AD_6per") = Val(sprPLAccountInd_Sheet1.Cells(109, intCol).Value)
        drPLIndOrHUF("PL_44AD_8per") = Val(sprPLAccountInd_Sheet1.Cells(110, intCol).Value)
        drPLIndOrHUF("PL_44ADA_acgr") = Val(sprPLAccountInd_Sheet1.Cells(113, intCol).Value)
        drPLIndOrHUF("PL_44ADA_Cash") = Val(sprPLAccountInd_Sheet1.Cells(114, intCol).Value)
        drPLIndOrHUF("PL_44ADA_othgr") = Val(sprPLAccountInd_Sheet1.Cells(115, intCol).Value)
        drPLIndOrHUF("PL_44ADA_gr") = Val(sprPLAccountInd_Sheet1.Cells(116, intCol).Value)
        drPLIndOrHUF("PL_44ADA") = Val(sprPLAccountInd_Sheet1.Cells(117, intCol).Value)
        drPLIndOrHUF("PL_44AEgr") = Val(sprPLAccountInd_Sheet1.Cells(118, intCol).Value)
        ' The gross receipts, profit, expense and net profit figures for the business take rows
        ' 120 to 125.
        drPLIndOrHUF("GrossReceipts") = Val(sprPLAccountInd_Sheet1.Cells(120, intCol).Value)
        drPLIndOrHUF("GrossReceiptsAcc") = Val(sprPLAccountInd_Sheet1.Cells(121, intCol).Value)
        drPLIndOrHUF("GrossReceiptsOth") = Val(sprPLAccountInd_Sheet1.Cells(122, intCol).Value)
        drPLIndOrHUF("GrossProfit") = Val(sprPLAccountInd_Sheet1.Cells(123, intCol).Value)
        drPLIndOrHUF("ExpencesPY") = Val(sprPLAccountInd_Sheet1.Cells(124, intCol).Value)
        drPLIndOrHUF("NetProfitPY") = Val(sprPLAccountInd_Sheet1.Cells(125, intCol).Value)

        drPLIndOrHUF("PL_profe_gr_ac") = Val(sprPLAccountInd_Sheet1.Cells(129, intCol).Value)
        drPLIndOrHUF("GrossReceiptsProfession") = Val(sprPLAccountInd_Sheet1.Cells(129, intCol).Value)
        ' The profession figures continue at rows 130 to 132.
        drPLIndOrHUF("GrossProfitProfession") = Val(sprPLAccountInd_Sheet1.Cells(130, intCol).Value)
        drPLIndOrHUF("ExpencesPYProfession") = Val(sprPLAccountInd_Sheet1.Cells(131, intCol).Value)
        drPLIndOrHUF("NetProfitPYProfession") = Val(sprPLAccountInd_Sheet1.Cells(132, intCol).Value)

        ' The PL_spe fields take rows 135 to 137. Rows 133 and 134 are skipped.
        drPLIndOrHUF("PL_spe_gr") = Val(sprPLAccountInd_Sheet1.Cells(135, intCol).Value)
        drPLIndOrHUF("PL_spe_profit") = Val(sprPLAccountInd_Sheet1.Cells(136, intCol).Value)
        drPLIndOrHUF("PL_spe_exp") = Val(sprPLAccountInd_Sheet1.Cells(137, intCol).Value)

        ' The last two fields read are at rows 140 and 141.
        drPLIndOrHUF("NRITurnover") = Val(sprPLAccountInd_Sheet1.Cells(140, intCol).Value)
        drPLIndOrHUF("NRINetProfit") = Val(sprPLAccountInd_Sheet1.Cells(141, intCol).Value)

        ' The row must be added before UpdateDataSet. A row made by NewRow but never added is not
        ' part of the table that is handed over.
        dtPLIndOrHUF.Rows.Add(drPLIndOrHUF)
        ' Passes the template select text, together with the table that now holds only the new
        ' row.
        UpdateDataSet(StrSql, dtPLIndOrHUF)
        ' The table is disposed only after the update, because it carries the row being written.
        dtPLIndOrHUF.Dispose()
        ' A blank business name gets a message without the business part. For example, saving with
        ' no business selected gives only the year in the text.
        If cboBusinessPL19.Text = "" Then
            ShowMessage("Profit & Loss Account for FY " & strFY & " Saved Successfully")
        Else
            ShowMessage("Profit & Loss Account of " & cboBusinessPL19.Text & " for FY " & strFY & " Saved Successfully")
        End If
    End Sub
End Class
