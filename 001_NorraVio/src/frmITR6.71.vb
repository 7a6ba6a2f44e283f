' Loads the saved IAS balance-sheet and profit-and-loss figures for one assessee and financial
' year into three grids on this form, then rebuilds a detail table from the stored amount
' breakdown. The procedure first zeroes the amount column of the liability, asset and P&L sheets.
' It places balance-sheet rows by matching each stored description against the tag in column 5,
' and P&L figures through a fixed field-to-row mapping. After a grid is filled it calls that
' grid's change handler directly with Nothing arguments, so those handlers run against the freshly
' loaded values. It relies on form-level state: strsql, intAssesseeNo, strFY and the Connect
' helper.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports ElvaTec
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 6 is the amount column on all three sheets, and column 5 carries in its Tag the key
    ''' that balance-sheet rows are matched on. Set intAssesseeNo and strFY before calling this,
    ''' because every query filters on both.
    ''' </summary>
    Private Sub Fill_IAS_BS()
        Dim dt As DataTable
        Dim Col As Short
        Dim i As Integer
        Dim J As Integer
        Dim k As Integer

        ' Only rows below NonEmptyRowCount are reset, so a row past the last non-empty one keeps
        ' its old content. Resetting before the lookup makes a description with no database row
        ' show 0 instead of a figure left over from a previously loaded assessee.
        For i = 0 To sprBSLiability_Sheet1.NonEmptyRowCount - 1
            sprBSLiability_Sheet1.Cells(i, 6).Value = 0
        Next

        For i = 0 To sprBSAsset_Sheet1.NonEmptyRowCount - 1
            sprBSAsset_Sheet1.Cells(i, 6).Value = 0
        Next

        For i = 0 To sprIndPL_Sheet1.NonEmptyRowCount - 1
            sprIndPL_Sheet1.Cells(i, 6).Value = 0
        Next

        ' Backslashes and single quotes in the FY value are doubled before it goes inside the
        ' quoted literal. The assessee number is also compared as quoted text.
        strsql = "select * from FinIASBS where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        dt = Connect.GetTable(strsql)
        ' Each stored balance-sheet row is looked up in both sheets independently. Exit For leaves
        ' only the inner scan, so a description whose tag appears on both the liability and the
        ' asset sheet is written to both. A description with no matching tag is dropped without
        ' notice.
        For i = 0 To dt.Rows.Count - 1
            For J = 0 To sprBSLiability_Sheet1.NonEmptyRowCount - 1
                ' The stored description is trimmed before the comparison but the tag is not, so a
                ' tag with leading or trailing spaces never matches.
                If sprBSLiability_Sheet1.Cells(J, 5).Tag = dt.Rows(i)("Description").ToString.Trim Then
                    ' Val parses the leading number of the text: "1250.50" gives 1250.5, "1,250"
                    ' stops at the comma and gives 1, and an empty or non-numeric amount gives 0.
                    ' Any zero result is written as an empty string, so the cell appears blank
                    ' rather than showing 0.
                    sprBSLiability_Sheet1.Cells(J, 6).Value = IIf(Val(dt.Rows(i)("Amount").ToString) = 0, "", Val(dt.Rows(i)("Amount").ToString))
                    Exit For
                End If
            Next
            For J = 0 To sprBSAsset_Sheet1.NonEmptyRowCount - 1
                If sprBSAsset_Sheet1.Cells(J, 5).Tag = dt.Rows(i)("Description").ToString.Trim Then
                    sprBSAsset_Sheet1.Cells(J, 6).Value = IIf(Val(dt.Rows(i)("Amount").ToString) = 0, "", Val(dt.Rows(i)("Amount").ToString))
                    Exit For
                End If
            Next
        Next
        ' The change handlers run only after both sheets are filled. They receive Nothing for
        ' sender and event arguments, so they must not depend on either argument.
        sprBSAsset_Change(Nothing, Nothing)
        sprBSLiability_Change(Nothing, Nothing)
        ' P&L figures go to the same amount column 6 used on the balance sheets.
        Col = 6

        ' Unlike the balance-sheet table, only the first returned row (i = 0) is read. Any further
        ' rows for the same assessee and year are ignored, and when there are none the P&L sheet
        ' keeps the zeros written above.
        strsql = "Select * from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            i = 0

            ' Each field maps to a hard-coded row index, so inserting or removing a row in the P&L
            ' sheet layout means shifting every index below it. Rows such as 7, 8, 17 to 19, 30
            ' and 31 are never written here. Because the Val result is assigned to Text, a zero
            ' appears as "0" here, not as the blank used on the balance sheets.
            sprIndPL_Sheet1.Cells(2, Col).Text = Val(dt.Rows(i)("GrossReceiptSales").ToString)
            sprIndPL_Sheet1.Cells(3, Col).Text = Val(dt.Rows(i)("GrossReceiptService").ToString)
            sprIndPL_Sheet1.Cells(4, Col).Text = Val(dt.Rows(i)("GrossReceiptRevenue").ToString)
            sprIndPL_Sheet1.Cells(5, Col).Text = Val(dt.Rows(i)("GrossReceiptInterest").ToString)
            sprIndPL_Sheet1.Cells(6, Col).Text = Val(dt.Rows(i)("GrossReceiptFinancial").ToString)
            sprIndPL_Sheet1.Cells(9, Col).Text = Val(dt.Rows(i)("UnionExciseDuties").ToString)
            sprIndPL_Sheet1.Cells(10, Col).Text = Val(dt.Rows(i)("ServiceTax").ToString)
            sprIndPL_Sheet1.Cells(11, Col).Text = Val(dt.Rows(i)("VAT").ToString)
            sprIndPL_Sheet1.Cells(12, Col).Text = Val(dt.Rows(i)("CGST").ToString)
            sprIndPL_Sheet1.Cells(13, Col).Text = Val(dt.Rows(i)("SGST").ToString)
            sprIndPL_Sheet1.Cells(14, Col).Text = Val(dt.Rows(i)("IGST").ToString)
            sprIndPL_Sheet1.Cells(15, Col).Text = Val(dt.Rows(i)("UGST").ToString)
            sprIndPL_Sheet1.Cells(16, Col).Text = Val(dt.Rows(i)("AnyOtherDuty").ToString)

            ' Other-income fields occupy rows 20 to 29 without gaps, so their order here must
            ' match the sheet order exactly.
            sprIndPL_Sheet1.Cells(20, Col).Text = Val(dt.Rows(i)("Interest").ToString)
            sprIndPL_Sheet1.Cells(21, Col).Text = Val(dt.Rows(i)("Dividend").ToString)
            sprIndPL_Sheet1.Cells(22, Col).Text = Val(dt.Rows(i)("ProfitOnSaleOfFixedAsset").ToString)
            sprIndPL_Sheet1.Cells(23, Col).Text = Val(dt.Rows(i)("ProfitOnSaleOnInvest").ToString)
            sprIndPL_Sheet1.Cells(24, Col).Text = Val(dt.Rows(i)("ProfitOnSaleOfOtherInvestment").ToString)
            sprIndPL_Sheet1.Cells(25, Col).Text = Val(dt.Rows(i)("Rent").ToString)
            sprIndPL_Sheet1.Cells(26, Col).Text = Val(dt.Rows(i)("CommissionOthIncome").ToString)
            sprIndPL_Sheet1.Cells(27, Col).Text = Val(dt.Rows(i)("ProfitOnCurrencyFluctuation").ToString)
            sprIndPL_Sheet1.Cells(28, Col).Text = Val(dt.Rows(i)("AgricultureIncome").ToString)
            sprIndPL_Sheet1.Cells(29, Col).Text = Val(dt.Rows(i)("AnyOtherIncome").ToString)
            ' Closing stock goes to rows 32 to 34 and opening stock to rows 38 to 40; rows 35 to
            ' 37 and 41 keep the values set during the reset.
            sprIndPL_Sheet1.Cells(32, Col).Text = Val(dt.Rows(i)("ClosingStock").ToString)
            sprIndPL_Sheet1.Cells(33, Col).Text = Val(dt.Rows(i)("ClosingStockWorkInProgress").ToString)
            sprIndPL_Sheet1.Cells(34, Col).Text = Val(dt.Rows(i)("ClosingStockFinishedGood").ToString)
            sprIndPL_Sheet1.Cells(38, Col).Text = Val(dt.Rows(i)("OpeningStock").ToString)
            sprIndPL_Sheet1.Cells(39, Col).Text = Val(dt.Rows(i)("OpeningStockWorkInProgress").ToString)
            sprIndPL_Sheet1.Cells(40, Col).Text = Val(dt.Rows(i)("OpeningStockFinishedGood").ToString)
            sprIndPL_Sheet1.Cells(42, Col).Text = Val(dt.Rows(i)("Purchases").ToString)
            sprIndPL_Sheet1.Cells(44, Col).Text = Val(dt.Rows(i)("CustomDuty").ToString)
            sprIndPL_Sheet1.Cells(45, Col).Text = Val(dt.Rows(i)("CounterVailingDuty").ToString)
            sprIndPL_Sheet1.Cells(46, Col).Text = Val(dt.Rows(i)("SpecialAdditionalDuty").ToString)
            sprIndPL_Sheet1.Cells(47, Col).Text = Val(dt.Rows(i)("UnionExciseDutyOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(48, Col).Text = Val(dt.Rows(i)("ServiceTaxOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(49, Col).Text = Val(dt.Rows(i)("VATOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(50, Col).Text = Val(dt.Rows(i)("CGSTOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(51, Col).Text = Val(dt.Rows(i)("SGSTOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(52, Col).Text = Val(dt.Rows(i)("IGSTOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(53, Col).Text = Val(dt.Rows(i)("UGSTOnPurchase").ToString)
            sprIndPL_Sheet1.Cells(54, Col).Text = Val(dt.Rows(i)("AnyOtherTaxPaid").ToString)
            sprIndPL_Sheet1.Cells(56, Col).Text = Val(dt.Rows(i)("Freight").ToString)
            sprIndPL_Sheet1.Cells(57, Col).Text = Val(dt.Rows(i)("Consumption").ToString)
            sprIndPL_Sheet1.Cells(58, Col).Text = Val(dt.Rows(i)("PowerAndFuel").ToString)
            sprIndPL_Sheet1.Cells(59, Col).Text = Val(dt.Rows(i)("Rents").ToString)
            sprIndPL_Sheet1.Cells(60, Col).Text = Val(dt.Rows(i)("RepairsToBuilding").ToString)
            sprIndPL_Sheet1.Cells(61, Col).Text = Val(dt.Rows(i)("RepairsToMachinery").ToString)
            sprIndPL_Sheet1.Cells(63, Col).Text = Val(dt.Rows(i)("SalaryAndWages").ToString)
            sprIndPL_Sheet1.Cells(64, Col).Text = Val(dt.Rows(i)("Bonus").ToString)
            sprIndPL_Sheet1.Cells(65, Col).Text = Val(dt.Rows(i)("Reimbursement").ToString)
            sprIndPL_Sheet1.Cells(66, Col).Text = Val(dt.Rows(i)("LeaveEncashment").ToString)
            sprIndPL_Sheet1.Cells(67, Col).Text = Val(dt.Rows(i)("LeaveTravelBenefit").ToString)
            sprIndPL_Sheet1.Cells(68, Col).Text = Val(dt.Rows(i)("ContributionToSuperAnnuation").ToString)
            sprIndPL_Sheet1.Cells(69, Col).Text = Val(dt.Rows(i)("ContributionToRecgPF").ToString)
            sprIndPL_Sheet1.Cells(70, Col).Text = Val(dt.Rows(i)("ContributionToGradutyFund").ToString)
            sprIndPL_Sheet1.Cells(71, Col).Text = Val(dt.Rows(i)("ContributionToOtherFund").ToString)
            sprIndPL_Sheet1.Cells(72, Col).Text = Val(dt.Rows(i)("AnyOtherBenefit").ToString)
            sprIndPL_Sheet1.Cells(75, Col).Text = Val(dt.Rows(i)("FBTPaid").ToString)
            If Val(sprIndPL_Sheet1.Cells(75, Col).Value > 0) <> 0 Then

                sprIndPL_Sheet1.Cells(74, Col).Text = "Yes"
            End If

            sprIndPL_Sheet1.Cells(77, Col).Text = Val(dt.Rows(i)("MedicalInsurance").ToString)
            sprIndPL_Sheet1.Cells(78, Col).Text = Val(dt.Rows(i)("LIP").ToString)
            sprIndPL_Sheet1.Cells(79, Col).Text = Val(dt.Rows(i)("KeyMansInsurance").ToString)
            sprIndPL_Sheet1.Cells(80, Col).Text = Val(dt.Rows(i)("OtherInsurance").ToString)
            sprIndPL_Sheet1.Cells(82, Col).Text = Val(dt.Rows(i)("WorkExpences").ToString)
            sprIndPL_Sheet1.Cells(83, Col).Text = Val(dt.Rows(i)("Entertainment").ToString)
            sprIndPL_Sheet1.Cells(84, Col).Text = Val(dt.Rows(i)("Hospitality").ToString)
            sprIndPL_Sheet1.Cells(85, Col).Text = Val(dt.Rows(i)("Conference").ToString)
            sprIndPL_Sheet1.Cells(86, Col).Text = Val(dt.Rows(i)("SalesAndPromotion").ToString)
            sprIndPL_Sheet1.Cells(87, Col).Text = Val(dt.Rows(i)("Advertisement").ToString)
            sprIndPL_Sheet1.Cells(89, Col).Text = Val(dt.Rows(i)("Commission").ToString)
            sprIndPL_Sheet1.Cells(90, Col).Text = Val(dt.Rows(i)("CommissionOthers").ToString)
            sprIndPL_Sheet1.Cells(93, Col).Text = Val(dt.Rows(i)("RoyaltyNonResident").ToString)
            sprIndPL_Sheet1.Cells(94, Col).Text = Val(dt.Rows(i)("RoyaltyOthers").ToString)
            sprIndPL_Sheet1.Cells(97, Col).Text = Val(dt.Rows(i)("ProfessionalNonResident").ToString)
            ' In this block, rows 132 and 133 take the interest split, 135 depreciation and 137
            ' and 138 the tax provisions. Rows 140 onward take the brought-forward balance and the
            ' appropriations.
            sprIndPL_Sheet1.Cells(98, Col).Text = Val(dt.Rows(i)("ProfessionalOthers").ToString)
            sprIndPL_Sheet1.Cells(100, Col).Text = Val(dt.Rows(i)("HotelBoarding").ToString)
            sprIndPL_Sheet1.Cells(101, Col).Text = Val(dt.Rows(i)("TravelingExpences").ToString)
            sprIndPL_Sheet1.Cells(102, Col).Text = Val(dt.Rows(i)("TravelingExpencesInclude").ToString)
            sprIndPL_Sheet1.Cells(103, Col).Text = Val(dt.Rows(i)("ConveyanceExpences").ToString)
            sprIndPL_Sheet1.Cells(104, Col).Text = Val(dt.Rows(i)("TelephoneExpences").ToString)
            sprIndPL_Sheet1.Cells(105, Col).Text = Val(dt.Rows(i)("GuestHouseExpences").ToString)
            sprIndPL_Sheet1.Cells(106, Col).Text = Val(dt.Rows(i)("ClubExpences").ToString)
            sprIndPL_Sheet1.Cells(107, Col).Text = Val(dt.Rows(i)("FestivalCelebrationExpences").ToString)
            sprIndPL_Sheet1.Cells(108, Col).Text = Val(dt.Rows(i)("ScholarShip").ToString)
            sprIndPL_Sheet1.Cells(109, Col).Text = Val(dt.Rows(i)("Gift").ToString)
            sprIndPL_Sheet1.Cells(110, Col).Text = Val(dt.Rows(i)("Donation").ToString)
            sprIndPL_Sheet1.Cells(112, Col).Text = Val(dt.Rows(i)("UnionExciseDutyTaxPaid").ToString)
            sprIndPL_Sheet1.Cells(113, Col).Text = Val(dt.Rows(i)("ServiceTaxPaid").ToString)
            sprIndPL_Sheet1.Cells(114, Col).Text = Val(dt.Rows(i)("VATPaid").ToString)
            sprIndPL_Sheet1.Cells(115, Col).Text = Val(dt.Rows(i)("CessPaid").ToString)
            sprIndPL_Sheet1.Cells(116, Col).Text = Val(dt.Rows(i)("CGSTPaid").ToString)
            sprIndPL_Sheet1.Cells(117, Col).Text = Val(dt.Rows(i)("SGSTPaid").ToString)
            sprIndPL_Sheet1.Cells(118, Col).Text = Val(dt.Rows(i)("IGSTPaid").ToString)
            sprIndPL_Sheet1.Cells(119, Col).Text = Val(dt.Rows(i)("UGSTPaid").ToString)
            ' The comprehensive-income fields use rows 152 to 158 and 161 to 166, so rows 159 and
            ' 160 are left as the reset wrote them.
            sprIndPL_Sheet1.Cells(120, Col).Text = Val(dt.Rows(i)("AnyOtherRatePaid").ToString)
            sprIndPL_Sheet1.Cells(122, Col).Text = Val(dt.Rows(i)("AuditFee").ToString)
            sprIndPL_Sheet1.Cells(123, Col).Text = Val(dt.Rows(i)("OtherExpences").ToString)
            sprIndPL_Sheet1.Cells(124, Col).Text = Val(dt.Rows(i)("BadDebts").ToString)
            sprIndPL_Sheet1.Cells(125, Col).Text = Val(dt.Rows(i)("BadDebtsMoreThanLakh").ToString)
            sprIndPL_Sheet1.Cells(126, Col).Text = Val(dt.Rows(i)("BadDebtsLessThanLakh").ToString)
            sprIndPL_Sheet1.Cells(128, Col).Text = Val(dt.Rows(i)("ProvisionForBadDebts").ToString)
            sprIndPL_Sheet1.Cells(129, Col).Text = Val(dt.Rows(i)("OtherProvision").ToString)

            sprIndPL_Sheet1.Cells(132, Col).Text = Val(dt.Rows(i)("InterestAmount").ToString)
            sprIndPL_Sheet1.Cells(133, Col).Text = Val(dt.Rows(i)("InterestOthers").ToString)
            sprIndPL_Sheet1.Cells(135, Col).Text = Val(dt.Rows(i)("DepreciationAmount").ToString)
            sprIndPL_Sheet1.Cells(137, Col).Text = Val(dt.Rows(i)("ProvisionForCurrentTax").ToString)
            sprIndPL_Sheet1.Cells(138, Col).Text = Val(dt.Rows(i)("ProfitForDeferredTax").ToString)
            sprIndPL_Sheet1.Cells(140, Col).Text = Val(dt.Rows(i)("BalanceBFFromPreviousYear").ToString)
            sprIndPL_Sheet1.Cells(143, Col).Text = Val(dt.Rows(i)("TransferToReserveSurplus").ToString)
            sprIndPL_Sheet1.Cells(144, Col).Text = Val(dt.Rows(i)("Proposeddividend").ToString)
            sprIndPL_Sheet1.Cells(145, Col).Text = Val(dt.Rows(i)("taxondividend").ToString)
            sprIndPL_Sheet1.Cells(146, Col).Text = Val(dt.Rows(i)("taxondividendearlyyrs").ToString)
            sprIndPL_Sheet1.Cells(147, Col).Text = Val(dt.Rows(i)("AnyOtherApp").ToString)
            sprIndPL_Sheet1.Cells(152, Col).Text = Val(dt.Rows(i)("ComprehensiveSurplus").ToString)
            sprIndPL_Sheet1.Cells(153, Col).Text = Val(dt.Rows(i)("ComprehensiveRemeasurement").ToString)
            sprIndPL_Sheet1.Cells(154, Col).Text = Val(dt.Rows(i)("ComprehensiveEquity").ToString)
            sprIndPL_Sheet1.Cells(155, Col).Text = Val(dt.Rows(i)("ComprehensiveFairValue").ToString)
            sprIndPL_Sheet1.Cells(156, Col).Text = Val(dt.Rows(i)("ComprehensiveShare").ToString)
            sprIndPL_Sheet1.Cells(157, Col).Text = Val(dt.Rows(i)("ComprehensiveOtherExpenses").ToString)
            sprIndPL_Sheet1.Cells(158, Col).Text = Val(dt.Rows(i)("ComprehensiveIncomeTax").ToString)
            sprIndPL_Sheet1.Cells(161, Col).Text = Val(dt.Rows(i)("ComprehensiveExchange").ToString)
            sprIndPL_Sheet1.Cells(162, Col).Text = Val(dt.Rows(i)("ComprehensiveDebit").ToString)
            sprIndPL_Sheet1.Cells(163, Col).Text = Val(dt.Rows(i)("ComprehensiveEffective").ToString)
            sprIndPL_Sheet1.Cells(164, Col).Text = Val(dt.Rows(i)("ComprehensiveOCIShare").ToString)
            sprIndPL_Sheet1.Cells(165, Col).Text = Val(dt.Rows(i)("ComprehensiveOtherExpenses2").ToString)
            sprIndPL_Sheet1.Cells(166, Col).Text = Val(dt.Rows(i)("ComprehensiveIncomeTax2").ToString)

        End If
        ' Delete-then-insert replaces the detail rows for this assessee and year on every call, so
        ' repeated loads do not pile up duplicates. The delete and the insert run as two separate
        ' RunSql calls.
        strsql = "delete from ITR6IASDetail where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.Replace("\", "\\").Replace("'", "''") & "'"
        Connect.RunSql(strsql)
        ' Copies only the FinAmountDetails rows whose AccountType is IASBS or IASPL, column for
        ' column, keeping the Discription column name as spelled in both tables. The same FY
        ' escaping as the earlier queries is applied.
        strsql = "insert into  ITR6IASDetail (AssesseeNo,FY,Header,AccountType,Discription,Amount) " &
                 "select AssesseeNo,FY,Header,AccountType,Discription,Amount  from FinAmountDetails where " &
                     "AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("\", "\\").Replace("'", "''") & "' and AccountType in ('IASBS','IASPL')"
        Connect.RunSql(strsql)
        ' The P&L change handler runs last, after the detail table has been rebuilt, again with
        ' Nothing for both arguments.
        sprIndPL_Change(Nothing, Nothing)
    End Sub

End Class
