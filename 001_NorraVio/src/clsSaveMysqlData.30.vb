' Saves the ITR-3 balance sheet and profit-and-loss figures shown on frmITR3's two spreadsheets
' into the MySQL tables FinBSIndOrHUF and FinPLIndOrHUF. For each table it first deletes the rows
' already stored for the assessee and year through RunSql, then builds an insert command on the
' shared connection cnTPITMysql. Each amount is read from column 6 of a fixed sheet row and
' converted with Val. The balance-sheet insert runs only when one of three gate rows holds a
' non-zero amount, while the profit-and-loss insert runs whenever the return type is "3". Sheet
' row positions and the column order in each insert text must stay in step, because every
' parameter is tied to one hard-coded row.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Writes one balance-sheet row and one profit-and-loss row for the assessee lnAssNo, replacing
    ''' what was stored before. ITRName picks the form layout, and only the value "3" is handled;
    ''' any other value falls through the Select Case without touching the database. Nothing is
    ''' returned, and exceptions from the connection or from ExecuteNonQuery propagate to the
    ''' caller. The year comes from strFY and strAY rather than from the arguments, so these values
    ''' must be set before this runs.
    ''' </summary>
    Private Sub SaveFinancialDesktop(ByVal ITRName As String, ByVal lnAssNo As Long)
        '============================== Get financial data for BS =======
        Select Case ITRName
            ' Only the ITR-3 layout is handled, so both grids read below are frmITR3's
            ' sprBalanceSheet_Sheet1 and sprPLAccount_Sheet1.
            Case "3"
                ' Clears the stored balance sheet for this assessee and strFY before anything is
                ' inserted, so saving twice leaves one row instead of two. This delete runs even
                ' when the gate below then skips the insert, so a sheet whose gate rows are all
                ' zero ends with no stored balance-sheet row for the year.
                strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" & lnAssNo.ToString & "' and FY='" & strFY.ToString & "'" : RunSql(strsql)
                ' A single command variable is used for both inserts. It is assigned a new
                ' MySqlCommand before each ExecuteNonQuery, so no parameters carry over from the
                ' balance-sheet insert to the profit-and-loss insert.
                Dim myCmd As MySqlCommand
                ' Gate for the balance-sheet insert, using rows 8, 23 and 80 of column 6. Val
                ' turns a blank or non-numeric cell into 0, so the insert happens if any of the
                ' three parses to a non-zero number, negatives included. For example, blank,
                ' "1500" and blank give 0, 1500 and 0, and the row is written. VB's Or evaluates
                ' all three cells rather than stopping at the first non-zero one.
                If Val(frmITR3.sprBalanceSheet_Sheet1.Cells(8, 6).Value) <> 0 Or Val(frmITR3.sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> 0 Or Val(frmITR3.sprBalanceSheet_Sheet1.Cells(80, 6).Value) <> 0 Then
                    strsql = "insert Into FinBSIndOrHUF(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance) values(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance)"
                    ' Opens the shared connection only when it is not already open. It is left
                    ' open afterwards, so later calls and the profit-and-loss insert below reuse
                    ' it.
                    If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                    myCmd = New MySqlCommand(strsql, cnTPITMysql)
                    ' The assessee number is bound as text (lnAssNo.ToString), matching how the
                    ' delete above quotes it.
                    myCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    ' The assessment year comes from strAY, while the delete filters on strFY.
                    ' Both are values shared with the rest of the class rather than arguments of
                    ' this method.
                    myCmd.Parameters.AddWithValue("AY", strAY)
                    ' Balance-sheet amounts are all read from column 6 of sprBalanceSheet_Sheet1,
                    ' one fixed row per field. Inserting or moving a row in the grid shifts every
                    ' field below it, so these row numbers must be updated together with the grid
                    ' layout.
                    myCmd.Parameters.AddWithValue("PropritorCapital", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(1, 6).Value))
                    myCmd.Parameters.AddWithValue("RevaluationReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(3, 6).Value))
                    myCmd.Parameters.AddWithValue("CapitalReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(4, 6).Value))
                    myCmd.Parameters.AddWithValue("StatutaryReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(5, 6).Value))
                    myCmd.Parameters.AddWithValue("AnyOtherReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(6, 6).Value))
                    ' Rows 7 to 10 are skipped between the reserves and this loan row. Only the
                    ' rows named in these calls are stored, so the gate rows 8 and 23 also appear
                    ' only as conditions or as the single field they hold.
                    myCmd.Parameters.AddWithValue("ForeginCurrencyLoan", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(11, 6).Value))
                    myCmd.Parameters.AddWithValue("SecLoanFromBank", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(13, 6).Value))
                    myCmd.Parameters.AddWithValue("SecLoanFromOther", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(14, 6).Value))
                    myCmd.Parameters.AddWithValue("UnSecLoanFromBank", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(18, 6).Value))
                    myCmd.Parameters.AddWithValue("UnSecLoanFromOther", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(19, 6).Value))
                    myCmd.Parameters.AddWithValue("DeferredtaxLiability", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(22, 6).Value))
                    ' Gross block and depreciation are stored as two separate amounts from
                    ' adjacent rows 25 and 26. Any net figure the grid shows is not saved here and
                    ' has to be recomputed from these two when read back.
                    myCmd.Parameters.AddWithValue("GrossBlock", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(25, 6).Value))
                    myCmd.Parameters.AddWithValue("Depriciation", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(26, 6).Value))
                    myCmd.Parameters.AddWithValue("CapitalWorkInProgress", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(28, 6).Value))
                    myCmd.Parameters.AddWithValue("QuotedGovtOthSecurities", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(32, 6).Value))
                    myCmd.Parameters.AddWithValue("UnquotedGovtOthSecurities", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(33, 6).Value))
                    myCmd.Parameters.AddWithValue("EquityShare", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(36, 6).Value))
                    myCmd.Parameters.AddWithValue("PreferenceShare", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(37, 6).Value))
                    myCmd.Parameters.AddWithValue("Debenture", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(38, 6).Value))
                    ' Inventory components come from consecutive rows 44 to 47, in the same order
                    ' as the column list in the insert text.
                    myCmd.Parameters.AddWithValue("PackagingMaterial", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(44, 6).Value))
                    myCmd.Parameters.AddWithValue("RawMaterial", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(45, 6).Value))
                    myCmd.Parameters.AddWithValue("StockInProcess", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(46, 6).Value))
                    myCmd.Parameters.AddWithValue("FinishedGood", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(47, 6).Value))
                    ' Val parses only the leading numeric part of a cell's text. A grouped figure
                    ' such as "1,20,000" stops at the first comma and gives 1, while "2500.50"
                    ' gives 2500.5.
                    myCmd.Parameters.AddWithValue("SundryDebtors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(49, 6).Value))
                    myCmd.Parameters.AddWithValue("CashInHand", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    myCmd.Parameters.AddWithValue("BalanceWithBank", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    myCmd.Parameters.AddWithValue("OtherCurrentAsset", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(54, 6).Value))
                    myCmd.Parameters.AddWithValue("AdvanceRecoverable", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(57, 6).Value))
                    myCmd.Parameters.AddWithValue("Deposits", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(58, 6).Value))
                    myCmd.Parameters.AddWithValue("BalanceWithTaxAuthorities", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(59, 6).Value))
                    ' Current liabilities start at row 64; rows 60 to 63 are not read for this
                    ' table.
                    myCmd.Parameters.AddWithValue("SundryCreditors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(64, 6).Value))
                    myCmd.Parameters.AddWithValue("LiabilityForLeasedAsset", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(65, 6).Value))
                    myCmd.Parameters.AddWithValue("InterestAccured", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(66, 6).Value))
                    myCmd.Parameters.AddWithValue("InterestAccuredDueOnLoan", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(67, 6).Value))
                    myCmd.Parameters.AddWithValue("ProvisionForIT", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(70, 6).Value))
                    myCmd.Parameters.AddWithValue("ProvisionForLeaveEncashment", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(71, 6).Value))
                    myCmd.Parameters.AddWithValue("OtherProvision", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(72, 6).Value))
                    myCmd.Parameters.AddWithValue("MiscExpend", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(76, 6).Value))
                    myCmd.Parameters.AddWithValue("DeferredTaxAsset", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(77, 6).Value))
                    ' Row 78 feeds PLAccount. Rows 76 to 78 are grouped here after the provisions
                    ' block.
                    myCmd.Parameters.AddWithValue("PLAccount", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(78, 6).Value))
                    ' Rows 82 to 85 supply four summary amounts, stored alongside the itemised
                    ' fields above rather than derived from them in this method.
                    myCmd.Parameters.AddWithValue("AmtTotalSundryDebtors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(82, 6).Value))
                    myCmd.Parameters.AddWithValue("AmtTotalSundryCreaditors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(83, 6).Value))
                    myCmd.Parameters.AddWithValue("AmtTotalStockInTrade", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(84, 6).Value))
                    myCmd.Parameters.AddWithValue("AmtCashBalance", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(85, 6).Value))
                    ' Runs the balance-sheet insert on cnTPITMysql. If it throws, the delete on
                    ' the previous statement has already taken effect and the profit-and-loss part
                    ' below does not run.
                    myCmd.ExecuteNonQuery()
                End If
                ' ================== Get financial data for PL=======================
                strsql = "Delete FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'" : RunSql(strsql)  ' FY included on 13/5/2017
                ' The profit-and-loss insert uses @-prefixed placeholders, one for each column in
                ' the list. Because the row is added without any gate, a sheet of all zeros still
                ' stores a row of zeros for the year.
                strsql = "Insert Into FinPLIndOrHUF (AssesseeNo,AY,Salesofgoods,Salesofservices,Otheroperating,GrossProfession,UnionExciseDuties,ServiceTax,VAT,CGST,SGST,IGST,UGST,AnyOtherDuty,Rent,CommissionOthIncome,Dividend,Interest,ProfitOnSaleOfFixedAsset,ProfitOnSaleOnInvest,ProfitOnSaleOfOtherInvestment,ProfitOnCurrencyFluctuation,AgricultureIncome,AnyOtherIncome,ClosingStockRawMaterial,ClosingStockWork,ClosingStockFinished,OpeningStockRawMaterial,OpeningStockWork,OpeningStockFinished,Purchases,CustomDuty,CounterVailingDuty,SpecialAdditionalDuty,UnionExciseDutyOnPurchase,ServiceTaxOnPurchase,VATOnPurchase,CGSTOnPurchase,SGSTOnPurchase,IGSTOnPurchase,UGSTOnPurchase,AnyOtherTaxPaid,Freight,Consumption,PowerAndFuel,Rents,RepairsToBuilding,RepairsToMachinery,SalaryAndWages,Bonus,Reimbursement,LeaveEncashment,LeaveTravelBenefit,ContributionToSuperAnnuation,ContributionToRecgPF,ContributionToGradutyFund,ContributionToOtherFund,AnyOtherBenefit,MedicalInsurance,LIP,KeyMansInsurance,OtherInsurance,WorkExpences,Entertainment,Hospitality,Conference,SalesAndPromotion,Advertisement,CommissionPaid,CommissionOthers,RoyaltyPaid,RoyaltyWork,ProfesionalPaid,ProfesionalWork,HotelBoarding,TravelingExpences,Foreignexpenses,ConveyanceExpences,TelephoneExpences,GuestHouseExpences,ClubExpences,FestivalCelebrationExpences,ScholarShip,Gift,Donation,UnionExciseDutyTaxPaid,ServiceTaxPaid,VATPaid,CessPaid,CGSTPaid,SGSTPaid,IGSTPaid,UGSTPaid,AnyOtherRatePaid,AuditFee,OtherExpences,BadDebts,BaddebtsOthersmorethanRsonelakh,BaddebtsOtherslessthanRsonelakh,ProvisionForBadDebts,OtherProvision,InterestAmount,InterestOthers,DepreciationAmount,ProvisionForCurrentTax,ProfitForDeferredTax,BalanceBFFromPreviousYear,TransferToReserveSurplus,GrossReceiptsAcc,GrossReceiptsOth,GrossProfit,ExpencesPY,NetProfitPY,GrossReceiptsProfession,ExpencesPYProfession,NetProfitPYProfession,AmountIfYes)values (@AssesseeNo,@AY,@Salesofgoods,@Salesofservices,@Otheroperating,@GrossProfession,@UnionExciseDuties,@ServiceTax,@VAT,@CGST,@SGST,@IGST,@UGST,@AnyOtherDuty,@Rent,@CommissionOthIncome,@Dividend,@Interest,@ProfitOnSaleOfFixedAsset,@ProfitOnSaleOnInvest,@ProfitOnSaleOfOtherInvestment,@ProfitOnCurrencyFluctuation,@AgricultureIncome,@AnyOtherIncome,@ClosingStockRawMaterial,@ClosingStockWork,@ClosingStockFinished,@OpeningStockRawMaterial,@OpeningStockWork,@OpeningStockFinished,@Purchases,@CustomDuty,@CounterVailingDuty,@SpecialAdditionalDuty,@UnionExciseDutyOnPurchase,@ServiceTaxOnPurchase,@VATOnPurchase,@CGSTOnPurchase,@SGSTOnPurchase,@IGSTOnPurchase,@UGSTOnPurchase,@AnyOtherTaxPaid,@Freight,@Consumption,@PowerAndFuel,@Rents,@RepairsToBuilding,@RepairsToMachinery,@SalaryAndWages,@Bonus,@Reimbursement,@LeaveEncashment,@LeaveTravelBenefit,@ContributionToSuperAnnuation,@ContributionToRecgPF,@ContributionToGradutyFund,@ContributionToOtherFund,@AnyOtherBenefit,@MedicalInsurance,@LIP,@KeyMansInsurance,@OtherInsurance,@WorkExpences,@Entertainment,@Hospitality,@Conference,@SalesAndPromotion,@Advertisement,@CommissionPaid,@CommissionOthers,@RoyaltyPaid,@RoyaltyWork,@ProfesionalPaid,@ProfesionalWork,@HotelBoarding,@TravelingExpences,@Foreignexpenses,@ConveyanceExpences,@TelephoneExpences,@GuestHouseExpences,@ClubExpences,@FestivalCelebrationExpences,@ScholarShip,@Gift,@Donation,@UnionExciseDutyTaxPaid,@ServiceTaxPaid,@VATPaid,@CessPaid,@CGSTPaid,@SGSTPaid,@IGSTPaid,@UGSTPaid,@AnyOtherRatePaid,@AuditFee,@OtherExpences,@BadDebts,@BaddebtsOthersmorethanRsonelakh,@BaddebtsOtherslessthanRsonelakh,@ProvisionForBadDebts,@OtherProvision,@InterestAmount,@InterestOthers,@DepreciationAmount,@ProvisionForCurrentTax,@ProfitForDeferredTax,@BalanceBFFromPreviousYear,@TransferToReserveSurplus,@GrossReceiptsAcc,@GrossReceiptsOth,@GrossProfit,@ExpencesPY,@NetProfitPY,@GrossReceiptsProfession,@ExpencesPYProfession,@NetProfitPYProfession,@AmountIfYes)"

                ' Checked again because the balance-sheet branch, the only other place that opens
                ' the connection here, may have been skipped.
                If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                myCmd = New MySqlCommand(strsql, cnTPITMysql)
                ' As in the balance-sheet insert, the assessee number is bound as text and the
                ' year as strAY.
                myCmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                myCmd.Parameters.AddWithValue("AY", strAY)

                ' Profit-and-loss amounts are all read from column 6 of sprPLAccount_Sheet1,
                ' starting at row 3. Rows 1, 2 and 6 are not read.
                myCmd.Parameters.AddWithValue("Salesofgoods", Val(frmITR3.sprPLAccount_Sheet1.Cells(3, 6).Value))
                myCmd.Parameters.AddWithValue("Salesofservices", Val(frmITR3.sprPLAccount_Sheet1.Cells(4, 6).Value))
                myCmd.Parameters.AddWithValue("Otheroperating", Val(frmITR3.sprPLAccount_Sheet1.Cells(5, 6).Value))
                myCmd.Parameters.AddWithValue("GrossProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(7, 6).Value))
                ' Rows 9 to 16 hold the duties and taxes collected on sales, one row each, ending
                ' with AnyOtherDuty on row 16.
                myCmd.Parameters.AddWithValue("UnionExciseDuties", Val(frmITR3.sprPLAccount_Sheet1.Cells(9, 6).Value))
                myCmd.Parameters.AddWithValue("ServiceTax", Val(frmITR3.sprPLAccount_Sheet1.Cells(10, 6).Value))
                myCmd.Parameters.AddWithValue("VAT", Val(frmITR3.sprPLAccount_Sheet1.Cells(11, 6).Value))
                myCmd.Parameters.AddWithValue("CGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(12, 6).Value))
                myCmd.Parameters.AddWithValue("SGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(13, 6).Value))
                myCmd.Parameters.AddWithValue("IGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(14, 6).Value))
                myCmd.Parameters.AddWithValue("UGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(15, 6).Value))
                myCmd.Parameters.AddWithValue("AnyOtherDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(16, 6).Value))
                ' Other income starts at row 20, after a gap of rows 17 to 19, and runs in order
                ' to row 29.
                myCmd.Parameters.AddWithValue("Rent", Val(frmITR3.sprPLAccount_Sheet1.Cells(20, 6).Value))
                myCmd.Parameters.AddWithValue("CommissionOthIncome", Val(frmITR3.sprPLAccount_Sheet1.Cells(21, 6).Value))
                myCmd.Parameters.AddWithValue("Dividend", Val(frmITR3.sprPLAccount_Sheet1.Cells(22, 6).Value))
                myCmd.Parameters.AddWithValue("Interest", Val(frmITR3.sprPLAccount_Sheet1.Cells(23, 6).Value))
                myCmd.Parameters.AddWithValue("ProfitOnSaleOfFixedAsset", Val(frmITR3.sprPLAccount_Sheet1.Cells(24, 6).Value))
                myCmd.Parameters.AddWithValue("ProfitOnSaleOnInvest", Val(frmITR3.sprPLAccount_Sheet1.Cells(25, 6).Value))
                myCmd.Parameters.AddWithValue("ProfitOnSaleOfOtherInvestment", Val(frmITR3.sprPLAccount_Sheet1.Cells(26, 6).Value))
                myCmd.Parameters.AddWithValue("ProfitOnCurrencyFluctuation", Val(frmITR3.sprPLAccount_Sheet1.Cells(27, 6).Value))
                myCmd.Parameters.AddWithValue("AgricultureIncome", Val(frmITR3.sprPLAccount_Sheet1.Cells(28, 6).Value))
                myCmd.Parameters.AddWithValue("AnyOtherIncome", Val(frmITR3.sprPLAccount_Sheet1.Cells(29, 6).Value))
                ' Closing stock takes rows 32 to 34 and opening stock rows 38 to 40. The two
                ' groups are bound separately, and the change in stock is not computed in this
                ' method.
                myCmd.Parameters.AddWithValue("ClosingStockRawMaterial", Val(frmITR3.sprPLAccount_Sheet1.Cells(32, 6).Value))
                myCmd.Parameters.AddWithValue("ClosingStockWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(33, 6).Value))
                myCmd.Parameters.AddWithValue("ClosingStockFinished", Val(frmITR3.sprPLAccount_Sheet1.Cells(34, 6).Value))
                myCmd.Parameters.AddWithValue("OpeningStockRawMaterial", Val(frmITR3.sprPLAccount_Sheet1.Cells(38, 6).Value))
                myCmd.Parameters.AddWithValue("OpeningStockWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(39, 6).Value))
                myCmd.Parameters.AddWithValue("OpeningStockFinished", Val(frmITR3.sprPLAccount_Sheet1.Cells(40, 6).Value))
                ' Purchases come from row 42, followed by the purchase-side duties and taxes on
                ' rows 44 to 54, mirroring the sales-side tax rows above.
                myCmd.Parameters.AddWithValue("Purchases", Val(frmITR3.sprPLAccount_Sheet1.Cells(42, 6).Value))
                myCmd.Parameters.AddWithValue("CustomDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(44, 6).Value))
                myCmd.Parameters.AddWithValue("CounterVailingDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(45, 6).Value))
                myCmd.Parameters.AddWithValue("SpecialAdditionalDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(46, 6).Value))
                myCmd.Parameters.AddWithValue("UnionExciseDutyOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(47, 6).Value))
                myCmd.Parameters.AddWithValue("ServiceTaxOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(48, 6).Value))
                myCmd.Parameters.AddWithValue("VATOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(49, 6).Value))
                myCmd.Parameters.AddWithValue("CGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(50, 6).Value))
                myCmd.Parameters.AddWithValue("SGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(51, 6).Value))
                myCmd.Parameters.AddWithValue("IGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(52, 6).Value))
                myCmd.Parameters.AddWithValue("UGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(53, 6).Value))
                myCmd.Parameters.AddWithValue("AnyOtherTaxPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(54, 6).Value))
                ' Direct expenses run from row 56 to row 61 without gaps.
                myCmd.Parameters.AddWithValue("Freight", Val(frmITR3.sprPLAccount_Sheet1.Cells(56, 6).Value))
                myCmd.Parameters.AddWithValue("Consumption", Val(frmITR3.sprPLAccount_Sheet1.Cells(57, 6).Value))
                myCmd.Parameters.AddWithValue("PowerAndFuel", Val(frmITR3.sprPLAccount_Sheet1.Cells(58, 6).Value))
                myCmd.Parameters.AddWithValue("Rents", Val(frmITR3.sprPLAccount_Sheet1.Cells(59, 6).Value))
                myCmd.Parameters.AddWithValue("RepairsToBuilding", Val(frmITR3.sprPLAccount_Sheet1.Cells(60, 6).Value))
                myCmd.Parameters.AddWithValue("RepairsToMachinery", Val(frmITR3.sprPLAccount_Sheet1.Cells(61, 6).Value))
                ' Employee costs run from row 63 to row 72. Rows 73 and 74 are not read, and row
                ' 75 is bound last as AmountIfYes.
                myCmd.Parameters.AddWithValue("SalaryAndWages", Val(frmITR3.sprPLAccount_Sheet1.Cells(63, 6).Value))
                myCmd.Parameters.AddWithValue("Bonus", Val(frmITR3.sprPLAccount_Sheet1.Cells(64, 6).Value))
                myCmd.Parameters.AddWithValue("Reimbursement", Val(frmITR3.sprPLAccount_Sheet1.Cells(65, 6).Value))
                myCmd.Parameters.AddWithValue("LeaveEncashment", Val(frmITR3.sprPLAccount_Sheet1.Cells(66, 6).Value))
                myCmd.Parameters.AddWithValue("LeaveTravelBenefit", Val(frmITR3.sprPLAccount_Sheet1.Cells(67, 6).Value))
                myCmd.Parameters.AddWithValue("ContributionToSuperAnnuation", Val(frmITR3.sprPLAccount_Sheet1.Cells(68, 6).Value))
                myCmd.Parameters.AddWithValue("ContributionToRecgPF", Val(frmITR3.sprPLAccount_Sheet1.Cells(69, 6).Value))
                myCmd.Parameters.AddWithValue("ContributionToGradutyFund", Val(frmITR3.sprPLAccount_Sheet1.Cells(70, 6).Value))
                myCmd.Parameters.AddWithValue("ContributionToOtherFund", Val(frmITR3.sprPLAccount_Sheet1.Cells(71, 6).Value))
                myCmd.Parameters.AddWithValue("AnyOtherBenefit", Val(frmITR3.sprPLAccount_Sheet1.Cells(72, 6).Value))
                ' Insurance amounts come from rows 77 to 80, just after row 75, which feeds
                ' AmountIfYes further down.
                myCmd.Parameters.AddWithValue("MedicalInsurance", Val(frmITR3.sprPLAccount_Sheet1.Cells(77, 6).Value))
                myCmd.Parameters.AddWithValue("LIP", Val(frmITR3.sprPLAccount_Sheet1.Cells(78, 6).Value))
                myCmd.Parameters.AddWithValue("KeyMansInsurance", Val(frmITR3.sprPLAccount_Sheet1.Cells(79, 6).Value))
                myCmd.Parameters.AddWithValue("OtherInsurance", Val(frmITR3.sprPLAccount_Sheet1.Cells(80, 6).Value))
                myCmd.Parameters.AddWithValue("WorkExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(82, 6).Value))
                myCmd.Parameters.AddWithValue("Entertainment", Val(frmITR3.sprPLAccount_Sheet1.Cells(83, 6).Value))
                myCmd.Parameters.AddWithValue("Hospitality", Val(frmITR3.sprPLAccount_Sheet1.Cells(84, 6).Value))
                myCmd.Parameters.AddWithValue("Conference", Val(frmITR3.sprPLAccount_Sheet1.Cells(85, 6).Value))
                myCmd.Parameters.AddWithValue("SalesAndPromotion", Val(frmITR3.sprPLAccount_Sheet1.Cells(86, 6).Value))
                myCmd.Parameters.AddWithValue("Advertisement", Val(frmITR3.sprPLAccount_Sheet1.Cells(87, 6).Value))
                ' Commission, royalty and professional-fee pairs sit on rows 89 and 90, 93 and 94,
                ' and 97 and 98. The rows in between are skipped, so each pair is read separately.
                myCmd.Parameters.AddWithValue("CommissionPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(89, 6).Value))
                myCmd.Parameters.AddWithValue("CommissionOthers", Val(frmITR3.sprPLAccount_Sheet1.Cells(90, 6).Value))
                myCmd.Parameters.AddWithValue("RoyaltyPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(93, 6).Value))
                myCmd.Parameters.AddWithValue("RoyaltyWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(94, 6).Value))
                myCmd.Parameters.AddWithValue("ProfesionalPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(97, 6).Value))
                myCmd.Parameters.AddWithValue("ProfesionalWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(98, 6).Value))
                ' Travel, hospitality and welfare expenses run from row 100 to row 110 in one
                ' unbroken block.
                myCmd.Parameters.AddWithValue("HotelBoarding", Val(frmITR3.sprPLAccount_Sheet1.Cells(100, 6).Value))
                myCmd.Parameters.AddWithValue("TravelingExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(101, 6).Value))
                myCmd.Parameters.AddWithValue("Foreignexpenses", Val(frmITR3.sprPLAccount_Sheet1.Cells(102, 6).Value))
                myCmd.Parameters.AddWithValue("ConveyanceExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(103, 6).Value))
                myCmd.Parameters.AddWithValue("TelephoneExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(104, 6).Value))
                myCmd.Parameters.AddWithValue("GuestHouseExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(105, 6).Value))
                myCmd.Parameters.AddWithValue("ClubExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(106, 6).Value))
                myCmd.Parameters.AddWithValue("FestivalCelebrationExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(107, 6).Value))
                myCmd.Parameters.AddWithValue("ScholarShip", Val(frmITR3.sprPLAccount_Sheet1.Cells(108, 6).Value))
                myCmd.Parameters.AddWithValue("Gift", Val(frmITR3.sprPLAccount_Sheet1.Cells(109, 6).Value))
                myCmd.Parameters.AddWithValue("Donation", Val(frmITR3.sprPLAccount_Sheet1.Cells(110, 6).Value))
                ' Rates and taxes paid use rows 112 to 120, which are separate from the sales-side
                ' and purchase-side tax rows above.
                myCmd.Parameters.AddWithValue("UnionExciseDutyTaxPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(112, 6).Value))
                myCmd.Parameters.AddWithValue("ServiceTaxPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(113, 6).Value))
                myCmd.Parameters.AddWithValue("VATPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(114, 6).Value))
                myCmd.Parameters.AddWithValue("CessPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(115, 6).Value))
                myCmd.Parameters.AddWithValue("CGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(116, 6).Value))
                myCmd.Parameters.AddWithValue("SGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(117, 6).Value))
                myCmd.Parameters.AddWithValue("IGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(118, 6).Value))
                myCmd.Parameters.AddWithValue("UGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(119, 6).Value))
                myCmd.Parameters.AddWithValue("AnyOtherRatePaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(120, 6).Value))
                ' Audit fee and other expenses are rows 122 and 123. The bad-debt split follows on
                ' rows 125 to 127, and the provisions on rows 129 and 130.
                myCmd.Parameters.AddWithValue("AuditFee", Val(frmITR3.sprPLAccount_Sheet1.Cells(122, 6).Value))
                myCmd.Parameters.AddWithValue("OtherExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(123, 6).Value))
                myCmd.Parameters.AddWithValue("BadDebts", Val(frmITR3.sprPLAccount_Sheet1.Cells(125, 6).Value))
                myCmd.Parameters.AddWithValue("BaddebtsOthersmorethanRsonelakh", Val(frmITR3.sprPLAccount_Sheet1.Cells(126, 6).Value))
                myCmd.Parameters.AddWithValue("BaddebtsOtherslessthanRsonelakh", Val(frmITR3.sprPLAccount_Sheet1.Cells(127, 6).Value))
                myCmd.Parameters.AddWithValue("ProvisionForBadDebts", Val(frmITR3.sprPLAccount_Sheet1.Cells(129, 6).Value))
                myCmd.Parameters.AddWithValue("OtherProvision", Val(frmITR3.sprPLAccount_Sheet1.Cells(130, 6).Value))
                ' Interest is stored as two amounts from rows 133 and 134. Depreciation on row 136
                ' is stored separately from the balance-sheet depreciation on that grid's row 26.
                myCmd.Parameters.AddWithValue("InterestAmount", Val(frmITR3.sprPLAccount_Sheet1.Cells(133, 6).Value))
                myCmd.Parameters.AddWithValue("InterestOthers", Val(frmITR3.sprPLAccount_Sheet1.Cells(134, 6).Value))
                myCmd.Parameters.AddWithValue("DepreciationAmount", Val(frmITR3.sprPLAccount_Sheet1.Cells(136, 6).Value))
                ' Rows 138 to 143 hold the tax provision, the deferred-tax figure, the
                ' brought-forward balance and the reserve transfer. Rows 140 and 142 are not read.
                myCmd.Parameters.AddWithValue("ProvisionForCurrentTax", Val(frmITR3.sprPLAccount_Sheet1.Cells(138, 6).Value))
                myCmd.Parameters.AddWithValue("ProfitForDeferredTax", Val(frmITR3.sprPLAccount_Sheet1.Cells(139, 6).Value))
                myCmd.Parameters.AddWithValue("BalanceBFFromPreviousYear", Val(frmITR3.sprPLAccount_Sheet1.Cells(141, 6).Value))
                myCmd.Parameters.AddWithValue("TransferToReserveSurplus", Val(frmITR3.sprPLAccount_Sheet1.Cells(143, 6).Value))
                ' Rows 148 to 152 hold the summary figures for the accounts section, and rows 154
                ' to 157 hold the matching figures for the profession section.
                myCmd.Parameters.AddWithValue("GrossReceiptsAcc", Val(frmITR3.sprPLAccount_Sheet1.Cells(148, 6).Value))
                myCmd.Parameters.AddWithValue("GrossReceiptsOth", Val(frmITR3.sprPLAccount_Sheet1.Cells(149, 6).Value))
                myCmd.Parameters.AddWithValue("GrossProfit", Val(frmITR3.sprPLAccount_Sheet1.Cells(150, 6).Value))
                myCmd.Parameters.AddWithValue("ExpencesPY", Val(frmITR3.sprPLAccount_Sheet1.Cells(151, 6).Value))
                myCmd.Parameters.AddWithValue("NetProfitPY", Val(frmITR3.sprPLAccount_Sheet1.Cells(152, 6).Value))
                myCmd.Parameters.AddWithValue("GrossReceiptsProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(154, 6).Value))
                myCmd.Parameters.AddWithValue("GrossProfitProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(155, 6).Value))
                myCmd.Parameters.AddWithValue("ExpencesPYProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(156, 6).Value))
                myCmd.Parameters.AddWithValue("NetProfitPYProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(157, 6).Value))
                ' AmountIfYes is read from row 75, out of row order with the others, and is bound
                ' last so it lines up with its position at the end of the column list.
                myCmd.Parameters.AddWithValue("AmountIfYes", Val(frmITR3.sprPLAccount_Sheet1.Cells(75, 6).Value))
                ' Runs the profit-and-loss insert on the same open connection. An exception here
                ' propagates to the caller, and the earlier delete of this table's rows remains in
                ' effect.
                myCmd.ExecuteNonQuery()
        End Select

    End Sub

End Class
