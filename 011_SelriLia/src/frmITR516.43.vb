' Loads saved profit-and-loss figures for the current assessee into the form's spreadsheet grids.
' FillPLAccount first counts FinPLFirm rows for the assessee and FY. If there are none, it falls
' back to summary totals from BookAccountDetails, keyed by AY, and fills a few profit-and-loss and
' balance-sheet cells. Otherwise it sums every FinPLFirm column into one row and copies each total
' to a fixed row of column 7. It shares the form-level fields strsql, dt1, intAssesseeNo, strFY
' and strAY, and calls the helpers Getsqlvalue, GetTable and FillsprPL1Details, so the sheet
' layouts must match the hard-coded row indexes.
#Region "Imports"
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports BL = SelriLia.ITR2015BL
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports teltadex.clsConvertCurrencyToWords
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine

#End Region

Partial Public Class frmITR516
    Inherits Form

    ''' <summary>
    ''' Fills column 7 of the profit-and-loss sheet, and in the fallback case four balance-sheet
    ''' cells, from one of two tables. FinPLFirm is chosen whenever it holds any row for strFY. Rows
    ''' this method does not write keep whatever content they already hold.
    ''' </summary>
    Private Sub FillPLAccount()
        ' Every profit-and-loss write uses this column. The balance-sheet writes in the fallback
        ' branch use a literal 7, so changing ColumnNo moves only the profit-and-loss values.
        Dim ColumnNo As Integer = 7
        Dim FindPLCnt As Integer = 0
        ' The assessee number is numeric and is appended as-is. strFY has each single quote
        ' doubled, so a quote inside the year text stays within the SQL string literal instead of
        ' ending it.
        strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "'"
        ' IIf evaluates all of its arguments, so Getsqlvalue runs this query twice: once for the
        ' DBNull test and once for the value. A result of "3" becomes 3 through Val, and DBNull
        ' becomes 0.
        FindPLCnt = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))

        ' A zero count means no firm profit-and-loss exists for this FY. The totals are then taken
        ' from BookAccountDetails, which is filtered by strAY rather than strFY.
        If FindPLCnt = 0 Then
            ' A SUM query with no GROUP BY returns exactly one row, even when nothing matches, and
            ' the sums are NULL in that case. Each alias must equal the name read from dt1 below.
            strsql = "SELECT sum(GrossReceipts)as GrossReceipts,sum(GrossProfit)as GrossProfit,sum(Expences)as Expences," & _
                        "sum(NetProfitBooksNotMaintained)as NotMaintained,sum(SundryDebtors)as SundryDebtors," & _
                        "sum(SundryCreditors)as SundryCreditors,sum(StockInTrade)as StockInTrade,sum(CashBalance)as CashBalance " & _
                        "FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY.Replace("'", "''") & "' "
            dt1 = New DataTable
            dt1 = GetTable(strsql)
            ' Because the query is an aggregate, this check passes whenever GetTable returns the
            ' query's result, including when no detail rows matched.
            If dt1.Rows.Count > 0 Then
                ' ToString turns a DBNull sum into an empty string, and IsDBNull of a string is
                ' False, so Val decides the result. Val("") gives 0 and Val("1250.50") gives
                ' 1250.5. Rows 140 to 142 are the same cells the FinPLFirm branch fills from
                ' GrossReceipt, GrossProfit and GrossExpenses.
                sprPLAccount_Sheet1.Cells(140, ColumnNo).Value = IIf(IsDBNull(dt1.Rows(0)("GrossReceipts").ToString), 0, Val(dt1.Rows(0)("GrossReceipts").ToString))
                sprPLAccount_Sheet1.Cells(141, ColumnNo).Value = IIf(IsDBNull(dt1.Rows(0)("GrossProfit").ToString), 0, Val(dt1.Rows(0)("GrossProfit").ToString))
                ' The alias Expences must keep this spelling to match the AS clause in the query
                ' above.
                sprPLAccount_Sheet1.Cells(142, ColumnNo).Value = IIf(IsDBNull(dt1.Rows(0)("Expences").ToString), 0, Val(dt1.Rows(0)("Expences").ToString))

                ' Balance-sheet rows 124 to 127 are filled only in this fallback branch. When
                ' FinPLFirm has data, these cells are left as they are.
                sprBalanceSheet_Sheet1.Cells(124, 7).Value = IIf(IsDBNull(dt1.Rows(0)("SundryDebtors").ToString), 0, Val(dt1.Rows(0)("SundryDebtors").ToString))
                sprBalanceSheet_Sheet1.Cells(125, 7).Value = IIf(IsDBNull(dt1.Rows(0)("SundryCreditors").ToString), 0, Val(dt1.Rows(0)("SundryCreditors").ToString))
                sprBalanceSheet_Sheet1.Cells(126, 7).Value = IIf(IsDBNull(dt1.Rows(0)("StockInTrade").ToString), 0, Val(dt1.Rows(0)("StockInTrade").ToString))
                sprBalanceSheet_Sheet1.Cells(127, 7).Value = IIf(IsDBNull(dt1.Rows(0)("CashBalance").ToString), 0, Val(dt1.Rows(0)("CashBalance").ToString))
            End If
        Else
            Dim dt As New DataTable
            ' Reads the full FinPLFirm rows for the same assessee and FY. Only their count is used
            ' before dt is reused for the aggregate query.
            strsql = "SELECT * FROM FinPLFirm where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString.Replace("'", "''") & "'"
            dt = GetTable(strsql)

            If dt.Rows.Count > 0 Then
                ' Collapses every FinPLFirm row for this assessee and FY into one row of totals.
                ' Each alias equals the name read later through dt.Rows(Row)("..."). A missing or
                ' misspelled alias makes the DataRow indexer throw ArgumentException when it is
                ' read, so spellings such as InterstOthers and ProfitOnFixdAssetOI must stay in
                ' step on both sides.
                strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, " & _
                    "SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, " & _
                    "SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, " & _
                    "SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, " & _
                    "SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, " & _
                    "SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, " & _
                    "SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, " & _
                    "SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, " & _
                    "SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, SUM(RawMaterialCS) AS RawMaterialCS," & _
                    "SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, " & _
                    "SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, " & _
                    "SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, " & _
                    "SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SplAdditionalDuty) AS SplAdditionalDuty," & _
                    "SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, " & _
                    "SUM(VatSalesTaxDT) AS VatSalesTaxDT, SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight," & _
                    "SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, " & _
                    "SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery," & _
                    "SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, " & _
                    "SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, " & _
                    "SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, " & _
                    "SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund," & _
                    "SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, " & _
                    "SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, " & _
                    "SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, " & _
                    "SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, SUM(Entertainment) AS Entertainment, " & _
                    "SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, " & _
                    "SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp," & _
                    "SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, " & _
                    "SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, " & _
                    "SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, " & _
                    "SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, " & _
                    "SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, " & _
                    "SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, " & _
                    "SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, " & _
                    "SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, " & _
                    "SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, " & _
                    "SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, " & _
                    "SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, " & _
                    "SUM(InterestForeignComp) AS InterestForeignComp,SUM(InterstOthers) AS InterstOthers, " & _
                    "SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, " & _
                    "SUM(DeferredTaxProvision) AS DeferredTaxProvision,SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, " & _
                    "SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(GrossReceipt) AS GrossReceipt, " & _
                    "SUM(GrossProfit) AS GrossProfit,SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia ," & _
                    " SUM(InterestOthersInIndia) AS InterestOthersInIndia, " & _
                    "SUM(GrossExpenses) AS GrossExpenses, SUM(NetProfit) AS NetProfit,SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid FROM FinPLFirm WHERE AssesseeNo=" & intAssesseeNo.ToString & _
                    " AND FY='" & strFY.ToString.Replace("'", "''") & "'"

                ' dt now holds the single aggregate row. The row-count check below only guards
                ' against GetTable returning an empty table.
                dt = GetTable(strsql)
                If dt.Rows.Count > 0 Then
                    ' An ungrouped aggregate yields one row, so this body runs once. If the query
                    ' ever returned several rows, each later row would overwrite the same cells.
                    For Row As Integer = 0 To dt.Rows.Count - 1
                        ' Rows 2 to 23 are set through Text. IIf returns an Object, either the
                        ' integer 0 or the sum's string form, and the cell then interprets that
                        ' text. From row 25 on, the raw numeric object is assigned to Value
                        ' instead.
                        sprPLAccount_Sheet1.Cells(2, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("SaleOfGoods")), 0, dt.Rows(Row)("SaleOfGoods").ToString)
                        sprPLAccount_Sheet1.Cells(3, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("SaleOfService")), 0, dt.Rows(Row)("SaleOfService").ToString)
                        ' DBNull.ToString gives "", so the detail sheet is loaded only when at
                        ' least one FinPLFirm row has a non-null OtherOperatingRevenue. The load
                        ' happens before the summary cell below is written. Each label string is
                        ' paired with its own detail sheet.
                        If dt.Rows(Row)("OtherOperatingRevenue").ToString <> "" Then
                            FillsprPL1Details("Other Operating revenues 1-PL", sprPLDetails1_Sheet1)
                        End If
                        sprPLAccount_Sheet1.Cells(5, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("OtherOperatingRevenue")), 0, dt.Rows(Row)("OtherOperatingRevenue").ToString)

                        sprPLAccount_Sheet1.Cells(8, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("UnionExciseDuty")), 0, dt.Rows(Row)("UnionExciseDuty").ToString)
                        sprPLAccount_Sheet1.Cells(9, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("ServiceTax")), 0, dt.Rows(Row)("ServiceTax").ToString)
                        sprPLAccount_Sheet1.Cells(10, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("VATSalesTax")), 0, dt.Rows(Row)("VATSalesTax").ToString)
                        sprPLAccount_Sheet1.Cells(11, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("AnyOtherTax")), 0, dt.Rows(Row)("AnyOtherTax").ToString)

                        ' Rows 15 to 23 take the income columns with the OI suffix and the two
                        ' profit columns. Row 24 is skipped and keeps its current content.
                        sprPLAccount_Sheet1.Cells(15, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("RentOI")), 0, dt.Rows(Row)("RentOI").ToString)
                        sprPLAccount_Sheet1.Cells(16, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("CommissionOI")), 0, dt.Rows(Row)("CommissionOI").ToString)
                        sprPLAccount_Sheet1.Cells(17, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("DividendOI")), 0, dt.Rows(Row)("DividendOI").ToString)
                        sprPLAccount_Sheet1.Cells(18, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("InterestOI")), 0, dt.Rows(Row)("InterestOI").ToString)
                        sprPLAccount_Sheet1.Cells(19, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("ProfitOnFixdAssetOI")), 0, dt.Rows(Row)("ProfitOnFixdAssetOI").ToString)
                        sprPLAccount_Sheet1.Cells(20, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("ProfitOnSaleOfInvestmentOI")), 0, dt.Rows(Row)("ProfitOnSaleOfInvestmentOI").ToString)
                        sprPLAccount_Sheet1.Cells(21, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("ProfitOnSaleOfOtherInvestmentOI")), 0, dt.Rows(Row)("ProfitOnSaleOfOtherInvestmentOI").ToString)
                        sprPLAccount_Sheet1.Cells(22, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("ProfitOnCurrFluctationOI")), 0, dt.Rows(Row)("ProfitOnCurrFluctationOI").ToString)
                        sprPLAccount_Sheet1.Cells(23, ColumnNo).Text = IIf(IsDBNull(dt.Rows(Row)("ProfitOnAgriIncome")), 0, dt.Rows(Row)("ProfitOnAgriIncome").ToString)
                        ' Unlike its neighbours, a NULL sum here yields an empty string rather
                        ' than 0, so the cell is left blank instead of showing zero.
                        sprPLAccount_Sheet1.Cells(25, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ProfitOnAnyOtherIncome")), "", dt.Rows(Row)("ProfitOnAnyOtherIncome"))

                        ' Follows the same non-null test as the revenue detail above, but feeds
                        ' the second detail sheet with its own label.
                        If dt.Rows(Row)("ProfitOnAnyOtherIncome").ToString <> "" Then
                            FillsprPL1Details("Any other income 1-PL", sprPLDetails2_Sheet1)
                        End If

                        ' Columns with the CS suffix go to rows 28 to 30 and the OS columns to
                        ' rows 34 to 36. Rows 31 to 33 and 37 are not written by this method.
                        sprPLAccount_Sheet1.Cells(28, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("RawMaterialCS")), 0, dt.Rows(Row)("RawMaterialCS"))
                        sprPLAccount_Sheet1.Cells(29, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("WorkInProgressCS")), 0, dt.Rows(Row)("WorkInProgressCS"))
                        sprPLAccount_Sheet1.Cells(30, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("FinishedGoodsCS")), 0, dt.Rows(Row)("FinishedGoodsCS"))

                        sprPLAccount_Sheet1.Cells(34, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("RawMaterialOS")), 0, dt.Rows(Row)("RawMaterialOS"))
                        sprPLAccount_Sheet1.Cells(35, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("WorkInProgressOS")), 0, dt.Rows(Row)("WorkInProgressOS"))
                        sprPLAccount_Sheet1.Cells(36, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("FinishedGoodsOS")), 0, dt.Rows(Row)("FinishedGoodsOS"))

                        sprPLAccount_Sheet1.Cells(38, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Purchases")), 0, dt.Rows(Row)("Purchases"))

                        sprPLAccount_Sheet1.Cells(40, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("CustomDuty")), 0, dt.Rows(Row)("CustomDuty"))
                        sprPLAccount_Sheet1.Cells(41, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("CounterVailingDuty")), 0, dt.Rows(Row)("CounterVailingDuty"))
                        sprPLAccount_Sheet1.Cells(42, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("SplAdditionalDuty")), 0, dt.Rows(Row)("SplAdditionalDuty"))

                        sprPLAccount_Sheet1.Cells(43, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("UnionExciseDutyDT")), 0, dt.Rows(Row)("UnionExciseDutyDT"))
                        sprPLAccount_Sheet1.Cells(44, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ServiceTaxDT")), 0, dt.Rows(Row)("ServiceTaxDT"))
                        sprPLAccount_Sheet1.Cells(45, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("VatSalesTaxDT")), 0, dt.Rows(Row)("VatSalesTaxDT"))
                        sprPLAccount_Sheet1.Cells(46, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("AnyOtherTaxDT")), 0, dt.Rows(Row)("AnyOtherTaxDT"))

                        sprPLAccount_Sheet1.Cells(48, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Freight")), 0, dt.Rows(Row)("Freight"))
                        sprPLAccount_Sheet1.Cells(49, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ConsumptionToStores")), 0, dt.Rows(Row)("ConsumptionToStores"))
                        sprPLAccount_Sheet1.Cells(50, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("PowerAndFuels")), 0, dt.Rows(Row)("PowerAndFuels"))
                        sprPLAccount_Sheet1.Cells(51, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Rent")), 0, dt.Rows(Row)("Rent"))
                        sprPLAccount_Sheet1.Cells(52, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("RepairToBuilding")), 0, dt.Rows(Row)("RepairToBuilding"))
                        sprPLAccount_Sheet1.Cells(53, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("RepairToMachinery")), 0, dt.Rows(Row)("RepairToMachinery"))

                        sprPLAccount_Sheet1.Cells(55, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("SalariesAndWages")), 0, dt.Rows(Row)("SalariesAndWages"))
                        sprPLAccount_Sheet1.Cells(56, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Bonus")), 0, dt.Rows(Row)("Bonus"))
                        sprPLAccount_Sheet1.Cells(57, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ReimbursementOfMedicalExpense")), 0, dt.Rows(Row)("ReimbursementOfMedicalExpense"))
                        sprPLAccount_Sheet1.Cells(58, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("LeaveEncashment")), 0, dt.Rows(Row)("LeaveEncashment"))
                        sprPLAccount_Sheet1.Cells(59, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("LeaveTravelBenefit")), 0, dt.Rows(Row)("LeaveTravelBenefit"))
                        sprPLAccount_Sheet1.Cells(60, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ContSupernnuationFund")), 0, dt.Rows(Row)("ContSupernnuationFund"))
                        sprPLAccount_Sheet1.Cells(61, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ContProvidentFund")), 0, dt.Rows(Row)("ContProvidentFund"))
                        sprPLAccount_Sheet1.Cells(62, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ContGratuityFund")), 0, dt.Rows(Row)("ContGratuityFund"))
                        sprPLAccount_Sheet1.Cells(63, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ContOtherFund")), 0, dt.Rows(Row)("ContOtherFund"))
                        sprPLAccount_Sheet1.Cells(64, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("AnyOtherBenefitToEmp")), 0, dt.Rows(Row)("AnyOtherBenefitToEmp"))
                        ' The sum is stored in row 67 first because the test below reads it back
                        ' from the cell, not from the DataRow.
                        sprPLAccount_Sheet1.Cells(67, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("WhetherCompesionatAmtPaid")), 0, dt.Rows(Row)("WhetherCompesionatAmtPaid"))
                        ' Val of the stored value decides the flag. A sum of 15000 sets row 66 to
                        ' "Yes". A sum of 0 or less leaves row 66 untouched, because nothing in
                        ' this method clears it, so any earlier text remains.
                        If Val(sprPLAccount_Sheet1.Cells(67, ColumnNo).Value) > 0 Then
                            sprPLAccount_Sheet1.Cells(66, ColumnNo).Text = "Yes"
                        End If
                        sprPLAccount_Sheet1.Cells(69, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("MedicalInsurance")), 0, dt.Rows(Row)("MedicalInsurance"))
                        sprPLAccount_Sheet1.Cells(70, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("LifeInsurance")), 0, dt.Rows(Row)("LifeInsurance"))
                        sprPLAccount_Sheet1.Cells(71, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("KeymanInsurance")), 0, dt.Rows(Row)("KeymanInsurance"))
                        sprPLAccount_Sheet1.Cells(72, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("OtherInsurance")), 0, dt.Rows(Row)("OtherInsurance"))

                        sprPLAccount_Sheet1.Cells(74, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("WorkMenStaffExpense")), 0, dt.Rows(Row)("WorkMenStaffExpense"))

                        sprPLAccount_Sheet1.Cells(75, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Entertainment")), 0, dt.Rows(Row)("Entertainment"))
                        sprPLAccount_Sheet1.Cells(76, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Hospitality")), 0, dt.Rows(Row)("Hospitality"))
                        sprPLAccount_Sheet1.Cells(77, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Conference")), 0, dt.Rows(Row)("Conference"))
                        sprPLAccount_Sheet1.Cells(78, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("SalesPromotion")), 0, dt.Rows(Row)("SalesPromotion"))
                        sprPLAccount_Sheet1.Cells(79, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Advertisement")), 0, dt.Rows(Row)("Advertisement"))

                        ' Commission goes to rows 81 and 82 and royalty to rows 85 and 86. Rows 83
                        ' and 84 between them are not written here.
                        sprPLAccount_Sheet1.Cells(81, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("CommissionForeignComp")), 0, dt.Rows(Row)("CommissionForeignComp"))
                        sprPLAccount_Sheet1.Cells(82, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("CommissionOther")), 0, dt.Rows(Row)("CommissionOther"))
                        sprPLAccount_Sheet1.Cells(85, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("RoyaltyForeignComp")), 0, dt.Rows(Row)("RoyaltyForeignComp"))
                        sprPLAccount_Sheet1.Cells(86, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("RoyaltyOther")), 0, dt.Rows(Row)("RoyaltyOther"))

                        sprPLAccount_Sheet1.Cells(89, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ConsultForeignComp")), 0, dt.Rows(Row)("ConsultForeignComp"))
                        sprPLAccount_Sheet1.Cells(90, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ConsultOther")), 0, dt.Rows(Row)("ConsultOther"))

                        sprPLAccount_Sheet1.Cells(92, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("HotelLodging")), 0, dt.Rows(Row)("HotelLodging"))
                        sprPLAccount_Sheet1.Cells(93, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("TravellingExpense")), 0, dt.Rows(Row)("TravellingExpense"))
                        sprPLAccount_Sheet1.Cells(94, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ForeignTravellingExpense")), 0, dt.Rows(Row)("ForeignTravellingExpense"))
                        sprPLAccount_Sheet1.Cells(95, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ConveyanceExpense")), 0, dt.Rows(Row)("ConveyanceExpense"))
                        sprPLAccount_Sheet1.Cells(96, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("TelephoneExpense")), 0, dt.Rows(Row)("TelephoneExpense"))
                        sprPLAccount_Sheet1.Cells(97, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("GuestHouseExpense")), 0, dt.Rows(Row)("GuestHouseExpense"))
                        sprPLAccount_Sheet1.Cells(98, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ClubExpense")), 0, dt.Rows(Row)("ClubExpense"))
                        sprPLAccount_Sheet1.Cells(99, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("FestivalExpense")), 0, dt.Rows(Row)("FestivalExpense"))
                        sprPLAccount_Sheet1.Cells(100, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Scholarship")), 0, dt.Rows(Row)("Scholarship"))
                        sprPLAccount_Sheet1.Cells(101, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Gift")), 0, dt.Rows(Row)("Gift"))
                        sprPLAccount_Sheet1.Cells(102, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Donation")), 0, dt.Rows(Row)("Donation"))

                        sprPLAccount_Sheet1.Cells(104, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("UnionExciseDutyGT")), 0, dt.Rows(Row)("UnionExciseDutyGT"))
                        sprPLAccount_Sheet1.Cells(105, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ServiceTaxGT")), 0, dt.Rows(Row)("ServiceTaxGT"))
                        sprPLAccount_Sheet1.Cells(106, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("VatSalesGT")), 0, dt.Rows(Row)("VatSalesGT"))
                        sprPLAccount_Sheet1.Cells(107, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("CessGT")), 0, dt.Rows(Row)("CessGT"))
                        sprPLAccount_Sheet1.Cells(108, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("AnyOtherCessGT")), 0, dt.Rows(Row)("AnyOtherCessGT"))

                        sprPLAccount_Sheet1.Cells(110, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("AuditFee")), 0, dt.Rows(Row)("AuditFee"))
                        ' SalaryRenumeration sits at row 111, directly after the audit fee, rather
                        ' than with the employee rows 55 to 64.
                        sprPLAccount_Sheet1.Cells(111, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("SalaryRenumeration")), 0, dt.Rows(Row)("SalaryRenumeration"))

                        ' The same non-null rule applies: the other-expenses detail sheet is
                        ' filled only when some FinPLFirm row has a value, and before row 113
                        ' receives the total.
                        If dt.Rows(Row)("OtherExpenses").ToString <> "" Then
                            FillsprPL1Details("Other Expences 1-PL", sprPLDetails3_Sheet1)
                        End If

                        sprPLAccount_Sheet1.Cells(113, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("OtherExpenses")), 0, dt.Rows(Row)("OtherExpenses"))
                        ' The bad-debts detail sheet depends only on the BadDebts total. Rows 116
                        ' and 117 are always written, with 0 when their sums are NULL.
                        If dt.Rows(Row)("BadDebts").ToString <> "" Then
                            FillsprPL1Details("Bad debts 1-PL", sprPLDetails4_Sheet1)
                        End If

                        sprPLAccount_Sheet1.Cells(115, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("BadDebts")), 0, dt.Rows(Row)("BadDebts"))
                        sprPLAccount_Sheet1.Cells(116, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("BadDebtOneLakhMore")), 0, dt.Rows(Row)("BadDebtOneLakhMore"))
                        sprPLAccount_Sheet1.Cells(117, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("BadDebtOneLakhLess")), 0, dt.Rows(Row)("BadDebtOneLakhLess"))

                        sprPLAccount_Sheet1.Cells(119, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ProvisoForDoubtfulDebt")), 0, dt.Rows(Row)("ProvisoForDoubtfulDebt"))
                        sprPLAccount_Sheet1.Cells(120, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("OtherProvision")), 0, dt.Rows(Row)("OtherProvision"))

                        ' Rows 124 and 125 here belong to the profit-and-loss sheet. They are not
                        ' the balance-sheet rows 124 to 127 that the fallback branch fills.
                        sprPLAccount_Sheet1.Cells(124, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("InterestForeignComp")), 0, dt.Rows(Row)("InterestForeignComp"))
                        sprPLAccount_Sheet1.Cells(125, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("InterstOthers")), 0, dt.Rows(Row)("InterstOthers"))

                        sprPLAccount_Sheet1.Cells(127, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("InterestAmountInindia")), 0, dt.Rows(Row)("InterestAmountInindia"))
                        sprPLAccount_Sheet1.Cells(128, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("InterestOthersInIndia")), 0, dt.Rows(Row)("InterestOthersInIndia"))

                        sprPLAccount_Sheet1.Cells(130, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("Depreciation")), 0, dt.Rows(Row)("Depreciation"))

                        sprPLAccount_Sheet1.Cells(132, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("CurrentTaxProvision")), 0, dt.Rows(Row)("CurrentTaxProvision"))
                        sprPLAccount_Sheet1.Cells(133, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("DeferredTaxProvision")), 0, dt.Rows(Row)("DeferredTaxProvision"))
                        ' The brought-forward losses and reserve totals go to rows 135 and 137.
                        ' Rows 134 and 136 are not written here.
                        sprPLAccount_Sheet1.Cells(135, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("BFLossesFrmPreviousYr")), 0, dt.Rows(Row)("BFLossesFrmPreviousYr"))
                        sprPLAccount_Sheet1.Cells(137, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("ReservedAndSurplus")), 0, dt.Rows(Row)("ReservedAndSurplus"))

                        ' These three rows overwrite the same cells the BookAccountDetails branch
                        ' would fill. Note the source column is GrossReceipt here but
                        ' GrossReceipts there.
                        sprPLAccount_Sheet1.Cells(140, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("GrossReceipt")), 0, dt.Rows(Row)("GrossReceipt"))
                        sprPLAccount_Sheet1.Cells(141, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("GrossProfit")), 0, dt.Rows(Row)("GrossProfit"))
                        sprPLAccount_Sheet1.Cells(142, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("GrossExpenses")), 0, dt.Rows(Row)("GrossExpenses"))
                        ' Net profit is written to row 143 only in this branch. The fallback
                        ' branch has no matching column and leaves row 143 unchanged.
                        sprPLAccount_Sheet1.Cells(143, ColumnNo).Value = IIf(IsDBNull(dt.Rows(Row)("NetProfit")), 0, dt.Rows(Row)("NetProfit"))
                    Next
                End If
            End If

        End If

    End Sub

End Class
