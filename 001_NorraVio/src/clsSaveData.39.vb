' Saves one assessee's manufacturing, trading and profit-and-loss figures for the current
' financial year by copying cells from three grids on frmITR3_19 into a single row of
' FinPLIndOrHUF. SavePLIndOrHUF19 first deletes any stored row for the same assessee and year. It
' then runs a Select with the same filter to get an empty table that carries the table's columns,
' fills a new row from column 6 of each grid, and hands the table to Connect.UpdateDataSet. It
' uses the shared strsql and strFY and overwrites strsql, which must still hold the Select when
' UpdateDataSet is called. Grid row numbers are fixed, so moving a line on any of the three sheets
' means changing the matching index here.
Option Strict Off
Option Explicit On
Imports NorraVio.Connect
Imports NorraVio.Generate
Imports NorraVio.TPITRMod1
Imports System.IO.File
Imports System.Data.DataRow
Imports System.Data.DataColumn
Partial Public Class clsSaveData


    ''' <summary>
    ''' Takes the number of the assessee to save under; it is written as text both in the filters
    ''' and in the new row, so assessee 1042 is matched and stored as '1042'. The form's grids must
    ''' already hold the figures, because every value is read straight from them with no range or
    ''' sign checks.
    ''' </summary>
    Public Sub SavePLIndOrHUF19(ByVal lnAssNoNew As Long)
        ' Every cell read below uses this one column, so only the row number decides which field a
        ' cell feeds; changing this constant moves all reads to another column at once.
        Const lnCol As Short = 6
        ' Deleting first turns the save into a replacement: saving the same assessee and year
        ' twice leaves one row rather than two, as long as the later insert succeeds.
        strsql = "Delete from FinPLIndOrHUF where AssesseeNo='" & lnAssNoNew.ToString & "' and FY='" & strFY.ToString & "'"
        Connect.RunSql(strsql)

        ' Right after the delete this normally returns no rows. Its result supplies the column
        ' layout behind NewRow, and the same text is passed to UpdateDataSet at the end, so strsql
        ' must not be reassigned between here and that call.
        strsql = "Select * from FinPLIndOrHUF where AssesseeNo='" & lnAssNoNew.ToString & "' and FY='" & strFY.ToString & "'"
        Dim FinPLInd As DataTable
        FinPLInd = Connect.GetTable(strsql)

        Dim rowNFin As DataRow
        ' NewRow only builds a detached row with the table's columns; the row is not part of the
        ' table until Rows.Add near the end.
        rowNFin = FinPLInd.NewRow

        ' The key fields are stored as text, matching the quoted values used in the delete and
        ' select filters above.
        rowNFin.Item("AssesseeNo") = lnAssNoNew.ToString
        rowNFin.Item("FY") = strFY.ToString

        ' BusinessName is never taken from the form; this method always saves it as an empty
        ' string.
        rowNFin.Item("BusinessName") = ""
        ' Manufacturing A/c
        rowNFin.Item("OpeningStockRawMaterial") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(1, lnCol).Value)
        ' Each amount passes through Val, which reads only a leading number: a blank cell gives 0,
        ' and text such as '1,200' gives 1 because Val stops at the comma. Manufacturing rows 3,
        ' 6, 10, 11 and 18 to 20 are not read, so nothing entered there is stored.
        rowNFin.Item("OpeningStockWork") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(2, lnCol).Value)
        rowNFin.Item("manu_Purchase") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(4, lnCol).Value)
        rowNFin.Item("manu_DirectWages") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(5, lnCol).Value)
        rowNFin.Item("manu_Carriageinward") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(7, lnCol).Value)
        rowNFin.Item("manu_Power") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(8, lnCol).Value)
        rowNFin.Item("manu_OtherDirect") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(9, lnCol).Value)
        rowNFin.Item("manu_Indirectwages") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(12, lnCol).Value)
        rowNFin.Item("manu_FactoryRent") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(13, lnCol).Value)
        rowNFin.Item("manu_FactoryInsu") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(14, lnCol).Value)
        rowNFin.Item("manu_FactoryFuel") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(15, lnCol).Value)
        rowNFin.Item("manu_FactoryGen") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(16, lnCol).Value)
        rowNFin.Item("manu_Depreciation") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(17, lnCol).Value)
        rowNFin.Item("ClosingStockRawMaterial") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(21, lnCol).Value)
        rowNFin.Item("ClosingStockWork") = Val(frmITR3_19.sprManuAc_Sheet1.Cells(22, lnCol).Value)

        ' trading A/c
        rowNFin.Item("Salesofgoods") = Val(frmITR3_19.sprTrading_Sheet1.Cells(2, lnCol).Value)
        ' Trading rows 1, 5, 7, 16, 17, 19, 22, 26 and 27 are skipped. Fields follow the sheet's
        ' row order, not their names: closing finished stock comes from row 18, above opening
        ' stock at row 20.
        rowNFin.Item("Salesofservices") = Val(frmITR3_19.sprTrading_Sheet1.Cells(3, lnCol).Value)
        rowNFin.Item("Otheroperating") = Val(frmITR3_19.sprTrading_Sheet1.Cells(4, lnCol).Value)
        rowNFin.Item("GrossProfession") = Val(frmITR3_19.sprTrading_Sheet1.Cells(6, lnCol).Value)
        rowNFin.Item("UnionExciseDuties") = Val(frmITR3_19.sprTrading_Sheet1.Cells(8, lnCol).Value)
        rowNFin.Item("ServiceTax") = Val(frmITR3_19.sprTrading_Sheet1.Cells(9, lnCol).Value)
        rowNFin.Item("VAT") = Val(frmITR3_19.sprTrading_Sheet1.Cells(10, lnCol).Value)
        rowNFin.Item("CGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(11, lnCol).Value)
        rowNFin.Item("SGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(12, lnCol).Value)
        rowNFin.Item("IGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(13, lnCol).Value)
        rowNFin.Item("UGST") = Val(frmITR3_19.sprTrading_Sheet1.Cells(14, lnCol).Value)
        rowNFin.Item("AnyOtherDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(15, lnCol).Value)
        rowNFin.Item("ClosingStockFinished") = Val(frmITR3_19.sprTrading_Sheet1.Cells(18, lnCol).Value)
        rowNFin.Item("OpeningStockFinished") = Val(frmITR3_19.sprTrading_Sheet1.Cells(20, lnCol).Value)
        rowNFin.Item("Purchases") = Val(frmITR3_19.sprTrading_Sheet1.Cells(21, lnCol).Value)
        rowNFin.Item("tra_Carriageinward") = Val(frmITR3_19.sprTrading_Sheet1.Cells(23, lnCol).Value)
        rowNFin.Item("tra_power") = Val(frmITR3_19.sprTrading_Sheet1.Cells(24, lnCol).Value)
        rowNFin.Item("tra_otherExpe") = Val(frmITR3_19.sprTrading_Sheet1.Cells(25, lnCol).Value)
        rowNFin.Item("CustomDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(28, lnCol).Value)
        rowNFin.Item("CounterVailingDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(29, lnCol).Value)
        rowNFin.Item("SpecialAdditionalDuty") = Val(frmITR3_19.sprTrading_Sheet1.Cells(30, lnCol).Value)
        rowNFin.Item("UnionExciseDutyOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(31, lnCol).Value)
        rowNFin.Item("ServiceTaxOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(32, lnCol).Value)
        rowNFin.Item("VATOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(33, lnCol).Value)
        rowNFin.Item("CGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(34, lnCol).Value)
        rowNFin.Item("SGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(35, lnCol).Value)
        rowNFin.Item("IGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(36, lnCol).Value)
        rowNFin.Item("UGSTOnPurchase") = Val(frmITR3_19.sprTrading_Sheet1.Cells(37, lnCol).Value)
        rowNFin.Item("AnyOtherTaxPaid") = Val(frmITR3_19.sprTrading_Sheet1.Cells(38, lnCol).Value)

        ' p/l A/c
        rowNFin.Item("Rent") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(2, lnCol).Value)
        ' The profit-and-loss sheet is read from row 2 to row 133 with many rows left out, for
        ' example 13, 14, 21, 32 and 35, so a value typed into a skipped row never reaches the
        ' database.
        rowNFin.Item("CommissionOthIncome") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(3, lnCol).Value)
        rowNFin.Item("Dividend") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(4, lnCol).Value)
        rowNFin.Item("Interest") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(5, lnCol).Value)
        rowNFin.Item("ProfitOnSaleOfFixedAsset") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(6, lnCol).Value)
        rowNFin.Item("ProfitOnSaleOnInvest") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(7, lnCol).Value)
        rowNFin.Item("ProfitOnSaleOfOtherInvestment") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(8, lnCol).Value)
        rowNFin.Item("ProfitOnCurrencyFluctuation") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(9, lnCol).Value)
        rowNFin.Item("Inv_FMV") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(10, lnCol).Value)
        rowNFin.Item("AgricultureIncome") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(11, lnCol).Value)
        rowNFin.Item("AnyOtherIncome") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(12, lnCol).Value)
        rowNFin.Item("Freight") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(15, lnCol).Value)
        rowNFin.Item("Consumption") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(16, lnCol).Value)
        rowNFin.Item("PowerAndFuel") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(17, lnCol).Value)
        rowNFin.Item("Rents") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(18, lnCol).Value)
        rowNFin.Item("RepairsToBuilding") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(19, lnCol).Value)
        rowNFin.Item("RepairsToMachinery") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(20, lnCol).Value)
        rowNFin.Item("SalaryAndWages") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(22, lnCol).Value)
        rowNFin.Item("Bonus") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(23, lnCol).Value)
        rowNFin.Item("Reimbursement") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(24, lnCol).Value)
        rowNFin.Item("LeaveEncashment") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(25, lnCol).Value)
        rowNFin.Item("LeaveTravelBenefit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(26, lnCol).Value)
        rowNFin.Item("ContributionToSuperAnnuation") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(27, lnCol).Value)
        rowNFin.Item("ContributionToRecgPF") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(28, lnCol).Value)
        rowNFin.Item("ContributionToGradutyFund") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(29, lnCol).Value)
        rowNFin.Item("ContributionToOtherFund") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(30, lnCol).Value)
        rowNFin.Item("AnyOtherBenefit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(31, lnCol).Value)
        ' This is the only cell saved through its display text rather than Val, so the column
        ' receives whatever text the cell shows instead of a number.
        rowNFin.Item("CompenstionYesNo") = frmITR3_19.sprPLAccount_Sheet1.Cells(33, lnCol).Text
        ' The amount is read on its own; nothing here makes saving it depend on the answer stored
        ' just above.
        rowNFin.Item("AmountIfYes") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(34, lnCol).Value)
        rowNFin.Item("MedicalInsurance") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(36, lnCol).Value)
        rowNFin.Item("LIP") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(37, lnCol).Value)
        rowNFin.Item("KeyMansInsurance") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(38, lnCol).Value)
        rowNFin.Item("OtherInsurance") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(39, lnCol).Value)
        rowNFin.Item("WorkExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(41, lnCol).Value)
        rowNFin.Item("Entertainment") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(42, lnCol).Value)
        rowNFin.Item("Hospitality") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(43, lnCol).Value)
        rowNFin.Item("Conference") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(44, lnCol).Value)
        rowNFin.Item("SalesAndPromotion") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(45, lnCol).Value)
        rowNFin.Item("Advertisement") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(46, lnCol).Value)
        rowNFin.Item("CommissionPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(48, lnCol).Value)
        rowNFin.Item("CommissionOthers") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(49, lnCol).Value)
        rowNFin.Item("RoyaltyPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(52, lnCol).Value)
        rowNFin.Item("RoyaltyWork") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(53, lnCol).Value)
        rowNFin.Item("ProfesionalPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(56, lnCol).Value)
        rowNFin.Item("ProfesionalWork") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(57, lnCol).Value)
        rowNFin.Item("HotelBoarding") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(59, lnCol).Value)
        rowNFin.Item("TravelingExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(60, lnCol).Value)
        rowNFin.Item("Foreignexpenses") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(61, lnCol).Value)
        rowNFin.Item("ConveyanceExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(62, lnCol).Value)
        rowNFin.Item("TelephoneExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(63, lnCol).Value)
        rowNFin.Item("GuestHouseExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(64, lnCol).Value)
        rowNFin.Item("ClubExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(65, lnCol).Value)
        rowNFin.Item("FestivalCelebrationExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(66, lnCol).Value)
        rowNFin.Item("ScholarShip") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(67, lnCol).Value)
        rowNFin.Item("Gift") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(68, lnCol).Value)
        rowNFin.Item("Donation") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(69, lnCol).Value)
        rowNFin.Item("UnionExciseDutyTaxPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(71, lnCol).Value)
        rowNFin.Item("ServiceTaxPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(72, lnCol).Value)
        rowNFin.Item("VATPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(73, lnCol).Value)
        rowNFin.Item("CessPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(74, lnCol).Value)
        rowNFin.Item("CGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(75, lnCol).Value)
        rowNFin.Item("SGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(76, lnCol).Value)
        rowNFin.Item("IGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(77, lnCol).Value)
        rowNFin.Item("UGSTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(78, lnCol).Value)
        rowNFin.Item("AnyOtherRatePaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(79, lnCol).Value)
        ' Rows 80 and 86 sit between the groups read here and are not saved.
        rowNFin.Item("AuditFee") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(81, lnCol).Value)
        rowNFin.Item("OtherExpences") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(82, lnCol).Value)
        rowNFin.Item("BadDebts") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(83, lnCol).Value)
        rowNFin.Item("BaddebtsOthersmorethanRsonelakh") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(84, lnCol).Value)
        rowNFin.Item("BaddebtsOtherslessthanRsonelakh") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(85, lnCol).Value)
        rowNFin.Item("ProvisionForBadDebts") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(87, lnCol).Value)
        rowNFin.Item("OtherProvision") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(88, lnCol).Value)
        rowNFin.Item("InterestAmount") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(91, lnCol).Value)
        rowNFin.Item("InterestOthers") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(92, lnCol).Value)
        rowNFin.Item("DepreciationAmount") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(94, lnCol).Value)
        rowNFin.Item("FBTPaid") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(95, lnCol).Value)
        rowNFin.Item("ProvisionForCurrentTax") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(96, lnCol).Value)
        rowNFin.Item("ProfitForDeferredTax") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(97, lnCol).Value)
        ' Row 100 lies between the brought-forward balance and the transfer to reserves and is not
        ' read.
        rowNFin.Item("BalanceBFFromPreviousYear") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(99, lnCol).Value)
        rowNFin.Item("TransferToReserveSurplus") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(101, lnCol).Value)

        ' From row 104 the sheet is read in small blocks separated by unread rows: 106 and 107,
        ' 110 and 111, 114 and 115, 122 and 123, and 129 and 130.
        rowNFin.Item("PL_44AD_acgr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(104, lnCol).Value)
        rowNFin.Item("PL_44AD_othgr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(105, lnCol).Value)

        rowNFin.Item("PL_44AD_6per") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(108, lnCol).Value)
        rowNFin.Item("PL_44AD_8per") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(109, lnCol).Value)

        rowNFin.Item("PL_44ADA_gr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(112, lnCol).Value)
        rowNFin.Item("PL_44ADA") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(113, lnCol).Value)

        rowNFin.Item("PL_44AEgr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(113, lnCol).Value)

        ' Rows 116 to 121 map one to one onto six consecutive fields, in sheet order.
        rowNFin.Item("GrossReceipts") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(116, lnCol).Value)
        rowNFin.Item("GrossReceiptsAcc") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(117, lnCol).Value)
        rowNFin.Item("GrossReceiptsOth") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(118, lnCol).Value)
        rowNFin.Item("GrossProfit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(119, lnCol).Value)
        rowNFin.Item("ExpencesPY") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(120, lnCol).Value)
        rowNFin.Item("NetProfitPY") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(121, lnCol).Value)

        ' Rows 124 to 128 feed the five profession fields in the same one-to-one way.
        rowNFin.Item("PL_profe_gr_ac") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(124, lnCol).Value)
        rowNFin.Item("GrossReceiptsProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(125, lnCol).Value)
        rowNFin.Item("GrossProfitProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(126, lnCol).Value)
        rowNFin.Item("ExpencesPYProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(127, lnCol).Value)
        rowNFin.Item("NetProfitPYProfession") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(128, lnCol).Value)

        ' The last cells read are rows 131 to 133; anything further down the profit-and-loss sheet
        ' is not saved by this method.
        rowNFin.Item("PL_spe_gr") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(131, lnCol).Value)
        rowNFin.Item("PL_spe_profit") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(132, lnCol).Value)
        rowNFin.Item("PL_spe_exp") = Val(frmITR3_19.sprPLAccount_Sheet1.Cells(133, lnCol).Value)


        ' Adding the row means the table passed to UpdateDataSet holds exactly one new row.
        ' Without this call the table would stay empty and, after the delete above, the assessee
        ' would have no row for the year.
        FinPLInd.Rows.Add(rowNFin)
        ' Receives the same Select text that produced the table, still filtered on this assessee
        ' and year, together with the table holding the added row.
        Connect.UpdateDataSet(strsql, FinPLInd)

        ' The table only carries the one row, so it is released once the update returns. If any
        ' step above throws, the delete has already run and this line is not reached.
        FinPLInd.Dispose()
    End Sub
End Class
