Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    'Load PL data of HUF -Individual with any number of Business
    Public Sub LoadPLIndOrHUF(ByVal StrFY As String)
        ' Fills one year's column from the saved profit-and-loss row for the selected business.
        ' When called for a year other than strPreFY, it then loads the previous year too. The
        ' second call passes strPreFY, so it takes the Exit Sub branch and the chain stops after
        ' two years.
        Dim dtbl As DataTable

        ' Apostrophes in the business name are doubled so that a name containing one does not end
        ' the SQL string literal early.
        StrSql = "Select * from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & StrFY.ToString & "' and BusinessName='" & Replace(cboBusinessPL.Text, "'", "''") & "'"
        dtbl = GetTable(StrSql)

        ' Exact string match. Any other FY value is treated as the current year and written to
        ' column 6.
        If StrFY = strPreFY Then
            col = 7
        Else
            col = 6
        End If

        ' Only the first matching row is read; any further rows for the same assessee, year and
        ' business are ignored. The row numbers below are fixed positions in the sheet layout, so
        ' inserting or moving a sheet row means renumbering every cell that follows it.
        If dtbl.Rows.Count > 0 Then
            'Sales
            sprPLAccountInd_Sheet1.Cells(2, col).Text = Val(dtbl.Rows(0)("Salesofgoods").ToString) 'Sales of traded goods
            sprPLAccountInd_Sheet1.Cells(3, col).Text = Val(dtbl.Rows(0)("Salesofservices").ToString) 'Sales of services
            sprPLAccountInd_Sheet1.Cells(4, col).Text = Val(dtbl.Rows(0)("Otheroperating").ToString) 'Sales Other operating
            sprPLAccountInd_Sheet1.Cells(6, col).Text = Val(dtbl.Rows(0)("GrossProfession").ToString) 'Gross receipt resulting from profession

            'Union Excise Duties
            sprPLAccountInd_Sheet1.Cells(8, col).Text = Val(dtbl.Rows(0)("UnionExciseDuties").ToString) 'Union Excise Duties
            sprPLAccountInd_Sheet1.Cells(9, col).Text = Val(dtbl.Rows(0)("ServiceTax").ToString) 'Service Tax
            sprPLAccountInd_Sheet1.Cells(10, col).Text = Val(dtbl.Rows(0)("VAT").ToString) 'VAT
            sprPLAccountInd_Sheet1.Cells(11, col).Text = Val(dtbl.Rows(0)("CGST").ToString) 'CGST
            sprPLAccountInd_Sheet1.Cells(12, col).Text = Val(dtbl.Rows(0)("SGST").ToString) 'SGST
            sprPLAccountInd_Sheet1.Cells(13, col).Text = Val(dtbl.Rows(0)("IGST").ToString) 'IGST
            sprPLAccountInd_Sheet1.Cells(14, col).Text = Val(dtbl.Rows(0)("UGST").ToString) 'UGST
            sprPLAccountInd_Sheet1.Cells(15, col).Text = Val(dtbl.Rows(0)("AnyOtherDuty").ToString) 'Any other duty

            sprPLAccountInd_Sheet1.Cells(19, col).Text = Val(dtbl.Rows(0)("Rent").ToString) 'Rent
            sprPLAccountInd_Sheet1.Cells(20, col).Text = Val(dtbl.Rows(0)("CommissionOthIncome").ToString) 'Commission (other than included in gross sales proceeds)
            sprPLAccountInd_Sheet1.Cells(21, col).Text = Val(dtbl.Rows(0)("Dividend").ToString) 'Dividend
            sprPLAccountInd_Sheet1.Cells(22, col).Text = Val(dtbl.Rows(0)("Interest").ToString) 'Interest
            sprPLAccountInd_Sheet1.Cells(23, col).Text = Val(dtbl.Rows(0)("ProfitOnSaleOfFixedAsset").ToString) 'Profit on sale of fixed asset
            sprPLAccountInd_Sheet1.Cells(24, col).Text = Val(dtbl.Rows(0)("ProfitOnSaleOnInvest").ToString) 'Profit on sale of shares of a body corporate (held for less than twelve months)
            sprPLAccountInd_Sheet1.Cells(25, col).Text = Val(dtbl.Rows(0)("ProfitOnSaleOfOtherInvestment").ToString) 'Profit on sale of other investment (held for less than twelwe months)
            sprPLAccountInd_Sheet1.Cells(26, col).Text = Val(dtbl.Rows(0)("ProfitOnCurrencyFluctuation").ToString) 'Gain on account of foreign exchange fluctuation
            sprPLAccountInd_Sheet1.Cells(27, col).Text = Val(dtbl.Rows(0)("AgricultureIncome").ToString) 'Income from agricultural activity (if not separately assessed by State Agriculture Income Tax)

            sprPLAccountInd_Sheet1.Cells(28, col).Text = Val(dtbl.Rows(0)("AnyOtherIncome").ToString) 'Any other income

            'OPENING CLOSING STOCK
            sprPLAccountInd_Sheet1.Cells(31, col).Text = Val(dtbl.Rows(0)("ClosingStockRawMaterial").ToString) 'Raw Material
            sprPLAccountInd_Sheet1.Cells(32, col).Text = Val(dtbl.Rows(0)("ClosingStockWork").ToString) 'Work in progress
            sprPLAccountInd_Sheet1.Cells(33, col).Text = Val(dtbl.Rows(0)("ClosingStockFinished").ToString) 'Finished good

            sprPLAccountInd_Sheet1.Cells(37, col).Text = Val(dtbl.Rows(0)("OpeningStockRawMaterial").ToString) 'Raw Material
            sprPLAccountInd_Sheet1.Cells(38, col).Text = Val(dtbl.Rows(0)("OpeningStockWork").ToString) 'Work in progress
            sprPLAccountInd_Sheet1.Cells(39, col).Text = Val(dtbl.Rows(0)("OpeningStockFinished").ToString) 'Finished good

            sprPLAccountInd_Sheet1.Cells(41, col).Text = Val(dtbl.Rows(0)("Purchases").ToString) 'Purchases (Net of refunds)

            sprPLAccountInd_Sheet1.Cells(43, col).Text = Val(dtbl.Rows(0)("CustomDuty").ToString) 'Custom Duty
            sprPLAccountInd_Sheet1.Cells(44, col).Text = Val(dtbl.Rows(0)("CounterVailingDuty").ToString) 'Counter Vailing Duty
            sprPLAccountInd_Sheet1.Cells(45, col).Text = Val(dtbl.Rows(0)("SpecialAdditionalDuty").ToString) 'Special Additional Duty of Customs
            sprPLAccountInd_Sheet1.Cells(46, col).Text = Val(dtbl.Rows(0)("UnionExciseDutyOnPurchase").ToString) 'Union Excise Duty
            sprPLAccountInd_Sheet1.Cells(47, col).Text = Val(dtbl.Rows(0)("ServiceTaxOnPurchase").ToString) 'Service Tax
            sprPLAccountInd_Sheet1.Cells(48, col).Text = Val(dtbl.Rows(0)("VATOnPurchase").ToString) 'VAT
            sprPLAccountInd_Sheet1.Cells(49, col).Text = Val(dtbl.Rows(0)("CGSTOnPurchase").ToString) 'CGST
            sprPLAccountInd_Sheet1.Cells(50, col).Text = Val(dtbl.Rows(0)("SGSTOnPurchase").ToString) 'SGST
            sprPLAccountInd_Sheet1.Cells(51, col).Text = Val(dtbl.Rows(0)("IGSTOnPurchase").ToString) 'IGST
            sprPLAccountInd_Sheet1.Cells(52, col).Text = Val(dtbl.Rows(0)("UGSTOnPurchase").ToString) 'UGST
            sprPLAccountInd_Sheet1.Cells(53, col).Text = Val(dtbl.Rows(0)("AnyOtherTaxPaid").ToString) 'Any other tax paid


            sprPLAccountInd_Sheet1.Cells(55, col).Text = Val(dtbl.Rows(0)("Freight").ToString) 'Freight and carriage inward
            sprPLAccountInd_Sheet1.Cells(56, col).Text = Val(dtbl.Rows(0)("Consumption").ToString) 'Consumption of stores and spare parts
            sprPLAccountInd_Sheet1.Cells(57, col).Text = Val(dtbl.Rows(0)("PowerAndFuel").ToString) 'Power and fuel
            sprPLAccountInd_Sheet1.Cells(58, col).Text = Val(dtbl.Rows(0)("Rents").ToString) 'Rent
            sprPLAccountInd_Sheet1.Cells(59, col).Text = Val(dtbl.Rows(0)("RepairsToBuilding").ToString) 'Repairs to buldings
            sprPLAccountInd_Sheet1.Cells(60, col).Text = Val(dtbl.Rows(0)("RepairsToMachinery").ToString) 'Repairs to machinery
            'EMPLOYEE REMUNERATION AND BENEFERIT
            sprPLAccountInd_Sheet1.Cells(62, col).Text = Val(dtbl.Rows(0)("SalaryAndWages").ToString) 'Salary and wages
            sprPLAccountInd_Sheet1.Cells(63, col).Text = Val(dtbl.Rows(0)("Bonus").ToString) 'Bonus/commission
            sprPLAccountInd_Sheet1.Cells(64, col).Text = Val(dtbl.Rows(0)("Reimbursement").ToString) 'Reimbursement of medical expenditure
            sprPLAccountInd_Sheet1.Cells(65, col).Text = Val(dtbl.Rows(0)("LeaveEncashment").ToString) 'Encashment of leave
            sprPLAccountInd_Sheet1.Cells(66, col).Text = Val(dtbl.Rows(0)("LeaveTravelBenefit").ToString) 'Leave travel benefit
            sprPLAccountInd_Sheet1.Cells(67, col).Text = Val(dtbl.Rows(0)("ContributionToSuperAnnuation").ToString) 'Contribution to super annuation
            sprPLAccountInd_Sheet1.Cells(68, col).Text = Val(dtbl.Rows(0)("ContributionToRecgPF").ToString) 'Contribution to recognised PF
            sprPLAccountInd_Sheet1.Cells(69, col).Text = Val(dtbl.Rows(0)("ContributionToGradutyFund").ToString) 'Contribution to graduty fund
            sprPLAccountInd_Sheet1.Cells(70, col).Text = Val(dtbl.Rows(0)("ContributionToOtherFund").ToString) 'Contribution to other fund
            sprPLAccountInd_Sheet1.Cells(71, col).Text = Val(dtbl.Rows(0)("AnyOtherBenefit").ToString) 'Any other benefit
            ' Not passed through Val, so the Yes/No text is kept as stored, and a null field gives
            ' an empty cell instead of 0.
            sprPLAccountInd_Sheet1.Cells(73, col).Text = dtbl.Rows(0)("CompenstionYesNo").ToString 'Any provision for payment of compensation on voluntary retirement scheme
            ' Also kept as raw text, so this cell stays blank rather than 0 when no amount was
            ' saved.
            sprPLAccountInd_Sheet1.Cells(74, col).Text = dtbl.Rows(0)("AmountIfYes").ToString 'Amount, if Yes

            sprPLAccountInd_Sheet1.Cells(76, col).Text = Val(dtbl.Rows(0)("MedicalInsurance").ToString) 'Medical insurance
            sprPLAccountInd_Sheet1.Cells(77, col).Text = Val(dtbl.Rows(0)("LIP").ToString) 'Life insurance premium
            sprPLAccountInd_Sheet1.Cells(78, col).Text = Val(dtbl.Rows(0)("KeyMansInsurance").ToString) 'Key mans insurance
            sprPLAccountInd_Sheet1.Cells(79, col).Text = Val(dtbl.Rows(0)("OtherInsurance").ToString) 'Other insurance
            sprPLAccountInd_Sheet1.Cells(81, col).Text = Val(dtbl.Rows(0)("WorkExpences").ToString) 'Expenses by work
            sprPLAccountInd_Sheet1.Cells(82, col).Text = Val(dtbl.Rows(0)("Entertainment").ToString) 'Entertainment
            sprPLAccountInd_Sheet1.Cells(83, col).Text = Val(dtbl.Rows(0)("Hospitality").ToString) 'Hospitality
            sprPLAccountInd_Sheet1.Cells(84, col).Text = Val(dtbl.Rows(0)("Conference").ToString) 'Conference
            sprPLAccountInd_Sheet1.Cells(85, col).Text = Val(dtbl.Rows(0)("SalesAndPromotion").ToString) 'Sales and promotion
            sprPLAccountInd_Sheet1.Cells(86, col).Text = Val(dtbl.Rows(0)("Advertisement").ToString) 'Advertisement

            sprPLAccountInd_Sheet1.Cells(88, col).Text = Val(dtbl.Rows(0)("CommissionPaid").ToString) 'Commission paid-sales
            sprPLAccountInd_Sheet1.Cells(89, col).Text = Val(dtbl.Rows(0)("CommissionOthers").ToString) 'Others

            sprPLAccountInd_Sheet1.Cells(92, col).Text = Val(dtbl.Rows(0)("RoyaltyPaid").ToString) 'Paid for use as capital work in progress and trading
            sprPLAccountInd_Sheet1.Cells(93, col).Text = Val(dtbl.Rows(0)("RoyaltyWork").ToString) 'Paid to others for profession or occupation not on capital account and not for use as work in
            sprPLAccountInd_Sheet1.Cells(96, col).Text = Val(dtbl.Rows(0)("ProfesionalPaid").ToString) 'Professional/consultancy fee
            sprPLAccountInd_Sheet1.Cells(97, col).Text = Val(dtbl.Rows(0)("ProfesionalWork").ToString) 'Consultants fee expenses for the purpose of profession
            sprPLAccountInd_Sheet1.Cells(99, col).Text = Val(dtbl.Rows(0)("HotelBoarding").ToString) 'Hotel and boarding
            sprPLAccountInd_Sheet1.Cells(100, col).Text = Val(dtbl.Rows(0)("TravelingExpences").ToString) 'Traveling
            sprPLAccountInd_Sheet1.Cells(101, col).Text = Val(dtbl.Rows(0)("Foreignexpenses").ToString) 'Foreign travel expenses
            sprPLAccountInd_Sheet1.Cells(102, col).Text = Val(dtbl.Rows(0)("ConveyanceExpences").ToString) 'Conveyance
            sprPLAccountInd_Sheet1.Cells(103, col).Text = Val(dtbl.Rows(0)("TelephoneExpences").ToString) 'Telephone
            sprPLAccountInd_Sheet1.Cells(104, col).Text = Val(dtbl.Rows(0)("GuestHouseExpences").ToString) 'Guest house
            sprPLAccountInd_Sheet1.Cells(105, col).Text = Val(dtbl.Rows(0)("ClubExpences").ToString) 'Club
            sprPLAccountInd_Sheet1.Cells(106, col).Text = Val(dtbl.Rows(0)("FestivalCelebrationExpences").ToString) 'Festival celebration
            sprPLAccountInd_Sheet1.Cells(107, col).Text = Val(dtbl.Rows(0)("ScholarShip").ToString) 'Scholarship
            sprPLAccountInd_Sheet1.Cells(108, col).Text = Val(dtbl.Rows(0)("Gift").ToString) 'Gift
            sprPLAccountInd_Sheet1.Cells(109, col).Text = Val(dtbl.Rows(0)("Donation").ToString) 'Donation
            sprPLAccountInd_Sheet1.Cells(111, col).Text = Val(dtbl.Rows(0)("UnionExciseDutyTaxPaid").ToString) 'Union Excise Duty
            sprPLAccountInd_Sheet1.Cells(112, col).Text = Val(dtbl.Rows(0)("ServiceTaxPaid").ToString) 'Service Tax
            sprPLAccountInd_Sheet1.Cells(113, col).Text = Val(dtbl.Rows(0)("VATPaid").ToString) 'VAT
            sprPLAccountInd_Sheet1.Cells(114, col).Text = Val(dtbl.Rows(0)("CessPaid").ToString) 'CESS
            sprPLAccountInd_Sheet1.Cells(115, col).Text = Val(dtbl.Rows(0)("CGSTPaid").ToString) 'CGST
            sprPLAccountInd_Sheet1.Cells(116, col).Text = Val(dtbl.Rows(0)("SGSTPaid").ToString) 'SGST
            sprPLAccountInd_Sheet1.Cells(117, col).Text = Val(dtbl.Rows(0)("IGSTPaid").ToString) 'IGST
            sprPLAccountInd_Sheet1.Cells(118, col).Text = Val(dtbl.Rows(0)("UGSTPaid").ToString) 'UGST
            sprPLAccountInd_Sheet1.Cells(119, col).Text = Val(dtbl.Rows(0)("AnyOtherRatePaid").ToString) 'Any other rate
            sprPLAccountInd_Sheet1.Cells(121, col).Text = Val(dtbl.Rows(0)("AuditFee").ToString) 'Audit fees
            sprPLAccountInd_Sheet1.Cells(122, col).Text = Val(dtbl.Rows(0)("OtherExpences").ToString) 'Other expenses
            sprPLAccountInd_Sheet1.Cells(123, col).Text = Val(dtbl.Rows(0)("BadDebts").ToString) 'Bad debts
            sprPLAccountInd_Sheet1.Cells(124, col).Text = Val(dtbl.Rows(0)("BaddebtsOthersmorethanRsonelakh").ToString) 'Other (More than Rs.1 lakh)
            sprPLAccountInd_Sheet1.Cells(125, col).Text = Val(dtbl.Rows(0)("BaddebtsOtherslessthanRsonelakh").ToString) 'Other (Less than 1 lakh)

            sprPLAccountInd_Sheet1.Cells(127, col).Text = Val(dtbl.Rows(0)("ProvisionForBadDebts").ToString) 'Provision for bad and doubtful debts
            sprPLAccountInd_Sheet1.Cells(128, col).Text = Val(dtbl.Rows(0)("OtherProvision").ToString) 'Other
            sprPLAccountInd_Sheet1.Cells(131, col).Text = Val(dtbl.Rows(0)("InterestAmount").ToString) 'Interest to
            sprPLAccountInd_Sheet1.Cells(132, col).Text = Val(dtbl.Rows(0)("InterestOthers").ToString) 'Others
            sprPLAccountInd_Sheet1.Cells(134, col).Text = Val(dtbl.Rows(0)("DepreciationAmount").ToString) 'Depreciation
            sprPLAccountInd_Sheet1.Cells(136, col).Text = Val(dtbl.Rows(0)("ProvisionForCurrentTax").ToString) 'Provision for current tax
            sprPLAccountInd_Sheet1.Cells(137, col).Text = Val(dtbl.Rows(0)("ProfitForDeferredTax").ToString) 'Provision for deffered tax liabilities


            sprPLAccountInd_Sheet1.Cells(139, col).Text = Val(dtbl.Rows(0)("BalanceBFFromPreviousYear").ToString) 'Balance b/f from previous year
            sprPLAccountInd_Sheet1.Cells(141, col).Text = Val(dtbl.Rows(0)("TransferToReserveSurplus").ToString) 'Transfer to reserve/surplus
            'Gross receipts
            If Val(dtbl.Rows(0)("GrossReceiptsAcc").ToString) = 0 And Val(dtbl.Rows(0)("GrossReceiptsOth").ToString) = 0 Then
                sprPLAccountInd_Sheet1.Cells(146, col).Text = Val(dtbl.Rows(0)("GrossReceipts").ToString) 'Gross receipts
            Else
                sprPLAccountInd_Sheet1.Cells(144, col).Text = Val(dtbl.Rows(0)("GrossReceipts").ToString) 'Gross receipts
                sprPLAccountInd_Sheet1.Cells(145, col).Text = Val(dtbl.Rows(0)("GrossReceiptsAcc").ToString) 'Receipts - Profession
                sprPLAccountInd_Sheet1.Cells(146, col).Text = Val(dtbl.Rows(0)("GrossReceiptsOth").ToString) 'Receipts - Others
            End If
            sprPLAccountInd_Sheet1.Cells(147, col).Text = Val(dtbl.Rows(0)("GrossProfit").ToString) 'Gross profit of the year
            sprPLAccountInd_Sheet1.Cells(148, col).Text = Val(dtbl.Rows(0)("ExpencesPY").ToString) 'Expenses relatable to profit taxed in PY
            sprPLAccountInd_Sheet1.Cells(149, col).Text = Val(dtbl.Rows(0)("NetProfitPY").ToString) 'Net profit of the year
            'profession
            sprPLAccountInd_Sheet1.Cells(151, col).Text = Val(dtbl.Rows(0)("GrossReceiptsProfession").ToString) 'Gross receipts resulting from profession
            sprPLAccountInd_Sheet1.Cells(152, col).Text = Val(dtbl.Rows(0)("GrossProfitProfession").ToString) 'Gross profit of the year
            sprPLAccountInd_Sheet1.Cells(153, col).Text = Val(dtbl.Rows(0)("ExpencesPYProfession").ToString) 'Expenses relatable to profit taxed in PY
            sprPLAccountInd_Sheet1.Cells(154, col).Text = Val(dtbl.Rows(0)("NetProfitPYProfession").ToString) 'Net profit of the year
        Else
            ' With no saved row, only the depreciation row is filled, taken from the depreciation
            ' schedule. Every other cell in this column keeps whatever it already held.
            sprPLAccountInd_Sheet1.Cells(134, col).Value = Val(PopulateDepreciationValue(StrFY.ToString))
        End If
        ' Released before the previous year is loaded, so only one table is held at a time during
        ' the chained call.
        dtbl.Dispose()
        If StrFY = strPreFY Then
            Exit Sub
        Else
            ' The year "2013-14" is loaded through LoadPRYearDataIndPL instead of through this
            ' method.
            If strPreFY = "2013-14" Then
                LoadPRYearDataIndPL()
            Else
                LoadPLIndOrHUF(strPreFY)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums WDV only for blocks flagged BlockExistsFlag='Yes' for this assessee and year. It has no
    ''' declared return type, so it returns an Object holding the number as a string, for example
    ''' "125000". A result Val cannot read becomes "0".
    ''' </summary>
    Private Function PopulateGrossBlock(ByVal FY As String)
        Dim GrossBlock, dResult As String
        GrossBlock = Nothing
        StrSql = "Select SUM(WDV) AS GrossBlock FROM FinDepreciationSheet " & _
                "WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND " & _
                "FY='" & FY.ToString & "' AND BlockExistsFlag='Yes'"
        dResult = Getsqlvalue(StrSql, Nothing).ToString
        GrossBlock = Val(dResult)
        Return GrossBlock
    End Function

    ''' <summary>
    ''' Sums TotDepreciation over every schedule row for the assessee and year, with no
    ''' BlockExistsFlag filter, unlike PopulateGrossBlock. Val turns the aggregate into a number for
    ''' the depreciation cell.
    ''' </summary>
    Private Function PopulateDepreciationValue(ByVal FY As String)
        StrSql = "SELECT  SUM(TotDepreciation)AS Dep FROM FinDepreciationSheet WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND FY = '" & FY.ToString & "'"
        Return Val(Getsqlvalue(StrSql, Nothing))
    End Function


End Class
