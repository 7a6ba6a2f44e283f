' Loads one assessee's previous-year profit and loss figures into column 7 of the sprPLComp_Sheet1
' grid so they sit beside the current figures. LoadPRYearDataComp makes sure the shared connection
' cnOleFinDeskTop is open. It works out the previous financial year from strFY and reads the
' matching CompPLAccount row for the assessee number in the first row of dtAssessee. It then
' copies each field into a fixed grid row, writing "0" for database nulls. strFY and dtAssessee
' must already be filled before the call, and the method also leaves its query in the shared
' StrSql and sets the shared col to 7.
Imports System.Data.OleDb
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills only column 7 and leaves every other column alone. Grid rows with no field mapped
    ''' below (for example 7, 8, 13 to 15, 26, 27, 31 to 33) are never written, so they keep
    ''' whatever they already hold.
    ''' </summary>
    Private Sub LoadPRYearDataComp()
        ' Any runtime error from here on jumps to AddErr. That includes a missing dtAssessee row,
        ' a failed query or a column absent from the result. An error partway through the copy
        ' leaves the cells already written in place and skips the rest.
        On Error GoTo AddErr

        ' OledbMakeConnection is called only when no connection object exists yet. The next check
        ' dereferences cnOleFinDeskTop, so that call has to leave it set; otherwise the error
        ' handler takes over.
        If cnOleFinDeskTop Is Nothing Then
            Call OledbMakeConnection()
        End If
        ' Opens the shared connection only if it is not already open, so a connection other code
        ' left open is reused. The adapter below finds it open and so leaves it open after Fill.
        If cnOleFinDeskTop.State = ConnectionState.Open Then
        Else
            cnOleFinDeskTop.Open()
        End If


        ' Builds the previous year in the same "YYYY-YYYY" shape by subtracting one from each end,
        ' relying on late-bound string-to-number conversion. For example, strFY "2015-2016" gives
        ' Left 4 "2015" minus 1 = 2014 and Right 2 "16" minus 1 = 15, giving "2014-2015". The "00"
        ' format keeps a leading zero, so "2000-2001" gives "1999-2000".
        Dim strPrevFY As String = Int(Strings.Left(strFY, 4) - 1).ToString + "-20" + Int(Strings.Right(strFY, 2) - 1).ToString("00")

        ' The assessee number comes from the OldAssesseeNo column of the first dtAssessee row. Val
        ' reduces it to a number, so a blank or non-numeric value becomes 0 and is placed unquoted
        ' in the SQL text. The FY value is wrapped in quotes because it is text.
        StrSql = "Select * FROM CompPLAccount Where AssesseeNo=" & Val(dtAssessee.Rows(0)("OldAssesseeNo").ToString()).ToString() & " AND FY='" & strPrevFY.ToString() & "'"
        ' The adapter runs the query text held in the shared StrSql on the shared connection.
        Dim daRec As New OleDbDataAdapter(StrSql, cnOleFinDeskTop)

        Dim dt As New DataTable
        ' Fill loads every matching row, but only the first row is read below. If several rows
        ' share the same assessee and year, the others are ignored.
        daRec.Fill(dt)
        ' col is not declared here, so setting it to 7 also changes it for any other code that
        ' reads col afterwards.
        col = 7
        ' When no previous-year row exists, nothing is written and column 7 keeps its earlier
        ' contents rather than being cleared to zero.
        If (dt.Rows.Count > 0) Then
            ' Each cell follows the same pattern: a database null becomes the number 0, which the
            ' Text property turns into "0", and any other value goes in as its string form. IIf
            ' evaluates both branches. That is harmless here because calling ToString on DBNull
            ' just gives an empty string.
            sprPLComp_Sheet1.Cells(2, col).Text = IIf(IsDBNull(dt.Rows(0)("GrossReceiptSales")), 0, dt.Rows(0)("GrossReceiptSales").ToString())
            sprPLComp_Sheet1.Cells(3, col).Text = IIf(IsDBNull(dt.Rows(0)("GrossReceiptService")), 0, dt.Rows(0)("GrossReceiptService").ToString())
            sprPLComp_Sheet1.Cells(4, col).Text = IIf(IsDBNull(dt.Rows(0)("GrossReceiptRevenue")), 0, dt.Rows(0)("GrossReceiptRevenue").ToString())
            sprPLComp_Sheet1.Cells(5, col).Text = IIf(IsDBNull(dt.Rows(0)("GrossReceiptInterest")), 0, dt.Rows(0)("GrossReceiptInterest").ToString())
            sprPLComp_Sheet1.Cells(6, col).Text = IIf(IsDBNull(dt.Rows(0)("GrossReceiptFinancial")), 0, dt.Rows(0)("GrossReceiptFinancial").ToString())

            ' Rows 9 to 12 hold the four duty and tax fields. Rows 7 and 8 between the receipt
            ' block and this one are not written.
            sprPLComp_Sheet1.Cells(9, col).Text = IIf(IsDBNull(dt.Rows(0)("UnionExciseDuties")), 0, dt.Rows(0)("UnionExciseDuties").ToString())
            sprPLComp_Sheet1.Cells(10, col).Text = IIf(IsDBNull(dt.Rows(0)("ServiceTax")), 0, dt.Rows(0)("ServiceTax").ToString())
            sprPLComp_Sheet1.Cells(11, col).Text = IIf(IsDBNull(dt.Rows(0)("VAT")), 0, dt.Rows(0)("VAT").ToString())
            sprPLComp_Sheet1.Cells(12, col).Text = IIf(IsDBNull(dt.Rows(0)("AnyOtherDuty")), 0, dt.Rows(0)("AnyOtherDuty").ToString())

            '' ''Two
            sprPLComp_Sheet1.Cells(16, col).Text = IIf(IsDBNull(dt.Rows(0)("Interest")), 0, dt.Rows(0)("Interest").ToString())
            ' Rows 16 to 25 take the ten other-income fields in order, one field per row.
            sprPLComp_Sheet1.Cells(17, col).Text = IIf(IsDBNull(dt.Rows(0)("Dividend")), 0, dt.Rows(0)("Dividend").ToString())
            sprPLComp_Sheet1.Cells(18, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfitOnSaleOfFixedAsset")), 0, dt.Rows(0)("ProfitOnSaleOfFixedAsset").ToString())
            sprPLComp_Sheet1.Cells(19, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfitOnSaleOnInvest")), 0, dt.Rows(0)("ProfitOnSaleOnInvest").ToString())
            sprPLComp_Sheet1.Cells(20, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfitOnSaleOfOtherInvestment")), 0, dt.Rows(0)("ProfitOnSaleOfOtherInvestment").ToString())
            sprPLComp_Sheet1.Cells(21, col).Text = IIf(IsDBNull(dt.Rows(0)("Rent")), 0, dt.Rows(0)("Rent").ToString())
            sprPLComp_Sheet1.Cells(22, col).Text = IIf(IsDBNull(dt.Rows(0)("CommissionOthIncome")), 0, dt.Rows(0)("CommissionOthIncome").ToString())
            sprPLComp_Sheet1.Cells(23, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfitOnCurrencyFluctuation")), 0, dt.Rows(0)("ProfitOnCurrencyFluctuation").ToString())
            sprPLComp_Sheet1.Cells(24, col).Text = IIf(IsDBNull(dt.Rows(0)("AgricultureIncome")), 0, dt.Rows(0)("AgricultureIncome").ToString())
            sprPLComp_Sheet1.Cells(25, col).Text = IIf(IsDBNull(dt.Rows(0)("AnyOtherIncome")), 0, dt.Rows(0)("AnyOtherIncome").ToString())

            '' ''Three

            sprPLComp_Sheet1.Cells(28, col).Text = IIf(IsDBNull(dt.Rows(0)("ClosingStock")), 0, dt.Rows(0)("ClosingStock").ToString())
            ' Closing stock goes in rows 28 to 30 and opening stock in rows 34 to 36. The rows
            ' between them are not written here.
            sprPLComp_Sheet1.Cells(29, col).Text = IIf(IsDBNull(dt.Rows(0)("ClosingStockWorkInProgress")), 0, dt.Rows(0)("ClosingStockWorkInProgress").ToString())
            sprPLComp_Sheet1.Cells(30, col).Text = IIf(IsDBNull(dt.Rows(0)("ClosingStockFinishedGood")), 0, dt.Rows(0)("ClosingStockFinishedGood").ToString())

            sprPLComp_Sheet1.Cells(34, col).Text = IIf(IsDBNull(dt.Rows(0)("OpeningStock")), 0, dt.Rows(0)("OpeningStock").ToString())
            sprPLComp_Sheet1.Cells(35, col).Text = IIf(IsDBNull(dt.Rows(0)("OpeningStockWorkInProgress")), 0, dt.Rows(0)("OpeningStockWorkInProgress").ToString())
            sprPLComp_Sheet1.Cells(36, col).Text = IIf(IsDBNull(dt.Rows(0)("OpeningStockFinishedGood")), 0, dt.Rows(0)("OpeningStockFinishedGood").ToString())

            '' ''Four
            sprPLComp_Sheet1.Cells(38, col).Text = IIf(IsDBNull(dt.Rows(0)("Purchases")), 0, dt.Rows(0)("Purchases").ToString())

            ' Purchases sits alone in row 38, and the duties and taxes on purchases fill rows 40
            ' to 46.
            sprPLComp_Sheet1.Cells(40, col).Text = IIf(IsDBNull(dt.Rows(0)("CustomDuty")), 0, dt.Rows(0)("CustomDuty").ToString())
            sprPLComp_Sheet1.Cells(41, col).Text = IIf(IsDBNull(dt.Rows(0)("CounterVailingDuty")), 0, dt.Rows(0)("CounterVailingDuty").ToString())
            sprPLComp_Sheet1.Cells(42, col).Text = IIf(IsDBNull(dt.Rows(0)("SpecialAdditionalDuty")), 0, dt.Rows(0)("SpecialAdditionalDuty").ToString())
            sprPLComp_Sheet1.Cells(43, col).Text = IIf(IsDBNull(dt.Rows(0)("UnionExciseDutyOnPurchase")), 0, dt.Rows(0)("UnionExciseDutyOnPurchase").ToString())
            sprPLComp_Sheet1.Cells(44, col).Text = IIf(IsDBNull(dt.Rows(0)("ServiceTaxOnPurchase")), 0, dt.Rows(0)("ServiceTaxOnPurchase").ToString())
            sprPLComp_Sheet1.Cells(45, col).Text = IIf(IsDBNull(dt.Rows(0)("VATOnPurchase")), 0, dt.Rows(0)("VATOnPurchase").ToString())
            sprPLComp_Sheet1.Cells(46, col).Text = IIf(IsDBNull(dt.Rows(0)("AnyOtherTaxPaid")), 0, dt.Rows(0)("AnyOtherTaxPaid").ToString())

            '' ''Five


            sprPLComp_Sheet1.Cells(48, col).Text = IIf(IsDBNull(dt.Rows(0)("Freight")), 0, dt.Rows(0)("Freight").ToString())
            ' Rows 48 to 53 are filled in sequence with no gaps.
            sprPLComp_Sheet1.Cells(49, col).Text = IIf(IsDBNull(dt.Rows(0)("Consumption")), 0, dt.Rows(0)("Consumption").ToString())
            sprPLComp_Sheet1.Cells(50, col).Text = IIf(IsDBNull(dt.Rows(0)("PowerAndFuel")), 0, dt.Rows(0)("PowerAndFuel").ToString())
            sprPLComp_Sheet1.Cells(51, col).Text = IIf(IsDBNull(dt.Rows(0)("Rents")), 0, dt.Rows(0)("Rents").ToString())
            sprPLComp_Sheet1.Cells(52, col).Text = IIf(IsDBNull(dt.Rows(0)("RepairsToBuilding")), 0, dt.Rows(0)("RepairsToBuilding").ToString())
            sprPLComp_Sheet1.Cells(53, col).Text = IIf(IsDBNull(dt.Rows(0)("RepairsToMachinery")), 0, dt.Rows(0)("RepairsToMachinery").ToString())

            '' ''Six
            '' ''A
            sprPLComp_Sheet1.Cells(55, col).Text = IIf(IsDBNull(dt.Rows(0)("SalaryAndWages")), 0, dt.Rows(0)("SalaryAndWages").ToString())
            ' Rows 55 to 64 hold the employee-benefit fields. Rows 65 and 66 are skipped before
            ' the single FBTPaid value in row 67.
            sprPLComp_Sheet1.Cells(56, col).Text = IIf(IsDBNull(dt.Rows(0)("Bonus")), 0, dt.Rows(0)("Bonus").ToString())
            sprPLComp_Sheet1.Cells(57, col).Text = IIf(IsDBNull(dt.Rows(0)("Reimbursement")), 0, dt.Rows(0)("Reimbursement").ToString())
            sprPLComp_Sheet1.Cells(58, col).Text = IIf(IsDBNull(dt.Rows(0)("LeaveEncashment")), 0, dt.Rows(0)("LeaveEncashment").ToString())
            sprPLComp_Sheet1.Cells(59, col).Text = IIf(IsDBNull(dt.Rows(0)("LeaveTravelBenefit")), 0, dt.Rows(0)("LeaveTravelBenefit").ToString())
            sprPLComp_Sheet1.Cells(60, col).Text = IIf(IsDBNull(dt.Rows(0)("ContributionToSuperAnnuation")), 0, dt.Rows(0)("ContributionToSuperAnnuation").ToString())

            sprPLComp_Sheet1.Cells(61, col).Text = IIf(IsDBNull(dt.Rows(0)("ContributionToRecgPF")), 0, dt.Rows(0)("ContributionToRecgPF").ToString())
            sprPLComp_Sheet1.Cells(62, col).Text = IIf(IsDBNull(dt.Rows(0)("ContributionToGradutyFund")), 0, dt.Rows(0)("ContributionToGradutyFund").ToString())
            sprPLComp_Sheet1.Cells(63, col).Text = IIf(IsDBNull(dt.Rows(0)("ContributionToOtherFund")), 0, dt.Rows(0)("ContributionToOtherFund").ToString())

            sprPLComp_Sheet1.Cells(64, col).Text = IIf(IsDBNull(dt.Rows(0)("AnyOtherBenefit")), 0, dt.Rows(0)("AnyOtherBenefit").ToString())

            '' ''B
            sprPLComp_Sheet1.Cells(67, col).Text = IIf(IsDBNull(dt.Rows(0)("FBTPaid")), 0, dt.Rows(0)("FBTPaid").ToString())

            '' ''C
            sprPLComp_Sheet1.Cells(69, col).Text = IIf(IsDBNull(dt.Rows(0)("MedicalInsurance")), 0, dt.Rows(0)("MedicalInsurance").ToString())
            ' Insurance fields fill rows 69 to 72.
            sprPLComp_Sheet1.Cells(70, col).Text = IIf(IsDBNull(dt.Rows(0)("LIP")), 0, dt.Rows(0)("LIP").ToString())
            sprPLComp_Sheet1.Cells(71, col).Text = IIf(IsDBNull(dt.Rows(0)("KeyMansInsurance")), 0, dt.Rows(0)("KeyMansInsurance").ToString())
            sprPLComp_Sheet1.Cells(72, col).Text = IIf(IsDBNull(dt.Rows(0)("OtherInsurance")), 0, dt.Rows(0)("OtherInsurance").ToString())

            '' ''D
            sprPLComp_Sheet1.Cells(74, col).Text = IIf(IsDBNull(dt.Rows(0)("WorkExpences")), 0, dt.Rows(0)("WorkExpences").ToString())
            ' Rows 74 to 79 come from six separate expense fields.
            sprPLComp_Sheet1.Cells(75, col).Text = IIf(IsDBNull(dt.Rows(0)("Entertainment")), 0, dt.Rows(0)("Entertainment").ToString())
            sprPLComp_Sheet1.Cells(76, col).Text = IIf(IsDBNull(dt.Rows(0)("Hospitality")), 0, dt.Rows(0)("Hospitality").ToString())
            sprPLComp_Sheet1.Cells(77, col).Text = IIf(IsDBNull(dt.Rows(0)("Conference")), 0, dt.Rows(0)("Conference").ToString())
            sprPLComp_Sheet1.Cells(78, col).Text = IIf(IsDBNull(dt.Rows(0)("SalesAndPromotion")), 0, dt.Rows(0)("SalesAndPromotion").ToString())
            sprPLComp_Sheet1.Cells(79, col).Text = IIf(IsDBNull(dt.Rows(0)("Advertisement")), 0, dt.Rows(0)("Advertisement").ToString())

            '' ''E
            sprPLComp_Sheet1.Cells(81, col).Text = IIf(IsDBNull(dt.Rows(0)("Commission")), 0, dt.Rows(0)("Commission").ToString())
            ' The two commission fields go into rows 81 and 82. The royalty fields come next,
            ' after rows 83 and 84 are skipped.
            sprPLComp_Sheet1.Cells(82, col).Text = IIf(IsDBNull(dt.Rows(0)("CommissionOthers")), 0, dt.Rows(0)("CommissionOthers").ToString())

            '' ''F
            sprPLComp_Sheet1.Cells(85, col).Text = IIf(IsDBNull(dt.Rows(0)("RoyaltyNonResident")), 0, dt.Rows(0)("RoyaltyNonResident").ToString())
            ' Royalty fields fill rows 85 and 86, and professional-fee fields fill rows 89 and 90.
            sprPLComp_Sheet1.Cells(86, col).Text = IIf(IsDBNull(dt.Rows(0)("RoyaltyOthers")), 0, dt.Rows(0)("RoyaltyOthers").ToString())

            '' ''G
            sprPLComp_Sheet1.Cells(89, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfessionalNonResident")), 0, dt.Rows(0)("ProfessionalNonResident").ToString())
            sprPLComp_Sheet1.Cells(90, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfessionalOthers")), 0, dt.Rows(0)("ProfessionalOthers").ToString())

            '' ''H
            sprPLComp_Sheet1.Cells(92, col).Text = IIf(IsDBNull(dt.Rows(0)("HotelBoarding")), 0, dt.Rows(0)("HotelBoarding").ToString())
            ' Rows 92 to 102 are a continuous run of eleven expense fields ending with Donation.
            sprPLComp_Sheet1.Cells(93, col).Text = IIf(IsDBNull(dt.Rows(0)("TravelingExpences")), 0, dt.Rows(0)("TravelingExpences").ToString())
            sprPLComp_Sheet1.Cells(94, col).Text = IIf(IsDBNull(dt.Rows(0)("TravelingExpencesInclude")), 0, dt.Rows(0)("TravelingExpencesInclude").ToString())
            sprPLComp_Sheet1.Cells(95, col).Text = IIf(IsDBNull(dt.Rows(0)("ConveyanceExpences")), 0, dt.Rows(0)("ConveyanceExpences").ToString())
            sprPLComp_Sheet1.Cells(96, col).Text = IIf(IsDBNull(dt.Rows(0)("TelephoneExpences")), 0, dt.Rows(0)("TelephoneExpences").ToString())
            sprPLComp_Sheet1.Cells(97, col).Text = IIf(IsDBNull(dt.Rows(0)("GuestHouseExpences")), 0, dt.Rows(0)("GuestHouseExpences").ToString())
            sprPLComp_Sheet1.Cells(98, col).Text = IIf(IsDBNull(dt.Rows(0)("ClubExpences")), 0, dt.Rows(0)("ClubExpences").ToString())
            sprPLComp_Sheet1.Cells(99, col).Text = IIf(IsDBNull(dt.Rows(0)("FestivalCelebrationExpences")), 0, dt.Rows(0)("FestivalCelebrationExpences").ToString())

            sprPLComp_Sheet1.Cells(100, col).Text = IIf(IsDBNull(dt.Rows(0)("ScholarShip")), 0, dt.Rows(0)("ScholarShip").ToString())
            sprPLComp_Sheet1.Cells(101, col).Text = IIf(IsDBNull(dt.Rows(0)("Gift")), 0, dt.Rows(0)("Gift").ToString())
            sprPLComp_Sheet1.Cells(102, col).Text = IIf(IsDBNull(dt.Rows(0)("Donation")), 0, dt.Rows(0)("Donation").ToString())

            '' ''I
            sprPLComp_Sheet1.Cells(104, col).Text = IIf(IsDBNull(dt.Rows(0)("UnionExciseDutyTaxPaid")), 0, dt.Rows(0)("UnionExciseDutyTaxPaid").ToString())
            ' Rows 104 to 108 take the five rates and taxes paid.
            sprPLComp_Sheet1.Cells(105, col).Text = IIf(IsDBNull(dt.Rows(0)("ServiceTaxPaid")), 0, dt.Rows(0)("ServiceTaxPaid").ToString())
            sprPLComp_Sheet1.Cells(106, col).Text = IIf(IsDBNull(dt.Rows(0)("VATPaid")), 0, dt.Rows(0)("VATPaid").ToString())
            sprPLComp_Sheet1.Cells(107, col).Text = IIf(IsDBNull(dt.Rows(0)("CessPaid")), 0, dt.Rows(0)("CessPaid").ToString())
            sprPLComp_Sheet1.Cells(108, col).Text = IIf(IsDBNull(dt.Rows(0)("AnyOtherRatePaid")), 0, dt.Rows(0)("AnyOtherRatePaid").ToString())

            '' ''J
            sprPLComp_Sheet1.Cells(110, col).Text = IIf(IsDBNull(dt.Rows(0)("AuditFee")), 0, dt.Rows(0)("AuditFee").ToString())
            ' AuditFee and OtherExpences fill rows 110 and 111. The bad-debt block follows
            ' straight on with no blank row between them.
            sprPLComp_Sheet1.Cells(111, col).Text = IIf(IsDBNull(dt.Rows(0)("OtherExpences")), 0, dt.Rows(0)("OtherExpences").ToString())


            '' ''K
            sprPLComp_Sheet1.Cells(112, col).Text = IIf(IsDBNull(dt.Rows(0)("BadDebts")), 0, dt.Rows(0)("BadDebts").ToString())
            ' The three bad-debt fields occupy rows 112 to 114 back to back.
            sprPLComp_Sheet1.Cells(113, col).Text = IIf(IsDBNull(dt.Rows(0)("BadDebtsMoreThanLakh")), 0, dt.Rows(0)("BadDebtsMoreThanLakh").ToString())

            sprPLComp_Sheet1.Cells(114, col).Text = IIf(IsDBNull(dt.Rows(0)("BadDebtsLessThanLakh")), 0, dt.Rows(0)("BadDebtsLessThanLakh").ToString())

            '' ''L
            sprPLComp_Sheet1.Cells(116, col).Text = IIf(IsDBNull(dt.Rows(0)("ProvisionForBadDebts")), 0, dt.Rows(0)("ProvisionForBadDebts").ToString())
            ' Provisions go in rows 116 and 117, then interest in rows 120 and 121, depreciation
            ' in row 123 and tax provisions in rows 125 and 126.
            sprPLComp_Sheet1.Cells(117, col).Text = IIf(IsDBNull(dt.Rows(0)("OtherProvision")), 0, dt.Rows(0)("OtherProvision").ToString())

            '' ''M
            sprPLComp_Sheet1.Cells(120, col).Text = IIf(IsDBNull(dt.Rows(0)("InterestAmount")), 0, dt.Rows(0)("InterestAmount").ToString())
            sprPLComp_Sheet1.Cells(121, col).Text = IIf(IsDBNull(dt.Rows(0)("InterestOthers")), 0, dt.Rows(0)("InterestOthers").ToString())

            '' ''N
            sprPLComp_Sheet1.Cells(123, col).Text = IIf(IsDBNull(dt.Rows(0)("DepreciationAmount")), 0, dt.Rows(0)("DepreciationAmount").ToString())

            '' ''O
            sprPLComp_Sheet1.Cells(125, col).Text = IIf(IsDBNull(dt.Rows(0)("ProvisionForCurrentTax")), 0, dt.Rows(0)("ProvisionForCurrentTax").ToString())
            ' The deferred-tax value is read from the column named ProfitForDeferredTax.
            sprPLComp_Sheet1.Cells(126, col).Text = IIf(IsDBNull(dt.Rows(0)("ProfitForDeferredTax")), 0, dt.Rows(0)("ProfitForDeferredTax").ToString())

            '' ''P
            sprPLComp_Sheet1.Cells(128, col).Text = IIf(IsDBNull(dt.Rows(0)("BalanceBFFromPreviousYear")), 0, dt.Rows(0)("BalanceBFFromPreviousYear").ToString())

            '' ''Q
            sprPLComp_Sheet1.Cells(131, col).Text = IIf(IsDBNull(dt.Rows(0)("TransferToReserveSurplus")), 0, dt.Rows(0)("TransferToReserveSurplus").ToString())
            ' Row 128 receives the brought-forward balance, and rows 131 to 134 take the four
            ' appropriation fields.
            sprPLComp_Sheet1.Cells(132, col).Text = IIf(IsDBNull(dt.Rows(0)("Proposeddividend")), 0, dt.Rows(0)("Proposeddividend").ToString())
            sprPLComp_Sheet1.Cells(133, col).Text = IIf(IsDBNull(dt.Rows(0)("taxondividend")), 0, dt.Rows(0)("taxondividend").ToString())
            sprPLComp_Sheet1.Cells(134, col).Text = IIf(IsDBNull(dt.Rows(0)("taxondividendearlyyrs")), 0, dt.Rows(0)("taxondividendearlyyrs").ToString())

            '' ''R
            sprPLComp_Sheet1.Cells(138, col).Text = IIf(IsDBNull(dt.Rows(0)("RegularBookGrossReceipt")), 0, dt.Rows(0)("RegularBookGrossReceipt").ToString())
            ' The last four fields fill rows 138 to 141, which end the block written by this
            ' method.
            sprPLComp_Sheet1.Cells(139, col).Text = IIf(IsDBNull(dt.Rows(0)("RegularBookGrossProfit")), 0, dt.Rows(0)("RegularBookGrossProfit").ToString())
            sprPLComp_Sheet1.Cells(140, col).Text = IIf(IsDBNull(dt.Rows(0)("RegularBookExpenses")), 0, dt.Rows(0)("RegularBookExpenses").ToString())
            sprPLComp_Sheet1.Cells(141, col).Text = IIf(IsDBNull(dt.Rows(0)("RegularBookNetProfit")), 0, dt.Rows(0)("RegularBookNetProfit").ToString())
        End If
' The normal path and the error path both leave through this label.
ExitProc:
        Exit Sub
' Reached only through the On Error jump.
AddErr:
        ' Error number 5 ends the method quietly, with no log entry and no report, so cells filled
        ' before the failure stay as they are.
        If Err.Number = 5 Then Exit Sub
        ' Every other error is logged under this fixed label text and then reported.
        LogError("frmFinancialDesktop - LoadPRYearDataComp()")
        ReportErrors()
        ' Resume clears the error state and continues at ExitProc, so the method returns normally
        ' instead of passing the error on to its caller.
        Resume ExitProc
    End Sub

End Class
