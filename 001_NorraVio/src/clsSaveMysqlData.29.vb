' Copies a return's balance sheet and profit and loss figures from two grid sheets on frmITR3_19
' into the MySQL tables FinBSIndOrHUF and FinPLIndOrHUF. A single routine does the work, and only
' the return type "3" does anything. For each table it first issues a delete for the assessee's
' existing rows, then builds one parameterised insert whose values are read from column 6 of the
' matching grid, each cell converted with Val. The shared strsql field carries each statement in
' turn, and cnTPITMysql is opened on demand and left open afterwards. Each delete runs before its
' insert; swapping them would let the delete remove the row the insert had just written.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class clsSaveMysqlData

    ''' <summary>
    ''' Takes the return type as text and the assessee number. lnAssNo is turned into text both for
    ''' the balance sheet delete filter and for the AssesseeNo parameter of both inserts. Nothing is
    ''' returned and no Try block is present, so any error from RunSql, opening the connection or
    ''' ExecuteNonQuery goes straight back to the caller and stops the remaining steps.
    ''' </summary>
    Private Sub SaveFinancialDesktop2019(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' The comparison is against the exact string "3". Any other value, including "3" with
        ' surrounding spaces or an empty string, matches no case, so the routine ends without
        ' touching either table.
        Select Case ITRName

            ' Everything inside this case runs in a fixed order: balance sheet delete, optional
            ' balance sheet insert, P&L delete, then P&L insert.
            Case "3"

                'Balance Sheet
                strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" & lnAssNo.ToString & "' and FY='" & strFY.ToString & "'"
                ' The delete statement is built by concatenating lnAssNo and strFY as quoted text,
                ' and it is passed to RunSql before anything is written. It runs whether or not
                ' the guarded insert below is reached, so a sheet that fails the guard still has
                ' its earlier balance sheet rows removed and nothing written in their place.
                RunSql(strsql)

                'Propritor Capital
                If (Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(8, 6).Value) <> 0) Or (Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> 0) Or (Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(80, 6).Value) <> 0) Then
                    ' The whole insert is one literal assigned to the shared strsql, which
                    ' replaces the delete text it held. The column list and the parameters added
                    ' below are two separate lists, so adding a column means editing both places.
                    strsql = "insert Into FinBSIndOrHUF(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance) values(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance)"
                    ' The connection is opened only when its State is not Open. Calling Open on a
                    ' connection that is already open throws, so this check lets the routine reuse
                    ' a connection left open by earlier work.
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If

                    ' A new command is created for this one insert and bound to the shared
                    ' connection. It is declared inside the If block, so it exists only when the
                    ' guard passed.
                    Dim cmd As New MySqlCommand(strsql, cnTPITMysql)

                    ' AssesseeNo is passed as text and AY as the current strAY value. Every other
                    ' parameter is the Double that Val returns. For example, a cell holding
                    ' "12,500" is stored as 12, because Val stops reading at the first comma.
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' All balance sheet figures come from column 6, and the row index selects the
                    ' line item. Rows between the ones listed, such as 2 and 7, are not read by
                    ' this insert. Each index is a fixed number, so inserting or deleting a row in
                    ' the grid shifts every later mapping.
                    cmd.Parameters.AddWithValue("PropritorCapital", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(1, 6).Value))
                    cmd.Parameters.AddWithValue("RevaluationReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(3, 6).Value))
                    cmd.Parameters.AddWithValue("CapitalReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(4, 6).Value))
                    cmd.Parameters.AddWithValue("StatutaryReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(5, 6).Value))
                    cmd.Parameters.AddWithValue("AnyOtherReserve", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(6, 6).Value))
                    ' Loan figures skip the subtotal-style rows in between. Rows 11, 13, 14, 18
                    ' and 19 are read, while rows 12, 15 to 17, 20 and 21 are not.
                    cmd.Parameters.AddWithValue("ForeginCurrencyLoan", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(11, 6).Value))
                    cmd.Parameters.AddWithValue("SecLoanFromBank", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(13, 6).Value))
                    cmd.Parameters.AddWithValue("SecLoanFromOther", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(14, 6).Value))
                    cmd.Parameters.AddWithValue("UnSecLoanFromBank", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(18, 6).Value))
                    cmd.Parameters.AddWithValue("UnSecLoanFromOther", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(19, 6).Value))
                    cmd.Parameters.AddWithValue("DeferredtaxLiability", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(22, 6).Value))
                    ' Gross block and depreciation are stored as two separate values from rows 25
                    ' and 26. No net figure is worked out here.
                    cmd.Parameters.AddWithValue("GrossBlock", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(25, 6).Value))
                    cmd.Parameters.AddWithValue("Depriciation", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(26, 6).Value))
                    cmd.Parameters.AddWithValue("CapitalWorkInProgress", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(28, 6).Value))
                    cmd.Parameters.AddWithValue("QuotedGovtOthSecurities", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(32, 6).Value))
                    cmd.Parameters.AddWithValue("UnquotedGovtOthSecurities", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(33, 6).Value))
                    cmd.Parameters.AddWithValue("EquityShare", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(36, 6).Value))
                    cmd.Parameters.AddWithValue("PreferenceShare", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(37, 6).Value))
                    cmd.Parameters.AddWithValue("Debenture", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(38, 6).Value))
                    ' The inventory items are read from the consecutive rows 44 to 47, and sundry
                    ' debtors from row 49.
                    cmd.Parameters.AddWithValue("PackagingMaterial", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(44, 6).Value))
                    cmd.Parameters.AddWithValue("RawMaterial", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(45, 6).Value))
                    cmd.Parameters.AddWithValue("StockInProcess", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(46, 6).Value))
                    cmd.Parameters.AddWithValue("FinishedGood", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(47, 6).Value))
                    cmd.Parameters.AddWithValue("SundryDebtors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(49, 6).Value))
                    cmd.Parameters.AddWithValue("CashInHand", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    cmd.Parameters.AddWithValue("BalanceWithBank", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    cmd.Parameters.AddWithValue("OtherCurrentAsset", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(54, 6).Value))
                    cmd.Parameters.AddWithValue("AdvanceRecoverable", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(57, 6).Value))
                    cmd.Parameters.AddWithValue("Deposits", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(58, 6).Value))
                    cmd.Parameters.AddWithValue("BalanceWithTaxAuthorities", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(59, 6).Value))
                    ' The liability and provision items come from rows 64 to 72, with rows 68 and
                    ' 69 not read.
                    cmd.Parameters.AddWithValue("SundryCreditors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(64, 6).Value))
                    cmd.Parameters.AddWithValue("LiabilityForLeasedAsset", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(65, 6).Value))
                    cmd.Parameters.AddWithValue("InterestAccured", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(66, 6).Value))
                    cmd.Parameters.AddWithValue("InterestAccuredDueOnLoan", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(67, 6).Value))
                    cmd.Parameters.AddWithValue("ProvisionForIT", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(70, 6).Value))
                    cmd.Parameters.AddWithValue("ProvisionForLeaveEncashment", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(71, 6).Value))
                    cmd.Parameters.AddWithValue("OtherProvision", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(72, 6).Value))
                    cmd.Parameters.AddWithValue("MiscExpend", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(76, 6).Value))
                    cmd.Parameters.AddWithValue("DeferredTaxAsset", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(77, 6).Value))
                    ' The profit and loss balance comes from row 78, after the miscellaneous
                    ' expenditure in row 76 and the deferred tax asset in row 77.
                    cmd.Parameters.AddWithValue("PLAccount", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(78, 6).Value))
                    ' The last four columns are filled from rows 82 to 85. They are taken directly
                    ' from the grid, not summed from the item rows above, so they hold whatever
                    ' the grid shows at save time.
                    cmd.Parameters.AddWithValue("AmtTotalSundryDebtors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(82, 6).Value))
                    cmd.Parameters.AddWithValue("AmtTotalSundryCreaditors", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(83, 6).Value))
                    cmd.Parameters.AddWithValue("AmtTotalStockInTrade", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(84, 6).Value))
                    cmd.Parameters.AddWithValue("AmtCashBalance", Val(frmITR3_19.sprBalanceSheet_Sheet1.Cells(85, 6).Value))

                    ' Sends the balance sheet insert and discards the returned affected-row count.
                    ' An error from MySQL raises an exception here, and then the P&L section below
                    ' does not run at all.
                    cmd.ExecuteNonQuery()

                End If

                'P&L IND OR HUF

                strsql = "Delete FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
                ' The P&L rows are cleared through RunSql before the rewrite. Its filter value is
                ' concatenated without quotes. Unlike the balance sheet, this delete and the
                ' insert after it are not guarded, so every call with type "3" that gets this far
                ' rewrites the P&L table even if every grid cell is blank, in which case each
                ' figure is stored as 0.
                RunSql(strsql)

                ' This statement uses @-prefixed named placeholders, one for each listed column.
                ' Parameters are bound by name rather than by position, so the order of the
                ' AddWithValue calls below does not have to follow the column list.
                strsql = "Insert Into FinPLIndOrHUF (AssesseeNo,AY,Salesofgoods,Salesofservices,Otheroperating,GrossProfession,UnionExciseDuties,ServiceTax,VAT,CGST,SGST,IGST,UGST,AnyOtherDuty,Rent,CommissionOthIncome,Dividend,Interest,ProfitOnSaleOfFixedAsset,ProfitOnSaleOnInvest,ProfitOnSaleOfOtherInvestment,ProfitOnCurrencyFluctuation,AgricultureIncome,AnyOtherIncome,ClosingStockRawMaterial,ClosingStockWork,ClosingStockFinished,OpeningStockRawMaterial,OpeningStockWork,OpeningStockFinished,Purchases,CustomDuty,CounterVailingDuty,SpecialAdditionalDuty,UnionExciseDutyOnPurchase,ServiceTaxOnPurchase,VATOnPurchase,CGSTOnPurchase,SGSTOnPurchase,IGSTOnPurchase,UGSTOnPurchase,AnyOtherTaxPaid,Freight,Consumption,PowerAndFuel,Rents,RepairsToBuilding,RepairsToMachinery,SalaryAndWages,Bonus,Reimbursement,LeaveEncashment,LeaveTravelBenefit,ContributionToSuperAnnuation,ContributionToRecgPF,ContributionToGradutyFund,ContributionToOtherFund,AnyOtherBenefit,MedicalInsurance,LIP,KeyMansInsurance,OtherInsurance,WorkExpences,Entertainment,Hospitality,Conference,SalesAndPromotion,Advertisement,CommissionPaid,CommissionOthers,RoyaltyPaid,RoyaltyWork,ProfesionalPaid,ProfesionalWork,HotelBoarding,TravelingExpences,Foreignexpenses,ConveyanceExpences,TelephoneExpences,GuestHouseExpences,ClubExpences,FestivalCelebrationExpences,ScholarShip,Gift,Donation,UnionExciseDutyTaxPaid,ServiceTaxPaid,VATPaid,CessPaid,CGSTPaid,SGSTPaid,IGSTPaid,UGSTPaid,AnyOtherRatePaid,AuditFee,OtherExpences,BadDebts,BaddebtsOthersmorethanRsonelakh,BaddebtsOtherslessthanRsonelakh,ProvisionForBadDebts,OtherProvision,InterestAmount,InterestOthers,DepreciationAmount,ProvisionForCurrentTax,ProfitForDeferredTax,BalanceBFFromPreviousYear,TransferToReserveSurplus,GrossReceiptsAcc,GrossReceiptsOth,GrossProfit,ExpencesPY,NetProfitPY,GrossReceiptsProfession,ExpencesPYProfession,NetProfitPYProfession,AmountIfYes)values (@AssesseeNo,@AY,@Salesofgoods,@Salesofservices,@Otheroperating,@GrossProfession,@UnionExciseDuties,@ServiceTax,@VAT,@CGST,@SGST,@IGST,@UGST,@AnyOtherDuty,@Rent,@CommissionOthIncome,@Dividend,@Interest,@ProfitOnSaleOfFixedAsset,@ProfitOnSaleOnInvest,@ProfitOnSaleOfOtherInvestment,@ProfitOnCurrencyFluctuation,@AgricultureIncome,@AnyOtherIncome,@ClosingStockRawMaterial,@ClosingStockWork,@ClosingStockFinished,@OpeningStockRawMaterial,@OpeningStockWork,@OpeningStockFinished,@Purchases,@CustomDuty,@CounterVailingDuty,@SpecialAdditionalDuty,@UnionExciseDutyOnPurchase,@ServiceTaxOnPurchase,@VATOnPurchase,@CGSTOnPurchase,@SGSTOnPurchase,@IGSTOnPurchase,@UGSTOnPurchase,@AnyOtherTaxPaid,@Freight,@Consumption,@PowerAndFuel,@Rents,@RepairsToBuilding,@RepairsToMachinery,@SalaryAndWages,@Bonus,@Reimbursement,@LeaveEncashment,@LeaveTravelBenefit,@ContributionToSuperAnnuation,@ContributionToRecgPF,@ContributionToGradutyFund,@ContributionToOtherFund,@AnyOtherBenefit,@MedicalInsurance,@LIP,@KeyMansInsurance,@OtherInsurance,@WorkExpences,@Entertainment,@Hospitality,@Conference,@SalesAndPromotion,@Advertisement,@CommissionPaid,@CommissionOthers,@RoyaltyPaid,@RoyaltyWork,@ProfesionalPaid,@ProfesionalWork,@HotelBoarding,@TravelingExpences,@Foreignexpenses,@ConveyanceExpences,@TelephoneExpences,@GuestHouseExpences,@ClubExpences,@FestivalCelebrationExpences,@ScholarShip,@Gift,@Donation,@UnionExciseDutyTaxPaid,@ServiceTaxPaid,@VATPaid,@CessPaid,@CGSTPaid,@SGSTPaid,@IGSTPaid,@UGSTPaid,@AnyOtherRatePaid,@AuditFee,@OtherExpences,@BadDebts,@BaddebtsOthersmorethanRsonelakh,@BaddebtsOtherslessthanRsonelakh,@ProvisionForBadDebts,@OtherProvision,@InterestAmount,@InterestOthers,@DepreciationAmount,@ProvisionForCurrentTax,@ProfitForDeferredTax,@BalanceBFFromPreviousYear,@TransferToReserveSurplus,@GrossReceiptsAcc,@GrossReceiptsOth,@GrossProfit,@ExpencesPY,@NetProfitPY,@GrossReceiptsProfession,@ExpencesPYProfession,@NetProfitPYProfession,@AmountIfYes)"
                ' The open check is repeated because the balance sheet block may have been
                ' skipped. In that case this is the first point in the routine where the
                ' connection is used directly.
                If cnTPITMysql.State <> ConnectionState.Open Then
                    cnTPITMysql.Open()
                End If

                ' A second command variable is needed because cmd was declared inside the earlier
                ' If block and is out of scope here.
                Dim cmd1 As New MySqlCommand(strsql, cnTPITMysql)
                ' As in the balance sheet, only AssesseeNo and AY are not taken from the grid.
                ' Every other value comes from column 6 of sprPLAccount_Sheet1, which is a
                ' separate grid, so the same row number refers to unrelated items in the two
                ' sections.
                cmd1.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd1.Parameters.AddWithValue("AY", strAY)
                ' Row 3 is the first P&L row read. Rows 3 to 5 and row 7 fill the four receipt
                ' columns, and row 6 is not read.
                cmd1.Parameters.AddWithValue("Salesofgoods", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(3, 6).Value))
                cmd1.Parameters.AddWithValue("Salesofservices", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(4, 6).Value))
                cmd1.Parameters.AddWithValue("Otheroperating", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(5, 6).Value))
                cmd1.Parameters.AddWithValue("GrossProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(7, 6).Value))
                cmd1.Parameters.AddWithValue("UnionExciseDuties", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(9, 6).Value))
                cmd1.Parameters.AddWithValue("ServiceTax", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(10, 6).Value))
                cmd1.Parameters.AddWithValue("VAT", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(11, 6).Value))
                ' Rows 12 to 15 fill CGST, SGST, IGST and UGST in that order. Because the indexes
                ' are literal numbers, adding a grid row above them would move each of these
                ' figures into the wrong column.
                cmd1.Parameters.AddWithValue("CGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(12, 6).Value))
                cmd1.Parameters.AddWithValue("SGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(13, 6).Value))
                cmd1.Parameters.AddWithValue("IGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(14, 6).Value))
                cmd1.Parameters.AddWithValue("UGST", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(15, 6).Value))
                cmd1.Parameters.AddWithValue("AnyOtherDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(16, 6).Value))
                ' The other-income items run from row 20 to row 29 without gaps. Rows 17 to 19 are
                ' not read.
                cmd1.Parameters.AddWithValue("Rent", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(20, 6).Value))
                cmd1.Parameters.AddWithValue("CommissionOthIncome", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(21, 6).Value))
                cmd1.Parameters.AddWithValue("Dividend", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(22, 6).Value))
                cmd1.Parameters.AddWithValue("Interest", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(23, 6).Value))
                cmd1.Parameters.AddWithValue("ProfitOnSaleOfFixedAsset", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(24, 6).Value))
                cmd1.Parameters.AddWithValue("ProfitOnSaleOnInvest", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(25, 6).Value))
                cmd1.Parameters.AddWithValue("ProfitOnSaleOfOtherInvestment", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(26, 6).Value))
                cmd1.Parameters.AddWithValue("ProfitOnCurrencyFluctuation", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(27, 6).Value))
                cmd1.Parameters.AddWithValue("AgricultureIncome", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(28, 6).Value))
                cmd1.Parameters.AddWithValue("AnyOtherIncome", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(29, 6).Value))
                ' Closing stock comes from rows 32 to 34 and opening stock from rows 38 to 40. The
                ' two are stored separately, and no change in stock is calculated here.
                cmd1.Parameters.AddWithValue("ClosingStockRawMaterial", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(32, 6).Value))
                cmd1.Parameters.AddWithValue("ClosingStockWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(33, 6).Value))
                cmd1.Parameters.AddWithValue("ClosingStockFinished", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(34, 6).Value))
                cmd1.Parameters.AddWithValue("OpeningStockRawMaterial", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(38, 6).Value))
                cmd1.Parameters.AddWithValue("OpeningStockWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(39, 6).Value))
                cmd1.Parameters.AddWithValue("OpeningStockFinished", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(40, 6).Value))
                ' Purchases come from row 42, and the duties and taxes on purchases from rows 44
                ' to 54. Rows 41 and 43 are not read.
                cmd1.Parameters.AddWithValue("Purchases", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(42, 6).Value))
                cmd1.Parameters.AddWithValue("CustomDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(44, 6).Value))
                cmd1.Parameters.AddWithValue("CounterVailingDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(45, 6).Value))
                cmd1.Parameters.AddWithValue("SpecialAdditionalDuty", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(46, 6).Value))
                cmd1.Parameters.AddWithValue("UnionExciseDutyOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(47, 6).Value))
                cmd1.Parameters.AddWithValue("ServiceTaxOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(48, 6).Value))
                cmd1.Parameters.AddWithValue("VATOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(49, 6).Value))
                cmd1.Parameters.AddWithValue("CGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(50, 6).Value))
                cmd1.Parameters.AddWithValue("SGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(51, 6).Value))
                cmd1.Parameters.AddWithValue("IGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(52, 6).Value))
                cmd1.Parameters.AddWithValue("UGSTOnPurchase", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(53, 6).Value))
                cmd1.Parameters.AddWithValue("AnyOtherTaxPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(54, 6).Value))
                cmd1.Parameters.AddWithValue("Freight", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(56, 6).Value))
                cmd1.Parameters.AddWithValue("Consumption", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(57, 6).Value))
                cmd1.Parameters.AddWithValue("PowerAndFuel", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(58, 6).Value))
                cmd1.Parameters.AddWithValue("Rents", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(59, 6).Value))
                cmd1.Parameters.AddWithValue("RepairsToBuilding", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(60, 6).Value))
                cmd1.Parameters.AddWithValue("RepairsToMachinery", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(61, 6).Value))
                ' The employee cost items come from rows 63 to 72. Rows 73, 74 and 76 are not
                ' read, and row 75 is read only at the end of the list for AmountIfYes.
                cmd1.Parameters.AddWithValue("SalaryAndWages", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(63, 6).Value))
                cmd1.Parameters.AddWithValue("Bonus", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(64, 6).Value))
                cmd1.Parameters.AddWithValue("Reimbursement", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(65, 6).Value))
                cmd1.Parameters.AddWithValue("LeaveEncashment", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(66, 6).Value))
                cmd1.Parameters.AddWithValue("LeaveTravelBenefit", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(67, 6).Value))
                cmd1.Parameters.AddWithValue("ContributionToSuperAnnuation", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(68, 6).Value))
                cmd1.Parameters.AddWithValue("ContributionToRecgPF", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(69, 6).Value))
                cmd1.Parameters.AddWithValue("ContributionToGradutyFund", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(70, 6).Value))
                cmd1.Parameters.AddWithValue("ContributionToOtherFund", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(71, 6).Value))
                cmd1.Parameters.AddWithValue("AnyOtherBenefit", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(72, 6).Value))
                ' The insurance items come from rows 77 to 80, and the expense items that follow
                ' start at row 82.
                cmd1.Parameters.AddWithValue("MedicalInsurance", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(77, 6).Value))
                cmd1.Parameters.AddWithValue("LIP", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(78, 6).Value))
                cmd1.Parameters.AddWithValue("KeyMansInsurance", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(79, 6).Value))
                cmd1.Parameters.AddWithValue("OtherInsurance", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(80, 6).Value))
                cmd1.Parameters.AddWithValue("WorkExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(82, 6).Value))
                cmd1.Parameters.AddWithValue("Entertainment", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(83, 6).Value))
                cmd1.Parameters.AddWithValue("Hospitality", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(84, 6).Value))
                cmd1.Parameters.AddWithValue("Conference", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(85, 6).Value))
                cmd1.Parameters.AddWithValue("SalesAndPromotion", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(86, 6).Value))
                cmd1.Parameters.AddWithValue("Advertisement", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(87, 6).Value))
                ' Commission and royalty each use a pair of rows, 89 and 90, then 93 and 94. The
                ' rows in between are not read.
                cmd1.Parameters.AddWithValue("CommissionPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(89, 6).Value))
                cmd1.Parameters.AddWithValue("CommissionOthers", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(90, 6).Value))
                cmd1.Parameters.AddWithValue("RoyaltyPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(93, 6).Value))
                cmd1.Parameters.AddWithValue("RoyaltyWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(94, 6).Value))
                cmd1.Parameters.AddWithValue("ProfesionalPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(97, 6).Value))
                cmd1.Parameters.AddWithValue("ProfesionalWork", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(98, 6).Value))
                ' Rows 100 to 110 form one unbroken run of expense items, ending with donation in
                ' row 110.
                cmd1.Parameters.AddWithValue("HotelBoarding", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(100, 6).Value))
                cmd1.Parameters.AddWithValue("TravelingExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(101, 6).Value))
                cmd1.Parameters.AddWithValue("Foreignexpenses", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(102, 6).Value))
                cmd1.Parameters.AddWithValue("ConveyanceExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(103, 6).Value))
                cmd1.Parameters.AddWithValue("TelephoneExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(104, 6).Value))
                cmd1.Parameters.AddWithValue("GuestHouseExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(105, 6).Value))
                cmd1.Parameters.AddWithValue("ClubExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(106, 6).Value))
                cmd1.Parameters.AddWithValue("FestivalCelebrationExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(107, 6).Value))
                cmd1.Parameters.AddWithValue("ScholarShip", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(108, 6).Value))
                cmd1.Parameters.AddWithValue("Gift", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(109, 6).Value))
                cmd1.Parameters.AddWithValue("Donation", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(110, 6).Value))
                ' The rates and taxes paid come from rows 112 to 120, and audit fee and other
                ' expenses from rows 122 and 123.
                cmd1.Parameters.AddWithValue("UnionExciseDutyTaxPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(112, 6).Value))
                cmd1.Parameters.AddWithValue("ServiceTaxPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(113, 6).Value))
                cmd1.Parameters.AddWithValue("VATPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(114, 6).Value))
                cmd1.Parameters.AddWithValue("CessPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(115, 6).Value))
                cmd1.Parameters.AddWithValue("CGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(116, 6).Value))
                cmd1.Parameters.AddWithValue("SGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(117, 6).Value))
                cmd1.Parameters.AddWithValue("IGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(118, 6).Value))
                cmd1.Parameters.AddWithValue("UGSTPaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(119, 6).Value))
                cmd1.Parameters.AddWithValue("AnyOtherRatePaid", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(120, 6).Value))
                cmd1.Parameters.AddWithValue("AuditFee", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(122, 6).Value))
                cmd1.Parameters.AddWithValue("OtherExpences", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(123, 6).Value))
                ' The bad debt figures come from rows 125 to 127, and the provisions from rows 129
                ' and 130. Row 128 is not read.
                cmd1.Parameters.AddWithValue("BadDebts", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(125, 6).Value))
                cmd1.Parameters.AddWithValue("BaddebtsOthersmorethanRsonelakh", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(126, 6).Value))
                cmd1.Parameters.AddWithValue("BaddebtsOtherslessthanRsonelakh", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(127, 6).Value))
                cmd1.Parameters.AddWithValue("ProvisionForBadDebts", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(129, 6).Value))
                cmd1.Parameters.AddWithValue("OtherProvision", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(130, 6).Value))
                ' Interest comes from rows 133 and 134 and depreciation from row 136. The tax
                ' provision and deferred-tax figures follow in rows 138 and 139.
                cmd1.Parameters.AddWithValue("InterestAmount", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(133, 6).Value))
                cmd1.Parameters.AddWithValue("InterestOthers", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(134, 6).Value))
                cmd1.Parameters.AddWithValue("DepreciationAmount", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(136, 6).Value))
                cmd1.Parameters.AddWithValue("ProvisionForCurrentTax", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(138, 6).Value))
                cmd1.Parameters.AddWithValue("ProfitForDeferredTax", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(139, 6).Value))
                ' The balance brought forward comes from row 141 and the transfer to reserves from
                ' row 143. Rows 142 and 144 to 147 are not read.
                cmd1.Parameters.AddWithValue("BalanceBFFromPreviousYear", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(141, 6).Value))
                cmd1.Parameters.AddWithValue("TransferToReserveSurplus", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(143, 6).Value))
                ' The lower block of the grid, rows 148 to 152, is stored as a separate set of
                ' receipt, profit and expense figures. It is taken as entered, with no check
                ' against the detailed rows above.
                cmd1.Parameters.AddWithValue("GrossReceiptsAcc", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(148, 6).Value))
                cmd1.Parameters.AddWithValue("GrossReceiptsOth", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(149, 6).Value))
                cmd1.Parameters.AddWithValue("GrossProfit", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(150, 6).Value))
                cmd1.Parameters.AddWithValue("ExpencesPY", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(151, 6).Value))
                cmd1.Parameters.AddWithValue("NetProfitPY", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(152, 6).Value))
                ' The profession figures come from rows 154 to 157, which is the last part of the
                ' grid read by this routine.
                cmd1.Parameters.AddWithValue("GrossReceiptsProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(154, 6).Value))
                cmd1.Parameters.AddWithValue("GrossProfitProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(155, 6).Value))
                cmd1.Parameters.AddWithValue("ExpencesPYProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(156, 6).Value))
                cmd1.Parameters.AddWithValue("NetProfitPYProfession", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(157, 6).Value))
                ' AmountIfYes is read from row 75, which lies among the earlier expense rows. It
                ' is the one P&L parameter whose row is out of sequence with its place in this
                ' list, so changes to the grid near row 75 affect it.
                cmd1.Parameters.AddWithValue("AmountIfYes", Val(frmITR3_19.sprPLAccount_Sheet1.Cells(75, 6).Value))
                ' Runs the P&L insert, which is the last database step. After this, strsql still
                ' holds the P&L insert text and the connection is not closed, so it stays open for
                ' whatever code runs next.
                cmd1.ExecuteNonQuery()

        End Select

    End Sub
End Class
