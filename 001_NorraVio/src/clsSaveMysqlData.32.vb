' Replaces the stored profit-and-loss record for one assessee and the financial year in strFY with
' figures typed into three grids on frmITR6_19. SavePLCompany19 first deletes any existing
' FinPLCompany rows for that assessee and year. It then runs a select with the same filter to get
' an empty table shaped like FinPLCompany. One new row is filled from the manufacturing, trading
' and profit-and-loss sheets and handed to UpdateDataSet. It uses the class-level strsql for each
' query in turn, so the text passed to UpdateDataSet is the select, not the delete.
Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' lnAssNoNew is the assessee number the row is saved under; strFY supplies the year, so it
    ''' must be set before this runs or the delete and the new row both use whatever year it holds.
    ''' </summary>
    Public Sub SavePLCompany19(ByVal lnAssNoNew As String)
        Dim i As Short
        ' Every figure is read from column 6 of its sheet, so a change to the grids' column layout
        ' must be matched here.
        i = 6

        ' Backslashes are doubled so MySQL does not treat them as escape characters, and single
        ' quotes are doubled so they cannot end the literal; for example O'Neil\ becomes O''Neil\\
        ' inside the SQL text.
        Dim strAssNoSql As String = lnAssNoNew.ToString.Replace("\", "\\").Replace("'", "''")
        Dim strFYSql As String = strFY.ToString.Replace("\", "\\").Replace("'", "''")

        ' Deleting first means saving the same assessee and year again replaces the earlier
        ' figures instead of adding a second row beside them.
        strsql = "Delete from FinPLCompany where AssesseeNo='" & strAssNoSql & "' and FY='" & strFYSql & "'"
        RunSql(strsql)

        ' Because this select runs after the delete, it matches no rows; it is used for the
        ' table's column structure so NewRow can build a row with the right fields.
        strsql = "Select * from FinPLCompany where AssesseeNo='" & strAssNoSql & "' and FY='" & strFYSql & "'"

        Dim dtRes As DataTable

        dtRes = GetTable(strsql)
        Dim drow As DataRow
        ' Columns that are not assigned below keep the table's default value in the new row.
        drow = dtRes.NewRow

        ' The raw, unescaped values go into the row, since escaping applies only to text spliced
        ' into SQL strings.
        drow("AssesseeNo") = lnAssNoNew.ToString
        drow("FY") = strFY.ToString
        ' The business name is taken directly from the form's assessee-name text box, with no
        ' trimming or length check here.
        drow("BusinessName") = frmITR6_19.txtAssesseeName.Text

        'ManuAcSheet
        drow("OpeningStock") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(1, i).Value)
        drow("OpeningStockWorkInProgress") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(2, i).Value)
        drow("manu_Purchase") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(4, i).Value)
        drow("manu_DirectWages") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(5, i).Value)
        drow("manu_Carriageinward") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(7, i).Value)
        drow("manu_Power") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(8, i).Value)
        drow("manu_OtherDirect") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(9, i).Value)
        drow("manu_Indirectwages") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(12, i).Value)
        drow("manu_FactoryRent") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(13, i).Value)
        drow("manu_FactoryInsu") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(14, i).Value)
        drow("manu_FactoryFuel") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(15, i).Value)
        drow("manu_FactoryGen") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(16, i).Value)
        drow("manu_Depreciation") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(17, i).Value)
        drow("ClosingStock") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(21, i).Value)
        drow("ClosingStockWorkInProgress") = Val(frmITR6_19.sprManuAc_Sheet1.Cells(22, i).Value)

        'TradingSheet
        drow("GrossReceiptSales") = Val(frmITR6_19.sprTrading_Sheet1.Cells(2, i).Value)
        drow("GrossReceiptService") = Val(frmITR6_19.sprTrading_Sheet1.Cells(3, i).Value)
        drow("GrossReceiptRevenue") = Val(frmITR6_19.sprTrading_Sheet1.Cells(4, i).Value)
        drow("GrossReceiptFinancial") = Val(frmITR6_19.sprTrading_Sheet1.Cells(6, i).Value)
        drow("UnionExciseDuties") = Val(frmITR6_19.sprTrading_Sheet1.Cells(8, i).Value)
        drow("ServiceTax") = Val(frmITR6_19.sprTrading_Sheet1.Cells(9, i).Value)
        drow("VAT") = Val(frmITR6_19.sprTrading_Sheet1.Cells(10, i).Value)
        drow("CGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(11, i).Value)
        drow("SGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(12, i).Value)
        drow("IGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(13, i).Value)
        drow("UGST") = Val(frmITR6_19.sprTrading_Sheet1.Cells(14, i).Value)
        drow("AnyOtherDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(15, i).Value)
        drow("ClosingStockFinishedGood") = Val(frmITR6_19.sprTrading_Sheet1.Cells(18, i).Value)
        drow("OpeningStockFinishedGood") = Val(frmITR6_19.sprTrading_Sheet1.Cells(20, i).Value)
        drow("Purchases") = Val(frmITR6_19.sprTrading_Sheet1.Cells(21, i).Value)
        drow("tra_Carriageinward") = Val(frmITR6_19.sprTrading_Sheet1.Cells(23, i).Value)
        drow("tra_power") = Val(frmITR6_19.sprTrading_Sheet1.Cells(24, i).Value)
        drow("tra_otherExpe") = Val(frmITR6_19.sprTrading_Sheet1.Cells(25, i).Value)
        drow("CustomDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(28, i).Value)
        drow("CounterVailingDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(29, i).Value)
        drow("SpecialAdditionalDuty") = Val(frmITR6_19.sprTrading_Sheet1.Cells(30, i).Value)
        drow("UnionExciseDutyOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(31, i).Value)
        drow("ServiceTaxOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(32, i).Value)
        drow("VATOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(33, i).Value)
        drow("CGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(34, i).Value)
        drow("SGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(35, i).Value)
        drow("IGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(36, i).Value)
        drow("UGSTOnPurchase") = Val(frmITR6_19.sprTrading_Sheet1.Cells(37, i).Value)
        drow("AnyOtherTaxPaid") = Val(frmITR6_19.sprTrading_Sheet1.Cells(38, i).Value)
        ' Intra-day turnover and income come from rows 42 and 43, the last trading rows read.
        drow("IntraDayTurnover") = Val(frmITR6_19.sprTrading_Sheet1.Cells(42, i).Value)
        drow("IntraDayIncome") = Val(frmITR6_19.sprTrading_Sheet1.Cells(43, i).Value)
        'PLSHeet
        drow("Rent") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(2, i).Value)
        drow("CommissionOthIncome") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(3, i).Value)
        drow("Dividend") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(4, i).Value)
        drow("Interest") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(5, i).Value)
        drow("ProfitOnSaleOfFixedAsset") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(6, i).Value)
        drow("ProfitOnSaleOnInvest") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(7, i).Value)
        drow("ProfitOnSaleOfOtherInvestment") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(8, i).Value)
        drow("ProfitOnCurrencyFluctuation") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(9, i).Value)
        drow("Inv_FMV") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(10, i).Value)
        drow("AgricultureIncome") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(11, i).Value)
        drow("AnyOtherIncome") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(12, i).Value)
        drow("Freight") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(15, i).Value)
        drow("Consumption") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(16, i).Value)
        drow("PowerAndFuel") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(17, i).Value)
        ' Rents is the expense read from row 18, separate from the Rent income column filled from
        ' row 2.
        drow("Rents") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(18, i).Value)
        drow("RepairsToBuilding") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(19, i).Value)
        drow("RepairsToMachinery") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(20, i).Value)
        drow("SalaryAndWages") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(22, i).Value)
        drow("Bonus") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(23, i).Value)
        drow("Reimbursement") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(24, i).Value)
        drow("LeaveEncashment") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(25, i).Value)
        drow("LeaveTravelBenefit") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(26, i).Value)
        drow("ContributionToSuperAnnuation") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(27, i).Value)
        drow("ContributionToRecgPF") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(28, i).Value)
        drow("ContributionToGradutyFund") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(29, i).Value)
        drow("ContributionToOtherFund") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(30, i).Value)
        drow("AnyOtherBenefit") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(31, i).Value)
        drow("FBTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(34, i).Value)
        drow("MedicalInsurance") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(36, i).Value)
        drow("LIP") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(37, i).Value)
        drow("KeyMansInsurance") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(38, i).Value)
        drow("OtherInsurance") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(39, i).Value)
        drow("WorkExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(41, i).Value)
        drow("Entertainment") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(42, i).Value)
        drow("Hospitality") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(43, i).Value)
        drow("Conference") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(44, i).Value)
        drow("SalesAndPromotion") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(45, i).Value)
        drow("Advertisement") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(46, i).Value)
        drow("Commission") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(48, i).Value)
        drow("CommissionOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(49, i).Value)
        drow("RoyaltyNonResident") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(52, i).Value)
        drow("RoyaltyOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(53, i).Value)
        drow("ProfessionalNonResident") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(56, i).Value)
        drow("ProfessionalOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(57, i).Value)
        drow("HotelBoarding") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(59, i).Value)
        drow("TravelingExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(60, i).Value)
        drow("TravelingExpencesInclude") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(61, i).Value)
        drow("ConveyanceExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(62, i).Value)
        drow("TelephoneExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(63, i).Value)
        drow("GuestHouseExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(64, i).Value)
        drow("ClubExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(65, i).Value)
        drow("FestivalCelebrationExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(66, i).Value)
        drow("ScholarShip") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(67, i).Value)
        drow("Gift") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(68, i).Value)
        drow("Donation") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(69, i).Value)
        drow("UnionExciseDutyTaxPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(71, i).Value)
        drow("ServiceTaxPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(72, i).Value)
        drow("VATPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(73, i).Value)
        drow("CessPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(74, i).Value)
        drow("CGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(75, i).Value)
        drow("SGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(76, i).Value)
        drow("IGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(77, i).Value)
        drow("UGSTPaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(78, i).Value)
        drow("AnyOtherRatePaid") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(79, i).Value)
        drow("AuditFee") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(81, i).Value)
        drow("OtherExpences") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(82, i).Value)
        drow("BadDebts") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(83, i).Value)
        ' Bad debts are read from three separate rows, 83, 84 and 85, stored in their own columns,
        ' with no check here that the parts add up to the total.
        drow("BadDebtsMoreThanLakh") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(84, i).Value)
        drow("BadDebtsLessThanLakh") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(85, i).Value)
        drow("ProvisionForBadDebts") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(87, i).Value)
        drow("OtherProvision") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(88, i).Value)
        drow("InterestAmount") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(91, i).Value)
        drow("InterestOthers") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(92, i).Value)
        drow("DepreciationAmount") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(94, i).Value)
        ' Profit before tax, the tax provisions and profit after tax are copied from the grid as
        ' shown on screen; nothing here recomputes them from the income and expense figures above.
        drow("ProfitBeforeTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(95, i).Value)
        drow("ProvisionForCurrentTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(96, i).Value)
        drow("ProfitForDeferredTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(97, i).Value)
        drow("ProfitAfterTax") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(98, i).Value)
        drow("BalanceBFFromPreviousYear") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(99, i).Value)
        ' Rows 100 and 101 are not read, so the appropriation figures start again at row 102.
        drow("TransferToReserveSurplus") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(102, i).Value)
        drow("Proposeddividend") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(103, i).Value)
        drow("taxondividend") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(104, i).Value)
        drow("taxondividendearlyyrs") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(105, i).Value)
        drow("AnyOtherApp") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(106, i).Value)
        ' The last two values come from rows 111 and 112; rows 107 to 110 are not stored.
        drow("RegularBookGrossReceipt") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(111, i).Value)
        drow("RegularBookGrossProfit") = Val(frmITR6_19.sprPLAccount_Sheet1.Cells(112, i).Value)


        ' Adding the row only changes the in-memory table; nothing reaches the database until
        ' UpdateDataSet runs.
        dtRes.Rows.Add(drow)
        ' UpdateDataSet gets the same select text that produced dtRes, so the new row is written
        ' against FinPLCompany filtered by this assessee and year.
        UpdateDataSet(strsql, dtRes)

        ' The table is disposed once the update call returns, so it must not be used after this
        ' line.
        dtRes.Dispose()

    End Sub

End Class
