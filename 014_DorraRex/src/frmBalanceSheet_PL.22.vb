' Copies the previous financial year's profit-and-loss figures for the current assessee from the
' CompPLAccount table into column 7 of the individual P&L spreadsheet sheet. The method opens the
' OLE DB connection if needed, works out last year's label from strFY, and looks the assessee up
' by its OldAssesseeNo. It then fills one grid cell per table field from the first matching row.
' Every value passes through Val before it reaches the grid, so blanks and nulls appear as 0. A
' single handler logs and reports errors, except error number 5, which ends the method silently.
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    Private Sub LoadPRYearDataIndPL()

        ' Any runtime error below jumps to Err_Handler instead of reaching the caller, including a
        ' failed connection, a failed query, a missing column or a failed year parse.
        On Error GoTo Err_Handler

        ' The connection object is created on first use. It is opened here but never closed, so
        ' later code reuses the same open connection.
        If cnOleFinDeskTop Is Nothing Then OledbMakeConnection()
        ' Checking State avoids calling Open on a connection that is already open, which would
        ' raise an error.
        If cnOleFinDeskTop.State <> ConnectionState.Open Then cnOleFinDeskTop.Open()

        Dim FY As String : Dim da As OleDb.OleDbDataAdapter : Dim dt As DataTable

        ' Steps both halves of strFY back one year. For "2015-16", Left gives 2015 and Right gives
        ' 16, so FY becomes "2014-2015". Int drops any fraction from the CDbl result before the
        ' text is built. A value shorter than four characters, or one with non-numeric ends, makes
        ' CDbl fail and goes to the error handler.
        FY = Int(CDbl(Microsoft.VisualBasic.Left(strFY, 4)) - 1).ToString & "-20" & Int(CDbl(Microsoft.VisualBasic.Right(strFY, 2)) - 1).ToString
        ' The assessee number passes through Val, so a blank or non-numeric OldAssesseeNo becomes
        ' 0 and the query looks for assessee 0. Only row 0 of dtAssessee is read, so it must
        ' already hold the selected assessee. FY is compared as quoted text, so its format must
        ' match the stored FY column exactly.
        StrSql = "Select * FROM CompPLAccount Where AssesseeNo=" & Val(dtAssessee.Rows(0).Item("OldAssesseeNo").ToString).ToString & " AND FY='" & FY.ToString & "'"

        da = New OleDb.OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        dt = New DataTable
        ' Fill runs the query over the open connection and loads every matching row; only the
        ' first row is used below.
        da.Fill(dt)
        ' Column 7 is the target for every prior-year figure; col is set once here and each
        ' assignment below reads it.
        col = 7

        ' When no row exists for that assessee and year, nothing is written, so column 7 keeps
        ' whatever it held before.
        If dt.Rows.Count > 0 Then

            ' Each field goes through ToString and then Val. A DBNull becomes an empty string and
            ' then 0, and text such as "1500.50" becomes 1500.5. The Double result is turned back
            ' into text for the cell. The row numbers skip some grid rows, such as 5 to 7 and 12
            ' to 14, and this method leaves those rows untouched.
            sprPLAccountInd_Sheet1.Cells(2, col).Text = Val(dt.Rows(0).Item("SaleOfGoods").ToString)
            sprPLAccountInd_Sheet1.Cells(3, col).Text = Val(dt.Rows(0).Item("SaleOfServices").ToString)
            sprPLAccountInd_Sheet1.Cells(4, col).Text = Val(dt.Rows(0).Item("OtherRevenue1").ToString)
            ' Rows 8 to 11 take the duties and taxes on revenue, each read from its own column of
            ' the same table row.
            sprPLAccountInd_Sheet1.Cells(8, col).Text = Val(dt.Rows(0).Item("UnionExciseDuties").ToString)
            sprPLAccountInd_Sheet1.Cells(9, col).Text = Val(dt.Rows(0).Item("ServiceTax").ToString)
            sprPLAccountInd_Sheet1.Cells(10, col).Text = Val(dt.Rows(0).Item("VAT").ToString)
            sprPLAccountInd_Sheet1.Cells(11, col).Text = Val(dt.Rows(0).Item("AnyOtherDuty").ToString)
            sprPLAccountInd_Sheet1.Cells(15, col).Text = Val(dt.Rows(0).Item("Rent").ToString)
            sprPLAccountInd_Sheet1.Cells(16, col).Text = Val(dt.Rows(0).Item("CommissionOthIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(17, col).Text = Val(dt.Rows(0).Item("Dividend").ToString)
            sprPLAccountInd_Sheet1.Cells(18, col).Text = Val(dt.Rows(0).Item("Interest").ToString)
            sprPLAccountInd_Sheet1.Cells(19, col).Text = Val(dt.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString)
            sprPLAccountInd_Sheet1.Cells(20, col).Text = Val(dt.Rows(0).Item("ProfitOnSaleOnInvest").ToString)
            sprPLAccountInd_Sheet1.Cells(21, col).Text = Val(dt.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLAccountInd_Sheet1.Cells(22, col).Text = Val(dt.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString)
            sprPLAccountInd_Sheet1.Cells(23, col).Text = Val(dt.Rows(0).Item("AgricultureIncome").ToString)
            sprPLAccountInd_Sheet1.Cells(24, col).Text = Val(dt.Rows(0).Item("AnyOtherIncome1").ToString)
            ' Rows 27 to 29 take the CS stock figures and rows 33 to 35 take the OS stock figures.
            ' Both groups run in the same order: raw material, work in progress, finished goods.
            sprPLAccountInd_Sheet1.Cells(27, col).Text = Val(dt.Rows(0).Item("CSRawMaterial").ToString)
            sprPLAccountInd_Sheet1.Cells(28, col).Text = Val(dt.Rows(0).Item("CSWorkInProgress").ToString)
            sprPLAccountInd_Sheet1.Cells(29, col).Text = Val(dt.Rows(0).Item("CSFinishedGoods").ToString)
            sprPLAccountInd_Sheet1.Cells(33, col).Text = Val(dt.Rows(0).Item("OSRawMaterial").ToString)
            sprPLAccountInd_Sheet1.Cells(34, col).Text = Val(dt.Rows(0).Item("OSWorkInProgress").ToString)
            sprPLAccountInd_Sheet1.Cells(35, col).Text = Val(dt.Rows(0).Item("OSFinishedGoods").ToString)
            ' Purchases go to row 37 and the purchase-side duties and taxes to rows 39 to 45,
            ' leaving row 38 untouched.
            sprPLAccountInd_Sheet1.Cells(37, col).Text = Val(dt.Rows(0).Item("Purchases").ToString)
            sprPLAccountInd_Sheet1.Cells(39, col).Text = Val(dt.Rows(0).Item("CustomDuty").ToString)
            sprPLAccountInd_Sheet1.Cells(40, col).Text = Val(dt.Rows(0).Item("CounterVailingDuty").ToString)
            sprPLAccountInd_Sheet1.Cells(41, col).Text = Val(dt.Rows(0).Item("SpecialAdditionalDuty").ToString)
            sprPLAccountInd_Sheet1.Cells(42, col).Text = Val(dt.Rows(0).Item("UnionExciseDutyOnPurchase").ToString)
            sprPLAccountInd_Sheet1.Cells(43, col).Text = Val(dt.Rows(0).Item("ServiceTaxOnPurchase").ToString)
            sprPLAccountInd_Sheet1.Cells(44, col).Text = Val(dt.Rows(0).Item("VATOnPurchase").ToString)
            sprPLAccountInd_Sheet1.Cells(45, col).Text = Val(dt.Rows(0).Item("AnyOtherTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(47, col).Text = Val(dt.Rows(0).Item("Freight").ToString)
            sprPLAccountInd_Sheet1.Cells(48, col).Text = Val(dt.Rows(0).Item("Consumption").ToString)
            sprPLAccountInd_Sheet1.Cells(49, col).Text = Val(dt.Rows(0).Item("PowerAndFuel").ToString)
            sprPLAccountInd_Sheet1.Cells(50, col).Text = Val(dt.Rows(0).Item("Rents").ToString)
            sprPLAccountInd_Sheet1.Cells(51, col).Text = Val(dt.Rows(0).Item("RepairsToBuilding").ToString)
            sprPLAccountInd_Sheet1.Cells(52, col).Text = Val(dt.Rows(0).Item("RepairsToMachinery").ToString)
            ' Rows 54 to 63 run without gaps. Each value is written on its own, so a missing
            ' column stops the load at that point: earlier rows stay filled and later rows are
            ' left as they were.
            sprPLAccountInd_Sheet1.Cells(54, col).Text = Val(dt.Rows(0).Item("SalaryAndWages").ToString)
            sprPLAccountInd_Sheet1.Cells(55, col).Text = Val(dt.Rows(0).Item("Bonus").ToString)
            sprPLAccountInd_Sheet1.Cells(56, col).Text = Val(dt.Rows(0).Item("Reimbursement").ToString)
            sprPLAccountInd_Sheet1.Cells(57, col).Text = Val(dt.Rows(0).Item("LeaveEncashment").ToString)
            sprPLAccountInd_Sheet1.Cells(58, col).Text = Val(dt.Rows(0).Item("LeaveTravelBenefit").ToString)
            sprPLAccountInd_Sheet1.Cells(59, col).Text = Val(dt.Rows(0).Item("ContributionToSuperAnnuation").ToString)
            sprPLAccountInd_Sheet1.Cells(60, col).Text = Val(dt.Rows(0).Item("ContributionToRecgPF").ToString)
            sprPLAccountInd_Sheet1.Cells(61, col).Text = Val(dt.Rows(0).Item("ContributionToGradutyFund").ToString)
            sprPLAccountInd_Sheet1.Cells(62, col).Text = Val(dt.Rows(0).Item("ContributionToOtherFund").ToString)
            sprPLAccountInd_Sheet1.Cells(63, col).Text = Val(dt.Rows(0).Item("AnyOtherBenefit").ToString)
            sprPLAccountInd_Sheet1.Cells(66, col).Text = Val(dt.Rows(0).Item("CompesationAmtPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(68, col).Text = Val(dt.Rows(0).Item("MedicalInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(69, col).Text = Val(dt.Rows(0).Item("LIP").ToString)
            sprPLAccountInd_Sheet1.Cells(70, col).Text = Val(dt.Rows(0).Item("KeyMansInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(71, col).Text = Val(dt.Rows(0).Item("OtherInsurance").ToString)
            sprPLAccountInd_Sheet1.Cells(73, col).Text = Val(dt.Rows(0).Item("WorkExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(74, col).Text = Val(dt.Rows(0).Item("Entertainment").ToString)
            sprPLAccountInd_Sheet1.Cells(75, col).Text = Val(dt.Rows(0).Item("Hospitality").ToString)
            sprPLAccountInd_Sheet1.Cells(76, col).Text = Val(dt.Rows(0).Item("Conference").ToString)
            sprPLAccountInd_Sheet1.Cells(77, col).Text = Val(dt.Rows(0).Item("SalesAndPromotion").ToString)
            sprPLAccountInd_Sheet1.Cells(78, col).Text = Val(dt.Rows(0).Item("Advertisement").ToString)
            sprPLAccountInd_Sheet1.Cells(80, col).Text = Val(dt.Rows(0).Item("NonResidentCommission").ToString)
            sprPLAccountInd_Sheet1.Cells(81, col).Text = Val(dt.Rows(0).Item("OtherCommision").ToString)
            sprPLAccountInd_Sheet1.Cells(84, col).Text = Val(dt.Rows(0).Item("NonResidentRoyalty").ToString)
            sprPLAccountInd_Sheet1.Cells(85, col).Text = Val(dt.Rows(0).Item("OtherRoyalty").ToString)
            sprPLAccountInd_Sheet1.Cells(88, col).Text = Val(dt.Rows(0).Item("NonResidentProfessionalFees").ToString)
            sprPLAccountInd_Sheet1.Cells(89, col).Text = Val(dt.Rows(0).Item("OtherProfessionalFees").ToString)
            sprPLAccountInd_Sheet1.Cells(91, col).Text = Val(dt.Rows(0).Item("HotelBoarding").ToString)
            sprPLAccountInd_Sheet1.Cells(92, col).Text = Val(dt.Rows(0).Item("TravelingExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(93, col).Text = Val(dt.Rows(0).Item("ForeignTravellingExpenses").ToString)
            sprPLAccountInd_Sheet1.Cells(94, col).Text = Val(dt.Rows(0).Item("ConveyanceExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(95, col).Text = Val(dt.Rows(0).Item("TelephoneExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(96, col).Text = Val(dt.Rows(0).Item("GuestHouseExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(97, col).Text = Val(dt.Rows(0).Item("ClubExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(98, col).Text = Val(dt.Rows(0).Item("FestivalCelebrationExpences").ToString)
            sprPLAccountInd_Sheet1.Cells(99, col).Text = Val(dt.Rows(0).Item("ScholarShip").ToString)
            sprPLAccountInd_Sheet1.Cells(100, col).Text = Val(dt.Rows(0).Item("Gift").ToString)
            sprPLAccountInd_Sheet1.Cells(101, col).Text = Val(dt.Rows(0).Item("Donation").ToString)
            sprPLAccountInd_Sheet1.Cells(103, col).Text = Val(dt.Rows(0).Item("UnionExciseDutyTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(104, col).Text = Val(dt.Rows(0).Item("ServiceTaxPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(105, col).Text = Val(dt.Rows(0).Item("VATPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(106, col).Text = Val(dt.Rows(0).Item("CessPaid").ToString)
            sprPLAccountInd_Sheet1.Cells(107, col).Text = Val(dt.Rows(0).Item("AnyOtherRatePaid").ToString)
            sprPLAccountInd_Sheet1.Cells(109, col).Text = Val(dt.Rows(0).Item("AuditFee").ToString)
            sprPLAccountInd_Sheet1.Cells(110, col).Text = Val(dt.Rows(0).Item("OtherExpenses1").ToString)
            ' BadDebs1, OtherDebts and OtherLessThan1Lakh are copied as they stand into rows 111
            ' to 113; no total is computed here.
            sprPLAccountInd_Sheet1.Cells(111, col).Text = Val(dt.Rows(0).Item("BadDebs1").ToString)
            sprPLAccountInd_Sheet1.Cells(112, col).Text = Val(dt.Rows(0).Item("OtherDebts").ToString)
            sprPLAccountInd_Sheet1.Cells(113, col).Text = Val(dt.Rows(0).Item("OtherLessThan1Lakh").ToString)
            sprPLAccountInd_Sheet1.Cells(115, col).Text = Val(dt.Rows(0).Item("ProvisionForBadDebts").ToString)
            sprPLAccountInd_Sheet1.Cells(116, col).Text = Val(dt.Rows(0).Item("OtherProvision").ToString)
            sprPLAccountInd_Sheet1.Cells(119, col).Text = Val(dt.Rows(0).Item("NonResidentInterest").ToString)
            sprPLAccountInd_Sheet1.Cells(120, col).Text = Val(dt.Rows(0).Item("OtherInterest").ToString)
            sprPLAccountInd_Sheet1.Cells(122, col).Text = Val(dt.Rows(0).Item("DepreciationAmount").ToString)


            ' The two tax fields, the brought-forward balance and the reserve transfer go to rows
            ' 124, 125, 127 and 129, skipping the rows between them.
            sprPLAccountInd_Sheet1.Cells(124, col).Text = Val(dt.Rows(0).Item("ProvisionForCurrentTax").ToString)
            sprPLAccountInd_Sheet1.Cells(125, col).Text = Val(dt.Rows(0).Item("ProfitForDeferredTax").ToString)
            sprPLAccountInd_Sheet1.Cells(127, col).Text = Val(dt.Rows(0).Item("BalanceBFFromPreviousYear").ToString)
            sprPLAccountInd_Sheet1.Cells(129, col).Text = Val(dt.Rows(0).Item("TransferToReserveSurplus").ToString)

            ' Rows 132 to 134 take GrossReceipts, GrossProfit and Expenses directly from the table
            ' rather than deriving them from the rows above.
            sprPLAccountInd_Sheet1.Cells(132, col).Text = Val(dt.Rows(0).Item("GrossReceipts").ToString)
            sprPLAccountInd_Sheet1.Cells(133, col).Text = Val(dt.Rows(0).Item("GrossProfit").ToString)
            sprPLAccountInd_Sheet1.Cells(134, col).Text = Val(dt.Rows(0).Item("Expenses").ToString)

        End If

Exit_Handler:
        ' Both the normal path and the handled-error path leave through here.
        Exit Sub

Err_Handler:
        ' Error number 5 ends the method at once without logging or reporting, so cells written
        ' before the failure stay filled.
        If Err.Number = 5 Then Exit Sub
        ' The logged label names frmFinancialDesktop rather than this form, so entries for this
        ' method appear under that text. ReportErrors runs after LogError to show the problem.
        Call LogError("frmFinancialDesktop - LoadPRYearDataIndPL()") : ReportErrors()
        ' Resume clears the error state and then leaves through Exit_Handler.
        Resume Exit_Handler

    End Sub
End Class
