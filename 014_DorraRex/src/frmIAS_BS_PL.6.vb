' Fills one column of the profit-and-loss comparison sheet from the FinIASPL record stored for the
' current assessee and financial year. LoadPL builds a query from the intAssesseeNo and strFY
' values, runs it through Connect.GetTable, and copies fields of the first returned row into fixed
' rows of column 6 of sprPLComp_Sheet1. Every field passes through the same IsDBNull, IIf and Val
' chain, so a database null becomes 0 and any text becomes a number before it is written back as
' cell text. When no record matches, the sheet is left exactly as it was. The field-to-row mapping
' is purely positional, so it must stay in step with the sheet's row layout.
Imports BL
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads one FinIASPL record and writes its values into sprPLComp_Sheet1. It returns nothing
    ''' and has no failure path of its own: a field name missing from the query result makes
    ''' DataRow.Item throw an ArgumentException partway through, leaving the rows above it already
    ''' filled and those below it unchanged.
    ''' </summary>
    Sub LoadPL()
        ' j holds the single target column used by every write below. All values land in column 6,
        ' so changing this one assignment moves the whole schedule to another column without
        ' touching the row numbers.
        Dim j As Short
        j = 6
        ' The New DataTable created here is replaced by the table that GetTable returns on the
        ' next assignment, so only the returned table's rows matter.
        Dim dtPLschedule As New DataTable
        ' Both filter values are embedded as quoted string literals, with each single quote
        ' doubled so that the literal stays closed. For example, an FY value of 2019'20 becomes
        ' '2019''20' in the query text. The assessee number is compared as text as well, because
        ' it is wrapped in quotes. StrSql is assigned rather than declared here, so this
        ' overwrites whatever query text it held before.
        StrSql = "Select * from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString.Replace("'", "''") & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' The query selects every column with *, which is why each field below can be read by name
        ' from the same row without listing it in the SQL.
        dtPLschedule = Connect.GetTable(StrSql)

        ' When nothing matches, the method writes nothing at all, not even zeros. Values already
        ' in column 6 from an earlier load stay on screen. When several rows match, only Rows(0)
        ' is read and the rest are ignored.
        If dtPLschedule.Rows.Count > 0 Then

            ' Every cell follows the same pattern. IIf evaluates both branches, so ToString is
            ' called on the field even when it is null, and IsDBNull then picks the literal 0
            ' instead. Val reads the leading numeric part of the string and stops at the first
            ' character it cannot parse, always using a period as the decimal point. So "1234.50"
            ' becomes 1234.5, "1,234" becomes 1, and non-numeric text becomes 0. The Double result
            ' is then implicitly converted back to a string for Text.
            sprPLComp_Sheet1.Cells(2, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("GrossReceiptSales")) = True, 0, dtPLschedule.Rows(0).Item("GrossReceiptSales").ToString))
            sprPLComp_Sheet1.Cells(3, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("GrossReceiptService")) = True, 0, dtPLschedule.Rows(0).Item("GrossReceiptService").ToString))
            sprPLComp_Sheet1.Cells(4, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("GrossReceiptRevenue")) = True, 0, dtPLschedule.Rows(0).Item("GrossReceiptRevenue").ToString))
            sprPLComp_Sheet1.Cells(5, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("GrossReceiptInterest")) = True, 0, dtPLschedule.Rows(0).Item("GrossReceiptInterest").ToString))
            sprPLComp_Sheet1.Cells(6, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("GrossReceiptFinancial")) = True, 0, dtPLschedule.Rows(0).Item("GrossReceiptFinancial").ToString))

            ' Rows 7 and 8 are skipped between the gross receipt block and this duty block. Rows
            ' that are never written here keep whatever the sheet already holds, so the row
            ' numbers must match the sheet layout exactly.
            sprPLComp_Sheet1.Cells(9, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("UnionExciseDuties")) = True, 0, dtPLschedule.Rows(0).Item("UnionExciseDuties").ToString))
            sprPLComp_Sheet1.Cells(10, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ServiceTax")) = True, 0, dtPLschedule.Rows(0).Item("ServiceTax").ToString))
            sprPLComp_Sheet1.Cells(11, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("VAT")) = True, 0, dtPLschedule.Rows(0).Item("VAT").ToString))
            sprPLComp_Sheet1.Cells(12, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CGST")) = True, 0, dtPLschedule.Rows(0).Item("CGST").ToString))
            sprPLComp_Sheet1.Cells(13, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("SGST")) = True, 0, dtPLschedule.Rows(0).Item("SGST").ToString))
            sprPLComp_Sheet1.Cells(14, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("IGST")) = True, 0, dtPLschedule.Rows(0).Item("IGST").ToString))
            sprPLComp_Sheet1.Cells(15, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("UGST")) = True, 0, dtPLschedule.Rows(0).Item("UGST").ToString))
            sprPLComp_Sheet1.Cells(16, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AnyOtherDuty")) = True, 0, dtPLschedule.Rows(0).Item("AnyOtherDuty").ToString))

            ' The next block resumes at row 20, so rows 17 to 19 are left to the sheet. Interest
            ' here and InterestAmount further down are separate fields that go to different rows.
            sprPLComp_Sheet1.Cells(20, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Interest")) = True, 0, dtPLschedule.Rows(0).Item("Interest").ToString))
            sprPLComp_Sheet1.Cells(21, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Dividend")) = True, 0, dtPLschedule.Rows(0).Item("Dividend").ToString))

            ' The three profit-on-sale fields go to consecutive rows 22 to 24, directly after the
            ' interest and dividend rows with no gap.
            sprPLComp_Sheet1.Cells(22, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfitOnSaleOfFixedAsset")) = True, 0, dtPLschedule.Rows(0).Item("ProfitOnSaleOfFixedAsset").ToString))
            sprPLComp_Sheet1.Cells(23, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfitOnSaleOnInvest")) = True, 0, dtPLschedule.Rows(0).Item("ProfitOnSaleOnInvest").ToString))
            sprPLComp_Sheet1.Cells(24, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfitOnSaleOfOtherInvestment")) = True, 0, dtPLschedule.Rows(0).Item("ProfitOnSaleOfOtherInvestment").ToString))

            ' Rent here and Rents at row 59 are two different column names. Swapping them would
            ' still compile and still run, but each value would appear on the other row.
            sprPLComp_Sheet1.Cells(25, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Rent")) = True, 0, dtPLschedule.Rows(0).Item("Rent").ToString))
            sprPLComp_Sheet1.Cells(26, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CommissionOthIncome")) = True, 0, dtPLschedule.Rows(0).Item("CommissionOthIncome").ToString))

            ' This block runs through row 29. Row 30 and row 31 come before the closing stock
            ' block starts at row 32, so they are not written.
            sprPLComp_Sheet1.Cells(27, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfitOnCurrencyFluctuation")) = True, 0, dtPLschedule.Rows(0).Item("ProfitOnCurrencyFluctuation").ToString))
            sprPLComp_Sheet1.Cells(28, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AgricultureIncome")) = True, 0, dtPLschedule.Rows(0).Item("AgricultureIncome").ToString))
            sprPLComp_Sheet1.Cells(29, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AnyOtherIncome")) = True, 0, dtPLschedule.Rows(0).Item("AnyOtherIncome").ToString))

            ' The closing stock fields occupy rows 32 to 34. The opening stock fields are placed
            ' further down at rows 38 to 40, not next to them.
            sprPLComp_Sheet1.Cells(32, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ClosingStock")) = True, 0, dtPLschedule.Rows(0).Item("ClosingStock").ToString))
            sprPLComp_Sheet1.Cells(33, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ClosingStockWorkInProgress")) = True, 0, dtPLschedule.Rows(0).Item("ClosingStockWorkInProgress").ToString))
            sprPLComp_Sheet1.Cells(34, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ClosingStockFinishedGood")) = True, 0, dtPLschedule.Rows(0).Item("ClosingStockFinishedGood").ToString))

            sprPLComp_Sheet1.Cells(38, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("OpeningStock")) = True, 0, dtPLschedule.Rows(0).Item("OpeningStock").ToString))
            sprPLComp_Sheet1.Cells(39, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("OpeningStockWorkInProgress")) = True, 0, dtPLschedule.Rows(0).Item("OpeningStockWorkInProgress").ToString))
            sprPLComp_Sheet1.Cells(40, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("OpeningStockFinishedGood")) = True, 0, dtPLschedule.Rows(0).Item("OpeningStockFinishedGood").ToString))

            ' Purchases takes row 42 alone. Rows 41 and 43 on either side of it are not written by
            ' this method.
            sprPLComp_Sheet1.Cells(42, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Purchases")) = True, 0, dtPLschedule.Rows(0).Item("Purchases").ToString))

            ' The duty and tax fields from CustomDuty to AnyOtherTaxPaid fill the unbroken run of
            ' rows 44 to 54. Inserting a sheet row anywhere inside that range would shift every
            ' later mapping by one.
            sprPLComp_Sheet1.Cells(44, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CustomDuty")) = True, 0, dtPLschedule.Rows(0).Item("CustomDuty").ToString))
            sprPLComp_Sheet1.Cells(45, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CounterVailingDuty")) = True, 0, dtPLschedule.Rows(0).Item("CounterVailingDuty").ToString))
            sprPLComp_Sheet1.Cells(46, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("SpecialAdditionalDuty")) = True, 0, dtPLschedule.Rows(0).Item("SpecialAdditionalDuty").ToString))
            sprPLComp_Sheet1.Cells(47, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("UnionExciseDutyOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("UnionExciseDutyOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(48, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ServiceTaxOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("ServiceTaxOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(49, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("VATOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("VATOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(50, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CGSTOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("CGSTOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(51, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("SGSTOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("SGSTOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(52, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("IGSTOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("IGSTOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(53, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("UGSTOnPurchase")) = True, 0, dtPLschedule.Rows(0).Item("UGSTOnPurchase").ToString))
            sprPLComp_Sheet1.Cells(54, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AnyOtherTaxPaid")) = True, 0, dtPLschedule.Rows(0).Item("AnyOtherTaxPaid").ToString))

            ' The next run covers rows 56 to 61, starting with Freight and ending with
            ' RepairsToMachinery.
            sprPLComp_Sheet1.Cells(56, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Freight")) = True, 0, dtPLschedule.Rows(0).Item("Freight").ToString))
            sprPLComp_Sheet1.Cells(57, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Consumption")) = True, 0, dtPLschedule.Rows(0).Item("Consumption").ToString))
            sprPLComp_Sheet1.Cells(58, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("PowerAndFuel")) = True, 0, dtPLschedule.Rows(0).Item("PowerAndFuel").ToString))
            sprPLComp_Sheet1.Cells(59, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Rents")) = True, 0, dtPLschedule.Rows(0).Item("Rents").ToString))
            sprPLComp_Sheet1.Cells(60, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RepairsToBuilding")) = True, 0, dtPLschedule.Rows(0).Item("RepairsToBuilding").ToString))
            sprPLComp_Sheet1.Cells(61, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RepairsToMachinery")) = True, 0, dtPLschedule.Rows(0).Item("RepairsToMachinery").ToString))

            ' The employee cost fields fill rows 63 to 72 with no gaps. Row 62 comes just before
            ' this run and is not written by this method.
            sprPLComp_Sheet1.Cells(63, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("SalaryAndWages")) = True, 0, dtPLschedule.Rows(0).Item("SalaryAndWages").ToString))
            sprPLComp_Sheet1.Cells(64, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Bonus")) = True, 0, dtPLschedule.Rows(0).Item("Bonus").ToString))
            sprPLComp_Sheet1.Cells(65, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Reimbursement")) = True, 0, dtPLschedule.Rows(0).Item("Reimbursement").ToString))
            sprPLComp_Sheet1.Cells(66, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("LeaveEncashment")) = True, 0, dtPLschedule.Rows(0).Item("LeaveEncashment").ToString))
            sprPLComp_Sheet1.Cells(67, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("LeaveTravelBenefit")) = True, 0, dtPLschedule.Rows(0).Item("LeaveTravelBenefit").ToString))
            sprPLComp_Sheet1.Cells(68, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ContributionToSuperAnnuation")) = True, 0, dtPLschedule.Rows(0).Item("ContributionToSuperAnnuation").ToString))
            sprPLComp_Sheet1.Cells(69, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ContributionToRecgPF")) = True, 0, dtPLschedule.Rows(0).Item("ContributionToRecgPF").ToString))
            sprPLComp_Sheet1.Cells(70, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ContributionToGradutyFund")) = True, 0, dtPLschedule.Rows(0).Item("ContributionToGradutyFund").ToString))
            sprPLComp_Sheet1.Cells(71, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ContributionToOtherFund")) = True, 0, dtPLschedule.Rows(0).Item("ContributionToOtherFund").ToString))
            sprPLComp_Sheet1.Cells(72, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AnyOtherBenefit")) = True, 0, dtPLschedule.Rows(0).Item("AnyOtherBenefit").ToString))

            ' FBTPaid goes to row 75, and the row above it, row 74, is not loaded from the
            ' database. The next statement sets row 74 from the value just written to row 75.
            sprPLComp_Sheet1.Cells(75, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("FBTPaid")) = True, 0, dtPLschedule.Rows(0).Item("FBTPaid").ToString))
            ' Row 74 is set to "Yes" only on this branch. There is no Else branch, so when the
            ' condition fails the cell keeps any earlier text, including a "Yes" left over from a
            ' previous load.
            If Val(sprPLComp_Sheet1.Cells(75, j).Value > 0) <> 0 Then
                sprPLComp_Sheet1.Cells(74, j).Text = "Yes"
            End If

            ' The insurance fields fill rows 77 to 80. Row 76 between the FBT pair and this block
            ' is not written.
            sprPLComp_Sheet1.Cells(77, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("MedicalInsurance")) = True, 0, dtPLschedule.Rows(0).Item("MedicalInsurance").ToString))
            sprPLComp_Sheet1.Cells(78, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("LIP")) = True, 0, dtPLschedule.Rows(0).Item("LIP").ToString))
            sprPLComp_Sheet1.Cells(79, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("KeyMansInsurance")) = True, 0, dtPLschedule.Rows(0).Item("KeyMansInsurance").ToString))
            sprPLComp_Sheet1.Cells(80, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("OtherInsurance")) = True, 0, dtPLschedule.Rows(0).Item("OtherInsurance").ToString))

            ' From here the rows are no longer contiguous. Commission resumes at row 89 after row
            ' 88 is skipped, the royalty pair sits at rows 93 and 94, and the professional pair at
            ' rows 97 and 98, each pair following gaps in the sheet.
            sprPLComp_Sheet1.Cells(82, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("WorkExpences")) = True, 0, dtPLschedule.Rows(0).Item("WorkExpences").ToString))
            sprPLComp_Sheet1.Cells(83, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Entertainment")) = True, 0, dtPLschedule.Rows(0).Item("Entertainment").ToString))
            sprPLComp_Sheet1.Cells(84, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Hospitality")) = True, 0, dtPLschedule.Rows(0).Item("Hospitality").ToString))
            sprPLComp_Sheet1.Cells(85, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Conference")) = True, 0, dtPLschedule.Rows(0).Item("Conference").ToString))
            sprPLComp_Sheet1.Cells(86, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("SalesAndPromotion")) = True, 0, dtPLschedule.Rows(0).Item("SalesAndPromotion").ToString))
            sprPLComp_Sheet1.Cells(87, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Advertisement")) = True, 0, dtPLschedule.Rows(0).Item("Advertisement").ToString))
            ' Commission and CommissionOthers fill rows 89 and 90. CommissionOthIncome at row 26
            ' is a separate field on a separate row.
            sprPLComp_Sheet1.Cells(89, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Commission")) = True, 0, dtPLschedule.Rows(0).Item("Commission").ToString))
            sprPLComp_Sheet1.Cells(90, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CommissionOthers")) = True, 0, dtPLschedule.Rows(0).Item("CommissionOthers").ToString))
            sprPLComp_Sheet1.Cells(93, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RoyaltyNonResident")) = True, 0, dtPLschedule.Rows(0).Item("RoyaltyNonResident").ToString))
            sprPLComp_Sheet1.Cells(94, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RoyaltyOthers")) = True, 0, dtPLschedule.Rows(0).Item("RoyaltyOthers").ToString))
            sprPLComp_Sheet1.Cells(97, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfessionalNonResident")) = True, 0, dtPLschedule.Rows(0).Item("ProfessionalNonResident").ToString))
            sprPLComp_Sheet1.Cells(98, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfessionalOthers")) = True, 0, dtPLschedule.Rows(0).Item("ProfessionalOthers").ToString))
            ' The travel and hospitality fields from HotelBoarding to Donation fill rows 100 to
            ' 110 without a break, after row 99 is skipped.
            sprPLComp_Sheet1.Cells(100, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("HotelBoarding")) = True, 0, dtPLschedule.Rows(0).Item("HotelBoarding").ToString))
            sprPLComp_Sheet1.Cells(101, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("TravelingExpences")) = True, 0, dtPLschedule.Rows(0).Item("TravelingExpences").ToString))
            sprPLComp_Sheet1.Cells(102, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("TravelingExpencesInclude")) = True, 0, dtPLschedule.Rows(0).Item("TravelingExpencesInclude").ToString))
            sprPLComp_Sheet1.Cells(103, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ConveyanceExpences")) = True, 0, dtPLschedule.Rows(0).Item("ConveyanceExpences").ToString))
            sprPLComp_Sheet1.Cells(104, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("TelephoneExpences")) = True, 0, dtPLschedule.Rows(0).Item("TelephoneExpences").ToString))
            sprPLComp_Sheet1.Cells(105, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("GuestHouseExpences")) = True, 0, dtPLschedule.Rows(0).Item("GuestHouseExpences").ToString))
            sprPLComp_Sheet1.Cells(106, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ClubExpences")) = True, 0, dtPLschedule.Rows(0).Item("ClubExpences").ToString))
            sprPLComp_Sheet1.Cells(107, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("FestivalCelebrationExpences")) = True, 0, dtPLschedule.Rows(0).Item("FestivalCelebrationExpences").ToString))
            sprPLComp_Sheet1.Cells(108, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ScholarShip")) = True, 0, dtPLschedule.Rows(0).Item("ScholarShip").ToString))
            sprPLComp_Sheet1.Cells(109, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Gift")) = True, 0, dtPLschedule.Rows(0).Item("Gift").ToString))
            sprPLComp_Sheet1.Cells(110, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Donation")) = True, 0, dtPLschedule.Rows(0).Item("Donation").ToString))

            ' The tax-paid fields fill rows 112 to 120. CessPaid sits at row 115, between VATPaid
            ' and CGSTPaid. These names differ from the purchase-side fields at rows 47 to 54,
            ' such as VATOnPurchase, and from the sales-side fields at rows 9 to 16.
            sprPLComp_Sheet1.Cells(112, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("UnionExciseDutyTaxPaid")) = True, 0, dtPLschedule.Rows(0).Item("UnionExciseDutyTaxPaid").ToString))
            sprPLComp_Sheet1.Cells(113, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ServiceTaxPaid")) = True, 0, dtPLschedule.Rows(0).Item("ServiceTaxPaid").ToString))
            sprPLComp_Sheet1.Cells(114, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("VATPaid")) = True, 0, dtPLschedule.Rows(0).Item("VATPaid").ToString))
            sprPLComp_Sheet1.Cells(115, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CessPaid")) = True, 0, dtPLschedule.Rows(0).Item("CessPaid").ToString))
            sprPLComp_Sheet1.Cells(116, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("CGSTPaid")) = True, 0, dtPLschedule.Rows(0).Item("CGSTPaid").ToString))
            sprPLComp_Sheet1.Cells(117, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("SGSTPaid")) = True, 0, dtPLschedule.Rows(0).Item("SGSTPaid").ToString))
            sprPLComp_Sheet1.Cells(118, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("IGSTPaid")) = True, 0, dtPLschedule.Rows(0).Item("IGSTPaid").ToString))
            sprPLComp_Sheet1.Cells(119, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("UGSTPaid")) = True, 0, dtPLschedule.Rows(0).Item("UGSTPaid").ToString))
            sprPLComp_Sheet1.Cells(120, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AnyOtherRatePaid")) = True, 0, dtPLschedule.Rows(0).Item("AnyOtherRatePaid").ToString))

            ' AuditFee and OtherExpences fill rows 122 and 123, and the bad debt fields continue
            ' straight on from row 124.
            sprPLComp_Sheet1.Cells(122, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AuditFee")) = True, 0, dtPLschedule.Rows(0).Item("AuditFee").ToString))
            sprPLComp_Sheet1.Cells(123, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("OtherExpences")) = True, 0, dtPLschedule.Rows(0).Item("OtherExpences").ToString))

            ' BadDebts and its two split fields fill rows 124 to 126. The code does not check that
            ' the two split rows add up to the BadDebts row.
            sprPLComp_Sheet1.Cells(124, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("BadDebts")) = True, 0, dtPLschedule.Rows(0).Item("BadDebts").ToString))
            sprPLComp_Sheet1.Cells(125, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("BadDebtsMoreThanLakh")) = True, 0, dtPLschedule.Rows(0).Item("BadDebtsMoreThanLakh").ToString))
            sprPLComp_Sheet1.Cells(126, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("BadDebtsLessThanLakh")) = True, 0, dtPLschedule.Rows(0).Item("BadDebtsLessThanLakh").ToString))

            ' The provision fields fill rows 128 and 129 after row 127 is skipped. The interest
            ' pair follows at rows 132 and 133, after rows 130 and 131 are skipped.
            sprPLComp_Sheet1.Cells(128, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProvisionForBadDebts")) = True, 0, dtPLschedule.Rows(0).Item("ProvisionForBadDebts").ToString))
            sprPLComp_Sheet1.Cells(129, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("OtherProvision")) = True, 0, dtPLschedule.Rows(0).Item("OtherProvision").ToString))

            sprPLComp_Sheet1.Cells(132, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("InterestAmount")) = True, 0, dtPLschedule.Rows(0).Item("InterestAmount").ToString))
            sprPLComp_Sheet1.Cells(133, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("InterestOthers")) = True, 0, dtPLschedule.Rows(0).Item("InterestOthers").ToString))

            ' Depreciation, the two tax provisions and the brought-forward balance each sit after
            ' a skipped row, landing on rows 135, 137 and 138, and 140.
            sprPLComp_Sheet1.Cells(135, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("DepreciationAmount")) = True, 0, dtPLschedule.Rows(0).Item("DepreciationAmount").ToString))

            sprPLComp_Sheet1.Cells(137, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProvisionForCurrentTax")) = True, 0, dtPLschedule.Rows(0).Item("ProvisionForCurrentTax").ToString))
            sprPLComp_Sheet1.Cells(138, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ProfitForDeferredTax")) = True, 0, dtPLschedule.Rows(0).Item("ProfitForDeferredTax").ToString))

            sprPLComp_Sheet1.Cells(140, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("BalanceBFFromPreviousYear")) = True, 0, dtPLschedule.Rows(0).Item("BalanceBFFromPreviousYear").ToString))

            ' TransferToReserveSurplus starts at row 143 after rows 141 and 142 are skipped. The
            ' dividend and appropriation fields then continue without a gap through row 147.
            sprPLComp_Sheet1.Cells(143, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("TransferToReserveSurplus")) = True, 0, dtPLschedule.Rows(0).Item("TransferToReserveSurplus").ToString))

            ' Some field names here are written in lower or mixed case. DataTable lookups by
            ' column name fall back to a case-insensitive match when the exact case is not found,
            ' so these names still resolve as long as there is no ambiguity.
            sprPLComp_Sheet1.Cells(144, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("Proposeddividend")) = True, 0, dtPLschedule.Rows(0).Item("Proposeddividend").ToString))
            sprPLComp_Sheet1.Cells(145, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("taxondividend")) = True, 0, dtPLschedule.Rows(0).Item("taxondividend").ToString))
            sprPLComp_Sheet1.Cells(146, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("taxondividendearlyyrs")) = True, 0, dtPLschedule.Rows(0).Item("taxondividendearlyyrs").ToString))
            sprPLComp_Sheet1.Cells(147, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("AnyOtherApp")) = True, 0, dtPLschedule.Rows(0).Item("AnyOtherApp").ToString))

            ' The comprehensive income fields fill rows 152 to 158, then skip rows 159 and 160
            ' before continuing at row 161. ComprehensiveOtherExpenses and ComprehensiveIncomeTax
            ' each have a second field with a 2 suffix that lands in the lower group.
            sprPLComp_Sheet1.Cells(152, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveSurplus")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveSurplus").ToString))
            sprPLComp_Sheet1.Cells(153, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveRemeasurement")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveRemeasurement").ToString))
            sprPLComp_Sheet1.Cells(154, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveEquity")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveEquity").ToString))
            sprPLComp_Sheet1.Cells(155, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveFairValue")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveFairValue").ToString))
            sprPLComp_Sheet1.Cells(156, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveShare")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveShare").ToString))
            sprPLComp_Sheet1.Cells(157, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveOtherExpenses")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveOtherExpenses").ToString))
            sprPLComp_Sheet1.Cells(158, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveIncomeTax")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveIncomeTax").ToString))
            ' The second comprehensive group runs from row 161 to row 166 and matches the field
            ' names in the first group only partly. Its last two rows take the fields with the 2
            ' suffix.
            sprPLComp_Sheet1.Cells(161, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveExchange")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveExchange").ToString))
            sprPLComp_Sheet1.Cells(162, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveDebit")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveDebit").ToString))
            sprPLComp_Sheet1.Cells(163, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveEffective")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveEffective").ToString))
            sprPLComp_Sheet1.Cells(164, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveOCIShare")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveOCIShare").ToString))
            sprPLComp_Sheet1.Cells(165, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveOtherExpenses2")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveOtherExpenses2").ToString))
            sprPLComp_Sheet1.Cells(166, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("ComprehensiveIncomeTax2")) = True, 0, dtPLschedule.Rows(0).Item("ComprehensiveIncomeTax2").ToString))

            ' The final four fields go to rows 170 to 173, after rows 167 to 169 are skipped. This
            ' is the last write, so if a column named here is missing only these rows are left
            ' unchanged when Item throws.
            sprPLComp_Sheet1.Cells(170, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RegularBookGrossReceipt")) = True, 0, dtPLschedule.Rows(0).Item("RegularBookGrossReceipt").ToString))
            sprPLComp_Sheet1.Cells(171, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RegularBookGrossProfit")) = True, 0, dtPLschedule.Rows(0).Item("RegularBookGrossProfit").ToString))
            sprPLComp_Sheet1.Cells(172, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RegularBookExpenses")) = True, 0, dtPLschedule.Rows(0).Item("RegularBookExpenses").ToString))
            sprPLComp_Sheet1.Cells(173, j).Text = Val(IIf(IsDBNull(dtPLschedule.Rows(0).Item("RegularBookNetProfit")) = True, 0, dtPLschedule.Rows(0).Item("RegularBookNetProfit").ToString))

        End If
    End Sub

End Class
