' Saves the balance-sheet and profit-and-loss figures entered on the ITR-3 form for one assessee
' into two SQL Server tables. The single method reads amounts from column 6 of two grid sheets on
' frmITR3_19, converts each with Val, and binds them as parameters to two long INSERT statements.
' Each table gets a DELETE for the assessee and year before its INSERT, run in that order on one
' connection. The method depends on class-level state rather than arguments: the shared connection
' cnTPIT, the reused SQL text strsql, and the year strings strFY and strAY, which must already
' hold the right values when it is called.
Imports System.Data
Imports System.Data.OleDb
Imports System.Object
Imports System.DateTime
Imports System.Data.SqlClient
Imports System.Drawing.Printing


Partial Public Class clsSaveData

    ''' <summary>
    ''' Reads every value straight from the default instance of frmITR3_19, so that form's grids
    ''' must already be filled before this runs. ITRName selects the return type, and lnAssNo is the
    ''' assessee key used in both INSERTs and in the balance-sheet DELETE. The method returns
    ''' nothing and raises no error of its own. Any failure comes from the connection or a command
    ''' and reaches the caller, leaving the statements that already ran in effect.
    ''' </summary>
    Private Sub SaveFinancialDesktop2019(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' Only the value "3" is handled. Any other ITRName, including an empty string, matches no
        ' Case, so the method returns without opening the connection or changing any table.
        Select Case ITRName
            Case "3"
                ' strsql is shared class state and is overwritten before each command is built, so
                ' only the text of the last statement remains in it after the method returns.
                strsql = "Delete from FinBSIndOrHUF where AssesseeNo=@AssesseeNo and FY=@FY"
                ' Opens the shared connection only when it is not already open, and never closes
                ' it. Calling Open on a connection that is already open would throw, which is why
                ' this check comes first. The same check is repeated before each later command.
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                Dim cmdDelB As New SqlClient.SqlCommand(strsql, cnTPIT)
                ' The assessee key is bound as text (lnAssNo.ToString), so AddWithValue infers a
                ' string parameter, and SQL Server converts it to the column's type when
                ' comparing.
                cmdDelB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                ' FY comes from the class-level strFY, not from an argument, so a caller that has
                ' not set it deletes against whatever value it currently holds.
                cmdDelB.Parameters.AddWithValue("FY", strFY.ToString)
                ' The delete runs whether or not a new row will be written. If the test below
                ' finds nothing to save, the assessee has no balance-sheet row for this year after
                ' the call.
                cmdDelB.ExecuteNonQuery()
                ' Rows 8, 23 and 80 of column 6 act as a gate: the balance sheet is inserted only
                ' when at least one of them is nonzero after Val. For example, if those cells hold
                ' "0", an empty string and "0", Val gives 0 for each, the condition is false, and
                ' only the delete above has taken effect. Or rather than OrElse means all three
                ' cells are read even when the first is nonzero, which has no side effect here.
                If Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(8, 6).Value) <> 0 Or Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> 0 Or Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(80, 6).Value) <> 0 Then
                    ' Forty-seven columns are listed, each matched by position to a named
                    ' parameter. A column added here needs both a placeholder in the VALUES list
                    ' and a matching AddWithValue below, or SQL Server reports an undeclared or
                    ' missing parameter when the command runs.
                    strsql = "insert Into FinBSIndOrHUF(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance) values(@AssesseeNo,@AY,@PropritorCapital,@RevaluationReserve,@CapitalReserve,@StatutaryReserve,@AnyOtherReserve,@ForeginCurrencyLoan,@SecLoanFromBank,@SecLoanFromOther,@UnSecLoanFromBank,@UnSecLoanFromOther,@DeferredtaxLiability,@GrossBlock,@Depriciation,@CapitalWorkInProgress,@QuotedGovtOthSecurities,@UnquotedGovtOthSecurities,@EquityShare,@PreferenceShare,@Debenture,@PackagingMaterial,@RawMaterial,@StockInProcess,@FinishedGood,@SundryDebtors,@CashInHand,@BalanceWithBank,@OtherCurrentAsset,@AdvanceRecoverable,@Deposits,@BalanceWithTaxAuthorities,@SundryCreditors,@LiabilityForLeasedAsset,@InterestAccured,@InterestAccuredDueOnLoan,@ProvisionForIT,@ProvisionForWT,@ProvisionForLeaveEncashment,@OtherProvision,@MiscExpend,@DeferredTaxAsset,@PLAccount,@AmtTotalSundryDebtors,@AmtTotalSundryCreaditors,@AmtTotalStockInTrade,@AmtCashBalance)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    ' A new SqlCommand is built on the shared connection. No transaction is
                    ' attached, so each statement commits on its own, and an INSERT that throws
                    ' leaves the preceding delete in place.
                    Dim cmdB As New SqlClient.SqlCommand(strsql, cnTPIT)
                    cmdB.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    ' AY is bound from the class-level strAY as a string, alongside the numeric
                    ' amounts that follow.
                    cmdB.Parameters.AddWithValue("AY", strAY)
                    ' Each amount is Val of a cell in column 6, which returns a Double, so
                    ' AddWithValue sends a float parameter. Val reads only leading numeric
                    ' characters: a cell showing "1,200" becomes 1 because the comma stops
                    ' parsing, text such as "abc" becomes 0, and "12.5" stays 12.5.
                    cmdB.Parameters.AddWithValue("PropritorCapital", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(1, 6).Value))
                    cmdB.Parameters.AddWithValue("RevaluationReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(3, 6).Value))
                    cmdB.Parameters.AddWithValue("CapitalReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(4, 6).Value))
                    cmdB.Parameters.AddWithValue("StatutaryReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(5, 6).Value))
                    cmdB.Parameters.AddWithValue("AnyOtherReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(6, 6).Value))
                    ' Row numbers are fixed grid positions. Rows not listed here, such as 2, 7, 9
                    ' and 10, are never read, so inserting or moving rows in the balance-sheet
                    ' grid shifts every mapping below that point.
                    cmdB.Parameters.AddWithValue("ForeginCurrencyLoan", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(11, 6).Value))
                    cmdB.Parameters.AddWithValue("SecLoanFromBank", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(13, 6).Value))
                    cmdB.Parameters.AddWithValue("SecLoanFromOther", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(14, 6).Value))
                    cmdB.Parameters.AddWithValue("UnSecLoanFromBank", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(18, 6).Value))
                    cmdB.Parameters.AddWithValue("UnSecLoanFromOther", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(19, 6).Value))
                    cmdB.Parameters.AddWithValue("DeferredtaxLiability", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(22, 6).Value))
                    ' Gross block and depreciation come from adjacent rows 25 and 26 and are
                    ' stored as two separate columns. No net figure is computed here.
                    cmdB.Parameters.AddWithValue("GrossBlock", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(25, 6).Value))
                    cmdB.Parameters.AddWithValue("Depriciation", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(26, 6).Value))
                    cmdB.Parameters.AddWithValue("CapitalWorkInProgress", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(28, 6).Value))
                    cmdB.Parameters.AddWithValue("QuotedGovtOthSecurities", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(32, 6).Value))
                    cmdB.Parameters.AddWithValue("UnquotedGovtOthSecurities", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(33, 6).Value))
                    cmdB.Parameters.AddWithValue("EquityShare", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(36, 6).Value))
                    cmdB.Parameters.AddWithValue("PreferenceShare", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(37, 6).Value))
                    cmdB.Parameters.AddWithValue("Debenture", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(38, 6).Value))
                    ' The four inventory components are read from consecutive rows 44 through 47
                    ' of the balance-sheet grid.
                    cmdB.Parameters.AddWithValue("PackagingMaterial", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(44, 6).Value))
                    cmdB.Parameters.AddWithValue("RawMaterial", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(45, 6).Value))
                    cmdB.Parameters.AddWithValue("StockInProcess", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(46, 6).Value))
                    cmdB.Parameters.AddWithValue("FinishedGood", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(47, 6).Value))
                    cmdB.Parameters.AddWithValue("SundryDebtors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(49, 6).Value))
                    ' Cash in hand is taken from row 51 of the balance-sheet grid.
                    cmdB.Parameters.AddWithValue("CashInHand", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    cmdB.Parameters.AddWithValue("BalanceWithBank", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    cmdB.Parameters.AddWithValue("OtherCurrentAsset", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(54, 6).Value))
                    cmdB.Parameters.AddWithValue("AdvanceRecoverable", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(57, 6).Value))
                    cmdB.Parameters.AddWithValue("Deposits", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(58, 6).Value))
                    cmdB.Parameters.AddWithValue("BalanceWithTaxAuthorities", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(59, 6).Value))
                    cmdB.Parameters.AddWithValue("SundryCreditors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(64, 6).Value))
                    cmdB.Parameters.AddWithValue("LiabilityForLeasedAsset", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(65, 6).Value))
                    cmdB.Parameters.AddWithValue("InterestAccured", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(66, 6).Value))
                    cmdB.Parameters.AddWithValue("InterestAccuredDueOnLoan", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(67, 6).Value))
                    cmdB.Parameters.AddWithValue("ProvisionForIT", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(70, 6).Value))
                    ' ProvisionForWT is always written as the integer 0 and reads no cell, so
                    ' AddWithValue infers an int parameter here instead of a float.
                    cmdB.Parameters.AddWithValue("ProvisionForWT", 0)
                    cmdB.Parameters.AddWithValue("ProvisionForLeaveEncashment", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(71, 6).Value))
                    cmdB.Parameters.AddWithValue("OtherProvision", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(72, 6).Value))
                    cmdB.Parameters.AddWithValue("MiscExpend", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(76, 6).Value))
                    cmdB.Parameters.AddWithValue("DeferredTaxAsset", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(77, 6).Value))
                    cmdB.Parameters.AddWithValue("PLAccount", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(78, 6).Value))
                    ' Rows 82 to 85 follow the gate row 80, and their four values are saved as the
                    ' summary totals.
                    cmdB.Parameters.AddWithValue("AmtTotalSundryDebtors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(82, 6).Value))
                    cmdB.Parameters.AddWithValue("AmtTotalSundryCreaditors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(83, 6).Value))
                    cmdB.Parameters.AddWithValue("AmtTotalStockInTrade", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(84, 6).Value))
                    cmdB.Parameters.AddWithValue("AmtCashBalance", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(85, 6).Value))
                    ' Runs the balance-sheet insert. This is reached only when the gate at the top
                    ' of this block passed.
                    cmdB.ExecuteNonQuery()
                End If
                ' The profit-and-loss table is cleared and refilled unconditionally, unlike the
                ' balance sheet. Even an all-zero P&L grid therefore produces a row of zeros.
                strsql = "Delete FROM FinPLIndOrHUF where AssesseeNo=@AssesseeNo and FY=@FY"
                ' Same open-if-closed check as before. It is redundant when the earlier commands
                ' ran, but it keeps this block working if the connection was closed elsewhere
                ' between statements.
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                Dim cmdDelP As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmdDelP.Parameters.AddWithValue("AssesseeNo", intAssesseeNo)
                cmdDelP.Parameters.AddWithValue("FY", strFY.ToString)
                cmdDelP.ExecuteNonQuery()
                ' One hundred and twenty-one columns are listed, each with a placeholder in the
                ' same position. Parameters are matched by name, not by order, so the order of the
                ' AddWithValue calls below does not have to follow this list. Every placeholder,
                ' however, needs a parameter with the same name.
                strsql = "Insert Into FinPLIndOrHUF (AssesseeNo,AY,Salesofgoods,Salesofservices,Otheroperating,GrossProfession,UnionExciseDuties,ServiceTax,VAT,CGST,SGST,IGST,UGST,AnyOtherDuty,Rent,CommissionOthIncome,Dividend,Interest,ProfitOnSaleOfFixedAsset,ProfitOnSaleOnInvest,ProfitOnSaleOfOtherInvestment,ProfitOnCurrencyFluctuation,AgricultureIncome,AnyOtherIncome,ClosingStockRawMaterial,ClosingStockWork,ClosingStockFinished,OpeningStockRawMaterial,OpeningStockWork,OpeningStockFinished,Purchases,CustomDuty,CounterVailingDuty,SpecialAdditionalDuty,UnionExciseDutyOnPurchase,ServiceTaxOnPurchase,VATOnPurchase,CGSTOnPurchase,SGSTOnPurchase,IGSTOnPurchase,UGSTOnPurchase,AnyOtherTaxPaid,Freight,Consumption,PowerAndFuel,Rents,RepairsToBuilding,RepairsToMachinery,SalaryAndWages,Bonus,Reimbursement,LeaveEncashment,LeaveTravelBenefit,ContributionToSuperAnnuation,ContributionToRecgPF,ContributionToGradutyFund,ContributionToOtherFund,AnyOtherBenefit,MedicalInsurance,LIP,KeyMansInsurance,OtherInsurance,WorkExpences,Entertainment,Hospitality,Conference,SalesAndPromotion,Advertisement,CommissionPaid,CommissionOthers,RoyaltyPaid,RoyaltyWork,ProfesionalPaid,ProfesionalWork,HotelBoarding,TravelingExpences,Foreignexpenses,ConveyanceExpences,TelephoneExpences,GuestHouseExpences,ClubExpences,FestivalCelebrationExpences,ScholarShip,Gift,Donation,UnionExciseDutyTaxPaid,ServiceTaxPaid,VATPaid,CessPaid,CGSTPaid,SGSTPaid,IGSTPaid,UGSTPaid,AnyOtherRatePaid,AuditFee,OtherExpences,BadDebts,BaddebtsOthersmorethanRsonelakh,BaddebtsOtherslessthanRsonelakh,ProvisionForBadDebts,OtherProvision,InterestAmount,InterestOthers,DepreciationAmount,ProvisionForCurrentTax,ProfitForDeferredTax,BalanceBFFromPreviousYear,TransferToReserveSurplus,GrossReceiptsAcc,GrossReceiptsOth,GrossProfit,ExpencesPY,NetProfitPY,GrossReceiptsProfession,ExpencesPYProfession,NetProfitPYProfession,AmountIfYes)values (@AssesseeNo,@AY,@Salesofgoods,@Salesofservices,@Otheroperating,@GrossProfession,@UnionExciseDuties,@ServiceTax,@VAT,@CGST,@SGST,@IGST,@UGST,@AnyOtherDuty,@Rent,@CommissionOthIncome,@Dividend,@Interest,@ProfitOnSaleOfFixedAsset,@ProfitOnSaleOnInvest,@ProfitOnSaleOfOtherInvestment,@ProfitOnCurrencyFluctuation,@AgricultureIncome,@AnyOtherIncome,@ClosingStockRawMaterial,@ClosingStockWork,@ClosingStockFinished,@OpeningStockRawMaterial,@OpeningStockWork,@OpeningStockFinished,@Purchases,@CustomDuty,@CounterVailingDuty,@SpecialAdditionalDuty,@UnionExciseDutyOnPurchase,@ServiceTaxOnPurchase,@VATOnPurchase,@CGSTOnPurchase,@SGSTOnPurchase,@IGSTOnPurchase,@UGSTOnPurchase,@AnyOtherTaxPaid,@Freight,@Consumption,@PowerAndFuel,@Rents,@RepairsToBuilding,@RepairsToMachinery,@SalaryAndWages,@Bonus,@Reimbursement,@LeaveEncashment,@LeaveTravelBenefit,@ContributionToSuperAnnuation,@ContributionToRecgPF,@ContributionToGradutyFund,@ContributionToOtherFund,@AnyOtherBenefit,@MedicalInsurance,@LIP,@KeyMansInsurance,@OtherInsurance,@WorkExpences,@Entertainment,@Hospitality,@Conference,@SalesAndPromotion,@Advertisement,@CommissionPaid,@CommissionOthers,@RoyaltyPaid,@RoyaltyWork,@ProfesionalPaid,@ProfesionalWork,@HotelBoarding,@TravelingExpences,@Foreignexpenses,@ConveyanceExpences,@TelephoneExpences,@GuestHouseExpences,@ClubExpences,@FestivalCelebrationExpences,@ScholarShip,@Gift,@Donation,@UnionExciseDutyTaxPaid,@ServiceTaxPaid,@VATPaid,@CessPaid,@CGSTPaid,@SGSTPaid,@IGSTPaid,@UGSTPaid,@AnyOtherRatePaid,@AuditFee,@OtherExpences,@BadDebts,@BaddebtsOthersmorethanRsonelakh,@BaddebtsOtherslessthanRsonelakh,@ProvisionForBadDebts,@OtherProvision,@InterestAmount,@InterestOthers,@DepreciationAmount,@ProvisionForCurrentTax,@ProfitForDeferredTax,@BalanceBFFromPreviousYear,@TransferToReserveSurplus,@GrossReceiptsAcc,@GrossReceiptsOth,@GrossProfit,@ExpencesPY,@NetProfitPY,@GrossReceiptsProfession,@ExpencesPYProfession,@NetProfitPYProfession,@AmountIfYes)"
                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                ' This command reuses the shared connection and strsql, and the text just assigned
                ' above is captured when the command is constructed.
                Dim Cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                Cmd.Parameters.AddWithValue("AY", strAY)
                ' P&L amounts come from column 6 of sprPLAccount_Sheet1, with the same Val
                ' conversion as the balance sheet. Blank or non-numeric cells are stored as 0, and
                ' numbers written with thousands separators are cut off at the first comma.
                Cmd.Parameters.AddWithValue("Salesofgoods", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(3, 6).Value))
                Cmd.Parameters.AddWithValue("Salesofservices", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(4, 6).Value))
                Cmd.Parameters.AddWithValue("Otheroperating", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(5, 6).Value))
                Cmd.Parameters.AddWithValue("GrossProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(7, 6).Value))
                ' Rows 9 to 16 hold the duty and tax components of revenue, one column each. Rows
                ' 17 to 19 are skipped.
                Cmd.Parameters.AddWithValue("UnionExciseDuties", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(9, 6).Value))
                Cmd.Parameters.AddWithValue("ServiceTax", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(10, 6).Value))
                Cmd.Parameters.AddWithValue("VAT", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(11, 6).Value))
                Cmd.Parameters.AddWithValue("CGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(12, 6).Value))
                Cmd.Parameters.AddWithValue("SGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(13, 6).Value))
                Cmd.Parameters.AddWithValue("IGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(14, 6).Value))
                Cmd.Parameters.AddWithValue("UGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(15, 6).Value))
                Cmd.Parameters.AddWithValue("AnyOtherDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(16, 6).Value))
                ' The other-income items start at row 20 and run through row 29 without gaps.
                Cmd.Parameters.AddWithValue("Rent", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(20, 6).Value))
                Cmd.Parameters.AddWithValue("CommissionOthIncome", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(21, 6).Value))
                Cmd.Parameters.AddWithValue("Dividend", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(22, 6).Value))
                Cmd.Parameters.AddWithValue("Interest", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(23, 6).Value))
                Cmd.Parameters.AddWithValue("ProfitOnSaleOfFixedAsset", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(24, 6).Value))
                Cmd.Parameters.AddWithValue("ProfitOnSaleOnInvest", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(25, 6).Value))
                Cmd.Parameters.AddWithValue("ProfitOnSaleOfOtherInvestment", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(26, 6).Value))
                Cmd.Parameters.AddWithValue("ProfitOnCurrencyFluctuation", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(27, 6).Value))
                Cmd.Parameters.AddWithValue("AgricultureIncome", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(28, 6).Value))
                Cmd.Parameters.AddWithValue("AnyOtherIncome", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(29, 6).Value))
                ' Closing stock uses rows 32 to 34 and opening stock uses rows 38 to 40. Both are
                ' stored as three separate components, with no difference computed here.
                Cmd.Parameters.AddWithValue("ClosingStockRawMaterial", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(32, 6).Value))
                Cmd.Parameters.AddWithValue("ClosingStockWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(33, 6).Value))
                Cmd.Parameters.AddWithValue("ClosingStockFinished", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(34, 6).Value))
                Cmd.Parameters.AddWithValue("OpeningStockRawMaterial", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(38, 6).Value))
                Cmd.Parameters.AddWithValue("OpeningStockWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(39, 6).Value))
                Cmd.Parameters.AddWithValue("OpeningStockFinished", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(40, 6).Value))
                ' Purchases are read from row 42, followed by the duties and taxes on purchases in
                ' rows 44 to 54.
                Cmd.Parameters.AddWithValue("Purchases", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(42, 6).Value))
                Cmd.Parameters.AddWithValue("CustomDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(44, 6).Value))
                Cmd.Parameters.AddWithValue("CounterVailingDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(45, 6).Value))
                Cmd.Parameters.AddWithValue("SpecialAdditionalDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(46, 6).Value))
                Cmd.Parameters.AddWithValue("UnionExciseDutyOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(47, 6).Value))
                Cmd.Parameters.AddWithValue("ServiceTaxOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(48, 6).Value))
                Cmd.Parameters.AddWithValue("VATOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(49, 6).Value))
                Cmd.Parameters.AddWithValue("CGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(50, 6).Value))
                Cmd.Parameters.AddWithValue("SGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(51, 6).Value))
                Cmd.Parameters.AddWithValue("IGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(52, 6).Value))
                Cmd.Parameters.AddWithValue("UGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(53, 6).Value))
                Cmd.Parameters.AddWithValue("AnyOtherTaxPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(54, 6).Value))
                Cmd.Parameters.AddWithValue("Freight", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(56, 6).Value))
                Cmd.Parameters.AddWithValue("Consumption", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(57, 6).Value))
                Cmd.Parameters.AddWithValue("PowerAndFuel", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(58, 6).Value))
                Cmd.Parameters.AddWithValue("Rents", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(59, 6).Value))
                Cmd.Parameters.AddWithValue("RepairsToBuilding", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(60, 6).Value))
                Cmd.Parameters.AddWithValue("RepairsToMachinery", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(61, 6).Value))
                ' The employee-benefit items run from row 63 to row 72. Rows 73 to 76 are not read
                ' at this point, and the insurance lines resume at row 77.
                Cmd.Parameters.AddWithValue("SalaryAndWages", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(63, 6).Value))
                Cmd.Parameters.AddWithValue("Bonus", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(64, 6).Value))
                Cmd.Parameters.AddWithValue("Reimbursement", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(65, 6).Value))
                Cmd.Parameters.AddWithValue("LeaveEncashment", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(66, 6).Value))
                Cmd.Parameters.AddWithValue("LeaveTravelBenefit", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(67, 6).Value))
                Cmd.Parameters.AddWithValue("ContributionToSuperAnnuation", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(68, 6).Value))
                Cmd.Parameters.AddWithValue("ContributionToRecgPF", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(69, 6).Value))
                Cmd.Parameters.AddWithValue("ContributionToGradutyFund", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(70, 6).Value))
                Cmd.Parameters.AddWithValue("ContributionToOtherFund", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(71, 6).Value))
                Cmd.Parameters.AddWithValue("AnyOtherBenefit", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(72, 6).Value))
                Cmd.Parameters.AddWithValue("MedicalInsurance", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(77, 6).Value))
                Cmd.Parameters.AddWithValue("LIP", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(78, 6).Value))
                Cmd.Parameters.AddWithValue("KeyMansInsurance", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(79, 6).Value))
                Cmd.Parameters.AddWithValue("OtherInsurance", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(80, 6).Value))
                Cmd.Parameters.AddWithValue("WorkExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(82, 6).Value))
                Cmd.Parameters.AddWithValue("Entertainment", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(83, 6).Value))
                Cmd.Parameters.AddWithValue("Hospitality", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(84, 6).Value))
                Cmd.Parameters.AddWithValue("Conference", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(85, 6).Value))
                Cmd.Parameters.AddWithValue("SalesAndPromotion", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(86, 6).Value))
                Cmd.Parameters.AddWithValue("Advertisement", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(87, 6).Value))
                ' Commission and royalty lines come in pairs, at rows 89–90 and 93–94, and the
                ' professional-fee pair is at 97–98. The rows between pairs are not stored.
                Cmd.Parameters.AddWithValue("CommissionPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(89, 6).Value))
                Cmd.Parameters.AddWithValue("CommissionOthers", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(90, 6).Value))
                Cmd.Parameters.AddWithValue("RoyaltyPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(93, 6).Value))
                Cmd.Parameters.AddWithValue("RoyaltyWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(94, 6).Value))
                Cmd.Parameters.AddWithValue("ProfesionalPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(97, 6).Value))
                Cmd.Parameters.AddWithValue("ProfesionalWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(98, 6).Value))
                Cmd.Parameters.AddWithValue("HotelBoarding", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(100, 6).Value))
                Cmd.Parameters.AddWithValue("TravelingExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(101, 6).Value))
                Cmd.Parameters.AddWithValue("Foreignexpenses", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(102, 6).Value))
                Cmd.Parameters.AddWithValue("ConveyanceExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(103, 6).Value))
                Cmd.Parameters.AddWithValue("TelephoneExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(104, 6).Value))
                Cmd.Parameters.AddWithValue("GuestHouseExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(105, 6).Value))
                Cmd.Parameters.AddWithValue("ClubExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(106, 6).Value))
                Cmd.Parameters.AddWithValue("FestivalCelebrationExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(107, 6).Value))
                Cmd.Parameters.AddWithValue("ScholarShip", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(108, 6).Value))
                Cmd.Parameters.AddWithValue("Gift", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(109, 6).Value))
                Cmd.Parameters.AddWithValue("Donation", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(110, 6).Value))
                ' The rates and taxes paid occupy rows 112 to 120, in the same order as their
                ' columns.
                Cmd.Parameters.AddWithValue("UnionExciseDutyTaxPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(112, 6).Value))
                Cmd.Parameters.AddWithValue("ServiceTaxPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(113, 6).Value))
                Cmd.Parameters.AddWithValue("VATPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(114, 6).Value))
                Cmd.Parameters.AddWithValue("CessPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(115, 6).Value))
                Cmd.Parameters.AddWithValue("CGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(116, 6).Value))
                Cmd.Parameters.AddWithValue("SGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(117, 6).Value))
                Cmd.Parameters.AddWithValue("IGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(118, 6).Value))
                Cmd.Parameters.AddWithValue("UGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(119, 6).Value))
                Cmd.Parameters.AddWithValue("AnyOtherRatePaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(120, 6).Value))
                Cmd.Parameters.AddWithValue("AuditFee", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(122, 6).Value))
                Cmd.Parameters.AddWithValue("OtherExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(123, 6).Value))
                ' Bad debts take three rows (125 to 127), and the two provisions follow at rows
                ' 129 and 130.
                Cmd.Parameters.AddWithValue("BadDebts", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(125, 6).Value))
                Cmd.Parameters.AddWithValue("BaddebtsOthersmorethanRsonelakh", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(126, 6).Value))
                Cmd.Parameters.AddWithValue("BaddebtsOtherslessthanRsonelakh", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(127, 6).Value))
                Cmd.Parameters.AddWithValue("ProvisionForBadDebts", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(129, 6).Value))
                Cmd.Parameters.AddWithValue("OtherProvision", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(130, 6).Value))
                Cmd.Parameters.AddWithValue("InterestAmount", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(133, 6).Value))
                Cmd.Parameters.AddWithValue("InterestOthers", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(134, 6).Value))
                Cmd.Parameters.AddWithValue("DepreciationAmount", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(136, 6).Value))
                ' Rows 138 to 143 hold the appropriation lines. Rows 140 and 142 are not stored.
                Cmd.Parameters.AddWithValue("ProvisionForCurrentTax", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(138, 6).Value))
                Cmd.Parameters.AddWithValue("ProfitForDeferredTax", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(139, 6).Value))
                Cmd.Parameters.AddWithValue("BalanceBFFromPreviousYear", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(141, 6).Value))
                Cmd.Parameters.AddWithValue("TransferToReserveSurplus", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(143, 6).Value))
                ' Rows 148 to 152 and 154 to 157 are read as the no-accounts figures, which are
                ' grouped in the grid after the main P&L rows.
                Cmd.Parameters.AddWithValue("GrossReceiptsAcc", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(148, 6).Value))
                Cmd.Parameters.AddWithValue("GrossReceiptsOth", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(149, 6).Value))
                Cmd.Parameters.AddWithValue("GrossProfit", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(150, 6).Value))
                Cmd.Parameters.AddWithValue("ExpencesPY", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(151, 6).Value))
                Cmd.Parameters.AddWithValue("NetProfitPY", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(152, 6).Value))
                Cmd.Parameters.AddWithValue("GrossReceiptsProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(154, 6).Value))
                Cmd.Parameters.AddWithValue("GrossProfitProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(155, 6).Value))
                Cmd.Parameters.AddWithValue("ExpencesPYProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(156, 6).Value))
                Cmd.Parameters.AddWithValue("NetProfitPYProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(157, 6).Value))
                ' AmountIfYes is read from row 75 of the P&L grid, one of the rows skipped in the
                ' benefit section above.
                Cmd.Parameters.AddWithValue("AmountIfYes", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(75, 6).Value))
                ' Runs the P&L insert. This is the last statement of the method, and the
                ' connection is left open for later callers.
                Cmd.ExecuteNonQuery()
        End Select
    End Sub
End Class
