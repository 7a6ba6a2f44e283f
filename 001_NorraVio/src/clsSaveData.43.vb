' Copies one firm's profit-and-loss figures for the current financial year from three grids on the
' ITR-5 form into the FinPLFirm table, replacing any earlier row for the same assessee and year.
' SavePLFirm19 first deletes the existing row. It then selects the now-empty set to get a
' DataTable shaped like the table and fills one new row from a single column of the manufacturing,
' trading and P&L account sheets. Last, it hands that table to UpdateDataSet with the same select
' text. It reads the shared members strFY and strsql, so strFY must hold the target year before
' the call.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Data.SqlClient
Imports DITUtility.DITERYUtil
Partial Public Class clsSaveData
    ''' <summary>
    ''' Saves exactly one FinPLFirm row keyed by the given assessee number and strFY. The method
    ''' does no arithmetic of its own: every total, such as profit before tax or net profit, is
    ''' stored as the sheet already shows it.
    ''' </summary>
    Public Sub SavePLFirm19(ByVal lnAssNoNew As String)
        Dim k As Short
        ' Every Cells call below passes k as its second index, so all values come from the same
        ' grid column, index 6, of each sheet. Changing k moves every field at once.
        k = 6
        ' Single quotes in both values are doubled so that a quote inside the assessee number or
        ' year stays part of the SQL literal instead of ending it. Deleting first keeps at most
        ' one row per AssesseeNo and FY; without it, each save would add another row for that
        ' year.
        strsql = "Delete from FinPLFirm where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Call RunSql(strsql)
        ' Runs after the delete, so this select returns zero rows. It only supplies the column
        ' layout for NewRow, and the same text is passed to UpdateDataSet at the end.
        strsql = "Select * from FinPLFirm where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim rsSource As DataTable
        rsSource = GetTable(strsql)

        Dim newRow As DataRow
        ' NewRow gives a detached row with the table's columns. Every column name assigned below
        ' must exist in FinPLFirm, or the DataRow indexer throws before anything is written.
        newRow = rsSource.NewRow

        newRow("AssesseeNo") = lnAssNoNew.ToString
        newRow("FY") = strFY.ToString
        ' BusinessName is always saved as an empty string here; no sheet cell feeds it.
        newRow("BusinessName") = ""

        ' Manufacturing account block. Val turns each cell into a Double: a blank cell gives 0,
        ' and parsing stops at the first character it cannot read, so a cell holding "1,500" is
        ' saved as 1, not 1500. Rows 3, 6, 10, 11 and 18 to 20 of this sheet are not read.
        newRow("RawMaterialOS") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(1, k).Value)
        newRow("WorkInProgressOS") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(2, k).Value)
        newRow("manu_Purchase") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(4, k).Value)
        newRow("manu_DirectWages") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(5, k).Value)
        newRow("manu_Carriageinward") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(7, k).Value)
        newRow("manu_Power") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(8, k).Value)
        newRow("manu_OtherDirect") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(9, k).Value)
        newRow("manu_Indirectwages") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(12, k).Value)
        newRow("manu_FactoryRent") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(13, k).Value)
        newRow("manu_FactoryInsu") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(14, k).Value)
        newRow("manu_FactoryFuel") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(15, k).Value)
        newRow("manu_FactoryGen") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(16, k).Value)
        newRow("manu_Depreciation") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(17, k).Value)
        ' Closing stocks of raw material and work in progress sit at rows 21 and 22, after the
        ' expense rows, while their opening stocks are rows 1 and 2.
        newRow("RawMaterialCS") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(21, k).Value)
        newRow("WorkInProgressCS") = Val(frmITR5_20.sprManuAc_Sheet1.Cells(22, k).Value)

        ' Trading account block, starting at row 2. Each field is tied to a fixed row number, so
        ' inserting or moving a row in this sheet's layout shifts every mapping below it.
        newRow("SaleOfGoods") = Val(frmITR5_20.sprTrading_Sheet1.Cells(2, k).Value)
        newRow("SaleOfService") = Val(frmITR5_20.sprTrading_Sheet1.Cells(3, k).Value)
        newRow("OtherOperatingRevenue") = Val(frmITR5_20.sprTrading_Sheet1.Cells(4, k).Value)
        newRow("GrossProfession") = Val(frmITR5_20.sprTrading_Sheet1.Cells(6, k).Value)
        newRow("UnionExciseDuty") = Val(frmITR5_20.sprTrading_Sheet1.Cells(8, k).Value)
        newRow("ServiceTax") = Val(frmITR5_20.sprTrading_Sheet1.Cells(9, k).Value)
        newRow("VATSalesTax") = Val(frmITR5_20.sprTrading_Sheet1.Cells(10, k).Value)
        newRow("CGST") = Val(frmITR5_20.sprTrading_Sheet1.Cells(11, k).Value)
        newRow("SGST") = Val(frmITR5_20.sprTrading_Sheet1.Cells(12, k).Value)
        newRow("IGST") = Val(frmITR5_20.sprTrading_Sheet1.Cells(13, k).Value)
        newRow("UGST") = Val(frmITR5_20.sprTrading_Sheet1.Cells(14, k).Value)
        newRow("AnyOtherTax") = Val(frmITR5_20.sprTrading_Sheet1.Cells(15, k).Value)
        ' Closing finished goods is read from row 18 before opening finished goods at row 20,
        ' matching the sheet's row order rather than the column order.
        newRow("FinishedGoodsCS") = Val(frmITR5_20.sprTrading_Sheet1.Cells(18, k).Value)
        newRow("FinishedGoodsOS") = Val(frmITR5_20.sprTrading_Sheet1.Cells(20, k).Value)
        newRow("Purchases") = Val(frmITR5_20.sprTrading_Sheet1.Cells(21, k).Value)
        newRow("tra_Carriageinward") = Val(frmITR5_20.sprTrading_Sheet1.Cells(23, k).Value)
        newRow("tra_power") = Val(frmITR5_20.sprTrading_Sheet1.Cells(24, k).Value)
        newRow("tra_otherExpe") = Val(frmITR5_20.sprTrading_Sheet1.Cells(25, k).Value)
        ' Rows 28 to 38 are the duties and taxes on the purchase side. They go into the DT and
        ' OnPurchase columns, separate from the sales-side tax columns filled from rows 8 to 15.
        newRow("CustomDuty") = Val(frmITR5_20.sprTrading_Sheet1.Cells(28, k).Value)
        newRow("CounterVailingDuty") = Val(frmITR5_20.sprTrading_Sheet1.Cells(29, k).Value)
        newRow("SplAdditionalDuty") = Val(frmITR5_20.sprTrading_Sheet1.Cells(30, k).Value)
        newRow("UnionExciseDutyDT") = Val(frmITR5_20.sprTrading_Sheet1.Cells(31, k).Value)
        newRow("ServiceTaxDT") = Val(frmITR5_20.sprTrading_Sheet1.Cells(32, k).Value)
        newRow("VatSalesTaxDT") = Val(frmITR5_20.sprTrading_Sheet1.Cells(33, k).Value)
        newRow("CGSTOnPurchase") = Val(frmITR5_20.sprTrading_Sheet1.Cells(34, k).Value)
        newRow("SGSTOnPurchase") = Val(frmITR5_20.sprTrading_Sheet1.Cells(35, k).Value)
        newRow("IGSTOnPurchase") = Val(frmITR5_20.sprTrading_Sheet1.Cells(36, k).Value)
        newRow("UGSTOnPurchase") = Val(frmITR5_20.sprTrading_Sheet1.Cells(37, k).Value)
        newRow("AnyOtherTaxDT") = Val(frmITR5_20.sprTrading_Sheet1.Cells(38, k).Value)

        ' P&L account block, the longest mapping. Like the other sheets it starts at row 2, and it
        ' skips header or subtotal positions such as rows 13, 14, 21, 32, 33 and 35.
        newRow("RentOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(2, k).Value)
        newRow("CommissionOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(3, k).Value)
        newRow("DividendOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(4, k).Value)
        newRow("InterestOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(5, k).Value)
        newRow("ProfitOnFixdAssetOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(6, k).Value)
        newRow("ProfitOnSaleOfInvestmentOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(7, k).Value)
        newRow("ProfitOnSaleOfOtherInvestmentOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(8, k).Value)
        newRow("ProfitOnCurrFluctationOI") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(9, k).Value)
        newRow("Inv_FMV") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(10, k).Value)
        newRow("ProfitOnAgriIncome") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(11, k).Value)
        newRow("ProfitOnAnyOtherIncome") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(12, k).Value)
        newRow("Freight") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(15, k).Value)
        newRow("ConsumptionToStores") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(16, k).Value)
        newRow("PowerAndFuels") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(17, k).Value)
        newRow("Rent") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(18, k).Value)
        newRow("RepairToBuilding") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(19, k).Value)
        newRow("RepairToMachinery") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(20, k).Value)
        newRow("SalariesAndWages") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(22, k).Value)
        newRow("Bonus") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(23, k).Value)
        newRow("ReimbursementOfMedicalExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(24, k).Value)
        newRow("LeaveEncashment") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(25, k).Value)
        newRow("LeaveTravelBenefit") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(26, k).Value)
        newRow("ContSupernnuationFund") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(27, k).Value)
        newRow("ContProvidentFund") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(28, k).Value)
        newRow("ContGratuityFund") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(29, k).Value)
        newRow("ContOtherFund") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(30, k).Value)
        newRow("AnyOtherBenefitToEmp") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(31, k).Value)
        ' Saved numerically through Val like every other field, so only a cell beginning with
        ' digits produces a nonzero value.
        newRow("WhetherCompesionatAmtPaid") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(34, k).Value)
        newRow("MedicalInsurance") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(36, k).Value)
        newRow("LifeInsurance") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(37, k).Value)
        newRow("KeymanInsurance") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(38, k).Value)
        newRow("OtherInsurance") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(39, k).Value)
        newRow("WorkMenStaffExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(41, k).Value)
        newRow("Entertainment") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(42, k).Value)
        newRow("Hospitality") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(43, k).Value)
        newRow("Conference") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(44, k).Value)
        newRow("SalesPromotion") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(45, k).Value)
        newRow("Advertisement") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(46, k).Value)
        newRow("CommissionForeignComp") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(48, k).Value)
        newRow("CommissionOther") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(49, k).Value)
        newRow("RoyaltyForeignComp") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(52, k).Value)
        newRow("RoyaltyOther") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(53, k).Value)
        newRow("ConsultForeignComp") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(56, k).Value)
        newRow("ConsultOther") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(57, k).Value)
        newRow("HotelLodging") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(59, k).Value)
        newRow("TravellingExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(60, k).Value)
        newRow("ForeignTravellingExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(61, k).Value)
        newRow("ConveyanceExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(62, k).Value)
        newRow("TelephoneExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(63, k).Value)
        newRow("GuestHouseExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(64, k).Value)
        newRow("ClubExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(65, k).Value)
        newRow("FestivalExpense") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(66, k).Value)
        newRow("Scholarship") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(67, k).Value)
        newRow("Gift") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(68, k).Value)
        newRow("Donation") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(69, k).Value)
        ' Rows 71 to 79 fill the GT and Paid tax columns. These are distinct from the sales-side
        ' and purchase-side tax columns set in the trading block.
        newRow("UnionExciseDutyGT") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(71, k).Value)
        newRow("ServiceTaxGT") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(72, k).Value)
        newRow("VatSalesGT") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(73, k).Value)
        newRow("CessGT") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(74, k).Value)
        newRow("CGSTPaid") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(75, k).Value)
        newRow("SGSTPaid") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(76, k).Value)
        newRow("IGSTPaid") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(77, k).Value)
        newRow("UGSTPaid") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(78, k).Value)
        newRow("AnyOtherCessGT") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(79, k).Value)
        newRow("AuditFee") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(81, k).Value)
        newRow("SalaryRenumeration") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(82, k).Value)
        newRow("OtherExpenses") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(83, k).Value)
        newRow("BadDebts") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(84, k).Value)
        ' Bad debts are taken from three rows: the total at 84 and the two split amounts at 85 and
        ' 86. All three are stored as entered; nothing checks that the parts add up to the total.
        newRow("BadDebtOneLakhMore") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(85, k).Value)
        newRow("BadDebtOneLakhLess") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(86, k).Value)
        newRow("ProvisoForDoubtfulDebt") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(88, k).Value)
        newRow("OtherProvision") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(89, k).Value)
        newRow("InterestForeignComp") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(93, k).Value)
        newRow("InterstOthers") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(94, k).Value)
        newRow("InterestAmountInindia") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(96, k).Value)
        newRow("InterestOthersInIndia") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(97, k).Value)
        newRow("Depreciation") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(99, k).Value)
        ' Profit before tax and the tax provisions at rows 100 to 102 are copied as displayed. If
        ' the sheet's own totals are stale, the stale figures are what get saved.
        newRow("ProfitBeforeTax") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(100, k).Value)
        newRow("CurrentTaxProvision") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(101, k).Value)
        newRow("DeferredTaxProvision") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(102, k).Value)
        newRow("BFLossesFrmPreviousYr") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(104, k).Value)
        newRow("ReservedAndSurplus") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(106, k).Value)
        ' Rows 109 to 118 fill the PL_44AD and PL_44ADA columns. Rows 111, 112, 115 and 116
        ' between them are not read.
        newRow("PL_44AD_acgr") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(109, k).Value)
        newRow("PL_44AD_othgr") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(110, k).Value)
        newRow("PL_44AD_6per") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(113, k).Value)
        newRow("PL_44AD_8per") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(114, k).Value)
        newRow("PL_44ADA_gr") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(117, k).Value)
        newRow("PL_44ADA") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(118, k).Value)
        ' Rows 121 to 126 hold the receipts, gross profit, expenses and net profit figures stored
        ' in the plain Gross and NetProfit columns.
        newRow("GrossReceipt") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(121, k).Value)
        newRow("GrossReceiptsAcc") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(122, k).Value)
        newRow("GrossReceiptsOth") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(123, k).Value)
        newRow("GrossProfit") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(124, k).Value)
        newRow("GrossExpenses") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(125, k).Value)
        newRow("NetProfit") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(126, k).Value)
        ' The profession figures come from rows 129 to 133, and the PL_spe columns from rows 136
        ' to 138. Row 138 is the last row read from any sheet.
        newRow("PL_profe_gr_ac") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(129, k).Value)
        newRow("GrossReceiptsProfession") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(130, k).Value)
        newRow("GrossProfitProfession") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(131, k).Value)
        newRow("ExpencesPYProfession") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(132, k).Value)
        newRow("NetProfitPYProfession") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(133, k).Value)
        newRow("PL_spe_gr") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(136, k).Value)
        newRow("PL_spe_profit") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(137, k).Value)
        newRow("PL_spe_exp") = Val(frmITR5_20.sprPLAccount_Sheet1.Cells(138, k).Value)


        ' Adding the row marks it as Added in the table, so the update that follows has one new
        ' row to write and nothing else.
        rsSource.Rows.Add(newRow)
        ' The delete at the start and this write are separate calls. If this one fails, the
        ' earlier row for the year is already gone and no replacement is stored.
        Call UpdateDataSet(strsql, rsSource)
        ' Releases the DataTable once the row has been handed to UpdateDataSet.
        rsSource.Dispose()
    End Sub
End Class
