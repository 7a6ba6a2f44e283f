' Saves the Profit & Loss sheet for the current assessee and financial year. The save button picks
' one of three savers by PAN status. The company saver shown here deletes the stored row for the
' key, then reads fixed rows of column 6 of the grid into a new DataRow and writes it back through
' UpdateDataSet. It relies on the form-level fields StrSql, col and dr, and on
' DorraRex.intAssesseeNo and DorraRex.strFY for the key. The delete must run before the select and
' insert so that only the freshly entered figures remain for that key.
Imports BalanceSheetScheduleIII.clsBalanceSheetScheduleIII
Imports BriteRex.API21
Imports TaxProII.TaxCal

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the company P&amp;L row for the current assessee, year and business with the values
    ''' now shown in the grid.
    ''' </summary>
    Private Sub SavePLCompany()

        ' Every cell read below uses this column, so all stored amounts come from column 6 of the
        ' sheet.
        col = 6
        ' With a single business in the combo, the delete ignores BusinessName and clears every
        ' row for the assessee and year. With several businesses, only the selected business's row
        ' is removed. Doubling apostrophes keeps a name such as Ram's from ending the SQL literal
        ' early, giving Ram''s.
        If cboBusinessPL.Items.Count = 1 Then
            StrSql = "Delete from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "'" _
                & " and FY='" & DorraRex.strFY.ToString & "'"
        Else
            StrSql = "Delete from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "'" _
            & " and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"
        End If

        ' The delete runs before anything is read from the grid. If a later step raises an error,
        ' the old row is already gone and no new row has been written for this key.
        RunSql(StrSql)
        ' After the delete, this select matches no rows, so GetTable yields an empty table that
        ' still carries the FinPLCompany columns. The same statement is passed to UpdateDataSet
        ' below, so both calls refer to one table and filter.
        StrSql = "Select * from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "' " _
        & "and FY='" & DorraRex.strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"

        Dim dt As DataTable = GetTable(StrSql)
        ' NewRow only builds a row with the table's schema. It is not part of the table until
        ' Rows.Add near the end.
        dr = dt.NewRow()
        dr("AssesseeNo") = DorraRex.intAssesseeNo.ToString
        dr("FY") = DorraRex.strFY.ToString
        ' The name is stored as typed. Apostrophe doubling is needed only where the name is
        ' spliced into StrSql text.
        dr("BusinessName") = cboBusinessPL.Text
        ' Val reads only the leading numeric part of the cell text, so an empty cell gives 0 and
        ' "1,200" gives 1. Row numbers are fixed positions in the sheet. Gaps such as rows 7–8 and
        ' 17–19 are rows this method does not store, so adding or moving grid rows means
        ' renumbering these reads.
        dr("GrossReceiptSales") = Val(sprPLComp_Sheet1.Cells(2, col).Value)
        dr("GrossReceiptService") = Val(sprPLComp_Sheet1.Cells(3, col).Value)
        dr("GrossReceiptRevenue") = Val(sprPLComp_Sheet1.Cells(4, col).Value)
        dr("GrossReceiptInterest") = Val(sprPLComp_Sheet1.Cells(5, col).Value)
        dr("GrossReceiptFinancial") = Val(sprPLComp_Sheet1.Cells(6, col).Value)
        ' Rows 9–16 hold the duties and taxes on receipts, one column each. The purchase-side
        ' versions further down use rows 47–53.
        dr("UnionExciseDuties") = Val(sprPLComp_Sheet1.Cells(9, col).Value)
        dr("ServiceTax") = Val(sprPLComp_Sheet1.Cells(10, col).Value)
        dr("VAT") = Val(sprPLComp_Sheet1.Cells(11, col).Value)
        dr("CGST") = Val(sprPLComp_Sheet1.Cells(12, col).Value)
        dr("SGST") = Val(sprPLComp_Sheet1.Cells(13, col).Value)
        dr("IGST") = Val(sprPLComp_Sheet1.Cells(14, col).Value)
        dr("UGST") = Val(sprPLComp_Sheet1.Cells(15, col).Value)
        dr("AnyOtherDuty") = Val(sprPLComp_Sheet1.Cells(16, col).Value)
        dr("Interest") = Val(sprPLComp_Sheet1.Cells(20, col).Value)
        dr("Dividend") = Val(sprPLComp_Sheet1.Cells(21, col).Value)
        dr("ProfitOnSaleOfFixedAsset") = Val(sprPLComp_Sheet1.Cells(22, col).Value)
        dr("ProfitOnSaleOnInvest") = Val(sprPLComp_Sheet1.Cells(23, col).Value)
        dr("ProfitOnSaleOfOtherInvestment") = Val(sprPLComp_Sheet1.Cells(24, col).Value)
        dr("Rent") = Val(sprPLComp_Sheet1.Cells(25, col).Value)
        dr("CommissionOthIncome") = Val(sprPLComp_Sheet1.Cells(26, col).Value)
        dr("ProfitOnCurrencyFluctuation") = Val(sprPLComp_Sheet1.Cells(27, col).Value)
        dr("AgricultureIncome") = Val(sprPLComp_Sheet1.Cells(28, col).Value)
        dr("AnyOtherIncome") = Val(sprPLComp_Sheet1.Cells(29, col).Value)
        ' Closing stock uses rows 32–34 and opening stock rows 38–40. Each is split into a main
        ' figure, work in progress and finished goods.
        dr("ClosingStock") = Val(sprPLComp_Sheet1.Cells(32, col).Value)
        dr("ClosingStockWorkInProgress") = Val(sprPLComp_Sheet1.Cells(33, col).Value)
        dr("ClosingStockFinishedGood") = Val(sprPLComp_Sheet1.Cells(34, col).Value)
        dr("OpeningStock") = Val(sprPLComp_Sheet1.Cells(38, col).Value)
        dr("OpeningStockWorkInProgress") = Val(sprPLComp_Sheet1.Cells(39, col).Value)
        dr("OpeningStockFinishedGood") = Val(sprPLComp_Sheet1.Cells(40, col).Value)
        dr("Purchases") = Val(sprPLComp_Sheet1.Cells(42, col).Value)
        dr("CustomDuty") = Val(sprPLComp_Sheet1.Cells(44, col).Value)
        dr("CounterVailingDuty") = Val(sprPLComp_Sheet1.Cells(45, col).Value)
        dr("SpecialAdditionalDuty") = Val(sprPLComp_Sheet1.Cells(46, col).Value)
        dr("UnionExciseDutyOnPurchase") = Val(sprPLComp_Sheet1.Cells(47, col).Value)
        dr("ServiceTaxOnPurchase") = Val(sprPLComp_Sheet1.Cells(48, col).Value)
        dr("VATOnPurchase") = Val(sprPLComp_Sheet1.Cells(49, col).Value)
        dr("CGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(50, col).Value)
        dr("SGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(51, col).Value)
        dr("IGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(52, col).Value)
        dr("UGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(53, col).Value)
        dr("AnyOtherTaxPaid") = Val(sprPLComp_Sheet1.Cells(54, col).Value)
        dr("Freight") = Val(sprPLComp_Sheet1.Cells(56, col).Value)
        dr("Consumption") = Val(sprPLComp_Sheet1.Cells(57, col).Value)
        dr("PowerAndFuel") = Val(sprPLComp_Sheet1.Cells(58, col).Value)
        dr("Rents") = Val(sprPLComp_Sheet1.Cells(59, col).Value)
        dr("RepairsToBuilding") = Val(sprPLComp_Sheet1.Cells(60, col).Value)
        dr("RepairsToMachinery") = Val(sprPLComp_Sheet1.Cells(61, col).Value)
        dr("SalaryAndWages") = Val(sprPLComp_Sheet1.Cells(63, col).Value)
        dr("Bonus") = Val(sprPLComp_Sheet1.Cells(64, col).Value)
        dr("Reimbursement") = Val(sprPLComp_Sheet1.Cells(65, col).Value)
        dr("LeaveEncashment") = Val(sprPLComp_Sheet1.Cells(66, col).Value)
        dr("LeaveTravelBenefit") = Val(sprPLComp_Sheet1.Cells(67, col).Value)
        dr("ContributionToSuperAnnuation") = Val(sprPLComp_Sheet1.Cells(68, col).Value)
        dr("ContributionToRecgPF") = Val(sprPLComp_Sheet1.Cells(69, col).Value)
        dr("ContributionToGradutyFund") = Val(sprPLComp_Sheet1.Cells(70, col).Value)
        dr("ContributionToOtherFund") = Val(sprPLComp_Sheet1.Cells(71, col).Value)
        dr("AnyOtherBenefit") = Val(sprPLComp_Sheet1.Cells(72, col).Value)
        ' FBTPaid comes from row 75, and rows 73–74 and 76 are not stored.
        dr("FBTPaid") = Val(sprPLComp_Sheet1.Cells(75, col).Value)
        dr("MedicalInsurance") = Val(sprPLComp_Sheet1.Cells(77, col).Value)
        dr("LIP") = Val(sprPLComp_Sheet1.Cells(78, col).Value)
        dr("KeyMansInsurance") = Val(sprPLComp_Sheet1.Cells(79, col).Value)
        dr("OtherInsurance") = Val(sprPLComp_Sheet1.Cells(80, col).Value)
        dr("WorkExpences") = Val(sprPLComp_Sheet1.Cells(82, col).Value)
        dr("Entertainment") = Val(sprPLComp_Sheet1.Cells(83, col).Value)
        dr("Hospitality") = Val(sprPLComp_Sheet1.Cells(84, col).Value)
        dr("Conference") = Val(sprPLComp_Sheet1.Cells(85, col).Value)
        dr("SalesAndPromotion") = Val(sprPLComp_Sheet1.Cells(86, col).Value)
        dr("Advertisement") = Val(sprPLComp_Sheet1.Cells(87, col).Value)
        dr("Commission") = Val(sprPLComp_Sheet1.Cells(89, col).Value)
        dr("CommissionOthers") = Val(sprPLComp_Sheet1.Cells(90, col).Value)
        dr("RoyaltyNonResident") = Val(sprPLComp_Sheet1.Cells(93, col).Value)
        dr("RoyaltyOthers") = Val(sprPLComp_Sheet1.Cells(94, col).Value)
        dr("ProfessionalNonResident") = Val(sprPLComp_Sheet1.Cells(97, col).Value)
        dr("ProfessionalOthers") = Val(sprPLComp_Sheet1.Cells(98, col).Value)
        dr("HotelBoarding") = Val(sprPLComp_Sheet1.Cells(100, col).Value)
        dr("TravelingExpences") = Val(sprPLComp_Sheet1.Cells(101, col).Value)
        dr("TravelingExpencesInclude") = Val(sprPLComp_Sheet1.Cells(102, col).Value)
        dr("ConveyanceExpences") = Val(sprPLComp_Sheet1.Cells(103, col).Value)
        dr("TelephoneExpences") = Val(sprPLComp_Sheet1.Cells(104, col).Value)
        dr("GuestHouseExpences") = Val(sprPLComp_Sheet1.Cells(105, col).Value)
        dr("ClubExpences") = Val(sprPLComp_Sheet1.Cells(106, col).Value)
        dr("FestivalCelebrationExpences") = Val(sprPLComp_Sheet1.Cells(107, col).Value)
        dr("ScholarShip") = Val(sprPLComp_Sheet1.Cells(108, col).Value)
        dr("Gift") = Val(sprPLComp_Sheet1.Cells(109, col).Value)
        dr("Donation") = Val(sprPLComp_Sheet1.Cells(110, col).Value)
        dr("UnionExciseDutyTaxPaid") = Val(sprPLComp_Sheet1.Cells(112, col).Value)
        dr("ServiceTaxPaid") = Val(sprPLComp_Sheet1.Cells(113, col).Value)
        dr("VATPaid") = Val(sprPLComp_Sheet1.Cells(114, col).Value)
        dr("CessPaid") = Val(sprPLComp_Sheet1.Cells(115, col).Value)
        dr("CGSTPaid") = Val(sprPLComp_Sheet1.Cells(116, col).Value)
        dr("SGSTPaid") = Val(sprPLComp_Sheet1.Cells(117, col).Value)
        dr("IGSTPaid") = Val(sprPLComp_Sheet1.Cells(118, col).Value)
        dr("UGSTPaid") = Val(sprPLComp_Sheet1.Cells(119, col).Value)
        dr("AnyOtherRatePaid") = Val(sprPLComp_Sheet1.Cells(120, col).Value)
        dr("AuditFee") = Val(sprPLComp_Sheet1.Cells(122, col).Value)
        dr("OtherExpences") = Val(sprPLComp_Sheet1.Cells(123, col).Value)
        dr("BadDebts") = Val(sprPLComp_Sheet1.Cells(124, col).Value)
        dr("BadDebtsMoreThanLakh") = Val(sprPLComp_Sheet1.Cells(125, col).Value)
        dr("BadDebtsLessThanLakh") = Val(sprPLComp_Sheet1.Cells(126, col).Value)
        dr("ProvisionForBadDebts") = Val(sprPLComp_Sheet1.Cells(128, col).Value)
        dr("OtherProvision") = Val(sprPLComp_Sheet1.Cells(129, col).Value)
        dr("InterestAmount") = Val(sprPLComp_Sheet1.Cells(132, col).Value)
        dr("InterestOthers") = Val(sprPLComp_Sheet1.Cells(133, col).Value)
        dr("DepreciationAmount") = Val(sprPLComp_Sheet1.Cells(135, col).Value)
        ' Tax provisions, profit after tax and the balance brought forward are saved as read from
        ' the grid. No figure is recalculated here.
        dr("ProvisionForCurrentTax") = Val(sprPLComp_Sheet1.Cells(137, col).Value)
        dr("ProfitForDeferredTax") = Val(sprPLComp_Sheet1.Cells(138, col).Value)
        dr("ProfitAfterTax") = Val(sprPLComp_Sheet1.Cells(139, col).Value)
        dr("BalanceBFFromPreviousYear") = Val(sprPLComp_Sheet1.Cells(140, col).Value)
        dr("TransferToReserveSurplus") = Val(sprPLComp_Sheet1.Cells(143, col).Value)
        dr("Proposeddividend") = Val(sprPLComp_Sheet1.Cells(144, col).Value)
        dr("taxondividend") = Val(sprPLComp_Sheet1.Cells(145, col).Value)
        dr("taxondividendearlyyrs") = Val(sprPLComp_Sheet1.Cells(146, col).Value)
        dr("AnyOtherApp") = Val(sprPLComp_Sheet1.Cells(147, col).Value)
        ' Rows 151–154 hold the regular-books summary: gross receipt, gross profit, expenses and
        ' net profit.
        dr("RegularBookGrossReceipt") = Val(sprPLComp_Sheet1.Cells(151, col).Value)
        dr("RegularBookGrossProfit") = Val(sprPLComp_Sheet1.Cells(152, col).Value)
        dr("RegularBookExpenses") = Val(sprPLComp_Sheet1.Cells(153, col).Value)
        dr("RegularBookNetProfit") = Val(sprPLComp_Sheet1.Cells(154, col).Value)
        ' Adding the row marks it as new, so UpdateDataSet has a pending insert to write. The
        ' table is disposed once the write returns.
        dt.Rows.Add(dr)
        UpdateDataSet(StrSql, dt)
        dt.Dispose()

        ' A blank business name drops the "of ..." part of the message. The year shown comes from
        ' cboFY.Text, while the SQL used DorraRex.strFY.
        If cboBusinessPL.Text = "" Then
            ShowMessage("Profit & Loss Account for FY " & cboFY.Text & " Saved Successfully")
        Else
            ShowMessage("Profit & Loss Account of " & cboBusinessPL.Text & " for FY " & cboFY.Text & " Saved Successfully")
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on intPANStatusType to the saver for individuals or HUFs, companies, or
    ''' partnership firms. Any other status value matches no Case, so nothing is saved and no
    ''' message appears.
    ''' </summary>
    Private Sub btnSavePL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePL.Click
        ' Any runtime error in the chosen saver jumps to L0. That includes database failures
        ' inside RunSql, GetTable or UpdateDataSet.
        On Error GoTo L0

        Select Case intPANStatusType

            Case APpnlPANStatus.Individual_HUF
                SavePLIndOrHUF()

            Case APpnlPANStatus.Company
                SavePLCompany()

            Case APpnlPANStatus.Partnership_Firm
                SavePLFirm()

        End Select

        ' Without this exit, a successful save would fall through into the error-logging block.
        Exit Sub
L0:
        ' The error is logged under a fixed location label and then passed to ReportErrors.
        ' Execution does not resume, so a failure after the delete leaves the key without a saved
        ' row.
        LogError("frmFinancialDesktop - btnSavePL_Click")
        ReportErrors()

    End Sub

End Class
