' Fills the company profit-and-loss grid sprPLComp_Sheet1 from the FinPLCompany table, one column
' per financial year. LoadPLCompany picks the target column from the year it is given. It then
' queries records for the current assessee, that year and the business chosen in cboBusinessPL,
' and copies each database field into a fixed row of that column as a number. When no record
' exists, it fills only the depreciation row, from PopulateDepreciationValue. After loading a year
' other than DorraRex.strPreFY, it also loads the previous year, either by calling itself or
' through LoadPRYearDataComp. So one call normally fills two columns and overwrites the form-level
' col and StrSql fields along the way.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports BLL = ProIT.TaxPlanner.Classes
Imports System.Math
Imports DITWebLibrary
Imports ElvaTec
Imports BriteRex.API21
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' StrFY both chooses the column and filters the query. It must be spelled exactly as stored in
    ''' FinPLCompany.FY and in DorraRex.strPreFY, because both comparisons are plain string
    ''' equality.
    ''' </summary>
    Sub LoadPLCompany(ByVal StrFY As String)
        ' col is a form-level field, not a local. Every cell write below uses the column chosen
        ' here, and so does any code that reads col after this method returns. After a call that
        ' recurses into the previous year, col is left at 7.
        If StrFY = DorraRex.strPreFY Then
            ' Column 7 receives the year held in DorraRex.strPreFY.
            col = 7
        Else
            ' Any year other than strPreFY goes to column 6.
            col = 6
        End If
        ' The year and the business name have their single quotes doubled, so a name such as
        ' Owner's Shop becomes Owner''s Shop inside the quoted literal. The assessee number is
        ' compared as a quoted string built with ToString.
        StrSql = "Select * from FinPLCompany where AssesseeNo='" & DorraRex.intAssesseeNo.ToString & "'" & " and FY='" & StrFY.ToString.Replace("'", "''") & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"
        ' The row count of this table decides the path below: either every mapped cell is filled
        ' from the stored record, or only the depreciation row is computed.
        Dim RsPLComp As DataTable = Connect.GetTable(StrSql)
        If RsPLComp.Rows.Count > 0 Then
            ' Every matching record writes to the same cells of the same column. If more than one
            ' record exists for this assessee, year and business, the last one returned wins; with
            ' a single record the loop runs once.
            For intRow As Integer = 0 To RsPLComp.Rows.Count - 1
                ' Each field follows one pattern. A DBNull becomes 0; anything else becomes text
                ' parsed by Val, which reads leading digits with a period as the decimal point and
                ' stops at the first other character. For example, 1500.75 stays 1500.75, 12,500
                ' becomes 12, and an empty string becomes 0. IIf evaluates both branches, which
                ' does no harm here. The resulting Double is assigned to Text, so the cell
                ' receives its string form. A field name missing from the table makes the indexer
                ' throw.
                sprPLComp_Sheet1.Cells(2, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("GrossReceiptSales")), 0, RsPLComp.Rows(intRow)("GrossReceiptSales").ToString))
                sprPLComp_Sheet1.Cells(3, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("GrossReceiptService")), 0, RsPLComp.Rows(intRow)("GrossReceiptService").ToString))
                sprPLComp_Sheet1.Cells(4, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("GrossReceiptRevenue")), 0, RsPLComp.Rows(intRow)("GrossReceiptRevenue").ToString))
                sprPLComp_Sheet1.Cells(5, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("GrossReceiptInterest")), 0, RsPLComp.Rows(intRow)("GrossReceiptInterest").ToString))
                sprPLComp_Sheet1.Cells(6, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("GrossReceiptFinancial")), 0, RsPLComp.Rows(intRow)("GrossReceiptFinancial").ToString))
                ' Rows are fixed positions in the sheet layout, not looked up by label. Rows 7 and
                ' 8 are not written here, nor are later gaps such as 17 to 19 or 30 and 31.
                ' Inserting or moving a row in the grid design means renumbering every index after
                ' it.
                sprPLComp_Sheet1.Cells(9, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("UnionExciseDuties")), 0, RsPLComp.Rows(intRow)("UnionExciseDuties").ToString))
                sprPLComp_Sheet1.Cells(10, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ServiceTax")), 0, RsPLComp.Rows(intRow)("ServiceTax").ToString))
                sprPLComp_Sheet1.Cells(11, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("VAT")), 0, RsPLComp.Rows(intRow)("VAT").ToString))
                sprPLComp_Sheet1.Cells(12, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CGST")), 0, RsPLComp.Rows(intRow)("CGST").ToString))
                sprPLComp_Sheet1.Cells(13, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("SGST")), 0, RsPLComp.Rows(intRow)("SGST").ToString))
                sprPLComp_Sheet1.Cells(14, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("IGST")), 0, RsPLComp.Rows(intRow)("IGST").ToString))
                sprPLComp_Sheet1.Cells(15, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("UGST")), 0, RsPLComp.Rows(intRow)("UGST").ToString))
                sprPLComp_Sheet1.Cells(16, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AnyOtherDuty")), 0, RsPLComp.Rows(intRow)("AnyOtherDuty").ToString))
                ' Rows 20 to 29 continue after the gap at 17 to 19. This method leaves any row not
                ' listed here unchanged, so totals or captions in the gaps depend on other code.
                sprPLComp_Sheet1.Cells(20, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Interest")), 0, RsPLComp.Rows(intRow)("Interest").ToString))
                sprPLComp_Sheet1.Cells(21, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Dividend")), 0, RsPLComp.Rows(intRow)("Dividend").ToString))
                sprPLComp_Sheet1.Cells(22, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfitOnSaleOfFixedAsset")), 0, RsPLComp.Rows(intRow)("ProfitOnSaleOfFixedAsset").ToString))
                sprPLComp_Sheet1.Cells(23, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfitOnSaleOnInvest")), 0, RsPLComp.Rows(intRow)("ProfitOnSaleOnInvest").ToString))
                sprPLComp_Sheet1.Cells(24, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfitOnSaleOfOtherInvestment")), 0, RsPLComp.Rows(intRow)("ProfitOnSaleOfOtherInvestment").ToString))
                sprPLComp_Sheet1.Cells(25, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Rent")), 0, RsPLComp.Rows(intRow)("Rent").ToString))
                sprPLComp_Sheet1.Cells(26, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CommissionOthIncome")), 0, RsPLComp.Rows(intRow)("CommissionOthIncome").ToString))
                sprPLComp_Sheet1.Cells(27, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfitOnCurrencyFluctuation")), 0, RsPLComp.Rows(intRow)("ProfitOnCurrencyFluctuation").ToString))
                sprPLComp_Sheet1.Cells(28, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AgricultureIncome")), 0, RsPLComp.Rows(intRow)("AgricultureIncome").ToString))
                sprPLComp_Sheet1.Cells(29, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AnyOtherIncome")), 0, RsPLComp.Rows(intRow)("AnyOtherIncome").ToString))
                ' Closing stock lands in rows 32 to 34, before opening stock in rows 38 to 40.
                ' Match each line by its field name rather than assuming sheet order follows the
                ' table's column order.
                sprPLComp_Sheet1.Cells(32, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ClosingStock")), 0, RsPLComp.Rows(intRow)("ClosingStock").ToString))
                sprPLComp_Sheet1.Cells(33, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ClosingStockWorkInProgress")), 0, RsPLComp.Rows(intRow)("ClosingStockWorkInProgress").ToString))
                sprPLComp_Sheet1.Cells(34, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ClosingStockFinishedGood")), 0, RsPLComp.Rows(intRow)("ClosingStockFinishedGood").ToString))
                sprPLComp_Sheet1.Cells(38, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("OpeningStock")), 0, RsPLComp.Rows(intRow)("OpeningStock").ToString))
                sprPLComp_Sheet1.Cells(39, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("OpeningStockWorkInProgress")), 0, RsPLComp.Rows(intRow)("OpeningStockWorkInProgress").ToString))
                sprPLComp_Sheet1.Cells(40, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("OpeningStockFinishedGood")), 0, RsPLComp.Rows(intRow)("OpeningStockFinishedGood").ToString))
                sprPLComp_Sheet1.Cells(42, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Purchases")), 0, RsPLComp.Rows(intRow)("Purchases").ToString))
                ' Rows 44 to 54 take the duties and taxes recorded against purchases. Row 43,
                ' between Purchases and these, is not written.
                sprPLComp_Sheet1.Cells(44, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CustomDuty")), 0, RsPLComp.Rows(intRow)("CustomDuty").ToString))
                sprPLComp_Sheet1.Cells(45, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CounterVailingDuty")), 0, RsPLComp.Rows(intRow)("CounterVailingDuty").ToString))
                sprPLComp_Sheet1.Cells(46, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("SpecialAdditionalDuty")), 0, RsPLComp.Rows(intRow)("SpecialAdditionalDuty").ToString))
                sprPLComp_Sheet1.Cells(47, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("UnionExciseDutyOnPurchase")), 0, RsPLComp.Rows(intRow)("UnionExciseDutyOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(48, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ServiceTaxOnPurchase")), 0, RsPLComp.Rows(intRow)("ServiceTaxOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(49, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("VATOnPurchase")), 0, RsPLComp.Rows(intRow)("VATOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(50, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CGSTOnPurchase")), 0, RsPLComp.Rows(intRow)("CGSTOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(51, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("SGSTOnPurchase")), 0, RsPLComp.Rows(intRow)("SGSTOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(52, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("IGSTOnPurchase")), 0, RsPLComp.Rows(intRow)("IGSTOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(53, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("UGSTOnPurchase")), 0, RsPLComp.Rows(intRow)("UGSTOnPurchase").ToString))
                sprPLComp_Sheet1.Cells(54, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AnyOtherTaxPaid")), 0, RsPLComp.Rows(intRow)("AnyOtherTaxPaid").ToString))
                sprPLComp_Sheet1.Cells(56, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Freight")), 0, RsPLComp.Rows(intRow)("Freight").ToString))
                sprPLComp_Sheet1.Cells(57, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Consumption")), 0, RsPLComp.Rows(intRow)("Consumption").ToString))
                sprPLComp_Sheet1.Cells(58, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("PowerAndFuel")), 0, RsPLComp.Rows(intRow)("PowerAndFuel").ToString))
                ' The Rents field at row 59 is a different column from Rent at row 40. Keep the
                ' two apart when renaming or remapping fields.
                sprPLComp_Sheet1.Cells(59, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Rents")), 0, RsPLComp.Rows(intRow)("Rents").ToString))
                sprPLComp_Sheet1.Cells(60, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RepairsToBuilding")), 0, RsPLComp.Rows(intRow)("RepairsToBuilding").ToString))
                sprPLComp_Sheet1.Cells(61, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RepairsToMachinery")), 0, RsPLComp.Rows(intRow)("RepairsToMachinery").ToString))
                sprPLComp_Sheet1.Cells(63, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("SalaryAndWages")), 0, RsPLComp.Rows(intRow)("SalaryAndWages").ToString))
                sprPLComp_Sheet1.Cells(64, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Bonus")), 0, RsPLComp.Rows(intRow)("Bonus").ToString))
                sprPLComp_Sheet1.Cells(65, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Reimbursement")), 0, RsPLComp.Rows(intRow)("Reimbursement").ToString))
                sprPLComp_Sheet1.Cells(66, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("LeaveEncashment")), 0, RsPLComp.Rows(intRow)("LeaveEncashment").ToString))
                sprPLComp_Sheet1.Cells(67, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("LeaveTravelBenefit")), 0, RsPLComp.Rows(intRow)("LeaveTravelBenefit").ToString))
                sprPLComp_Sheet1.Cells(68, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ContributionToSuperAnnuation")), 0, RsPLComp.Rows(intRow)("ContributionToSuperAnnuation").ToString))
                sprPLComp_Sheet1.Cells(69, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ContributionToRecgPF")), 0, RsPLComp.Rows(intRow)("ContributionToRecgPF").ToString))
                sprPLComp_Sheet1.Cells(70, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ContributionToGradutyFund")), 0, RsPLComp.Rows(intRow)("ContributionToGradutyFund").ToString))
                sprPLComp_Sheet1.Cells(71, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ContributionToOtherFund")), 0, RsPLComp.Rows(intRow)("ContributionToOtherFund").ToString))
                sprPLComp_Sheet1.Cells(72, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AnyOtherBenefit")), 0, RsPLComp.Rows(intRow)("AnyOtherBenefit").ToString))
                ' FBTPaid is the only field read without the DBNull guard. A null still ends up as
                ' 0, because DBNull turns into an empty string and Val of an empty string is 0.
                sprPLComp_Sheet1.Cells(75, col).Text = Val(RsPLComp.Rows(intRow)("FBTPaid").ToString)
                ' Row 74 is not stored in the table. It is derived from the amount just written to
                ' row 75: 1500 gives Yes and 0 gives No. This depends on row 75 being written
                ' first in the same pass.
                If Val(sprPLComp_Sheet1.Cells(75, col).Value > 0) <> 0 Then
                    sprPLComp_Sheet1.Cells(74, col).Text = "Yes"
                Else
                    sprPLComp_Sheet1.Cells(74, col).Text = "No"
                End If
                ' Rows 77 to 80 follow the flag at 74 and the amount at 75; row 76 is skipped.
                sprPLComp_Sheet1.Cells(77, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("MedicalInsurance")), 0, RsPLComp.Rows(intRow)("MedicalInsurance").ToString))
                sprPLComp_Sheet1.Cells(78, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("LIP")), 0, RsPLComp.Rows(intRow)("LIP").ToString))
                sprPLComp_Sheet1.Cells(79, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("KeyMansInsurance")), 0, RsPLComp.Rows(intRow)("KeyMansInsurance").ToString))
                sprPLComp_Sheet1.Cells(80, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("OtherInsurance")), 0, RsPLComp.Rows(intRow)("OtherInsurance").ToString))
                sprPLComp_Sheet1.Cells(82, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("WorkExpences")), 0, RsPLComp.Rows(intRow)("WorkExpences").ToString))
                sprPLComp_Sheet1.Cells(83, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Entertainment")), 0, RsPLComp.Rows(intRow)("Entertainment").ToString))
                sprPLComp_Sheet1.Cells(84, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Hospitality")), 0, RsPLComp.Rows(intRow)("Hospitality").ToString))
                sprPLComp_Sheet1.Cells(85, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Conference")), 0, RsPLComp.Rows(intRow)("Conference").ToString))
                sprPLComp_Sheet1.Cells(86, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("SalesAndPromotion")), 0, RsPLComp.Rows(intRow)("SalesAndPromotion").ToString))
                sprPLComp_Sheet1.Cells(87, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Advertisement")), 0, RsPLComp.Rows(intRow)("Advertisement").ToString))
                sprPLComp_Sheet1.Cells(89, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Commission")), 0, RsPLComp.Rows(intRow)("Commission").ToString))
                sprPLComp_Sheet1.Cells(90, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CommissionOthers")), 0, RsPLComp.Rows(intRow)("CommissionOthers").ToString))
                ' Royalty and professional fees come as pairs at 93/94 and 97/98. Rows 95, 96 and
                ' 99 are not written.
                sprPLComp_Sheet1.Cells(93, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RoyaltyNonResident")), 0, RsPLComp.Rows(intRow)("RoyaltyNonResident").ToString))
                sprPLComp_Sheet1.Cells(94, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RoyaltyOthers")), 0, RsPLComp.Rows(intRow)("RoyaltyOthers").ToString))
                sprPLComp_Sheet1.Cells(97, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfessionalNonResident")), 0, RsPLComp.Rows(intRow)("ProfessionalNonResident").ToString))
                sprPLComp_Sheet1.Cells(98, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfessionalOthers")), 0, RsPLComp.Rows(intRow)("ProfessionalOthers").ToString))
                sprPLComp_Sheet1.Cells(100, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("HotelBoarding")), 0, RsPLComp.Rows(intRow)("HotelBoarding").ToString))
                sprPLComp_Sheet1.Cells(101, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("TravelingExpences")), 0, RsPLComp.Rows(intRow)("TravelingExpences").ToString))
                sprPLComp_Sheet1.Cells(102, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("TravelingExpencesInclude")), 0, RsPLComp.Rows(intRow)("TravelingExpencesInclude").ToString))
                sprPLComp_Sheet1.Cells(103, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ConveyanceExpences")), 0, RsPLComp.Rows(intRow)("ConveyanceExpences").ToString))
                sprPLComp_Sheet1.Cells(104, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("TelephoneExpences")), 0, RsPLComp.Rows(intRow)("TelephoneExpences").ToString))
                sprPLComp_Sheet1.Cells(105, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("GuestHouseExpences")), 0, RsPLComp.Rows(intRow)("GuestHouseExpences").ToString))
                sprPLComp_Sheet1.Cells(106, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ClubExpences")), 0, RsPLComp.Rows(intRow)("ClubExpences").ToString))
                sprPLComp_Sheet1.Cells(107, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("FestivalCelebrationExpences")), 0, RsPLComp.Rows(intRow)("FestivalCelebrationExpences").ToString))
                sprPLComp_Sheet1.Cells(108, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ScholarShip")), 0, RsPLComp.Rows(intRow)("ScholarShip").ToString))
                sprPLComp_Sheet1.Cells(109, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Gift")), 0, RsPLComp.Rows(intRow)("Gift").ToString))
                sprPLComp_Sheet1.Cells(110, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Donation")), 0, RsPLComp.Rows(intRow)("Donation").ToString))
                ' Taxes paid occupy rows 112 to 120. CessPaid sits at 115 between VAT and CGST and
                ' has no counterpart among the duty rows 9 to 16.
                sprPLComp_Sheet1.Cells(112, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("UnionExciseDutyTaxPaid")), 0, RsPLComp.Rows(intRow)("UnionExciseDutyTaxPaid").ToString))
                sprPLComp_Sheet1.Cells(113, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ServiceTaxPaid")), 0, RsPLComp.Rows(intRow)("ServiceTaxPaid").ToString))
                sprPLComp_Sheet1.Cells(114, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("VATPaid")), 0, RsPLComp.Rows(intRow)("VATPaid").ToString))
                sprPLComp_Sheet1.Cells(115, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CessPaid")), 0, RsPLComp.Rows(intRow)("CessPaid").ToString))
                sprPLComp_Sheet1.Cells(116, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("CGSTPaid")), 0, RsPLComp.Rows(intRow)("CGSTPaid").ToString))
                sprPLComp_Sheet1.Cells(117, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("SGSTPaid")), 0, RsPLComp.Rows(intRow)("SGSTPaid").ToString))
                sprPLComp_Sheet1.Cells(118, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("IGSTPaid")), 0, RsPLComp.Rows(intRow)("IGSTPaid").ToString))
                sprPLComp_Sheet1.Cells(119, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("UGSTPaid")), 0, RsPLComp.Rows(intRow)("UGSTPaid").ToString))
                sprPLComp_Sheet1.Cells(120, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AnyOtherRatePaid")), 0, RsPLComp.Rows(intRow)("AnyOtherRatePaid").ToString))
                sprPLComp_Sheet1.Cells(122, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AuditFee")), 0, RsPLComp.Rows(intRow)("AuditFee").ToString))
                sprPLComp_Sheet1.Cells(123, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("OtherExpences")), 0, RsPLComp.Rows(intRow)("OtherExpences").ToString))
                sprPLComp_Sheet1.Cells(124, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("BadDebts")), 0, RsPLComp.Rows(intRow)("BadDebts").ToString))
                sprPLComp_Sheet1.Cells(125, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("BadDebtsMoreThanLakh")), 0, RsPLComp.Rows(intRow)("BadDebtsMoreThanLakh").ToString))
                sprPLComp_Sheet1.Cells(126, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("BadDebtsLessThanLakh")), 0, RsPLComp.Rows(intRow)("BadDebtsLessThanLakh").ToString))
                sprPLComp_Sheet1.Cells(128, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProvisionForBadDebts")), 0, RsPLComp.Rows(intRow)("ProvisionForBadDebts").ToString))
                sprPLComp_Sheet1.Cells(129, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("OtherProvision")), 0, RsPLComp.Rows(intRow)("OtherProvision").ToString))
                sprPLComp_Sheet1.Cells(132, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("InterestAmount")), 0, RsPLComp.Rows(intRow)("InterestAmount").ToString))
                sprPLComp_Sheet1.Cells(133, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("InterestOthers")), 0, RsPLComp.Rows(intRow)("InterestOthers").ToString))
                ' Row 135 is the same cell the empty-table branch fills from
                ' PopulateDepreciationValue. Whenever a record exists, its stored figure (or 0 for
                ' a null) is shown instead of the computed one.
                sprPLComp_Sheet1.Cells(135, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("DepreciationAmount")), 0, RsPLComp.Rows(intRow)("DepreciationAmount").ToString))
                sprPLComp_Sheet1.Cells(137, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProvisionForCurrentTax")), 0, RsPLComp.Rows(intRow)("ProvisionForCurrentTax").ToString))
                sprPLComp_Sheet1.Cells(138, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("ProfitForDeferredTax")), 0, RsPLComp.Rows(intRow)("ProfitForDeferredTax").ToString))
                ' BalanceBFFromPreviousYear at row 140 comes from this year's own record, not from
                ' the previous-year column loaded afterwards.
                sprPLComp_Sheet1.Cells(140, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("BalanceBFFromPreviousYear")), 0, RsPLComp.Rows(intRow)("BalanceBFFromPreviousYear").ToString))
                sprPLComp_Sheet1.Cells(143, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("TransferToReserveSurplus")), 0, RsPLComp.Rows(intRow)("TransferToReserveSurplus").ToString))
                sprPLComp_Sheet1.Cells(144, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("Proposeddividend")), 0, RsPLComp.Rows(intRow)("Proposeddividend").ToString))
                sprPLComp_Sheet1.Cells(145, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("taxondividend")), 0, RsPLComp.Rows(intRow)("taxondividend").ToString))
                sprPLComp_Sheet1.Cells(146, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("taxondividendearlyyrs")), 0, RsPLComp.Rows(intRow)("taxondividendearlyyrs").ToString))
                sprPLComp_Sheet1.Cells(147, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("AnyOtherApp")), 0, RsPLComp.Rows(intRow)("AnyOtherApp").ToString))
                ' Rows 151 to 154 are the last mapped rows. Rows 148 to 150 in between are left as
                ' they were.
                sprPLComp_Sheet1.Cells(151, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RegularBookGrossReceipt")), 0, RsPLComp.Rows(intRow)("RegularBookGrossReceipt").ToString))
                sprPLComp_Sheet1.Cells(152, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RegularBookGrossProfit")), 0, RsPLComp.Rows(intRow)("RegularBookGrossProfit").ToString))
                sprPLComp_Sheet1.Cells(153, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RegularBookExpenses")), 0, RsPLComp.Rows(intRow)("RegularBookExpenses").ToString))
                sprPLComp_Sheet1.Cells(154, col).Text = Val(IIf(IsDBNull(RsPLComp.Rows(intRow)("RegularBookNetProfit")), 0, RsPLComp.Rows(intRow)("RegularBookNetProfit").ToString))
            Next
        Else
            ' With no stored record, only row 135 is set, through Value rather than Text, to Val
            ' of whatever PopulateDepreciationValue returns for this year. Every other cell in the
            ' column keeps its earlier contents unless other code clears it, so figures from an
            ' earlier load or business remain visible.
            sprPLComp_Sheet1.Cells(135, col).Value = Val(PopulateDepreciationValue(StrFY.ToString))
        End If
        ' After the requested year, the previous year's column is filled too. The recursion stops
        ' after one level because the nested call passes strPreFY, so this test is false there.
        ' For example, a call with the current year writes column 6, then LoadPLCompany(strPreFY)
        ' writes column 7 and returns. A call made directly with strPreFY writes only column 7.
        If StrFY <> DorraRex.strPreFY Then
            ' For this one previous-year value, LoadPRYearDataComp is called instead of repeating
            ' this query. col still holds 6 when it runs.
            If DorraRex.strPreFY = "2013-14" Then
                LoadPRYearDataComp()
            Else
                ' The nested call reuses cboBusinessPL.Text, so both columns come from the same
                ' business. It overwrites StrSql and col, leaving col at 7 when control returns to
                ' the caller.
                LoadPLCompany(DorraRex.strPreFY)
            End If
        End If
    End Sub
End Class
