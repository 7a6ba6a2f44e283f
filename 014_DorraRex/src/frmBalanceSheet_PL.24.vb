' Fills the previous-year column (index 7) of the firm profit-and-loss spreadsheet
' sprPLFirm_Sheet1 from a CompPLAccount record of the year before strFY. The single routine works
' through shared fields: the connection cnOleFinDeskTop, the year text strFY, the assessee table
' dtAssessee, and the StrSql and col variables. It opens the connection when needed, derives the
' prior-year label and queries by the assessee's old number. It then copies one database column
' into each fixed sheet row, writing 0 where the database holds null. Errors go to a single
' handler that exits quietly on error 5 and otherwise logs and reports them.
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports ElvaTec

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only the first matching row and writes into fixed row positions of column 7, so the
    ''' row numbers below must stay in step with the sheet layout. Cells of other columns and of
    ''' unlisted rows are not touched, and nothing is cleared first.
    ''' </summary>
    Private Sub LoadPRYearDataFirm()
        ' Any runtime error from here on, including a failed open, query or column lookup, jumps
        ' to PROC_ERR. Cells already written before the failure keep their new values.
        On Error GoTo PROC_ERR

        ' OledbMakeConnection is expected to assign cnOleFinDeskTop. Otherwise the State check on
        ' the next line raises a null reference error, which lands in PROC_ERR.
        If cnOleFinDeskTop Is Nothing Then OledbMakeConnection()
        ' Open is called only when the connection is not already open, because calling Open on an
        ' open OleDbConnection throws. The connection is left open when the routine ends, for
        ' later callers.
        If cnOleFinDeskTop.State = ConnectionState.Open Then
        Else
            cnOleFinDeskTop.Open()
        End If

        ' Builds the prior-year label by subtracting 1 from the leading four and trailing two
        ' characters of strFY, relying on implicit string-to-number conversion. For strFY
        ' "2023-24", "2023"-1 gives 2022 and "24"-1 gives 23, so the result is "2022-2023". The
        ' format therefore assumes strFY starts with a four-digit year and ends with a two-digit
        ' year.
        Dim strPrYear As String = Int(Strings.Left(strFY, 4) - 1).ToString & "-20" & Int(Strings.Right(strFY, 2) - 1).ToString
        ' Only row 0 of dtAssessee is used; an empty table raises an error that goes to PROC_ERR.
        ' Val turns OldAssesseeNo into a number, and text with no leading digits becomes 0. FY is
        ' compared as quoted text, so the stored value must match the built label exactly, e.g.
        ' "2022-2023".
        StrSql = "Select * FROM CompPLAccount Where AssesseeNo=" & Val(dtAssessee.Rows(0)("OldAssesseeNo").ToString).ToString & " AND FY='" & strPrYear.ToString & "'"
        Dim daPR As New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        Dim dtPR As New DataTable
        ' Fill keeps the connection in the state it found it, which is open here, and loads every
        ' matching row into dtPR.
        daPR.Fill(dtPR)
        ' col is the shared column index used by every write below. Column 7 holds the
        ' previous-year figures.
        col = 7
        ' When no record exists for the prior year, the whole block is skipped and column 7 keeps
        ' whatever it already showed.
        If dtPR.Rows.Count > 0 Then
            ' IIf evaluates both branches, but ToString on a DBNull value yields an empty string
            ' rather than failing, so null fields safely fall through to the 0 branch. A column
            ' name that does not exist in CompPLAccount makes the DataRow indexer throw an
            ' ArgumentException. VB reports that as error 5, so the routine stops silently and the
            ' rows below stay unfilled.
            sprPLFirm_Sheet1.Cells(2, col).Text = IIf(IsDBNull(dtPR.Rows(0)("SaleOfGoods")) = True, 0, dtPR.Rows(0)("SaleOfGoods").ToString)
            sprPLFirm_Sheet1.Cells(3, col).Text = IIf(IsDBNull(dtPR.Rows(0)("SaleOfServices")) = True, 0, dtPR.Rows(0)("SaleOfServices").ToString)
            ' Row 4 is not written, so its existing content stays as it was.
            sprPLFirm_Sheet1.Cells(5, col).Text = IIf(IsDBNull(dtPR.Rows(0)("OtherRevenue1")) = True, 0, dtPR.Rows(0)("OtherRevenue1").ToString)

            ' Rows 6 to 8 are skipped. Rows 9 to 12 take the four duty and tax figures in a fixed
            ' order.
            sprPLFirm_Sheet1.Cells(9, col).Text = IIf(IsDBNull(dtPR.Rows(0)("UnionExciseDuties")) = True, 0, dtPR.Rows(0)("UnionExciseDuties").ToString)
            sprPLFirm_Sheet1.Cells(10, col).Text = IIf(IsDBNull(dtPR.Rows(0)("ServiceTax")) = True, 0, dtPR.Rows(0)("ServiceTax").ToString)
            sprPLFirm_Sheet1.Cells(11, col).Text = IIf(IsDBNull(dtPR.Rows(0)("VAT")) = True, 0, dtPR.Rows(0)("VAT").ToString)
            sprPLFirm_Sheet1.Cells(12, col).Text = IIf(IsDBNull(dtPR.Rows(0)("AnyOtherDuty")) = True, 0, dtPR.Rows(0)("AnyOtherDuty").ToString)
            ' From this row onward the code assigns Value instead of Text. In both cases the data
            ' written is the field's ToString result, or the Integer 0 for null.
            sprPLFirm_Sheet1.Cells(16, col).Text = IIf(IsDBNull(dtPR.Rows(0)("Rent")) = True, 0, dtPR.Rows(0)("Rent").ToString)
            sprPLFirm_Sheet1.Cells(17, col).Text = IIf(IsDBNull(dtPR.Rows(0)("CommissionOthIncome")) = True, 0, dtPR.Rows(0)("CommissionOthIncome").ToString)
            sprPLFirm_Sheet1.Cells(18, col).Text = IIf(IsDBNull(dtPR.Rows(0)("Dividend")) = True, 0, dtPR.Rows(0)("Dividend").ToString)
            sprPLFirm_Sheet1.Cells(19, col).Text = IIf(IsDBNull(dtPR.Rows(0)("Interest")) = True, 0, dtPR.Rows(0)("Interest").ToString)
            ' Rows 38, 40 and 48 are skipped between the stock, purchase and tax groups.
            sprPLFirm_Sheet1.Cells(20, col).Text = IIf(IsDBNull(dtPR.Rows(0)("ProfitOnSaleOfFixedAsset")) = True, 0, dtPR.Rows(0)("ProfitOnSaleOfFixedAsset").ToString)
            sprPLFirm_Sheet1.Cells(21, col).Text = IIf(IsDBNull(dtPR.Rows(0)("ProfitOnSaleOnInvest")) = True, 0, dtPR.Rows(0)("ProfitOnSaleOnInvest").ToString)
            sprPLFirm_Sheet1.Cells(22, col).Text = IIf(IsDBNull(dtPR.Rows(0)("ProfitOnSaleOfOtherInvestment")) = True, 0, dtPR.Rows(0)("ProfitOnSaleOfOtherInvestment").ToString)
            sprPLFirm_Sheet1.Cells(23, col).Text = IIf(IsDBNull(dtPR.Rows(0)("ProfitOnCurrencyFluctuation")) = True, 0, dtPR.Rows(0)("ProfitOnCurrencyFluctuation").ToString)
            sprPLFirm_Sheet1.Cells(24, col).Text = IIf(IsDBNull(dtPR.Rows(0)("AgricultureIncome")) = True, 0, dtPR.Rows(0)("AgricultureIncome").ToString)

            sprPLFirm_Sheet1.Cells(26, col).Text = IIf(IsDBNull(dtPR.Rows(0)("AnyOtherIncome1")) = True, 0, dtPR.Rows(0)("AnyOtherIncome1").ToString)

            sprPLFirm_Sheet1.Cells(29, col).Text = IIf(IsDBNull(dtPR.Rows(0)("CSRawMaterial")) = True, 0, dtPR.Rows(0)("CSRawMaterial").ToString)
            sprPLFirm_Sheet1.Cells(30, col).Text = IIf(IsDBNull(dtPR.Rows(0)("CSWorkInProgress")) = True, 0, dtPR.Rows(0)("CSWorkInProgress").ToString)
            sprPLFirm_Sheet1.Cells(31, col).Text = IIf(IsDBNull(dtPR.Rows(0)("CSFinishedGoods")) = True, 0, dtPR.Rows(0)("CSFinishedGoods").ToString)

            sprPLFirm_Sheet1.Cells(35, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OSRawMaterial")) = True, 0, dtPR.Rows(0)("OSRawMaterial").ToString)
            ' Column names must be kept exactly as spelled in the database, e.g. CSWorkInProgress
            ' and OSWorkInProgress. Correcting a spelling here without changing the table leads to
            ' the silent error-5 exit described above.
            sprPLFirm_Sheet1.Cells(36, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OSWorkInProgress")) = True, 0, dtPR.Rows(0)("OSWorkInProgress").ToString)
            sprPLFirm_Sheet1.Cells(37, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OSFinishedGoods")) = True, 0, dtPR.Rows(0)("OSFinishedGoods").ToString)

            sprPLFirm_Sheet1.Cells(39, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Purchases")) = True, 0, dtPR.Rows(0)("Purchases").ToString)

            sprPLFirm_Sheet1.Cells(41, col).Value = IIf(IsDBNull(dtPR.Rows(0)("CustomDuty")) = True, 0, dtPR.Rows(0)("CustomDuty").ToString)
            sprPLFirm_Sheet1.Cells(42, col).Value = IIf(IsDBNull(dtPR.Rows(0)("CounterVailingDuty")) = True, 0, dtPR.Rows(0)("CounterVailingDuty").ToString)
            sprPLFirm_Sheet1.Cells(43, col).Value = IIf(IsDBNull(dtPR.Rows(0)("SpecialAdditionalDuty")) = True, 0, dtPR.Rows(0)("SpecialAdditionalDuty").ToString)
            sprPLFirm_Sheet1.Cells(44, col).Value = IIf(IsDBNull(dtPR.Rows(0)("UnionExciseDutyOnPurchase")) = True, 0, dtPR.Rows(0)("UnionExciseDutyOnPurchase").ToString)
            sprPLFirm_Sheet1.Cells(45, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ServiceTaxOnPurchase")) = True, 0, dtPR.Rows(0)("ServiceTaxOnPurchase").ToString)
            sprPLFirm_Sheet1.Cells(46, col).Value = IIf(IsDBNull(dtPR.Rows(0)("VATOnPurchase")) = True, 0, dtPR.Rows(0)("VATOnPurchase").ToString)
            sprPLFirm_Sheet1.Cells(47, col).Value = IIf(IsDBNull(dtPR.Rows(0)("AnyOtherTaxPaid")) = True, 0, dtPR.Rows(0)("AnyOtherTaxPaid").ToString)

            sprPLFirm_Sheet1.Cells(49, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Freight")) = True, 0, dtPR.Rows(0)("Freight").ToString)
            sprPLFirm_Sheet1.Cells(50, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Consumption")) = True, 0, dtPR.Rows(0)("Consumption").ToString)
            sprPLFirm_Sheet1.Cells(51, col).Value = IIf(IsDBNull(dtPR.Rows(0)("PowerAndFuel")) = True, 0, dtPR.Rows(0)("PowerAndFuel").ToString)
            ' "Rents" is a different column from "Rent" (row 16) and goes to a separate expense
            ' row.
            sprPLFirm_Sheet1.Cells(52, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Rents")) = True, 0, dtPR.Rows(0)("Rents").ToString)
            sprPLFirm_Sheet1.Cells(53, col).Value = IIf(IsDBNull(dtPR.Rows(0)("RepairsToBuilding")) = True, 0, dtPR.Rows(0)("RepairsToBuilding").ToString)
            sprPLFirm_Sheet1.Cells(54, col).Value = IIf(IsDBNull(dtPR.Rows(0)("RepairsToMachinery")) = True, 0, dtPR.Rows(0)("RepairsToMachinery").ToString)
            ' Row 55 is skipped. The employee-benefit group runs from 56 to 65.
            sprPLFirm_Sheet1.Cells(56, col).Value = IIf(IsDBNull(dtPR.Rows(0)("SalaryAndWages")) = True, 0, dtPR.Rows(0)("SalaryAndWages").ToString)
            sprPLFirm_Sheet1.Cells(57, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Bonus")) = True, 0, dtPR.Rows(0)("Bonus").ToString)
            sprPLFirm_Sheet1.Cells(58, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Reimbursement")) = True, 0, dtPR.Rows(0)("Reimbursement").ToString)
            sprPLFirm_Sheet1.Cells(59, col).Value = IIf(IsDBNull(dtPR.Rows(0)("LeaveEncashment")) = True, 0, dtPR.Rows(0)("LeaveEncashment").ToString)
            sprPLFirm_Sheet1.Cells(60, col).Value = IIf(IsDBNull(dtPR.Rows(0)("LeaveTravelBenefit")) = True, 0, dtPR.Rows(0)("LeaveTravelBenefit").ToString)
            sprPLFirm_Sheet1.Cells(61, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ContributionToSuperAnnuation")) = True, 0, dtPR.Rows(0)("ContributionToSuperAnnuation").ToString)
            sprPLFirm_Sheet1.Cells(62, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ContributionToRecgPF")) = True, 0, dtPR.Rows(0)("ContributionToRecgPF").ToString)
            ' ContributionToGradutyFund is the exact column name. Renaming it here breaks the
            ' lookup.
            sprPLFirm_Sheet1.Cells(63, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ContributionToGradutyFund")) = True, 0, dtPR.Rows(0)("ContributionToGradutyFund").ToString)
            sprPLFirm_Sheet1.Cells(64, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ContributionToOtherFund")) = True, 0, dtPR.Rows(0)("ContributionToOtherFund").ToString)
            sprPLFirm_Sheet1.Cells(65, col).Value = IIf(IsDBNull(dtPR.Rows(0)("AnyOtherBenefit")) = True, 0, dtPR.Rows(0)("AnyOtherBenefit").ToString)

            ' CompesationAmtPaid is spelled as the column is named. Rows 66, 67 and 69 are
            ' skipped.
            sprPLFirm_Sheet1.Cells(68, col).Value = IIf(IsDBNull(dtPR.Rows(0)("CompesationAmtPaid")) = True, 0, dtPR.Rows(0)("CompesationAmtPaid").ToString)
            sprPLFirm_Sheet1.Cells(70, col).Value = IIf(IsDBNull(dtPR.Rows(0)("MedicalInsurance")) = True, 0, dtPR.Rows(0)("MedicalInsurance").ToString)
            sprPLFirm_Sheet1.Cells(71, col).Value = IIf(IsDBNull(dtPR.Rows(0)("LIP")) = True, 0, dtPR.Rows(0)("LIP").ToString)
            sprPLFirm_Sheet1.Cells(72, col).Value = IIf(IsDBNull(dtPR.Rows(0)("KeyMansInsurance")) = True, 0, dtPR.Rows(0)("KeyMansInsurance").ToString)
            sprPLFirm_Sheet1.Cells(73, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherInsurance")) = True, 0, dtPR.Rows(0)("OtherInsurance").ToString)

            sprPLFirm_Sheet1.Cells(75, col).Value = IIf(IsDBNull(dtPR.Rows(0)("WorkExpences")) = True, 0, dtPR.Rows(0)("WorkExpences").ToString)
            sprPLFirm_Sheet1.Cells(76, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Entertainment")) = True, 0, dtPR.Rows(0)("Entertainment").ToString)
            sprPLFirm_Sheet1.Cells(77, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Hospitality")) = True, 0, dtPR.Rows(0)("Hospitality").ToString)
            sprPLFirm_Sheet1.Cells(78, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Conference")) = True, 0, dtPR.Rows(0)("Conference").ToString)
            sprPLFirm_Sheet1.Cells(79, col).Value = IIf(IsDBNull(dtPR.Rows(0)("SalesAndPromotion")) = True, 0, dtPR.Rows(0)("SalesAndPromotion").ToString)
            sprPLFirm_Sheet1.Cells(80, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Advertisement")) = True, 0, dtPR.Rows(0)("Advertisement").ToString)

            ' Commission, royalty and professional fee groups each split into a non-resident row
            ' and an other row. The rows in between (84 and 85, 88 and 89, 92) are left alone.
            sprPLFirm_Sheet1.Cells(82, col).Value = IIf(IsDBNull(dtPR.Rows(0)("NonResidentCommission")) = True, 0, dtPR.Rows(0)("NonResidentCommission").ToString)
            sprPLFirm_Sheet1.Cells(83, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherCommision")) = True, 0, dtPR.Rows(0)("OtherCommision").ToString)

            sprPLFirm_Sheet1.Cells(86, col).Value = IIf(IsDBNull(dtPR.Rows(0)("NonResidentRoyalty")) = True, 0, dtPR.Rows(0)("NonResidentRoyalty").ToString)
            sprPLFirm_Sheet1.Cells(87, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherRoyalty")) = True, 0, dtPR.Rows(0)("OtherRoyalty").ToString)

            sprPLFirm_Sheet1.Cells(90, col).Value = IIf(IsDBNull(dtPR.Rows(0)("NonResidentProfessionalFees")) = True, 0, dtPR.Rows(0)("NonResidentProfessionalFees").ToString)
            sprPLFirm_Sheet1.Cells(91, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherProfessionalFees")) = True, 0, dtPR.Rows(0)("OtherProfessionalFees").ToString)

            sprPLFirm_Sheet1.Cells(93, col).Value = IIf(IsDBNull(dtPR.Rows(0)("HotelBoarding")) = True, 0, dtPR.Rows(0)("HotelBoarding").ToString)
            sprPLFirm_Sheet1.Cells(94, col).Value = IIf(IsDBNull(dtPR.Rows(0)("TravelingExpences")) = True, 0, dtPR.Rows(0)("TravelingExpences").ToString)
            sprPLFirm_Sheet1.Cells(95, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ForeignTravellingExpenses")) = True, 0, dtPR.Rows(0)("ForeignTravellingExpenses").ToString)
            sprPLFirm_Sheet1.Cells(96, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ConveyanceExpences")) = True, 0, dtPR.Rows(0)("ConveyanceExpences").ToString)
            sprPLFirm_Sheet1.Cells(97, col).Value = IIf(IsDBNull(dtPR.Rows(0)("TelephoneExpences")) = True, 0, dtPR.Rows(0)("TelephoneExpences").ToString)
            sprPLFirm_Sheet1.Cells(98, col).Value = IIf(IsDBNull(dtPR.Rows(0)("GuestHouseExpences")) = True, 0, dtPR.Rows(0)("GuestHouseExpences").ToString)
            sprPLFirm_Sheet1.Cells(99, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ClubExpences")) = True, 0, dtPR.Rows(0)("ClubExpences").ToString)
            sprPLFirm_Sheet1.Cells(100, col).Value = IIf(IsDBNull(dtPR.Rows(0)("FestivalCelebrationExpences")) = True, 0, dtPR.Rows(0)("FestivalCelebrationExpences").ToString)
            sprPLFirm_Sheet1.Cells(101, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ScholarShip")) = True, 0, dtPR.Rows(0)("ScholarShip").ToString)
            sprPLFirm_Sheet1.Cells(102, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Gift")) = True, 0, dtPR.Rows(0)("Gift").ToString)
            sprPLFirm_Sheet1.Cells(103, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Donation")) = True, 0, dtPR.Rows(0)("Donation").ToString)

            ' Rows 105 to 109 hold the taxes paid, kept apart from the sale-side duties in rows 9
            ' to 12 and the purchase-side taxes in rows 41 to 47.
            sprPLFirm_Sheet1.Cells(105, col).Value = IIf(IsDBNull(dtPR.Rows(0)("UnionExciseDutyTaxPaid")) = True, 0, dtPR.Rows(0)("UnionExciseDutyTaxPaid").ToString)
            sprPLFirm_Sheet1.Cells(106, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ServiceTaxPaid")) = True, 0, dtPR.Rows(0)("ServiceTaxPaid").ToString)
            sprPLFirm_Sheet1.Cells(107, col).Value = IIf(IsDBNull(dtPR.Rows(0)("VATPaid")) = True, 0, dtPR.Rows(0)("VATPaid").ToString)
            sprPLFirm_Sheet1.Cells(108, col).Value = IIf(IsDBNull(dtPR.Rows(0)("CessPaid")) = True, 0, dtPR.Rows(0)("CessPaid").ToString)
            sprPLFirm_Sheet1.Cells(109, col).Value = IIf(IsDBNull(dtPR.Rows(0)("AnyOtherRatePaid")) = True, 0, dtPR.Rows(0)("AnyOtherRatePaid").ToString)
            sprPLFirm_Sheet1.Cells(111, col).Value = IIf(IsDBNull(dtPR.Rows(0)("AuditFee")) = True, 0, dtPR.Rows(0)("AuditFee").ToString)
            ' Rows 110, 112, 113 and 115 are skipped. Only single figures are copied here, never
            ' totals.
            sprPLFirm_Sheet1.Cells(114, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherExpenses1")) = True, 0, dtPR.Rows(0)("OtherExpenses1").ToString)
            ' BadDebs1 is the column's exact name.
            sprPLFirm_Sheet1.Cells(116, col).Value = IIf(IsDBNull(dtPR.Rows(0)("BadDebs1")) = True, 0, dtPR.Rows(0)("BadDebs1").ToString)
            sprPLFirm_Sheet1.Cells(117, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherDebts")) = True, 0, dtPR.Rows(0)("OtherDebts").ToString)
            sprPLFirm_Sheet1.Cells(118, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherLessThan1Lakh")) = True, 0, dtPR.Rows(0)("OtherLessThan1Lakh").ToString)
            sprPLFirm_Sheet1.Cells(120, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ProvisionForBadDebts")) = True, 0, dtPR.Rows(0)("ProvisionForBadDebts").ToString)
            sprPLFirm_Sheet1.Cells(121, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherProvision")) = True, 0, dtPR.Rows(0)("OtherProvision").ToString)
            ' Rows 119 and 122 to 124 are skipped, as are 127 to 130 before depreciation.
            sprPLFirm_Sheet1.Cells(125, col).Value = IIf(IsDBNull(dtPR.Rows(0)("NonResidentInterest")) = True, 0, dtPR.Rows(0)("NonResidentInterest").ToString)
            sprPLFirm_Sheet1.Cells(126, col).Value = IIf(IsDBNull(dtPR.Rows(0)("OtherInterest")) = True, 0, dtPR.Rows(0)("OtherInterest").ToString)
            sprPLFirm_Sheet1.Cells(131, col).Value = IIf(IsDBNull(dtPR.Rows(0)("DepreciationAmount")) = True, 0, dtPR.Rows(0)("DepreciationAmount").ToString)
            sprPLFirm_Sheet1.Cells(133, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ProvisionForCurrentTax")) = True, 0, dtPR.Rows(0)("ProvisionForCurrentTax").ToString)
            sprPLFirm_Sheet1.Cells(134, col).Value = IIf(IsDBNull(dtPR.Rows(0)("ProfitForDeferredTax")) = True, 0, dtPR.Rows(0)("ProfitForDeferredTax").ToString)
            ' Rows 132, 135, 137 and 139 to 140 are not written.
            sprPLFirm_Sheet1.Cells(136, col).Value = IIf(IsDBNull(dtPR.Rows(0)("BalanceBFFromPreviousYear")) = True, 0, dtPR.Rows(0)("BalanceBFFromPreviousYear").ToString)
            sprPLFirm_Sheet1.Cells(138, col).Value = IIf(IsDBNull(dtPR.Rows(0)("TransferToReserveSurplus")) = True, 0, dtPR.Rows(0)("TransferToReserveSurplus").ToString)
            ' The last three rows (141 to 143) take GrossReceipts, GrossProfit and Expenses. Row
            ' 143 is the highest row this routine writes.
            sprPLFirm_Sheet1.Cells(141, col).Value = IIf(IsDBNull(dtPR.Rows(0)("GrossReceipts")) = True, 0, dtPR.Rows(0)("GrossReceipts").ToString)
            sprPLFirm_Sheet1.Cells(142, col).Value = IIf(IsDBNull(dtPR.Rows(0)("GrossProfit")) = True, 0, dtPR.Rows(0)("GrossProfit").ToString)
            sprPLFirm_Sheet1.Cells(143, col).Value = IIf(IsDBNull(dtPR.Rows(0)("Expenses")) = True, 0, dtPR.Rows(0)("Expenses").ToString)
        End If

' Normal exit point, also the target of Resume in the error branch, so every path leaves through
' here or through the error-5 exit.
PROC_EXIT:
        Exit Sub

PROC_ERR:

        ' Error 5 is the number VB assigns to ArgumentException, which includes a column name
        ' missing from dtPR or dtAssessee. That case ends the routine without logging or a
        ' message, leaving the column partly filled.
        If Err.Number = 5 Then
            Exit Sub
        Else
            ' The label passed to LogError names the routine in the log entry. It is fixed text
            ' and does not change with the form.
            LogError("frmFinancialDesktop - LoadPRYearDataFirm()")
            ReportErrors()
            ' Resume clears the pending error and continues at PROC_EXIT. A plain Exit Sub here
            ' would leave the error state set.
            Resume PROC_EXIT
        End If
    End Sub

End Class
