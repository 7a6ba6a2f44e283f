' Saves one profit and loss record for the current assessee and financial year into the
' FinPLCompany table, built from three spreadsheet grids: manufacturing, trading and the company
' profit and loss sheet. The save replaces rather than edits: matching rows are deleted first,
' then a fresh row is inserted. The method first deletes, then runs a select to get an empty table
' with the right columns. It then fills one new row from fixed cells, pushes it back through
' Connect.UpdateDataSet, and reports the result. It relies on shared state (StrSql,
' DorraRex.intAssesseeNo, strFY and the business combo box) being set before it is called.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win

Partial Public Class frmPL_2019
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every amount comes from a fixed row position in a sheet, so inserting or moving a row in any
    ''' of the three sheet layouts silently shifts which value lands in which database column.
    ''' </summary>
    Private Sub SavePLCompany()

        ' One column index is used for every read across all three sheets, so changing it moves
        ' every amount at once.
        Dim intCol As Short = 6
        ' Doubling apostrophes lets the business name sit inside a quoted SQL literal, so a name
        ' typed as A'B becomes A''B in the query text; the unescaped text is still used when
        ' filling the row itself.
        Dim strBusinessSql As String = cboBusinessPL19.Text.Replace("'", "''")

        ' With exactly one business in the combo box, the delete ignores BusinessName and clears
        ' every row for this assessee and year. With several businesses, only the selected
        ' business's row is removed, so the others survive.
        If cboBusinessPL19.Items.Count = 1 Then
            StrSql = "Delete from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        Else
            StrSql = "Delete from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & strBusinessSql & "'"
        End If
        ' The delete must run before the insert, because the insert below is unconditional;
        ' skipping it would leave a second row for the same assessee, year and business on every
        ' save.
        Connect.RunSql(StrSql)

        'Save record
        StrSql = "Select * from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & strBusinessSql & "'"
        ' Both delete branches match at least as widely as this select, so after the delete it
        ' returns no rows. The table serves only to supply the column layout and to carry the new
        ' row back through UpdateDataSet.
        Dim dt As DataTable = Connect.GetTable(StrSql)
        Dim NewRow As DataRow
        ' NewRow only takes the table's column layout; the row is not part of dt until Rows.Add
        ' runs after all fields are filled.
        NewRow = dt.NewRow()
        NewRow("AssesseeNo") = DorraRex.intAssesseeNo.ToString
        NewRow("FY") = strFY.ToString
        ' The raw combo text is used here rather than strBusinessSql, because this value reaches
        ' the database through the DataRow, not through string concatenation.
        NewRow("BusinessName") = cboBusinessPL19.Text

        ' Val turns each cell into a number. A blank cell gives 0, and parsing stops at the first
        ' character it cannot read, so a cell holding the text "1,200" is stored as 1. Skipped row
        ' numbers such as 3, 6, 10 and 11 are never read.
        NewRow("OpeningStock") = Val(sprManu_Ac_Ind_Sheet1.Cells(1, intCol).Value)
        NewRow("OpeningStockWorkInProgress") = Val(sprManu_Ac_Ind_Sheet1.Cells(2, intCol).Value)
        NewRow("manu_Purchase") = Val(sprManu_Ac_Ind_Sheet1.Cells(4, intCol).Value)
        NewRow("manu_DirectWages") = Val(sprManu_Ac_Ind_Sheet1.Cells(5, intCol).Value)
        NewRow("manu_Carriageinward") = Val(sprManu_Ac_Ind_Sheet1.Cells(7, intCol).Value)
        NewRow("manu_Power") = Val(sprManu_Ac_Ind_Sheet1.Cells(8, intCol).Value)
        NewRow("manu_OtherDirect") = Val(sprManu_Ac_Ind_Sheet1.Cells(9, intCol).Value)
        NewRow("manu_Indirectwages") = Val(sprManu_Ac_Ind_Sheet1.Cells(12, intCol).Value)
        NewRow("manu_FactoryRent") = Val(sprManu_Ac_Ind_Sheet1.Cells(13, intCol).Value)
        NewRow("manu_FactoryInsu") = Val(sprManu_Ac_Ind_Sheet1.Cells(14, intCol).Value)
        NewRow("manu_FactoryFuel") = Val(sprManu_Ac_Ind_Sheet1.Cells(15, intCol).Value)
        NewRow("manu_FactoryGen") = Val(sprManu_Ac_Ind_Sheet1.Cells(16, intCol).Value)
        NewRow("manu_Depreciation") = Val(sprManu_Ac_Ind_Sheet1.Cells(17, intCol).Value)
        NewRow("ClosingStock") = Val(sprManu_Ac_Ind_Sheet1.Cells(21, intCol).Value)
        NewRow("ClosingStockWorkInProgress") = Val(sprManu_Ac_Ind_Sheet1.Cells(22, intCol).Value)

        ' The trading sheet is read from rows 2 to 38 of the same column; rows such as 5, 7, 16,
        ' 17, 19, 22, 26 and 27 have no database field here.
        NewRow("GrossReceiptSales") = Val(spr_Trading_Ind_Sheet1.Cells(2, intCol).Value)
        NewRow("GrossReceiptService") = Val(spr_Trading_Ind_Sheet1.Cells(3, intCol).Value)
        NewRow("GrossReceiptRevenue") = Val(spr_Trading_Ind_Sheet1.Cells(4, intCol).Value)
        NewRow("GrossReceiptFinancial") = Val(spr_Trading_Ind_Sheet1.Cells(6, intCol).Value)
        NewRow("UnionExciseDuties") = Val(spr_Trading_Ind_Sheet1.Cells(8, intCol).Value)
        NewRow("ServiceTax") = Val(spr_Trading_Ind_Sheet1.Cells(9, intCol).Value)
        NewRow("VAT") = Val(spr_Trading_Ind_Sheet1.Cells(10, intCol).Value)
        NewRow("CGST") = Val(spr_Trading_Ind_Sheet1.Cells(11, intCol).Value)
        NewRow("SGST") = Val(spr_Trading_Ind_Sheet1.Cells(12, intCol).Value)
        NewRow("IGST") = Val(spr_Trading_Ind_Sheet1.Cells(13, intCol).Value)
        NewRow("UGST") = Val(spr_Trading_Ind_Sheet1.Cells(14, intCol).Value)
        NewRow("AnyOtherDuty") = Val(spr_Trading_Ind_Sheet1.Cells(15, intCol).Value)
        NewRow("ClosingStockFinishedGood") = Val(spr_Trading_Ind_Sheet1.Cells(18, intCol).Value)
        NewRow("OpeningStockFinishedGood") = Val(spr_Trading_Ind_Sheet1.Cells(20, intCol).Value)
        NewRow("Purchases") = Val(spr_Trading_Ind_Sheet1.Cells(21, intCol).Value)
        NewRow("tra_Carriageinward") = Val(spr_Trading_Ind_Sheet1.Cells(23, intCol).Value)
        NewRow("tra_power") = Val(spr_Trading_Ind_Sheet1.Cells(24, intCol).Value)
        NewRow("tra_otherExpe") = Val(spr_Trading_Ind_Sheet1.Cells(25, intCol).Value)
        NewRow("CustomDuty") = Val(spr_Trading_Ind_Sheet1.Cells(28, intCol).Value)
        NewRow("CounterVailingDuty") = Val(spr_Trading_Ind_Sheet1.Cells(29, intCol).Value)
        NewRow("SpecialAdditionalDuty") = Val(spr_Trading_Ind_Sheet1.Cells(30, intCol).Value)
        NewRow("UnionExciseDutyOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(31, intCol).Value)
        NewRow("ServiceTaxOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(32, intCol).Value)
        NewRow("VATOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(33, intCol).Value)
        NewRow("CGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(34, intCol).Value)
        NewRow("SGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(35, intCol).Value)
        NewRow("IGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(36, intCol).Value)
        NewRow("UGSTOnPurchase") = Val(spr_Trading_Ind_Sheet1.Cells(37, intCol).Value)
        NewRow("AnyOtherTaxPaid") = Val(spr_Trading_Ind_Sheet1.Cells(38, intCol).Value)

        ' Rows 42 to 45 of the trading sheet are stored in their own turnover and income fields,
        ' separate from the gross receipts at the top of the sheet.
        NewRow("IntraDayTurnover") = Val(spr_Trading_Ind_Sheet1.Cells(42, intCol).Value)
        NewRow("IntraDayIncome") = Val(spr_Trading_Ind_Sheet1.Cells(43, intCol).Value)
        NewRow("FNOTurnover") = Val(spr_Trading_Ind_Sheet1.Cells(44, intCol).Value)
        NewRow("FNOIncome") = Val(spr_Trading_Ind_Sheet1.Cells(45, intCol).Value)

        ' The company profit and loss sheet is read from row 2 down to row 111, with gaps. Amounts
        ' are copied as they stand; nothing on this sheet is added up or checked here.
        NewRow("Rent") = Val(sprPLComp_Sheet1.Cells(2, intCol).Value)
        NewRow("CommissionOthIncome") = Val(sprPLComp_Sheet1.Cells(3, intCol).Value)
        NewRow("Dividend") = Val(sprPLComp_Sheet1.Cells(4, intCol).Value)
        NewRow("Interest") = Val(sprPLComp_Sheet1.Cells(5, intCol).Value)
        NewRow("ProfitOnSaleOfFixedAsset") = Val(sprPLComp_Sheet1.Cells(6, intCol).Value)
        NewRow("ProfitOnSaleOnInvest") = Val(sprPLComp_Sheet1.Cells(7, intCol).Value)
        NewRow("ProfitOnSaleOfOtherInvestment") = Val(sprPLComp_Sheet1.Cells(8, intCol).Value)
        NewRow("ProfitOnCurrencyFluctuation") = Val(sprPLComp_Sheet1.Cells(9, intCol).Value)
        NewRow("Inv_FMV") = Val(sprPLComp_Sheet1.Cells(10, intCol).Value)
        NewRow("AgricultureIncome") = Val(sprPLComp_Sheet1.Cells(11, intCol).Value)
        NewRow("AnyOtherIncome") = Val(sprPLComp_Sheet1.Cells(12, intCol).Value)
        NewRow("Freight") = Val(sprPLComp_Sheet1.Cells(15, intCol).Value)
        NewRow("Consumption") = Val(sprPLComp_Sheet1.Cells(16, intCol).Value)
        NewRow("PowerAndFuel") = Val(sprPLComp_Sheet1.Cells(17, intCol).Value)
        NewRow("Rents") = Val(sprPLComp_Sheet1.Cells(18, intCol).Value)
        NewRow("RepairsToBuilding") = Val(sprPLComp_Sheet1.Cells(19, intCol).Value)
        NewRow("RepairsToMachinery") = Val(sprPLComp_Sheet1.Cells(20, intCol).Value)
        NewRow("SalaryAndWages") = Val(sprPLComp_Sheet1.Cells(22, intCol).Value)
        NewRow("Bonus") = Val(sprPLComp_Sheet1.Cells(23, intCol).Value)
        NewRow("Reimbursement") = Val(sprPLComp_Sheet1.Cells(24, intCol).Value)
        NewRow("LeaveEncashment") = Val(sprPLComp_Sheet1.Cells(25, intCol).Value)
        NewRow("LeaveTravelBenefit") = Val(sprPLComp_Sheet1.Cells(26, intCol).Value)
        NewRow("ContributionToSuperAnnuation") = Val(sprPLComp_Sheet1.Cells(27, intCol).Value)
        NewRow("ContributionToRecgPF") = Val(sprPLComp_Sheet1.Cells(28, intCol).Value)
        NewRow("ContributionToGradutyFund") = Val(sprPLComp_Sheet1.Cells(29, intCol).Value)
        NewRow("ContributionToOtherFund") = Val(sprPLComp_Sheet1.Cells(30, intCol).Value)
        NewRow("AnyOtherBenefit") = Val(sprPLComp_Sheet1.Cells(31, intCol).Value)
        NewRow("FBTPaid") = Val(sprPLComp_Sheet1.Cells(34, intCol).Value)
        NewRow("MedicalInsurance") = Val(sprPLComp_Sheet1.Cells(36, intCol).Value)
        NewRow("LIP") = Val(sprPLComp_Sheet1.Cells(37, intCol).Value)
        NewRow("KeyMansInsurance") = Val(sprPLComp_Sheet1.Cells(38, intCol).Value)
        NewRow("OtherInsurance") = Val(sprPLComp_Sheet1.Cells(39, intCol).Value)
        NewRow("WorkExpences") = Val(sprPLComp_Sheet1.Cells(41, intCol).Value)
        NewRow("Entertainment") = Val(sprPLComp_Sheet1.Cells(42, intCol).Value)
        NewRow("Hospitality") = Val(sprPLComp_Sheet1.Cells(43, intCol).Value)
        NewRow("Conference") = Val(sprPLComp_Sheet1.Cells(44, intCol).Value)
        NewRow("SalesAndPromotion") = Val(sprPLComp_Sheet1.Cells(45, intCol).Value)
        NewRow("Advertisement") = Val(sprPLComp_Sheet1.Cells(46, intCol).Value)
        NewRow("Commission") = Val(sprPLComp_Sheet1.Cells(48, intCol).Value)
        NewRow("CommissionOthers") = Val(sprPLComp_Sheet1.Cells(49, intCol).Value)
        NewRow("RoyaltyNonResident") = Val(sprPLComp_Sheet1.Cells(52, intCol).Value)
        NewRow("RoyaltyOthers") = Val(sprPLComp_Sheet1.Cells(53, intCol).Value)
        NewRow("ProfessionalNonResident") = Val(sprPLComp_Sheet1.Cells(56, intCol).Value)
        NewRow("ProfessionalOthers") = Val(sprPLComp_Sheet1.Cells(57, intCol).Value)
        NewRow("HotelBoarding") = Val(sprPLComp_Sheet1.Cells(59, intCol).Value)
        NewRow("TravelingExpences") = Val(sprPLComp_Sheet1.Cells(60, intCol).Value)
        NewRow("TravelingExpencesInclude") = Val(sprPLComp_Sheet1.Cells(61, intCol).Value)
        NewRow("ConveyanceExpences") = Val(sprPLComp_Sheet1.Cells(62, intCol).Value)
        NewRow("TelephoneExpences") = Val(sprPLComp_Sheet1.Cells(63, intCol).Value)
        NewRow("GuestHouseExpences") = Val(sprPLComp_Sheet1.Cells(64, intCol).Value)
        NewRow("ClubExpences") = Val(sprPLComp_Sheet1.Cells(65, intCol).Value)
        NewRow("FestivalCelebrationExpences") = Val(sprPLComp_Sheet1.Cells(66, intCol).Value)
        NewRow("ScholarShip") = Val(sprPLComp_Sheet1.Cells(67, intCol).Value)
        NewRow("Gift") = Val(sprPLComp_Sheet1.Cells(68, intCol).Value)
        NewRow("Donation") = Val(sprPLComp_Sheet1.Cells(69, intCol).Value)
        NewRow("UnionExciseDutyTaxPaid") = Val(sprPLComp_Sheet1.Cells(71, intCol).Value)
        NewRow("ServiceTaxPaid") = Val(sprPLComp_Sheet1.Cells(72, intCol).Value)
        NewRow("VATPaid") = Val(sprPLComp_Sheet1.Cells(73, intCol).Value)
        NewRow("CessPaid") = Val(sprPLComp_Sheet1.Cells(74, intCol).Value)
        NewRow("CGSTPaid") = Val(sprPLComp_Sheet1.Cells(75, intCol).Value)
        NewRow("SGSTPaid") = Val(sprPLComp_Sheet1.Cells(76, intCol).Value)
        NewRow("IGSTPaid") = Val(sprPLComp_Sheet1.Cells(77, intCol).Value)
        NewRow("UGSTPaid") = Val(sprPLComp_Sheet1.Cells(78, intCol).Value)
        NewRow("AnyOtherRatePaid") = Val(sprPLComp_Sheet1.Cells(79, intCol).Value)
        NewRow("AuditFee") = Val(sprPLComp_Sheet1.Cells(81, intCol).Value)
        NewRow("OtherExpences") = Val(sprPLComp_Sheet1.Cells(82, intCol).Value)
        NewRow("BadDebts") = Val(sprPLComp_Sheet1.Cells(83, intCol).Value)
        NewRow("BadDebtsMoreThanLakh") = Val(sprPLComp_Sheet1.Cells(84, intCol).Value)
        NewRow("BadDebtsLessThanLakh") = Val(sprPLComp_Sheet1.Cells(85, intCol).Value)
        NewRow("ProvisionForBadDebts") = Val(sprPLComp_Sheet1.Cells(87, intCol).Value)
        NewRow("OtherProvision") = Val(sprPLComp_Sheet1.Cells(88, intCol).Value)
        NewRow("InterestAmount") = Val(sprPLComp_Sheet1.Cells(91, intCol).Value)
        NewRow("InterestOthers") = Val(sprPLComp_Sheet1.Cells(92, intCol).Value)
        NewRow("DepreciationAmount") = Val(sprPLComp_Sheet1.Cells(94, intCol).Value)
        ' Profit before tax, tax provisions and profit after tax are stored exactly as the sheet
        ' shows them, not recomputed from the fields above. Whatever the sheet last calculated is
        ' what gets saved.
        NewRow("ProfitBeforeTax") = Val(sprPLComp_Sheet1.Cells(95, intCol).Value)
        NewRow("ProvisionForCurrentTax") = Val(sprPLComp_Sheet1.Cells(96, intCol).Value)
        NewRow("ProfitForDeferredTax") = Val(sprPLComp_Sheet1.Cells(97, intCol).Value)
        NewRow("ProfitAfterTax") = Val(sprPLComp_Sheet1.Cells(98, intCol).Value)
        NewRow("BalanceBFFromPreviousYear") = Val(sprPLComp_Sheet1.Cells(99, intCol).Value)
        NewRow("TransferToReserveSurplus") = Val(sprPLComp_Sheet1.Cells(102, intCol).Value)
        NewRow("Proposeddividend") = Val(sprPLComp_Sheet1.Cells(103, intCol).Value)
        NewRow("taxondividend") = Val(sprPLComp_Sheet1.Cells(104, intCol).Value)
        NewRow("taxondividendearlyyrs") = Val(sprPLComp_Sheet1.Cells(105, intCol).Value)
        NewRow("AnyOtherApp") = Val(sprPLComp_Sheet1.Cells(106, intCol).Value)
        ' The last two fields come from rows 110 and 111, below the appropriation rows.
        NewRow("RegularBookGrossReceipt") = Val(sprPLComp_Sheet1.Cells(110, intCol).Value)
        NewRow("RegularBookGrossProfit") = Val(sprPLComp_Sheet1.Cells(111, intCol).Value)

        ' Adding the row marks it as new in the table, which is what makes the following update
        ' write it as an insert.
        dt.Rows.Add(NewRow)
        ' StrSql still holds the select text from above, and it is passed together with the table.
        ' Assigning StrSql anywhere between that select and this call would change what
        ' UpdateDataSet receives.
        Connect.UpdateDataSet(StrSql, dt)
        ' The table is disposed only after the update has been handed the row.
        dt.Dispose()
        ' An empty business name is still saved as an empty BusinessName value; it only changes
        ' the confirmation text to the year-only wording.
        If cboBusinessPL19.Text = "" Then
            ShowMessage("Profit & Loss Account for FY " & strFY & " Saved Successfully")
        Else
            ShowMessage("Profit & Loss Account of " & cboBusinessPL19.Text & " for FY " & strFY & " Saved Successfully")
        End If

    End Sub

End Class
