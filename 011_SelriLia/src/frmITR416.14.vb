' Fills the profit-and-loss and balance-sheet spread grids of frmITR416 for one assessee from one
' of two database sources. FillSchedulePL first counts FinPLIndOrHUF rows that match intAssesseeNo
' and strFY. With none, it writes summed BookAccountDetails figures keyed by strAY. With some, it
' sums every FinPLIndOrHUF line item and writes each total into a fixed row of column 6, calling
' FillsprPL1Details for four items along the way. intAssesseeNo, strFY and strAY must be set
' before the call, and the method writes into strsql and dt1, which it does not declare.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.Math
Imports OpenQA.Selenium
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium.Support.UI
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing and works only through the grids. Each call overwrites the cells it
    ''' addresses, so running it again after the assessee or year changes replaces those figures.
    ''' Cells it never addresses keep whatever they held before.
    ''' </summary>
    Private Sub FillSchedulePL()
        ' Holds the result of the existence check; zero sends control to the BookAccountDetails
        ' path.
        Dim intcnt As Integer
        ' Column index for every write in the FinPLIndOrHUF path. The BookAccountDetails path
        ' writes to column 6 as a literal, so both paths hit the same column only while this value
        ' stays 6.
        Dim intDB As Short


        ' Set before any query, so every intDB write below targets column 6.
        intDB = 6
        intcnt = 0
        ' Starts as an empty table and is replaced by each GetTable result in the second path.
        Dim dt2 As New DataTable
        ' Counts saved P&L rows for this assessee and financial year. The assessee number is
        ' concatenated unquoted and the year inside single quotes, so both must fit those column
        ' types.
        strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
        ' The returned value is turned into text and then into a number with Val. A text such as
        ' "3" becomes 3, and non-numeric text becomes 0, which also selects the fallback path.
        intcnt = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        ' No saved P&L rows for this year, so summary figures from BookAccountDetails are used
        ' instead. They are matched on the assessment year strAY, not the financial year.
        If intcnt = 0 Then
            ' Sums over all matching BookAccountDetails rows. An aggregate without GROUP BY
            ' returns one row even when nothing matches, and in that case every sum is NULL.
            strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
            dt1 = New DataTable
            dt1 = Connect.GetTable(strsql)
            ' Guards the reads of row 0 below.
            If dt1.Rows.Count > 0 Then
                ' The written number comes from Val on the field's text. A NULL sum has empty text
                ' and ends up as 0, while a sum of 12500.50 becomes 12500.5. These cells are set
                ' through Value rather than Text, so they hold numbers; rows 133 to 135 receive
                ' receipts, profit and expenses.
                sprPLAccount_Sheet1.Cells(133, 6).Value = IIf(IsDBNull(dt1.Rows(0)("GrossReceipts").ToString), 0, Val(dt1.Rows(0)("GrossReceipts").ToString))
                sprPLAccount_Sheet1.Cells(134, 6).Value = IIf(IsDBNull(dt1.Rows(0)("GrossProfit").ToString), 0, Val(dt1.Rows(0)("GrossProfit").ToString))
                sprPLAccount_Sheet1.Cells(135, 6).Value = IIf(IsDBNull(dt1.Rows(0)("Expences").ToString), 0, Val(dt1.Rows(0)("Expences").ToString))

                ' The same summary row also fills four balance-sheet cells, rows 83 to 86 of
                ' column 6. Only this path writes them.
                sprBalanceSheet_Sheet1.Cells(83, 6).Value = IIf(IsDBNull(dt1.Rows(0)("SundryDebtors").ToString), 0, Val(dt1.Rows(0)("SundryDebtors").ToString))
                sprBalanceSheet_Sheet1.Cells(84, 6).Value = IIf(IsDBNull(dt1.Rows(0)("SundryCreditors").ToString), 0, Val(dt1.Rows(0)("SundryCreditors").ToString))
                sprBalanceSheet_Sheet1.Cells(85, 6).Value = IIf(IsDBNull(dt1.Rows(0)("StockInTrade").ToString), 0, Val(dt1.Rows(0)("StockInTrade").ToString))
                sprBalanceSheet_Sheet1.Cells(86, 6).Value = IIf(IsDBNull(dt1.Rows(0)("CashBalance").ToString), 0, Val(dt1.Rows(0)("CashBalance").ToString))
            End If

        Else
            ' Saved P&L data exists. This first SELECT only confirms there are rows before the
            ' sums are run, and its table is overwritten by the next query.
            strsql = "SELECT * FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
            dt2 = Connect.GetTable(strsql)
            ' Runs the totals query only when the first query actually returned rows.
            If dt2.Rows.Count > 0 Then
                ' Sums each line item over every FinPLIndOrHUF row for the assessee and year, so
                ' several saved rows for one year are added together; for example, Rent of 1000
                ' and 500 shows as 1500. Each alias equals its column name, so the reads below
                ' index dt2 by those names.
                strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods," _
                    & "SUM(Salesofservices) AS Salesofservices," _
                    & "SUM(Otheroperating) AS Otheroperating, " _
                    & "SUM(UnionExciseDuties) AS UnionExciseDuties," _
                    & "SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, " _
                    & "SUM(AnyOtherDuty) AS AnyOtherDuty, " _
                    & "SUM(Rent) AS Rent, " _
                    & "SUM(CommissionOthIncome) AS CommissionOthIncome," _
                    & "SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, " _
                    & "SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, " _
                    & "SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest," _
                    & "SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment," _
                    & "SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, " _
                    & "SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, " _
                    & "SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, " _
                    & "SUM(ClosingStockWork) AS ClosingStockWork, " _
                    & "SUM(ClosingStockFinished) AS ClosingStockFinished," _
                    & "SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, " _
                    & "SUM(OpeningStockWork) AS OpeningStockWork, " _
                    & "SUM(OpeningStockFinished) AS OpeningStockFinished, " _
                    & "SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, " _
                    & "SUM(CounterVailingDuty) AS CounterVailingDuty, " _
                    & "SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, " _
                    & "SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase," _
                    & "SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, " _
                    & "SUM(VATOnPurchase) AS VATOnPurchase, " _
                    & "SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, " _
                    & "SUM(Freight) AS Freight, SUM(Consumption) AS Consumption," _
                    & "SUM(PowerAndFuel) AS PowerAndFuel, " _
                    & "SUM(Rents) AS Rents, " _
                    & "SUM(RepairsToBuilding) AS RepairsToBuilding, " _
                    & "SUM(RepairsToMachinery) AS RepairsToMachinery, " _
                    & "SUM(SalaryAndWages) AS SalaryAndWages," _
                    & "SUM(Bonus) AS Bonus, " _
                    & "SUM(Reimbursement) AS Reimbursement, " _
                    & "SUM(LeaveEncashment) AS LeaveEncashment, " _
                    & "SUM(LeaveTravelBenefit) AS LeaveTravelBenefit," _
                    & "SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, " _
                    & "SUM(ContributionToRecgPF) AS ContributionToRecgPF," _
                    & "SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, " _
                    & "SUM(ContributionToOtherFund) AS ContributionToOtherFund, " _
                    & "SUM(AnyOtherBenefit) AS AnyOtherBenefit," _
                    & "SUM(FBTPaid) AS FBTPaid, " _
                    & "SUM(AmountIfYes) AS AmountIfYes, " _
                    & "SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance," _
                    & "SUM(OtherInsurance) AS OtherInsurance, " _
                    & "SUM(WorkExpences) AS WorkExpences, " _
                    & "SUM(Entertainment) AS Entertainment, " _
                    & "SUM(Hospitality) AS Hospitality," _
                    & "SUM(Conference) AS Conference," _
                    & "SUM(SalesAndPromotion) AS SalesAndPromotion, " _
                    & "SUM(Advertisement) AS Advertisement, " _
                    & "SUM(CommissionPaid) AS CommissionPaid," _
                    & "SUM(CommissionOthers) AS CommissionOthers, " _
                    & "SUM(RoyaltyPaid) AS RoyaltyPaid, " _
                    & "SUM(RoyaltyWork) AS RoyaltyWork, " _
                    & "SUM(ProfesionalPaid) AS ProfesionalPaid," _
                    & "SUM(ProfesionalWork) AS ProfesionalWork, " _
                    & "SUM(HotelBoarding) AS HotelBoarding, " _
                    & "SUM(TravelingExpences)  AS TravelingExpences," _
                    & "SUM(Foreignexpenses) AS Foreignexpenses, " _
                    & "SUM(ConveyanceExpences) AS ConveyanceExpences, " _
                    & "SUM(TelephoneExpences) AS TelephoneExpences," _
                    & "SUM(GuestHouseExpences) AS GuestHouseExpences, " _
                    & "SUM(ClubExpences) AS ClubExpences, " _
                    & "SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences," _
                    & "SUM(ScholarShip) AS ScholarShip, " _
                    & "SUM(Gift) AS Gift, SUM(Donation)  AS Donation, " _
                    & "SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid," _
                    & "SUM(ServiceTaxPaid) AS ServiceTaxPaid, " _
                    & "SUM(VATPaid) AS VATPaid, " _
                    & "SUM(CessPaid) AS CessPaid, " _
                    & "SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, " _
                    & "SUM(AuditFee) AS AuditFee,SUM(OtherExpences) AS OtherExpences, " _
                    & "SUM(BadDebts) AS BadDebts, " _
                    & "SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh," _
                    & "SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, " _
                    & "SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, " _
                    & "SUM(OtherProvision) AS OtherProvision," _
                    & "SUM(InterestAmount)  AS InterestAmount, " _
                    & "SUM(InterestOthers) AS InterestOthers, " _
                    & "SUM(DepreciationAmount) AS DepreciationAmount, " _
                    & "SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, " _
                    & "SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, " _
                    & "SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, " _
                    & "SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceipts) AS GrossReceipts," _
                    & "SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY " _
                    & "FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
                ' Replaces the SELECT * result with the single row of totals.
                dt2 = Connect.GetTable(strsql)
                ' An aggregate without GROUP BY normally returns exactly one row. The Else branch
                ' below runs only if the table comes back empty.
                If dt2.Rows.Count > 0 Then
                    Dim x As Short
                    ' x stays 0 and selects that totals row for every read.
                    x = 0

                    ' Every write follows the same pattern: a sum that is NULL (its column held
                    ' only NULLs) leaves the cell text empty rather than 0, and any other sum is
                    ' shown as text in column intDB. Row numbers are fixed positions in
                    ' sprPLAccount, so a change to the grid layout means changing these indexes.
                    sprPLAccount_Sheet1.Cells(3, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Salesofgoods"))), "", (dt2.Rows(x)("Salesofgoods")))
                    sprPLAccount_Sheet1.Cells(4, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Salesofservices"))), "", (dt2.Rows(x)("Salesofservices")))
                    ' Tests the sum's text before the cell is written. A NULL sum gives empty
                    ' text, so FillsprPL1Details is called only when a figure exists, with this
                    ' label and sprPLDetails1_Sheet1.
                    If dt2.Rows(x)("Otheroperating").ToString <> "" Then
                        FillsprPL1Details("Other operating revenues-PL Account", sprPLDetails1_Sheet1)
                    End If
                    ' Rows 6 and 7 sit between the revenue rows and the duty rows, and this method
                    ' writes nothing there.
                    sprPLAccount_Sheet1.Cells(5, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Otheroperating"))), "", (dt2.Rows(x)("Otheroperating")))
                    ' Duties and taxes go to rows 8 to 11.
                    sprPLAccount_Sheet1.Cells(8, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("UnionExciseDuties"))), "", (dt2.Rows(x)("UnionExciseDuties")))
                    sprPLAccount_Sheet1.Cells(9, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ServiceTax"))), "", (dt2.Rows(x)("ServiceTax")))
                    sprPLAccount_Sheet1.Cells(10, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("VAT"))), "", (dt2.Rows(x)("VAT")))
                    sprPLAccount_Sheet1.Cells(11, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AnyOtherDuty"))), "", (dt2.Rows(x)("AnyOtherDuty")))
                    ' Other income items fill rows 15 to 24, with AnyOtherIncome last in row 24.
                    sprPLAccount_Sheet1.Cells(15, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Rent"))), "", (dt2.Rows(x)("Rent")))
                    sprPLAccount_Sheet1.Cells(16, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("CommissionOthIncome"))), "", (dt2.Rows(x)("CommissionOthIncome")))
                    sprPLAccount_Sheet1.Cells(17, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Dividend"))), "", (dt2.Rows(x)("Dividend")))
                    sprPLAccount_Sheet1.Cells(18, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Interest"))), "", (dt2.Rows(x)("Interest")))
                    sprPLAccount_Sheet1.Cells(19, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfitOnSaleOfFixedAsset"))), "", (dt2.Rows(x)("ProfitOnSaleOfFixedAsset")))
                    sprPLAccount_Sheet1.Cells(20, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfitOnSaleOnInvest"))), "", (dt2.Rows(x)("ProfitOnSaleOnInvest")))
                    sprPLAccount_Sheet1.Cells(21, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfitOnSaleOfOtherInvestment"))), "", (dt2.Rows(x)("ProfitOnSaleOfOtherInvestment")))
                    sprPLAccount_Sheet1.Cells(22, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfitOnCurrencyFluctuation"))), "", (dt2.Rows(x)("ProfitOnCurrencyFluctuation")))
                    sprPLAccount_Sheet1.Cells(23, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AgricultureIncome"))), "", (dt2.Rows(x)("AgricultureIncome")))
                    ' Same test as Otheroperating, with its own label and sprPLDetails2_Sheet1. A
                    ' sum of zero still has the text "0", so it triggers the call too.
                    If dt2.Rows(x)("AnyOtherIncome").ToString <> "" Then
                        FillsprPL1Details("Any other income-PL Account", sprPLDetails2_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(24, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AnyOtherIncome"))), "", (dt2.Rows(x)("AnyOtherIncome")))
                    ' Closing stock goes to rows 27 to 29 and opening stock to rows 33 to 35; row
                    ' 30 to 32 are not written.
                    sprPLAccount_Sheet1.Cells(27, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ClosingStockRawMaterial"))), "", (dt2.Rows(x)("ClosingStockRawMaterial")))
                    sprPLAccount_Sheet1.Cells(28, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ClosingStockWork"))), "", (dt2.Rows(x)("ClosingStockWork")))
                    sprPLAccount_Sheet1.Cells(29, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ClosingStockFinished"))), "", (dt2.Rows(x)("ClosingStockFinished")))
                    sprPLAccount_Sheet1.Cells(33, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("OpeningStockRawMaterial"))), "", (dt2.Rows(x)("OpeningStockRawMaterial")))
                    sprPLAccount_Sheet1.Cells(34, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("OpeningStockWork"))), "", (dt2.Rows(x)("OpeningStockWork")))
                    sprPLAccount_Sheet1.Cells(35, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("OpeningStockFinished"))), "", (dt2.Rows(x)("OpeningStockFinished")))
                    ' Purchases go to row 37, and the purchase-side duties and taxes to rows 39 to
                    ' 45.
                    sprPLAccount_Sheet1.Cells(37, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Purchases"))), "", (dt2.Rows(x)("Purchases")))
                    sprPLAccount_Sheet1.Cells(39, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("CustomDuty"))), "", (dt2.Rows(x)("CustomDuty")))
                    sprPLAccount_Sheet1.Cells(40, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("CounterVailingDuty"))), "", (dt2.Rows(x)("CounterVailingDuty")))
                    sprPLAccount_Sheet1.Cells(41, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("SpecialAdditionalDuty"))), "", (dt2.Rows(x)("SpecialAdditionalDuty")))
                    sprPLAccount_Sheet1.Cells(42, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("UnionExciseDutyOnPurchase"))), "", (dt2.Rows(x)("UnionExciseDutyOnPurchase")))
                    sprPLAccount_Sheet1.Cells(43, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ServiceTaxOnPurchase"))), "", (dt2.Rows(x)("ServiceTaxOnPurchase")))
                    sprPLAccount_Sheet1.Cells(44, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("VATOnPurchase"))), "", (dt2.Rows(x)("VATOnPurchase")))
                    sprPLAccount_Sheet1.Cells(45, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AnyOtherTaxPaid"))), "", (dt2.Rows(x)("AnyOtherTaxPaid")))
                    ' Freight, consumption, power, rents and repairs fill rows 47 to 52.
                    sprPLAccount_Sheet1.Cells(47, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Freight"))), "", (dt2.Rows(x)("Freight")))
                    sprPLAccount_Sheet1.Cells(48, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Consumption"))), "", (dt2.Rows(x)("Consumption")))
                    sprPLAccount_Sheet1.Cells(49, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("PowerAndFuel"))), "", (dt2.Rows(x)("PowerAndFuel")))
                    sprPLAccount_Sheet1.Cells(50, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Rents"))), "", (dt2.Rows(x)("Rents")))
                    sprPLAccount_Sheet1.Cells(51, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("RepairsToBuilding"))), "", (dt2.Rows(x)("RepairsToBuilding")))
                    sprPLAccount_Sheet1.Cells(52, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("RepairsToMachinery"))), "", (dt2.Rows(x)("RepairsToMachinery")))
                    ' Employee cost items fill rows 54 to 63. Rows 65 and 66 are written at the
                    ' end, from AmountIfYes.
                    sprPLAccount_Sheet1.Cells(54, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("SalaryAndWages"))), "", (dt2.Rows(x)("SalaryAndWages")))
                    sprPLAccount_Sheet1.Cells(55, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Bonus"))), "", (dt2.Rows(x)("Bonus")))
                    sprPLAccount_Sheet1.Cells(56, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Reimbursement"))), "", (dt2.Rows(x)("Reimbursement")))
                    sprPLAccount_Sheet1.Cells(57, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("LeaveEncashment"))), "", (dt2.Rows(x)("LeaveEncashment")))
                    sprPLAccount_Sheet1.Cells(58, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("LeaveTravelBenefit"))), "", (dt2.Rows(x)("LeaveTravelBenefit")))
                    sprPLAccount_Sheet1.Cells(59, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ContributionToSuperAnnuation"))), "", (dt2.Rows(x)("ContributionToSuperAnnuation")))
                    sprPLAccount_Sheet1.Cells(60, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ContributionToRecgPF"))), "", (dt2.Rows(x)("ContributionToRecgPF")))
                    sprPLAccount_Sheet1.Cells(61, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ContributionToGradutyFund"))), "", (dt2.Rows(x)("ContributionToGradutyFund")))
                    sprPLAccount_Sheet1.Cells(62, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ContributionToOtherFund"))), "", (dt2.Rows(x)("ContributionToOtherFund")))
                    sprPLAccount_Sheet1.Cells(63, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AnyOtherBenefit"))), "", (dt2.Rows(x)("AnyOtherBenefit")))
                    ' Insurance items fill rows 68 to 71.
                    sprPLAccount_Sheet1.Cells(68, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("MedicalInsurance"))), "", (dt2.Rows(x)("MedicalInsurance")))
                    sprPLAccount_Sheet1.Cells(69, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("LIP"))), "", (dt2.Rows(x)("LIP")))
                    sprPLAccount_Sheet1.Cells(70, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("KeyMansInsurance"))), "", (dt2.Rows(x)("KeyMansInsurance")))
                    sprPLAccount_Sheet1.Cells(71, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("OtherInsurance"))), "", (dt2.Rows(x)("OtherInsurance")))
                    ' Workmen and entertainment-type expenses fill rows 73 to 78.
                    sprPLAccount_Sheet1.Cells(73, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("WorkExpences"))), "", (dt2.Rows(x)("WorkExpences")))
                    sprPLAccount_Sheet1.Cells(74, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Entertainment"))), "", (dt2.Rows(x)("Entertainment")))
                    sprPLAccount_Sheet1.Cells(75, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Hospitality"))), "", (dt2.Rows(x)("Hospitality")))
                    sprPLAccount_Sheet1.Cells(76, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Conference"))), "", (dt2.Rows(x)("Conference")))
                    sprPLAccount_Sheet1.Cells(77, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("SalesAndPromotion"))), "", (dt2.Rows(x)("SalesAndPromotion")))
                    sprPLAccount_Sheet1.Cells(78, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Advertisement"))), "", (dt2.Rows(x)("Advertisement")))
                    ' Commission goes to rows 80 and 81, royalty to rows 84 and 85, and
                    ' professional fees to rows 88 and 89; the rows between these pairs are not
                    ' written.
                    sprPLAccount_Sheet1.Cells(80, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("CommissionPaid"))), "", (dt2.Rows(x)("CommissionPaid")))
                    sprPLAccount_Sheet1.Cells(81, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("CommissionOthers"))), "", (dt2.Rows(x)("CommissionOthers")))
                    sprPLAccount_Sheet1.Cells(84, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("RoyaltyPaid"))), "", (dt2.Rows(x)("RoyaltyPaid")))
                    sprPLAccount_Sheet1.Cells(85, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("RoyaltyWork"))), "", (dt2.Rows(x)("RoyaltyWork")))
                    sprPLAccount_Sheet1.Cells(88, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfesionalPaid"))), "", (dt2.Rows(x)("ProfesionalPaid")))
                    sprPLAccount_Sheet1.Cells(89, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfesionalWork"))), "", (dt2.Rows(x)("ProfesionalWork")))
                    ' Hotel, travel, conveyance, telephone, guest house, club, festival,
                    ' scholarship, gift and donation amounts fill rows 91 to 101 in that order.
                    sprPLAccount_Sheet1.Cells(91, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("HotelBoarding"))), "", (dt2.Rows(x)("HotelBoarding")))
                    sprPLAccount_Sheet1.Cells(92, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("TravelingExpences"))), "", (dt2.Rows(x)("TravelingExpences")))
                    sprPLAccount_Sheet1.Cells(93, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Foreignexpenses"))), "", (dt2.Rows(x)("Foreignexpenses")))
                    sprPLAccount_Sheet1.Cells(94, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ConveyanceExpences"))), "", (dt2.Rows(x)("ConveyanceExpences")))
                    sprPLAccount_Sheet1.Cells(95, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("TelephoneExpences"))), "", (dt2.Rows(x)("TelephoneExpences")))
                    sprPLAccount_Sheet1.Cells(96, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("GuestHouseExpences"))), "", (dt2.Rows(x)("GuestHouseExpences")))
                    sprPLAccount_Sheet1.Cells(97, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ClubExpences"))), "", (dt2.Rows(x)("ClubExpences")))
                    sprPLAccount_Sheet1.Cells(98, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("FestivalCelebrationExpences"))), "", (dt2.Rows(x)("FestivalCelebrationExpences")))
                    sprPLAccount_Sheet1.Cells(99, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ScholarShip"))), "", (dt2.Rows(x)("ScholarShip")))
                    sprPLAccount_Sheet1.Cells(100, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Gift"))), "", (dt2.Rows(x)("Gift")))
                    sprPLAccount_Sheet1.Cells(101, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("Donation"))), "", (dt2.Rows(x)("Donation")))
                    ' Rates and taxes paid fill rows 103 to 107, and the audit fee goes to row
                    ' 109.
                    sprPLAccount_Sheet1.Cells(103, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("UnionExciseDutyTaxPaid"))), "", (dt2.Rows(x)("UnionExciseDutyTaxPaid")))
                    sprPLAccount_Sheet1.Cells(104, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ServiceTaxPaid"))), "", (dt2.Rows(x)("ServiceTaxPaid")))
                    sprPLAccount_Sheet1.Cells(105, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("VATPaid"))), "", (dt2.Rows(x)("VATPaid")))
                    sprPLAccount_Sheet1.Cells(106, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("CessPaid"))), "", (dt2.Rows(x)("CessPaid")))
                    sprPLAccount_Sheet1.Cells(107, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AnyOtherRatePaid"))), "", (dt2.Rows(x)("AnyOtherRatePaid")))
                    sprPLAccount_Sheet1.Cells(109, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AuditFee"))), "", (dt2.Rows(x)("AuditFee")))
                    ' Other expenses get the same detail-sheet call as the income items, using
                    ' sprPLDetails3_Sheet1. It happens only when the sum is not NULL.
                    If dt2.Rows(x)("OtherExpences").ToString <> "" Then
                        FillsprPL1Details("Other Expences-PL Account", sprPLDetails3_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(110, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("OtherExpences"))), "", (dt2.Rows(x)("OtherExpences")))
                    ' Bad debts use sprPLDetails4_Sheet1 under the same non-empty test.
                    If dt2.Rows(x)("BadDebts").ToString <> "" Then
                        FillsprPL1Details("Bad debts-PL Account", sprPLDetails4_Sheet1)
                    End If
                    sprPLAccount_Sheet1.Cells(112, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("BadDebts"))), "", (dt2.Rows(x)("BadDebts")))
                    ' The two bad-debt breakdown sums go to rows 113 and 114, directly under the
                    ' total in row 112.
                    sprPLAccount_Sheet1.Cells(113, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("BaddebtsOthersmorethanRsonelakh"))), "", (dt2.Rows(x)("BaddebtsOthersmorethanRsonelakh")))
                    sprPLAccount_Sheet1.Cells(114, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("BaddebtsOtherslessthanRsonelakh"))), "", (dt2.Rows(x)("BaddebtsOtherslessthanRsonelakh")))
                    ' Provisions fill rows 116 and 117, interest rows 120 and 121, and
                    ' depreciation row 123.
                    sprPLAccount_Sheet1.Cells(116, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProvisionForBadDebts"))), "", (dt2.Rows(x)("ProvisionForBadDebts")))
                    sprPLAccount_Sheet1.Cells(117, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("OtherProvision"))), "", (dt2.Rows(x)("OtherProvision")))
                    sprPLAccount_Sheet1.Cells(120, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("InterestAmount"))), "", (dt2.Rows(x)("InterestAmount")))
                    sprPLAccount_Sheet1.Cells(121, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("InterestOthers"))), "", (dt2.Rows(x)("InterestOthers")))
                    sprPLAccount_Sheet1.Cells(123, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("DepreciationAmount"))), "", (dt2.Rows(x)("DepreciationAmount")))
                    ' Tax provision and deferred-tax figures fill rows 125 and 126, the
                    ' brought-forward balance row 128, and the transfer to reserves row 130.
                    sprPLAccount_Sheet1.Cells(125, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProvisionForCurrentTax"))), "", (dt2.Rows(x)("ProvisionForCurrentTax")))
                    sprPLAccount_Sheet1.Cells(126, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ProfitForDeferredTax"))), "", (dt2.Rows(x)("ProfitForDeferredTax")))
                    sprPLAccount_Sheet1.Cells(128, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("BalanceBFFromPreviousYear"))), "", (dt2.Rows(x)("BalanceBFFromPreviousYear")))
                    sprPLAccount_Sheet1.Cells(130, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("TransferToReserveSurplus"))), "", (dt2.Rows(x)("TransferToReserveSurplus")))
                    ' Rows 133 to 135 are the same cells the first path fills, but here they
                    ' receive text, and the expense figure comes from ExpencesPY. Row 136 receives
                    ' NetProfitPY.
                    sprPLAccount_Sheet1.Cells(133, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("GrossReceipts"))), "", (dt2.Rows(x)("GrossReceipts")))
                    sprPLAccount_Sheet1.Cells(134, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("GrossProfit"))), "", (dt2.Rows(x)("GrossProfit")))
                    sprPLAccount_Sheet1.Cells(135, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("ExpencesPY"))), "", (dt2.Rows(x)("ExpencesPY")))
                    sprPLAccount_Sheet1.Cells(136, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("NetProfitPY"))), "", (dt2.Rows(x)("NetProfitPY")))
                    ' Row 66 receives the amount, and row 65 receives a Yes/No flag derived from
                    ' it.
                    sprPLAccount_Sheet1.Cells(66, intDB).Text = IIf(IsDBNull((dt2.Rows(x)("AmountIfYes"))), "", (dt2.Rows(x)("AmountIfYes")))
                    ' Val of the amount's text decides the flag. 2500 gives "Yes", while 0, a
                    ' negative figure or a NULL sum (empty text, Val 0) gives "No".
                    If Val(dt2.Rows(x)("AmountIfYes").ToString) > 0 Then
                        sprPLAccount_Sheet1.Cells(65, intDB).Text = "Yes"
                    Else
                        sprPLAccount_Sheet1.Cells(65, intDB).Text = "No"
                    End If
                Else
                    ' Reached only when the totals query returns no rows. It falls back to the
                    ' BookAccountDetails summary keyed by strAY, as in the first path.
                    strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences,sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors,sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' "
                    ' dt2 is reused for this fallback table.
                    dt2 = Connect.GetTable(strsql)
                    If dt2.Rows.Count > 0 Then
                        ' Here the raw field is tested for DBNull, so a NULL sum leaves the cell
                        ' empty instead of 0. GrossReceipts, GrossProfit and Expences land in rows
                        ' 134, 135 and 136 of column intDB, and no balance-sheet cells are written
                        ' on this path.
                        sprPLAccount_Sheet1.Cells(134, intDB).Text = IIf(IsDBNull(dt2.Rows(0)("GrossReceipts")), "", dt2.Rows(0)("GrossReceipts"))
                        sprPLAccount_Sheet1.Cells(135, intDB).Text = IIf(IsDBNull(dt2.Rows(0)("GrossProfit")), "", dt2.Rows(0)("GrossProfit"))
                        sprPLAccount_Sheet1.Cells(136, intDB).Text = IIf(IsDBNull(dt2.Rows(0)("Expences")), "", dt2.Rows(0)("Expences"))


                    End If
                End If
            End If
        End If
    End Sub
End Class
