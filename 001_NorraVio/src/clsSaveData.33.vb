' Saves a company's profit and loss figures for one assessee and one financial year into the
' FinPLCompany table. The figures come from three grids on frmITR6_19: the manufacturing account,
' the trading account and the profit and loss account. The method depends on members outside this
' file: the strsql and strFY fields and the RunSql, GetTable and UpdateDataSet routines. Its steps
' run in a fixed order. It deletes any existing row for the assessee and year, fetches a table
' shaped like FinPLCompany, fills one new row from the grids, adds that row to the table and
' passes the table to UpdateDataSet.
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Partial Public Class clsSaveData

    ''' <summary>
    ''' Replaces the row keyed by lnAssNoNew and the current strFY. Every amount is read from column
    ''' ColNo of a fixed grid row, so the code silently depends on the grid layout. Inserting or
    ''' removing a grid row shifts every mapping below it.
    ''' </summary>
    Public Sub SavePLCompany19(ByVal lnAssNoNew As String)

        ' Every figure comes from this one column index. Changing it moves all the reads in the
        ' method at once.
        Dim ColNo As Short = 6

        ' Deleting first means repeated saves for the same assessee and year leave a single row
        ' instead of piling up duplicates. Single quotes are doubled before the values are placed
        ' in the SQL text, so a value such as 12'3 is written as 12''3.
        strsql = "Delete from FinPLCompany where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Call RunSql(strsql)
        ' This uses the same WHERE clause as the delete, so the select should match no rows now.
        ' It provides a table carrying the FinPLCompany columns, and the DataRow indexer throws if
        ' any column named below is missing. strsql is a shared field, and UpdateDataSet at the
        ' end receives it, so nothing may reassign strsql before that call.
        strsql = "Select * from FinPLCompany where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim DB As DataTable = GetTable(strsql)
        ' NewRow only creates a detached row with the table's columns. The row is not part of the
        ' table until Rows.Add near the end.
        Dim DR As DataRow = DB.NewRow
        ' The key values are stored without quote doubling because DataRow values are not spliced
        ' into SQL text.
        DR("AssesseeNo") = lnAssNoNew.ToString
        DR("FY") = strFY.ToString
        ' The business name is stored exactly as typed, with no trimming or length check here.
        DR("BusinessName") = frmITR6_19.txtAssesseeName.Text
        ' Val reads only the leading numeric part of a value. For example, "1250.50" gives 1250.5,
        ' "12abc" gives 12, "abc" gives 0 and "1,250" gives 1 because the comma stops parsing.
        ' Manufacturing rows that are not listed here, such as 3, 6, 10, 11 and 18 to 20, are
        ' never saved.
        DR("OpeningStock") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(1, ColNo).Value)
        DR("OpeningStockWorkInProgress") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(2, ColNo).Value)
        DR("manu_Purchase") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(4, ColNo).Value)
        DR("manu_DirectWages") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(5, ColNo).Value)
        DR("manu_Carriageinward") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(7, ColNo).Value)
        DR("manu_Power") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(8, ColNo).Value)
        DR("manu_OtherDirect") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(9, ColNo).Value)
        DR("manu_Indirectwages") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(12, ColNo).Value)
        DR("manu_FactoryRent") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(13, ColNo).Value)
        DR("manu_FactoryInsu") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(14, ColNo).Value)
        DR("manu_FactoryFuel") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(15, ColNo).Value)
        DR("manu_FactoryGen") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(16, ColNo).Value)
        DR("manu_Depreciation") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(17, ColNo).Value)
        DR("ClosingStock") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(21, ColNo).Value)
        DR("ClosingStockWorkInProgress") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(22, ColNo).Value)
        ' The trading account grid starts at row 2. Rows 5, 7, 16, 17, 19, 22, 26, 27 and 39 to 41
        ' are skipped. Assignment order follows the grid rows, which is why closing stock at row
        ' 18 comes before opening stock at row 20, and column order in the DataRow does not
        ' matter.
        DR("GrossReceiptSales") = Val(frmITR6_19.sprTrading_Sheet1.Cells(2, ColNo).Value)
        DR("GrossReceiptService") = Val(frmITR6_19.sprTrading_Sheet1.Cells(3, ColNo).Value)
        DR("GrossReceiptRevenue") = Val(frmITR6_19.sprTrading_Sheet1.Cells(4, ColNo).Value)
        DR("GrossReceiptFinancial") = Val(frmITR6_19.sprTrading_Sheet1.Cells(6, ColNo).Value)
        DR("UnionExciseDuties") = Val(frmITR6_19.sprTrading_Sheet1.Cells(8, ColNo).Value)
        DR("ServiceTax") = Val(frmITR6_19.sprTrading_Sheet1.Cells(9, ColNo).Value)
        DR("VAT") = Val(frmITR6_19.sprTrading_Sheet1.Cells(10, ColNo).Value)
        ' The four GST amounts on sales sit in consecutive rows 11 to 14. Their purchase-side
        ' counterparts follow the same pattern in rows 34 to 37 below.
        DR("CGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(11, ColNo).Value)
        DR("SGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(12, ColNo).Value)
        DR("IGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(13, ColNo).Value)
        DR("UGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(14, ColNo).Value)
        DR("AnyOtherDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(15, ColNo).Value)
        DR("ClosingStockFinishedGood") = Val(frmITR6_19.sprTrading_Sheet1.Cells(18, ColNo).Value)
        DR("OpeningStockFinishedGood") = Val(frmITR6_19.sprTrading_Sheet1.Cells(20, ColNo).Value)
        DR("Purchases") = Val(frmITR6_19.sprTrading_Sheet1.Cells(21, ColNo).Value)
        DR("tra_Carriageinward") = Val(frmITR6_19.sprTrading_Sheet1.Cells(23, ColNo).Value)
        DR("tra_power") = Val(frmITR6_19.sprTrading_Sheet1.Cells(24, ColNo).Value)
        DR("tra_otherExpe") = Val(frmITR6_19.sprTrading_Sheet1.Cells(25, ColNo).Value)
        DR("CustomDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(28, ColNo).Value)
        DR("CounterVailingDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(29, ColNo).Value)
        DR("SpecialAdditionalDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(30, ColNo).Value)
        DR("UnionExciseDutyOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(31, ColNo).Value)
        DR("ServiceTaxOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(32, ColNo).Value)
        DR("VATOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(33, ColNo).Value)
        DR("CGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(34, ColNo).Value)
        DR("SGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(35, ColNo).Value)
        DR("IGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(36, ColNo).Value)
        DR("UGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(37, ColNo).Value)
        DR("AnyOtherTaxPaid") = Val(frmITR6_19.sprTrading_Sheet1.Cells(38, ColNo).Value)
        ' The intraday figures come from rows 42 and 43 of the trading grid, after a gap following
        ' the tax rows.
        DR("IntraDayTurnover") = Val(frmITR6_19.sprTrading_Sheet1.Cells(42, ColNo).Value)
        DR("IntraDayIncome") = Val(frmITR6_19.sprTrading_Sheet1.Cells(43, ColNo).Value)
        ' The profit and loss grid is read in runs of consecutive rows with gaps between them, for
        ' example 13 and 14, 21, 32 and 33, and 35. Each gap is a row whose value is not stored.
        DR("Rent") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(2, ColNo).Value)
        DR("CommissionOthIncome") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(3, ColNo).Value)
        DR("Dividend") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(4, ColNo).Value)
        DR("Interest") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(5, ColNo).Value)
        DR("ProfitOnSaleOfFixedAsset") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(6, ColNo).Value)
        DR("ProfitOnSaleOnInvest") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(7, ColNo).Value)
        DR("ProfitOnSaleOfOtherInvestment") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(8, ColNo).Value)
        DR("ProfitOnCurrencyFluctuation") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(9, ColNo).Value)
        DR("Inv_FMV") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(10, ColNo).Value)
        DR("AgricultureIncome") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(11, ColNo).Value)
        DR("AnyOtherIncome") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(12, ColNo).Value)
        DR("Freight") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(15, ColNo).Value)
        DR("Consumption") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(16, ColNo).Value)
        DR("PowerAndFuel") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(17, ColNo).Value)
        DR("Rents") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(18, ColNo).Value)
        DR("RepairsToBuilding") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(19, ColNo).Value)
        DR("RepairsToMachinery") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(20, ColNo).Value)
        DR("SalaryAndWages") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(22, ColNo).Value)
        DR("Bonus") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(23, ColNo).Value)
        DR("Reimbursement") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(24, ColNo).Value)
        DR("LeaveEncashment") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(25, ColNo).Value)
        DR("LeaveTravelBenefit") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(26, ColNo).Value)
        DR("ContributionToSuperAnnuation") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(27, ColNo).Value)
        DR("ContributionToRecgPF") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(28, ColNo).Value)
        DR("ContributionToGradutyFund") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(29, ColNo).Value)
        DR("ContributionToOtherFund") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(30, ColNo).Value)
        DR("AnyOtherBenefit") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(31, ColNo).Value)
        ' FBTPaid is read from row 34 alone. Rows 32, 33 and 35 around it are not mapped.
        DR("FBTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(34, ColNo).Value)
        DR("MedicalInsurance") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(36, ColNo).Value)
        DR("LIP") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(37, ColNo).Value)
        DR("KeyMansInsurance") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(38, ColNo).Value)
        DR("OtherInsurance") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(39, ColNo).Value)
        DR("WorkExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(41, ColNo).Value)
        DR("Entertainment") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(42, ColNo).Value)
        DR("Hospitality") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(43, ColNo).Value)
        DR("Conference") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(44, ColNo).Value)
        DR("SalesAndPromotion") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(45, ColNo).Value)
        DR("Advertisement") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(46, ColNo).Value)
        DR("Commission") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(48, ColNo).Value)
        DR("CommissionOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(49, ColNo).Value)
        DR("RoyaltyNonResident") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(52, ColNo).Value)
        DR("RoyaltyOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(53, ColNo).Value)
        DR("ProfessionalNonResident") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(56, ColNo).Value)
        DR("ProfessionalOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(57, ColNo).Value)
        DR("HotelBoarding") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(59, ColNo).Value)
        DR("TravelingExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(60, ColNo).Value)
        DR("TravelingExpencesInclude") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(61, ColNo).Value)
        DR("ConveyanceExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(62, ColNo).Value)
        DR("TelephoneExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(63, ColNo).Value)
        DR("GuestHouseExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(64, ColNo).Value)
        DR("ClubExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(65, ColNo).Value)
        DR("FestivalCelebrationExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(66, ColNo).Value)
        DR("ScholarShip") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(67, ColNo).Value)
        DR("Gift") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(68, ColNo).Value)
        DR("Donation") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(69, ColNo).Value)
        DR("UnionExciseDutyTaxPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(71, ColNo).Value)
        DR("ServiceTaxPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(72, ColNo).Value)
        DR("VATPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(73, ColNo).Value)
        DR("CessPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(74, ColNo).Value)
        DR("CGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(75, ColNo).Value)
        DR("SGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(76, ColNo).Value)
        DR("IGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(77, ColNo).Value)
        DR("UGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(78, ColNo).Value)
        DR("AnyOtherRatePaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(79, ColNo).Value)
        DR("AuditFee") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(81, ColNo).Value)
        DR("OtherExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(82, ColNo).Value)
        DR("BadDebts") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(83, ColNo).Value)
        ' The two bad debt split rows are stored next to the BadDebts total from row 83. The code
        ' does not check that the parts add up to that total.
        DR("BadDebtsMoreThanLakh") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(84, ColNo).Value)
        DR("BadDebtsLessThanLakh") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(85, ColNo).Value)
        DR("ProvisionForBadDebts") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(87, ColNo).Value)
        DR("OtherProvision") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(88, ColNo).Value)
        DR("InterestAmount") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(91, ColNo).Value)
        DR("InterestOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(92, ColNo).Value)
        DR("DepreciationAmount") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(94, ColNo).Value)
        ' The profit figures are copied as shown in the grid and are not recomputed here. For
        ' example, ProfitAfterTax is not checked against ProfitBeforeTax less the tax provisions,
        ' so whatever the grid shows is what gets saved.
        DR("ProfitBeforeTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(95, ColNo).Value)
        DR("ProvisionForCurrentTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(96, ColNo).Value)
        DR("ProfitForDeferredTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(97, ColNo).Value)
        DR("ProfitAfterTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(98, ColNo).Value)
        DR("BalanceBFFromPreviousYear") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(99, ColNo).Value)
        ' The appropriation rows 102 to 106 follow BalanceBFFromPreviousYear at row 99. Rows 100
        ' and 101 are not saved.
        DR("TransferToReserveSurplus") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(102, ColNo).Value)
        DR("Proposeddividend") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(103, ColNo).Value)
        DR("taxondividend") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(104, ColNo).Value)
        DR("taxondividendearlyyrs") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(105, ColNo).Value)
        DR("AnyOtherApp") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(106, ColNo).Value)
        ' The two regular-books figures at rows 111 and 112 are the last values read. Rows 107 to
        ' 110 are skipped.
        DR("RegularBookGrossReceipt") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(111, ColNo).Value)
        DR("RegularBookGrossProfit") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(112, ColNo).Value)
        ' Adding the row gives it the Added row state, so it is the only pending change in the
        ' table when it is handed on.
        DB.Rows.Add(DR)
        ' This passes the select text built above together with the filled table. It relies on
        ' strsql still holding that select at this point.
        UpdateDataSet(strsql, DB)
        ' The table is disposed here, so DR and DB must not be used after this line.
        DB.Dispose()

    End Sub


End Class
