' Replaces the stored profit-and-loss record for one assessee and the current financial year with
' a new row built from the ITR-6 form's three grids. The method first deletes any row matching the
' assessee number and strFY. It then selects the same key, which now matches nothing, so it gets
' an empty DataTable with the table's columns. One new row is filled from fixed cells of the
' manufacturing, trading and P&L sheets and handed to UpdateDataSet together with that select
' text. The form's grids must already hold the values when this is called.
Partial Public Class clsSaveData
    ''' <summary>
    ''' lnAssNoNew is already a String, so the ToString calls on it below return the same text; it
    ''' is the assessee key used in the delete, the select and the new row.
    ''' </summary>
    Public Sub SavePLCompany20(ByVal lnAssNoNew As String)
        ' Every value below is read from column 6 of its sheet through Cells(row, column), so
        ' changing this one number moves every read at once.
        Dim lclm As Short = 6
        ' Deleting first means this method leaves at most one row of its own for the assessee and
        ' year. Single quotes are doubled so a value like O'Neil becomes O''Neil and stays inside
        ' the SQL literal.
        strsql = "Delete from FinPLCompany where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Call RunSql(strsql)

        ' Run right after the delete, this select normally returns no rows; it supplies the column
        ' layout. strsql must still hold this exact select when UpdateDataSet is called at the
        ' end.
        strsql = "Select * from FinPLCompany where AssesseeNo='" & lnAssNoNew.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        Dim dt As DataTable = GetTable(strsql)

        Dim dr As DataRow
        ' NewRow gives a detached row with the table's columns; each Item name below must match a
        ' FinPLCompany column or the assignment throws.
        dr = dt.NewRow()

        dr.Item("AssesseeNo") = lnAssNoNew.ToString
        dr.Item("FY") = strFY.ToString
        ' BusinessName comes from the form's name text box, not from a grid, so it is stored as
        ' text without Val.
        dr.Item("BusinessName") = frmITR6_20.txtAssesseeName.Text

        ' Val reads only the leading number of the cell's text and gives 0 when there is none. For
        ' example "1500" gives 1500, "1,200" gives 1 because Val stops at the comma, and a blank
        ' cell gives 0. Manufacturing rows 3, 6, 10, 11 and 18 to 20 are not read.
        dr.Item("OpeningStock") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(1, lclm).Value)
        dr.Item("OpeningStockWorkInProgress") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(2, lclm).Value)
        dr.Item("manu_Purchase") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(4, lclm).Value)
        dr.Item("manu_DirectWages") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(5, lclm).Value)
        dr.Item("manu_Carriageinward") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(7, lclm).Value)
        dr.Item("manu_Power") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(8, lclm).Value)
        dr.Item("manu_OtherDirect") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(9, lclm).Value)
        dr.Item("manu_Indirectwages") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(12, lclm).Value)
        dr.Item("manu_FactoryRent") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(13, lclm).Value)
        dr.Item("manu_FactoryInsu") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(14, lclm).Value)
        dr.Item("manu_FactoryFuel") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(15, lclm).Value)
        dr.Item("manu_FactoryGen") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(16, lclm).Value)
        dr.Item("manu_Depreciation") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(17, lclm).Value)

        ' Closing stock figures come from the bottom of the same manufacturing sheet, rows 21 and
        ' 22.
        dr.Item("ClosingStock") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(21, lclm).Value)
        dr.Item("ClosingStockWorkInProgress") = Val(frmITR6_20.sprManuAc_Sheet1.Cells(22, lclm).Value)

        ' Trading-sheet receipts use rows 2, 3, 4 and 6; row 5 is skipped.
        dr.Item("GrossReceiptSales") = Val(frmITR6_20.sprTrading_Sheet1.Cells(2, lclm).Value)
        dr.Item("GrossReceiptService") = Val(frmITR6_20.sprTrading_Sheet1.Cells(3, lclm).Value)
        dr.Item("GrossReceiptRevenue") = Val(frmITR6_20.sprTrading_Sheet1.Cells(4, lclm).Value)
        dr.Item("GrossReceiptFinancial") = Val(frmITR6_20.sprTrading_Sheet1.Cells(6, lclm).Value)

        ' Rows 8 to 15 of the trading sheet hold the duties and GST amounts on the sales side,
        ' each stored in its own column.
        dr.Item("UnionExciseDuties") = Val(frmITR6_20.sprTrading_Sheet1.Cells(8, lclm).Value)
        dr.Item("ServiceTax") = Val(frmITR6_20.sprTrading_Sheet1.Cells(9, lclm).Value)
        dr.Item("VAT") = Val(frmITR6_20.sprTrading_Sheet1.Cells(10, lclm).Value)
        dr.Item("CGST") = Val(frmITR6_20.sprTrading_Sheet1.Cells(11, lclm).Value)
        dr.Item("SGST") = Val(frmITR6_20.sprTrading_Sheet1.Cells(12, lclm).Value)
        dr.Item("IGST") = Val(frmITR6_20.sprTrading_Sheet1.Cells(13, lclm).Value)
        dr.Item("UGST") = Val(frmITR6_20.sprTrading_Sheet1.Cells(14, lclm).Value)
        dr.Item("AnyOtherDuty") = Val(frmITR6_20.sprTrading_Sheet1.Cells(15, lclm).Value)

        ' The assignments run in any order, because only the row number decides which cell feeds a
        ' column. Here row 18 is read before opening stock at row 20.
        dr.Item("ClosingStockFinishedGood") = Val(frmITR6_20.sprTrading_Sheet1.Cells(18, lclm).Value)

        dr.Item("OpeningStockFinishedGood") = Val(frmITR6_20.sprTrading_Sheet1.Cells(20, lclm).Value)
        ' Purchases and the trading-side expenses come from rows 21 and 23 to 25; the tra_ prefix
        ' keeps them apart from the manu_ columns that use the same words.
        dr.Item("Purchases") = Val(frmITR6_20.sprTrading_Sheet1.Cells(21, lclm).Value)
        dr.Item("tra_Carriageinward") = Val(frmITR6_20.sprTrading_Sheet1.Cells(23, lclm).Value)
        dr.Item("tra_power") = Val(frmITR6_20.sprTrading_Sheet1.Cells(24, lclm).Value)
        dr.Item("tra_otherExpe") = Val(frmITR6_20.sprTrading_Sheet1.Cells(25, lclm).Value)

        ' Rows 28 to 38 hold the duties and taxes paid on purchases. Their column names carry
        ' OnPurchase or Paid so they stay apart from the sales-side columns above.
        dr.Item("CustomDuty") = Val(frmITR6_20.sprTrading_Sheet1.Cells(28, lclm).Value)
        dr.Item("CounterVailingDuty") = Val(frmITR6_20.sprTrading_Sheet1.Cells(29, lclm).Value)
        dr.Item("SpecialAdditionalDuty") = Val(frmITR6_20.sprTrading_Sheet1.Cells(30, lclm).Value)
        dr.Item("UnionExciseDutyOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(31, lclm).Value)
        dr.Item("ServiceTaxOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(32, lclm).Value)
        dr.Item("VATOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(33, lclm).Value)
        dr.Item("CGSTOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(34, lclm).Value)
        dr.Item("SGSTOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(35, lclm).Value)
        dr.Item("IGSTOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(36, lclm).Value)
        dr.Item("UGSTOnPurchase") = Val(frmITR6_20.sprTrading_Sheet1.Cells(37, lclm).Value)
        dr.Item("AnyOtherTaxPaid") = Val(frmITR6_20.sprTrading_Sheet1.Cells(38, lclm).Value)

        'Intraday
        dr.Item("IntraDayTurnover") = Val(frmITR6_20.sprTrading_Sheet1.Cells(42, lclm).Value)
        ' Intraday turnover and income are the last two trading-sheet rows read, 42 and 43.
        dr.Item("IntraDayIncome") = Val(frmITR6_20.sprTrading_Sheet1.Cells(43, lclm).Value)

        ' The P&L sheet starts here. Rows 2 to 12 fill the income columns.
        dr.Item("Rent") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(2, lclm).Value)
        dr.Item("CommissionOthIncome") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(3, lclm).Value)
        dr.Item("Dividend") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(4, lclm).Value)
        dr.Item("Interest") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(5, lclm).Value)
        dr.Item("ProfitOnSaleOfFixedAsset") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(6, lclm).Value)
        dr.Item("ProfitOnSaleOnInvest") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(7, lclm).Value)
        dr.Item("ProfitOnSaleOfOtherInvestment") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(8, lclm).Value)
        dr.Item("ProfitOnCurrencyFluctuation") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(9, lclm).Value)
        dr.Item("Inv_FMV") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(10, lclm).Value)
        dr.Item("AgricultureIncome") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(11, lclm).Value)
        dr.Item("AnyOtherIncome") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(12, lclm).Value)
        ' Expense reads start at row 15. Rows 13, 14, 21, 32, 33, 35 and other gaps further down
        ' are not read.
        dr.Item("Freight") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(15, lclm).Value)
        dr.Item("Consumption") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(16, lclm).Value)
        dr.Item("PowerAndFuel") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(17, lclm).Value)
        ' Rents at row 18 is a separate column from Rent at row 2, which is read as income.
        dr.Item("Rents") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(18, lclm).Value)
        dr.Item("RepairsToBuilding") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(19, lclm).Value)
        dr.Item("RepairsToMachinery") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(20, lclm).Value)
        dr.Item("SalaryAndWages") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(22, lclm).Value)
        dr.Item("Bonus") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(23, lclm).Value)
        dr.Item("Reimbursement") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(24, lclm).Value)
        dr.Item("LeaveEncashment") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(25, lclm).Value)
        dr.Item("LeaveTravelBenefit") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(26, lclm).Value)
        dr.Item("ContributionToSuperAnnuation") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(27, lclm).Value)
        dr.Item("ContributionToRecgPF") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(28, lclm).Value)
        dr.Item("ContributionToGradutyFund") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(29, lclm).Value)
        dr.Item("ContributionToOtherFund") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(30, lclm).Value)
        dr.Item("AnyOtherBenefit") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(31, lclm).Value)
        ' FBTPaid is the only column taken from rows 32 to 35. The employee insurance columns
        ' follow from row 36.
        dr.Item("FBTPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(34, lclm).Value)
        dr.Item("MedicalInsurance") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(36, lclm).Value)
        dr.Item("LIP") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(37, lclm).Value)
        dr.Item("KeyMansInsurance") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(38, lclm).Value)
        dr.Item("OtherInsurance") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(39, lclm).Value)
        dr.Item("WorkExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(41, lclm).Value)
        dr.Item("Entertainment") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(42, lclm).Value)
        dr.Item("Hospitality") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(43, lclm).Value)
        dr.Item("Conference") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(44, lclm).Value)
        dr.Item("SalesAndPromotion") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(45, lclm).Value)
        dr.Item("Advertisement") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(46, lclm).Value)
        ' Commission and royalty each come as a pair of adjacent rows, with gaps of one or two
        ' rows between the pairs.
        dr.Item("Commission") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(48, lclm).Value)
        dr.Item("CommissionOthers") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(49, lclm).Value)
        dr.Item("RoyaltyNonResident") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(52, lclm).Value)
        dr.Item("RoyaltyOthers") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(53, lclm).Value)
        dr.Item("ProfessionalNonResident") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(56, lclm).Value)
        dr.Item("ProfessionalOthers") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(57, lclm).Value)
        dr.Item("HotelBoarding") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(59, lclm).Value)
        dr.Item("TravelingExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(60, lclm).Value)
        dr.Item("TravelingExpencesInclude") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(61, lclm).Value)
        dr.Item("ConveyanceExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(62, lclm).Value)
        dr.Item("TelephoneExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(63, lclm).Value)
        dr.Item("GuestHouseExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(64, lclm).Value)
        dr.Item("ClubExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(65, lclm).Value)
        dr.Item("FestivalCelebrationExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(66, lclm).Value)
        dr.Item("ScholarShip") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(67, lclm).Value)
        dr.Item("Gift") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(68, lclm).Value)
        dr.Item("Donation") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(69, lclm).Value)

        ' Rows 71 to 79 hold rates and taxes paid, read one per row with no gaps, including cess
        ' and the four GST types.
        dr.Item("UnionExciseDutyTaxPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(71, lclm).Value)
        dr.Item("ServiceTaxPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(72, lclm).Value)
        dr.Item("VATPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(73, lclm).Value)
        dr.Item("CessPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(74, lclm).Value)
        dr.Item("CGSTPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(75, lclm).Value)
        dr.Item("SGSTPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(76, lclm).Value)
        dr.Item("IGSTPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(77, lclm).Value)
        dr.Item("UGSTPaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(78, lclm).Value)
        dr.Item("AnyOtherRatePaid") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(79, lclm).Value)

        dr.Item("AuditFee") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(81, lclm).Value)
        dr.Item("OtherExpences") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(82, lclm).Value)
        dr.Item("BadDebts") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(83, lclm).Value)
        ' The two bad-debt split columns come from rows 84 and 85, right after the total at row
        ' 83.
        dr.Item("BadDebtsMoreThanLakh") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(84, lclm).Value)
        dr.Item("BadDebtsLessThanLakh") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(85, lclm).Value)
        dr.Item("ProvisionForBadDebts") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(87, lclm).Value)
        dr.Item("OtherProvision") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(88, lclm).Value)
        ' Interest and depreciation use rows 91, 92 and 94; rows 89, 90 and 93 are not read.
        dr.Item("InterestAmount") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(91, lclm).Value)
        dr.Item("InterestOthers") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(92, lclm).Value)
        dr.Item("DepreciationAmount") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(94, lclm).Value)

        ' The profit and tax totals are copied from the sheet as displayed, not worked out here.
        ' If the grid has not been recalculated, stale totals are stored.
        dr.Item("ProfitBeforeTax") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(95, lclm).Value)
        dr.Item("ProvisionForCurrentTax") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(96, lclm).Value)
        dr.Item("ProfitForDeferredTax") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(97, lclm).Value)
        dr.Item("ProfitAfterTax") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(98, lclm).Value)
        dr.Item("BalanceBFFromPreviousYear") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(99, lclm).Value)
        ' Appropriation rows start at 102; rows 100 and 101 are not read.
        dr.Item("TransferToReserveSurplus") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(102, lclm).Value)
        dr.Item("Proposeddividend") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(103, lclm).Value)
        dr.Item("taxondividend") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(104, lclm).Value)
        dr.Item("taxondividendearlyyrs") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(105, lclm).Value)
        dr.Item("AnyOtherApp") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(106, lclm).Value)
        ' The last two values come from rows 111 and 112, well below the appropriation block. No
        ' P&L row after 112 is read.
        dr.Item("RegularBookGrossReceipt") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(111, lclm).Value)
        dr.Item("RegularBookGrossProfit") = Val(frmITR6_20.sprPLAccount_Sheet1.Cells(112, lclm).Value)

        ' The row only becomes part of the table here, so any column set after this line would
        ' still change the row passed to UpdateDataSet.
        dt.Rows.Add(dr)
        ' UpdateDataSet gets both the select text and the table holding the one added row; the new
        ' record is written to the database through this call.
        Call UpdateDataSet(strsql, dt)
        ' The table is disposed once it has been passed to UpdateDataSet and is not used after
        ' this point.
        dt.Dispose()
    End Sub

End Class
