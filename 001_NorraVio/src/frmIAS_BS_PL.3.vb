' Copies one assessee's saved profit-and-loss figures for one financial year from the FinIASPL
' table into the comparison grid sprPLComp_Sheet1 on this form. LoadPL builds its query from the
' form-level intAssesseeNo and strFY values and passes it to GetTable. It then writes each named
' column of the result into a fixed row of grid column 6. Database nulls become 0 and every value
' goes through Val, so the grid receives numeric text rather than raw database values. The method
' only writes cells and clears nothing beforehand; the one value it reads back from the grid is
' the row 75 amount, which decides whether row 74 is marked "Yes". The assessee number and the
' year are read from the form, not passed in, so they must be set before the call.
Imports System.Data
Imports word = Microsoft.Office.Interop.Word
Imports ITRBackup
Imports System.Data.OleDb
Imports DITWebAutomation

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills grid column K from the saved P&amp;L record. Rows not listed below are never touched
    ''' here, so any text or formulas they hold stay as they are. These include rows 0 and 1, 7–8,
    ''' 17–19, 30–31 and 35–37, and the other gaps further down.
    ''' </summary>
    Sub LoadPL()
        ' K is the only grid column this method writes to, and it never changes inside the loop.
        ' Every Cells call below uses it, so moving the figures to another column means changing
        ' only this value.
        Dim K As Int16 = 6
        Dim tblPL As New DataTable
        ' strsql is not declared in this method, so this query text stays in that shared variable
        ' after the call. Both filter values are wrapped in single quotes, so they reach the
        ' database as text literals; assessee 42, for example, gives AssesseeNo='42'.
        strsql = "Select * from FinIASPL where AssesseeNo='" + intAssesseeNo.ToString + "' and FY='" + strFY.ToString + "'"
        ' Every column read below must be present in the returned table, because the DataRow
        ' indexer throws an ArgumentException for an unknown column name. Cells are written one at
        ' a time, so a missing column stops the load partway, with the earlier rows already
        ' filled.
        tblPL = GetTable(strsql)
        ' With an empty result the loop is skipped and nothing is written, so the column keeps
        ' whatever an earlier load or the user left in it.
        If tblPL.Rows.Count > 0 Then
            ' K never advances, so each returned row writes into the same cells and only the last
            ' row's data remains. If two rows come back with GrossReceiptSales of 100 and 200, for
            ' example, cell (2, 6) ends as "200". With several rows, the order GetTable returns
            ' them in decides which one is shown.
            For i = 0 To tblPL.Rows.Count - 1
                ' Each line below follows one pattern. IIf gives 0 for a database null and
                ' otherwise the column's text; Val parses that into a Double, which is turned back
                ' into text for the cell. A stored 1250.75 becomes "1250.75", and a null becomes
                ' "0". IIf evaluates both branches, so ToString also runs on a null, which yields
                ' an empty string. Val reads only a period as the decimal separator and stops at
                ' the first character it cannot parse, so text such as "1,250" becomes 1.
                sprPLComp_Sheet1.Cells(2, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("GrossReceiptSales")), 0, tblPL.Rows(i)("GrossReceiptSales").ToString)) 'PL!F2
                sprPLComp_Sheet1.Cells(3, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("GrossReceiptService")), 0, tblPL.Rows(i)("GrossReceiptService").ToString)) 'PL!F3
                sprPLComp_Sheet1.Cells(4, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("GrossReceiptRevenue")), 0, tblPL.Rows(i)("GrossReceiptRevenue").ToString)) 'PL!F4
                sprPLComp_Sheet1.Cells(5, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("GrossReceiptInterest")), 0, tblPL.Rows(i)("GrossReceiptInterest").ToString)) 'PL!F5
                sprPLComp_Sheet1.Cells(6, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("GrossReceiptFinancial")), 0, tblPL.Rows(i)("GrossReceiptFinancial").ToString)) 'PL!F6

                ' The duty and tax amounts fill rows 9 to 16, one column per row; no total for
                ' this group is computed here.
                sprPLComp_Sheet1.Cells(9, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("UnionExciseDuties")), 0, tblPL.Rows(i)("UnionExciseDuties").ToString)) 'PL!F9
                sprPLComp_Sheet1.Cells(10, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ServiceTax")), 0, tblPL.Rows(i)("ServiceTax").ToString)) 'PL!F10
                sprPLComp_Sheet1.Cells(11, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("VAT")), 0, tblPL.Rows(i)("VAT").ToString)) 'PL!F11
                sprPLComp_Sheet1.Cells(12, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CGST")), 0, tblPL.Rows(i)("CGST").ToString)) 'PL!F12
                sprPLComp_Sheet1.Cells(13, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("SGST")), 0, tblPL.Rows(i)("SGST").ToString)) 'PL!F13
                sprPLComp_Sheet1.Cells(14, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("IGST")), 0, tblPL.Rows(i)("IGST").ToString)) 'PL!F14
                sprPLComp_Sheet1.Cells(15, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("UGST")), 0, tblPL.Rows(i)("UGST").ToString)) 'PL!F15
                sprPLComp_Sheet1.Cells(16, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AnyOtherDuty")), 0, tblPL.Rows(i)("AnyOtherDuty").ToString)) 'PL!F16


                ' Other income fills rows 20 to 29. The Interest column read here is separate from
                ' InterestAmount and InterestOthers, which go to rows 132 and 133.
                sprPLComp_Sheet1.Cells(20, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Interest")), 0, tblPL.Rows(i)("Interest").ToString)) 'PL!F20
                sprPLComp_Sheet1.Cells(21, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Dividend")), 0, tblPL.Rows(i)("Dividend").ToString)) 'PL!F21
                sprPLComp_Sheet1.Cells(22, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfitOnSaleOfFixedAsset")), 0, tblPL.Rows(i)("ProfitOnSaleOfFixedAsset").ToString)) 'PL!F22
                sprPLComp_Sheet1.Cells(23, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfitOnSaleOnInvest")), 0, tblPL.Rows(i)("ProfitOnSaleOnInvest").ToString)) 'PL!F23
                sprPLComp_Sheet1.Cells(24, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfitOnSaleOfOtherInvestment")), 0, tblPL.Rows(i)("ProfitOnSaleOfOtherInvestment").ToString)) 'PL!F24
                sprPLComp_Sheet1.Cells(25, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Rent")), 0, tblPL.Rows(i)("Rent").ToString)) 'PL!F25
                sprPLComp_Sheet1.Cells(26, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CommissionOthIncome")), 0, tblPL.Rows(i)("CommissionOthIncome").ToString)) 'PL!F26
                sprPLComp_Sheet1.Cells(27, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfitOnCurrencyFluctuation")), 0, tblPL.Rows(i)("ProfitOnCurrencyFluctuation").ToString)) 'PL!F27
                sprPLComp_Sheet1.Cells(28, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AgricultureIncome")), 0, tblPL.Rows(i)("AgricultureIncome").ToString)) 'PL!F28
                sprPLComp_Sheet1.Cells(29, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AnyOtherIncome")), 0, tblPL.Rows(i)("AnyOtherIncome").ToString)) 'PL!F29


                ' Closing stock goes to rows 32–34 and opening stock to rows 38–40. Each comes
                ' from its own columns, and no difference between them is worked out in this
                ' method.
                sprPLComp_Sheet1.Cells(32, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ClosingStock")), 0, tblPL.Rows(i)("ClosingStock").ToString)) 'PL!F32
                sprPLComp_Sheet1.Cells(33, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ClosingStockWorkInProgress")), 0, tblPL.Rows(i)("ClosingStockWorkInProgress").ToString)) 'PL!F33
                sprPLComp_Sheet1.Cells(34, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ClosingStockFinishedGood")), 0, tblPL.Rows(i)("ClosingStockFinishedGood").ToString)) 'PL!F34
                sprPLComp_Sheet1.Cells(38, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("OpeningStock")), 0, tblPL.Rows(i)("OpeningStock").ToString)) 'PL!F38
                sprPLComp_Sheet1.Cells(39, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("OpeningStockWorkInProgress")), 0, tblPL.Rows(i)("OpeningStockWorkInProgress").ToString)) 'PL!F39
                sprPLComp_Sheet1.Cells(40, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("OpeningStockFinishedGood")), 0, tblPL.Rows(i)("OpeningStockFinishedGood").ToString)) 'PL!F40
                ' Purchases sits alone in row 42, and the purchase-side duties and taxes follow in
                ' rows 44 to 54.
                sprPLComp_Sheet1.Cells(42, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Purchases")), 0, tblPL.Rows(i)("Purchases").ToString)) 'PL!F42
                sprPLComp_Sheet1.Cells(44, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CustomDuty")), 0, tblPL.Rows(i)("CustomDuty").ToString)) 'PL!F44
                sprPLComp_Sheet1.Cells(45, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CounterVailingDuty")), 0, tblPL.Rows(i)("CounterVailingDuty").ToString)) 'PL!F45
                sprPLComp_Sheet1.Cells(46, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("SpecialAdditionalDuty")), 0, tblPL.Rows(i)("SpecialAdditionalDuty").ToString)) 'PL!F46
                sprPLComp_Sheet1.Cells(47, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("UnionExciseDutyOnPurchase")), 0, tblPL.Rows(i)("UnionExciseDutyOnPurchase").ToString)) 'PL!F47
                sprPLComp_Sheet1.Cells(48, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ServiceTaxOnPurchase")), 0, tblPL.Rows(i)("ServiceTaxOnPurchase").ToString)) 'PL!F48
                sprPLComp_Sheet1.Cells(49, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("VATOnPurchase")), 0, tblPL.Rows(i)("VATOnPurchase").ToString)) 'PL!F49
                sprPLComp_Sheet1.Cells(50, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CGSTOnPurchase")), 0, tblPL.Rows(i)("CGSTOnPurchase").ToString)) 'PL!F50
                sprPLComp_Sheet1.Cells(51, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("SGSTOnPurchase")), 0, tblPL.Rows(i)("SGSTOnPurchase").ToString)) 'PL!F51
                sprPLComp_Sheet1.Cells(52, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("IGSTOnPurchase")), 0, tblPL.Rows(i)("IGSTOnPurchase").ToString)) 'PL!F52
                sprPLComp_Sheet1.Cells(53, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("UGSTOnPurchase")), 0, tblPL.Rows(i)("UGSTOnPurchase").ToString)) 'PL!F53
                sprPLComp_Sheet1.Cells(54, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AnyOtherTaxPaid")), 0, tblPL.Rows(i)("AnyOtherTaxPaid").ToString)) 'PL!F54


                sprPLComp_Sheet1.Cells(56, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Freight")), 0, tblPL.Rows(i)("Freight").ToString)) 'PL!F56

                sprPLComp_Sheet1.Cells(57, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Consumption")), 0, tblPL.Rows(i)("Consumption").ToString)) 'PL!F57
                sprPLComp_Sheet1.Cells(58, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("PowerAndFuel")), 0, tblPL.Rows(i)("PowerAndFuel").ToString)) 'PL!F58
                ' Rents here and Rent at row 25 are two distinct columns that are filled
                ' independently, so an amount stored in both appears twice in the grid.
                sprPLComp_Sheet1.Cells(59, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Rents")), 0, tblPL.Rows(i)("Rents").ToString)) 'PL!F59
                sprPLComp_Sheet1.Cells(60, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RepairsToBuilding")), 0, tblPL.Rows(i)("RepairsToBuilding").ToString)) 'PL!F60
                sprPLComp_Sheet1.Cells(61, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RepairsToMachinery")), 0, tblPL.Rows(i)("RepairsToMachinery").ToString)) 'PL!F61
                ' Employee costs fill rows 63 to 72 without gaps, and row 62 above them is left
                ' untouched.
                sprPLComp_Sheet1.Cells(63, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("SalaryAndWages")), 0, tblPL.Rows(i)("SalaryAndWages").ToString)) 'PL!F63
                sprPLComp_Sheet1.Cells(64, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Bonus")), 0, tblPL.Rows(i)("Bonus").ToString)) 'PL!F64
                sprPLComp_Sheet1.Cells(65, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Reimbursement")), 0, tblPL.Rows(i)("Reimbursement").ToString)) 'PL!F65
                sprPLComp_Sheet1.Cells(66, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("LeaveEncashment")), 0, tblPL.Rows(i)("LeaveEncashment").ToString)) 'PL!F66
                sprPLComp_Sheet1.Cells(67, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("LeaveTravelBenefit")), 0, tblPL.Rows(i)("LeaveTravelBenefit").ToString)) 'PL!F67
                sprPLComp_Sheet1.Cells(68, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ContributionToSuperAnnuation")), 0, tblPL.Rows(i)("ContributionToSuperAnnuation").ToString)) 'PL!F68
                sprPLComp_Sheet1.Cells(69, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ContributionToRecgPF")), 0, tblPL.Rows(i)("ContributionToRecgPF").ToString)) 'PL!F69
                sprPLComp_Sheet1.Cells(70, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ContributionToGradutyFund")), 0, tblPL.Rows(i)("ContributionToGradutyFund").ToString)) 'PL!F70
                sprPLComp_Sheet1.Cells(71, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ContributionToOtherFund")), 0, tblPL.Rows(i)("ContributionToOtherFund").ToString)) 'PL!F71
                sprPLComp_Sheet1.Cells(72, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AnyOtherBenefit")), 0, tblPL.Rows(i)("AnyOtherBenefit").ToString)) 'PL!F72
                ' FBTPaid must be written before the test on the next line, because that test
                ' reads the grid cell rather than the database field.
                sprPLComp_Sheet1.Cells(75, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("FBTPaid")), 0, tblPL.Rows(i)("FBTPaid").ToString)) 'PL!F75
                ' The test reads the cell's Value after its text was set, so the flag follows what
                ' the grid holds for row 75. When that amount is positive, row 74 is set to "Yes".
                ' Otherwise nothing is written, and since there is no Else, a "Yes" left from an
                ' earlier load stays. Example: FBTPaid 5000 gives "5000" in row 75 and "Yes" in
                ' row 74, while a null FBTPaid gives "0" and leaves row 74 as it was.
                If Val(sprPLComp_Sheet1.Cells(75, K).Value > 0) <> False Then
                    sprPLComp_Sheet1.Cells(74, K).Text = "Yes"
                End If

                ' Insurance premiums fill rows 77–80, and general expenses resume at row 82; row
                ' 81 is not written.
                sprPLComp_Sheet1.Cells(77, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("MedicalInsurance")), 0, tblPL.Rows(i)("MedicalInsurance").ToString)) 'PL!F77
                sprPLComp_Sheet1.Cells(78, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("LIP")), 0, tblPL.Rows(i)("LIP").ToString)) 'PL!F78
                sprPLComp_Sheet1.Cells(79, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("KeyMansInsurance")), 0, tblPL.Rows(i)("KeyMansInsurance").ToString)) 'PL!F79
                sprPLComp_Sheet1.Cells(80, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("OtherInsurance")), 0, tblPL.Rows(i)("OtherInsurance").ToString)) 'PL!F80
                sprPLComp_Sheet1.Cells(82, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("WorkExpences")), 0, tblPL.Rows(i)("WorkExpences").ToString)) 'PL!F82
                sprPLComp_Sheet1.Cells(83, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Entertainment")), 0, tblPL.Rows(i)("Entertainment").ToString)) 'PL!F83
                sprPLComp_Sheet1.Cells(84, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Hospitality")), 0, tblPL.Rows(i)("Hospitality").ToString)) 'PL!F84
                sprPLComp_Sheet1.Cells(85, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Conference")), 0, tblPL.Rows(i)("Conference").ToString)) 'PL!F85
                sprPLComp_Sheet1.Cells(86, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("SalesAndPromotion")), 0, tblPL.Rows(i)("SalesAndPromotion").ToString)) 'PL!F86
                sprPLComp_Sheet1.Cells(87, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Advertisement")), 0, tblPL.Rows(i)("Advertisement").ToString)) 'PL!F87
                sprPLComp_Sheet1.Cells(89, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Commission")), 0, tblPL.Rows(i)("Commission").ToString)) 'PL!F89
                sprPLComp_Sheet1.Cells(90, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CommissionOthers")), 0, tblPL.Rows(i)("CommissionOthers").ToString)) 'PL!F90
                ' Royalty and professional fees are each split into a non-resident column and an
                ' "others" column, placed on adjacent rows (93/94 and 97/98).
                sprPLComp_Sheet1.Cells(93, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RoyaltyNonResident")), 0, tblPL.Rows(i)("RoyaltyNonResident").ToString)) 'PL!F93
                sprPLComp_Sheet1.Cells(94, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RoyaltyOthers")), 0, tblPL.Rows(i)("RoyaltyOthers").ToString)) 'PL!F94
                sprPLComp_Sheet1.Cells(97, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfessionalNonResident")), 0, tblPL.Rows(i)("ProfessionalNonResident").ToString)) 'PL!F97
                sprPLComp_Sheet1.Cells(98, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfessionalOthers")), 0, tblPL.Rows(i)("ProfessionalOthers").ToString)) 'PL!F98

                ' Rows 100 to 110 run without gaps, one expense column per row.
                sprPLComp_Sheet1.Cells(100, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("HotelBoarding")), 0, tblPL.Rows(i)("HotelBoarding").ToString)) 'PL!F100
                sprPLComp_Sheet1.Cells(101, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("TravelingExpences")), 0, tblPL.Rows(i)("TravelingExpences").ToString)) 'PL!F101
                sprPLComp_Sheet1.Cells(102, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("TravelingExpencesInclude")), 0, tblPL.Rows(i)("TravelingExpencesInclude").ToString)) 'PL!F102
                sprPLComp_Sheet1.Cells(103, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ConveyanceExpences")), 0, tblPL.Rows(i)("ConveyanceExpences").ToString)) 'PL!F103
                sprPLComp_Sheet1.Cells(104, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("TelephoneExpences")), 0, tblPL.Rows(i)("TelephoneExpences").ToString)) 'PL!F104
                sprPLComp_Sheet1.Cells(105, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("GuestHouseExpences")), 0, tblPL.Rows(i)("GuestHouseExpences").ToString)) 'PL!F105
                sprPLComp_Sheet1.Cells(106, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ClubExpences")), 0, tblPL.Rows(i)("ClubExpences").ToString)) 'PL!F106
                sprPLComp_Sheet1.Cells(107, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("FestivalCelebrationExpences")), 0, tblPL.Rows(i)("FestivalCelebrationExpences").ToString)) 'PL!F107
                sprPLComp_Sheet1.Cells(108, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ScholarShip")), 0, tblPL.Rows(i)("ScholarShip").ToString)) 'PL!F108
                sprPLComp_Sheet1.Cells(109, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Gift")), 0, tblPL.Rows(i)("Gift").ToString)) 'PL!F109
                sprPLComp_Sheet1.Cells(110, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Donation")), 0, tblPL.Rows(i)("Donation").ToString)) 'PL!F110
                ' Amounts paid fill rows 112 to 120 from the ...Paid columns. These are separate
                ' from the tax columns loaded into rows 9–16 and the purchase-tax columns in rows
                ' 48–54.
                sprPLComp_Sheet1.Cells(112, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("UnionExciseDutyTaxPaid")), 0, tblPL.Rows(i)("UnionExciseDutyTaxPaid").ToString)) 'PL!F112
                sprPLComp_Sheet1.Cells(113, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ServiceTaxPaid")), 0, tblPL.Rows(i)("ServiceTaxPaid").ToString)) 'PL!F113
                sprPLComp_Sheet1.Cells(114, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("VATPaid")), 0, tblPL.Rows(i)("VATPaid").ToString)) 'PL!F114
                sprPLComp_Sheet1.Cells(115, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CessPaid")), 0, tblPL.Rows(i)("CessPaid").ToString)) 'PL!F115
                sprPLComp_Sheet1.Cells(116, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("CGSTPaid")), 0, tblPL.Rows(i)("CGSTPaid").ToString)) 'PL!F116
                sprPLComp_Sheet1.Cells(117, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("SGSTPaid")), 0, tblPL.Rows(i)("SGSTPaid").ToString)) 'PL!F117
                sprPLComp_Sheet1.Cells(118, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("IGSTPaid")), 0, tblPL.Rows(i)("IGSTPaid").ToString)) 'PL!F118
                sprPLComp_Sheet1.Cells(119, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("UGSTPaid")), 0, tblPL.Rows(i)("UGSTPaid").ToString)) 'PL!F119
                sprPLComp_Sheet1.Cells(120, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AnyOtherRatePaid")), 0, tblPL.Rows(i)("AnyOtherRatePaid").ToString)) 'PL!F120
                sprPLComp_Sheet1.Cells(122, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AuditFee")), 0, tblPL.Rows(i)("AuditFee").ToString)) 'PL!F122
                sprPLComp_Sheet1.Cells(123, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("OtherExpences")), 0, tblPL.Rows(i)("OtherExpences").ToString)) 'PL!F123
                ' The trailing PL! tags are plain comments that the code never reads. Where a tag
                ' and the row index differ, as on this line and from row 132 onward, the value
                ' lands in the row passed to Cells. Bad debts take rows 124–126, and the two
                ' provision columns take rows 128–129.
                sprPLComp_Sheet1.Cells(124, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("BadDebts")), 0, tblPL.Rows(i)("BadDebts").ToString)) 'PL!126
                sprPLComp_Sheet1.Cells(125, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("BadDebtsMoreThanLakh")), 0, tblPL.Rows(i)("BadDebtsMoreThanLakh").ToString)) 'PL!F125
                sprPLComp_Sheet1.Cells(126, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("BadDebtsLessThanLakh")), 0, tblPL.Rows(i)("BadDebtsLessThanLakh").ToString)) 'PL!F126
                sprPLComp_Sheet1.Cells(128, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProvisionForBadDebts")), 0, tblPL.Rows(i)("ProvisionForBadDebts").ToString)) 'PL!F128
                sprPLComp_Sheet1.Cells(129, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("OtherProvision")), 0, tblPL.Rows(i)("OtherProvision").ToString)) 'PL!F129
                sprPLComp_Sheet1.Cells(132, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("InterestAmount")), 0, tblPL.Rows(i)("InterestAmount").ToString)) 'PL!F131
                sprPLComp_Sheet1.Cells(133, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("InterestOthers")), 0, tblPL.Rows(i)("InterestOthers").ToString)) 'PL!F132
                ' Depreciation stands alone on row 135. The two tax provisions follow on rows
                ' 137–138, and the brought-forward balance on row 140.
                sprPLComp_Sheet1.Cells(135, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("DepreciationAmount")), 0, tblPL.Rows(i)("DepreciationAmount").ToString)) 'PL!F135
                sprPLComp_Sheet1.Cells(137, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProvisionForCurrentTax")), 0, tblPL.Rows(i)("ProvisionForCurrentTax").ToString)) 'PL!F137
                sprPLComp_Sheet1.Cells(138, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ProfitForDeferredTax")), 0, tblPL.Rows(i)("ProfitForDeferredTax").ToString)) 'PL!F138
                sprPLComp_Sheet1.Cells(140, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("BalanceBFFromPreviousYear")), 0, tblPL.Rows(i)("BalanceBFFromPreviousYear").ToString)) 'PL!F140
                sprPLComp_Sheet1.Cells(143, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("TransferToReserveSurplus")), 0, tblPL.Rows(i)("TransferToReserveSurplus").ToString)) 'PL!F143
                sprPLComp_Sheet1.Cells(144, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("Proposeddividend")), 0, tblPL.Rows(i)("Proposeddividend").ToString)) 'PL!F144
                sprPLComp_Sheet1.Cells(145, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("taxondividend")), 0, tblPL.Rows(i)("taxondividend").ToString)) 'PL!F145
                sprPLComp_Sheet1.Cells(146, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("taxondividendearlyyrs")), 0, tblPL.Rows(i)("taxondividendearlyyrs").ToString)) 'PL!F146
                sprPLComp_Sheet1.Cells(147, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("AnyOtherApp")), 0, tblPL.Rows(i)("AnyOtherApp").ToString)) 'PL!F147
                sprPLComp_Sheet1.Cells(152, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveSurplus")), 0, tblPL.Rows(i)("ComprehensiveSurplus").ToString)) 'PL!F153
                sprPLComp_Sheet1.Cells(153, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveRemeasurement")), 0, tblPL.Rows(i)("ComprehensiveRemeasurement").ToString)) 'PL!F154
                sprPLComp_Sheet1.Cells(154, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveEquity")), 0, tblPL.Rows(i)("ComprehensiveEquity").ToString)) 'PL!F155
                sprPLComp_Sheet1.Cells(155, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveFairValue")), 0, tblPL.Rows(i)("ComprehensiveFairValue").ToString)) 'PL!F156
                sprPLComp_Sheet1.Cells(156, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveShare")), 0, tblPL.Rows(i)("ComprehensiveShare").ToString)) 'PL!F157
                sprPLComp_Sheet1.Cells(157, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveOtherExpenses")), 0, tblPL.Rows(i)("ComprehensiveOtherExpenses").ToString)) 'PL!F158
                sprPLComp_Sheet1.Cells(158, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveIncomeTax")), 0, tblPL.Rows(i)("ComprehensiveIncomeTax").ToString)) 'PL!F159
                ' The comprehensive-income columns fill two blocks, rows 152–158 and 161–166,
                ' leaving rows 159–160 untouched. The second block repeats the other-expenses and
                ' income-tax items under the column names ending in 2.
                sprPLComp_Sheet1.Cells(161, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveExchange")), 0, tblPL.Rows(i)("ComprehensiveExchange").ToString)) 'PL!F162
                sprPLComp_Sheet1.Cells(162, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveDebit")), 0, tblPL.Rows(i)("ComprehensiveDebit").ToString)) 'PL!F163
                sprPLComp_Sheet1.Cells(163, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveEffective")), 0, tblPL.Rows(i)("ComprehensiveEffective").ToString)) 'PL!F164
                sprPLComp_Sheet1.Cells(164, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveOCIShare")), 0, tblPL.Rows(i)("ComprehensiveOCIShare").ToString)) 'PL!F165
                sprPLComp_Sheet1.Cells(165, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveOtherExpenses2")), 0, tblPL.Rows(i)("ComprehensiveOtherExpenses2").ToString)) 'PL!F166
                sprPLComp_Sheet1.Cells(166, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("ComprehensiveIncomeTax2")), 0, tblPL.Rows(i)("ComprehensiveIncomeTax2").ToString)) 'PL!F167
                ' The last four figures, for regular books, fill rows 170–173. After these the
                ' loop moves to the next result row, if there is one, and writes the same cells
                ' again.
                sprPLComp_Sheet1.Cells(170, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RegularBookGrossReceipt")), 0, tblPL.Rows(i)("RegularBookGrossReceipt").ToString)) 'PL!F171
                sprPLComp_Sheet1.Cells(171, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RegularBookGrossProfit")), 0, tblPL.Rows(i)("RegularBookGrossProfit").ToString)) 'PL!F172
                sprPLComp_Sheet1.Cells(172, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RegularBookExpenses")), 0, tblPL.Rows(i)("RegularBookExpenses").ToString)) 'PL!F173
                sprPLComp_Sheet1.Cells(173, K).Text = Val(IIf(IsDBNull(tblPL.Rows(i)("RegularBookNetProfit")), 0, tblPL.Rows(i)("RegularBookNetProfit").ToString)) 'PL!F174
            Next
        End If
    End Sub

End Class
