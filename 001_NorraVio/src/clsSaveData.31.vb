' Saves form "3" financial statements from the frmITR3 grids into the database, replacing whatever
' was stored for the assessee and year. For each of the two statements, the code first deletes the
' stored row through RunSql. It then reads column 6 of the matching grid, converts each cell with
' Val, and binds it by name to an insert command run on the shared connection cnTPIT. The balance
' sheet is written only when at least one of three tested cells is nonzero, while the
' profit-and-loss row is inserted on every call. The SQL text lives in the shared strsql, and the
' deletes match on strFY while the inserts store strAY, all class-level state rather than
' parameters.
Imports NorraVio.Connect
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word


Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName selects which form's grids are saved, and lnAssNo identifies the assessee whose rows
    ''' are replaced. Nothing is returned. There is no error handling, so any database exception
    ''' reaches the caller after whatever deletes or inserts have already run.
    ''' </summary>
    Private Sub SaveFinancialDesktop(ByVal ITRName As String, ByVal lnAssNo As Long)

        ' Only the exact string "3" is matched. A call with "4", or with "3" padded by spaces,
        ' falls through the Select and leaves the database untouched.
        Select Case ITRName
            Case "3"
                ' The stored balance-sheet row is removed before anything is inserted, so a resave
                ' replaces the row rather than updating it. The assessee number is embedded as
                ' quoted text and the year filter comes from strFY.
                strsql = "Delete from FinBSIndOrHUF where AssesseeNo='" & lnAssNo.ToString & "' and FY='" & strFY.ToString & "'"
                RunSql(strsql)

                ' The three tested cells gate the insert only, and none of rows 8, 23 and 80 is
                ' itself saved below. Because Or evaluates every operand, all three cells are read
                ' each time. For example, values 0, 0 and 1200 pass the test because the third is
                ' nonzero, and so does -500 in any of them. If all three are 0, no new row is
                ' written, yet the delete above has already run, so the year is left with no
                ' balance-sheet row.
                If Val(frmITR3.sprBalanceSheet_Sheet1.Cells(8, 6).Value) <> 0 Or _
                    Val(frmITR3.sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> 0 Or _
                    Val(frmITR3.sprBalanceSheet_Sheet1.Cells(80, 6).Value) <> 0 Then
                    ' The balance-sheet columns cover capital, reserves, loans, fixed assets,
                    ' investments, inventories, current assets, current liabilities, provisions
                    ' and four summary totals, in the order listed.
                    strsql = "insert Into FinBSIndOrHUF(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance) values(AssesseeNo,AY,PropritorCapital,RevaluationReserve,CapitalReserve,StatutaryReserve,AnyOtherReserve,ForeginCurrencyLoan,SecLoanFromBank,SecLoanFromOther,UnSecLoanFromBank,UnSecLoanFromOther,DeferredtaxLiability,GrossBlock,Depriciation,CapitalWorkInProgress,QuotedGovtOthSecurities,UnquotedGovtOthSecurities,EquityShare,PreferenceShare,Debenture,PackagingMaterial,RawMaterial,StockInProcess,FinishedGood,SundryDebtors,CashInHand,BalanceWithBank,OtherCurrentAsset,AdvanceRecoverable,Deposits,BalanceWithTaxAuthorities,SundryCreditors,LiabilityForLeasedAsset,InterestAccured,InterestAccuredDueOnLoan,ProvisionForIT,ProvisionForWT,ProvisionForLeaveEncashment,OtherProvision,MiscExpend,DeferredTaxAsset,PLAccount,AmtTotalSundryDebtors,AmtTotalSundryCreaditors,AmtTotalStockInTrade,AmtCashBalance)"

                    ' Calling Open on an SqlConnection that is already open throws
                    ' InvalidOperationException, so Open is called only when the state is not
                    ' Open. The connection is left open afterwards for the later commands in this
                    ' method.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If

                    Dim cmdSave As New SqlCommand(strsql, cnTPIT)
                    ' AssesseeNo is bound as text, so AddWithValue gives it a string SQL type.
                    ' Every Val result below is a Double and is sent as a floating-point value.
                    cmdSave.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmdSave.Parameters.AddWithValue("AY", strAY)
                    ' Every value comes from column 6 of the balance-sheet grid, with the row
                    ' index selecting the line item. Inserting or removing a grid row shifts every
                    ' index below it, and each affected Cells call here must move with it. Val
                    ' reads the leading number of a text value, so "2500" gives 2500 and "12,345"
                    ' gives 12 because the comma stops the scan.
                    cmdSave.Parameters.AddWithValue("PropritorCapital", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(1, 6).Value))
                    cmdSave.Parameters.AddWithValue("RevaluationReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(3, 6).Value))
                    cmdSave.Parameters.AddWithValue("CapitalReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(4, 6).Value))
                    cmdSave.Parameters.AddWithValue("StatutaryReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(5, 6).Value))
                    cmdSave.Parameters.AddWithValue("AnyOtherReserve", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(6, 6).Value))
                    ' Rows 7 to 10 are skipped, and the loan items resume at row 11, then 13, 14,
                    ' 18 and 19. A value typed into a skipped row is not stored by this method.
                    cmdSave.Parameters.AddWithValue("ForeginCurrencyLoan", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(11, 6).Value))
                    cmdSave.Parameters.AddWithValue("SecLoanFromBank", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(13, 6).Value))
                    cmdSave.Parameters.AddWithValue("SecLoanFromOther", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(14, 6).Value))
                    cmdSave.Parameters.AddWithValue("UnSecLoanFromBank", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(18, 6).Value))
                    cmdSave.Parameters.AddWithValue("UnSecLoanFromOther", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(19, 6).Value))
                    cmdSave.Parameters.AddWithValue("DeferredtaxLiability", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(22, 6).Value))
                    ' The fixed-asset and investment items read rows 25, 26, 28, 32, 33 and 36 to
                    ' 38. Rows between them are not read.
                    cmdSave.Parameters.AddWithValue("GrossBlock", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(25, 6).Value))
                    cmdSave.Parameters.AddWithValue("Depriciation", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(26, 6).Value))
                    cmdSave.Parameters.AddWithValue("CapitalWorkInProgress", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(28, 6).Value))
                    cmdSave.Parameters.AddWithValue("QuotedGovtOthSecurities", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(32, 6).Value))
                    cmdSave.Parameters.AddWithValue("UnquotedGovtOthSecurities", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(33, 6).Value))
                    cmdSave.Parameters.AddWithValue("EquityShare", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(36, 6).Value))
                    cmdSave.Parameters.AddWithValue("PreferenceShare", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(37, 6).Value))
                    cmdSave.Parameters.AddWithValue("Debenture", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(38, 6).Value))
                    ' Inventory items occupy the consecutive rows 44 to 47. Any new inventory line
                    ' inserted in the grid must keep these four rows contiguous or the indices
                    ' here must change.
                    cmdSave.Parameters.AddWithValue("PackagingMaterial", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(44, 6).Value))
                    cmdSave.Parameters.AddWithValue("RawMaterial", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(45, 6).Value))
                    cmdSave.Parameters.AddWithValue("StockInProcess", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(46, 6).Value))
                    cmdSave.Parameters.AddWithValue("FinishedGood", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(47, 6).Value))
                    cmdSave.Parameters.AddWithValue("SundryDebtors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(49, 6).Value))
                    cmdSave.Parameters.AddWithValue("CashInHand", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    cmdSave.Parameters.AddWithValue("BalanceWithBank", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(51, 6).Value))
                    cmdSave.Parameters.AddWithValue("OtherCurrentAsset", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(54, 6).Value))
                    cmdSave.Parameters.AddWithValue("AdvanceRecoverable", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(57, 6).Value))
                    cmdSave.Parameters.AddWithValue("Deposits", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(58, 6).Value))
                    cmdSave.Parameters.AddWithValue("BalanceWithTaxAuthorities", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(59, 6).Value))
                    ' Rows 60 to 63 are not read, and the current-liability items start again at
                    ' row 64 and run to 67.
                    cmdSave.Parameters.AddWithValue("SundryCreditors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(64, 6).Value))
                    cmdSave.Parameters.AddWithValue("LiabilityForLeasedAsset", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(65, 6).Value))
                    cmdSave.Parameters.AddWithValue("InterestAccured", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(66, 6).Value))
                    cmdSave.Parameters.AddWithValue("InterestAccuredDueOnLoan", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(67, 6).Value))
                    ' Provisions read rows 70 to 72, after which rows 73 to 75 are skipped and the
                    ' remaining items resume at row 76.
                    cmdSave.Parameters.AddWithValue("ProvisionForIT", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(70, 6).Value))
                    cmdSave.Parameters.AddWithValue("ProvisionForLeaveEncashment", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(71, 6).Value))
                    cmdSave.Parameters.AddWithValue("OtherProvision", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(72, 6).Value))
                    cmdSave.Parameters.AddWithValue("MiscExpend", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(76, 6).Value))
                    cmdSave.Parameters.AddWithValue("DeferredTaxAsset", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(77, 6).Value))
                    cmdSave.Parameters.AddWithValue("PLAccount", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(78, 6).Value))
                    ' Rows 82 to 85 feed the four Amt total columns. They are separate from row
                    ' 80, which only takes part in the test before this insert.
                    cmdSave.Parameters.AddWithValue("AmtTotalSundryDebtors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(82, 6).Value))
                    cmdSave.Parameters.AddWithValue("AmtTotalSundryCreaditors", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(83, 6).Value))
                    cmdSave.Parameters.AddWithValue("AmtTotalStockInTrade", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(84, 6).Value))
                    cmdSave.Parameters.AddWithValue("AmtCashBalance", Val(frmITR3.sprBalanceSheet_Sheet1.Cells(85, 6).Value))

                    ' The insert runs only inside the gate above. If it throws, the exception
                    ' leaves the method before the profit-and-loss steps. Because the delete has
                    ' already run, the year is left without a balance-sheet row.
                    cmdSave.ExecuteNonQuery()
                End If

                ' The stored profit-and-loss row is removed before the new one is written. Unlike
                ' the balance-sheet delete, this statement puts the assessee number into the SQL
                ' without quotes. The insert that follows is not gated, so it runs on every call
                ' that reaches this case.
                strsql = "Delete FROM FinPLIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.ToString & "'"
                RunSql(strsql)

                ' The values are named @ placeholders that match the column names. SqlClient binds
                ' each one to the parameter of the same name, not by position, so the order of the
                ' AddWithValue calls below does not have to follow this list.
                strsql = "Insert Into FinPLIndOrHUF (AssesseeNo,AY,Salesofgoods,Salesofservices,Otheroperating,GrossProfession,UnionExciseDuties,ServiceTax,VAT,CGST,SGST,IGST,UGST,AnyOtherDuty,Rent,CommissionOthIncome,Dividend,Interest,ProfitOnSaleOfFixedAsset,ProfitOnSaleOnInvest,ProfitOnSaleOfOtherInvestment,ProfitOnCurrencyFluctuation,AgricultureIncome,AnyOtherIncome,ClosingStockRawMaterial,ClosingStockWork,ClosingStockFinished,OpeningStockRawMaterial,OpeningStockWork,OpeningStockFinished,Purchases,CustomDuty,CounterVailingDuty,SpecialAdditionalDuty,UnionExciseDutyOnPurchase,ServiceTaxOnPurchase,VATOnPurchase,CGSTOnPurchase,SGSTOnPurchase,IGSTOnPurchase,UGSTOnPurchase,AnyOtherTaxPaid,Freight,Consumption,PowerAndFuel,Rents,RepairsToBuilding,RepairsToMachinery,SalaryAndWages,Bonus,Reimbursement,LeaveEncashment,LeaveTravelBenefit,ContributionToSuperAnnuation,ContributionToRecgPF,ContributionToGradutyFund,ContributionToOtherFund,AnyOtherBenefit,MedicalInsurance,LIP,KeyMansInsurance,OtherInsurance,WorkExpences,Entertainment,Hospitality,Conference,SalesAndPromotion,Advertisement,CommissionPaid,CommissionOthers,RoyaltyPaid,RoyaltyWork,ProfesionalPaid,ProfesionalWork,HotelBoarding,TravelingExpences,Foreignexpenses,ConveyanceExpences,TelephoneExpences,GuestHouseExpences,ClubExpences,FestivalCelebrationExpences,ScholarShip,Gift,Donation,UnionExciseDutyTaxPaid,ServiceTaxPaid,VATPaid,CessPaid,CGSTPaid,SGSTPaid,IGSTPaid,UGSTPaid,AnyOtherRatePaid,AuditFee,OtherExpences,BadDebts,BaddebtsOthersmorethanRsonelakh,BaddebtsOtherslessthanRsonelakh,ProvisionForBadDebts,OtherProvision,InterestAmount,InterestOthers,DepreciationAmount,ProvisionForCurrentTax,ProfitForDeferredTax,BalanceBFFromPreviousYear,TransferToReserveSurplus,GrossReceiptsAcc,GrossReceiptsOth,GrossProfit,ExpencesPY,NetProfitPY,GrossReceiptsProfession,ExpencesPYProfession,NetProfitPYProfession,AmountIfYes)values (@AssesseeNo,@AY,@Salesofgoods,@Salesofservices,@Otheroperating,@GrossProfession,@UnionExciseDuties,@ServiceTax,@VAT,@CGST,@SGST,@IGST,@UGST,@AnyOtherDuty,@Rent,@CommissionOthIncome,@Dividend,@Interest,@ProfitOnSaleOfFixedAsset,@ProfitOnSaleOnInvest,@ProfitOnSaleOfOtherInvestment,@ProfitOnCurrencyFluctuation,@AgricultureIncome,@AnyOtherIncome,@ClosingStockRawMaterial,@ClosingStockWork,@ClosingStockFinished,@OpeningStockRawMaterial,@OpeningStockWork,@OpeningStockFinished,@Purchases,@CustomDuty,@CounterVailingDuty,@SpecialAdditionalDuty,@UnionExciseDutyOnPurchase,@ServiceTaxOnPurchase,@VATOnPurchase,@CGSTOnPurchase,@SGSTOnPurchase,@IGSTOnPurchase,@UGSTOnPurchase,@AnyOtherTaxPaid,@Freight,@Consumption,@PowerAndFuel,@Rents,@RepairsToBuilding,@RepairsToMachinery,@SalaryAndWages,@Bonus,@Reimbursement,@LeaveEncashment,@LeaveTravelBenefit,@ContributionToSuperAnnuation,@ContributionToRecgPF,@ContributionToGradutyFund,@ContributionToOtherFund,@AnyOtherBenefit,@MedicalInsurance,@LIP,@KeyMansInsurance,@OtherInsurance,@WorkExpences,@Entertainment,@Hospitality,@Conference,@SalesAndPromotion,@Advertisement,@CommissionPaid,@CommissionOthers,@RoyaltyPaid,@RoyaltyWork,@ProfesionalPaid,@ProfesionalWork,@HotelBoarding,@TravelingExpences,@Foreignexpenses,@ConveyanceExpences,@TelephoneExpences,@GuestHouseExpences,@ClubExpences,@FestivalCelebrationExpences,@ScholarShip,@Gift,@Donation,@UnionExciseDutyTaxPaid,@ServiceTaxPaid,@VATPaid,@CessPaid,@CGSTPaid,@SGSTPaid,@IGSTPaid,@UGSTPaid,@AnyOtherRatePaid,@AuditFee,@OtherExpences,@BadDebts,@BaddebtsOthersmorethanRsonelakh,@BaddebtsOtherslessthanRsonelakh,@ProvisionForBadDebts,@OtherProvision,@InterestAmount,@InterestOthers,@DepreciationAmount,@ProvisionForCurrentTax,@ProfitForDeferredTax,@BalanceBFFromPreviousYear,@TransferToReserveSurplus,@GrossReceiptsAcc,@GrossReceiptsOth,@GrossProfit,@ExpencesPY,@NetProfitPY,@GrossReceiptsProfession,@ExpencesPYProfession,@NetProfitPYProfession,@AmountIfYes)"

                ' The balance-sheet branch may have been skipped, so the connection state is
                ' checked again here before the profit-and-loss command uses it.
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If

                ' A separate command object is needed because cmdSave is declared inside the If
                ' block above and is out of scope here.
                Dim cmdSaveFinacial As New SqlCommand(strsql, cnTPIT)
                ' The assessee number and year are bound the same way as for the balance sheet:
                ' text for AssesseeNo and strAY for AY.
                cmdSaveFinacial.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmdSaveFinacial.Parameters.AddWithValue("AY", strAY)
                ' Profit-and-loss values also come from column 6, this time of
                ' sprPLAccount_Sheet1. Rows 3 to 5 and 7 are read, and row 6 is not.
                cmdSaveFinacial.Parameters.AddWithValue("Salesofgoods", Val(frmITR3.sprPLAccount_Sheet1.Cells(3, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Salesofservices", Val(frmITR3.sprPLAccount_Sheet1.Cells(4, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Otheroperating", Val(frmITR3.sprPLAccount_Sheet1.Cells(5, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("GrossProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(7, 6).Value))
                ' Rows 9 to 16 are read one per column in sequence. Shifting any of them in the
                ' grid changes which duty or tax column receives each value.
                cmdSaveFinacial.Parameters.AddWithValue("UnionExciseDuties", Val(frmITR3.sprPLAccount_Sheet1.Cells(9, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ServiceTax", Val(frmITR3.sprPLAccount_Sheet1.Cells(10, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("VAT", Val(frmITR3.sprPLAccount_Sheet1.Cells(11, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(12, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("SGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(13, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("IGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(14, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("UGST", Val(frmITR3.sprPLAccount_Sheet1.Cells(15, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("AnyOtherDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(16, 6).Value))
                ' The income items read rows 20 to 29 consecutively, and rows 17 to 19 are not
                ' read.
                cmdSaveFinacial.Parameters.AddWithValue("Rent", Val(frmITR3.sprPLAccount_Sheet1.Cells(20, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CommissionOthIncome", Val(frmITR3.sprPLAccount_Sheet1.Cells(21, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Dividend", Val(frmITR3.sprPLAccount_Sheet1.Cells(22, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Interest", Val(frmITR3.sprPLAccount_Sheet1.Cells(23, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfitOnSaleOfFixedAsset", Val(frmITR3.sprPLAccount_Sheet1.Cells(24, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfitOnSaleOnInvest", Val(frmITR3.sprPLAccount_Sheet1.Cells(25, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfitOnSaleOfOtherInvestment", Val(frmITR3.sprPLAccount_Sheet1.Cells(26, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfitOnCurrencyFluctuation", Val(frmITR3.sprPLAccount_Sheet1.Cells(27, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("AgricultureIncome", Val(frmITR3.sprPLAccount_Sheet1.Cells(28, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("AnyOtherIncome", Val(frmITR3.sprPLAccount_Sheet1.Cells(29, 6).Value))
                ' Closing stock reads rows 32 to 34 and opening stock reads rows 38 to 40. The
                ' rows between the two groups are not stored.
                cmdSaveFinacial.Parameters.AddWithValue("ClosingStockRawMaterial", Val(frmITR3.sprPLAccount_Sheet1.Cells(32, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ClosingStockWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(33, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ClosingStockFinished", Val(frmITR3.sprPLAccount_Sheet1.Cells(34, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("OpeningStockRawMaterial", Val(frmITR3.sprPLAccount_Sheet1.Cells(38, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("OpeningStockWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(39, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("OpeningStockFinished", Val(frmITR3.sprPLAccount_Sheet1.Cells(40, 6).Value))
                ' Purchases come from row 42. The duties and taxes on purchases read the
                ' consecutive rows 44 to 54, skipping row 43.
                cmdSaveFinacial.Parameters.AddWithValue("Purchases", Val(frmITR3.sprPLAccount_Sheet1.Cells(42, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CustomDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(44, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CounterVailingDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(45, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("SpecialAdditionalDuty", Val(frmITR3.sprPLAccount_Sheet1.Cells(46, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("UnionExciseDutyOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(47, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ServiceTaxOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(48, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("VATOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(49, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(50, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("SGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(51, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("IGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(52, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("UGSTOnPurchase", Val(frmITR3.sprPLAccount_Sheet1.Cells(53, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("AnyOtherTaxPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(54, 6).Value))
                ' Rows 56 to 61 are read in order. Row 62 is skipped before the employee-cost
                ' items that begin at row 63.
                cmdSaveFinacial.Parameters.AddWithValue("Freight", Val(frmITR3.sprPLAccount_Sheet1.Cells(56, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Consumption", Val(frmITR3.sprPLAccount_Sheet1.Cells(57, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("PowerAndFuel", Val(frmITR3.sprPLAccount_Sheet1.Cells(58, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Rents", Val(frmITR3.sprPLAccount_Sheet1.Cells(59, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("RepairsToBuilding", Val(frmITR3.sprPLAccount_Sheet1.Cells(60, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("RepairsToMachinery", Val(frmITR3.sprPLAccount_Sheet1.Cells(61, 6).Value))
                ' Employee costs take rows 63 to 72, one per column. Row 75 in the gap after them
                ' is read only at the end, for AmountIfYes.
                cmdSaveFinacial.Parameters.AddWithValue("SalaryAndWages", Val(frmITR3.sprPLAccount_Sheet1.Cells(63, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Bonus", Val(frmITR3.sprPLAccount_Sheet1.Cells(64, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Reimbursement", Val(frmITR3.sprPLAccount_Sheet1.Cells(65, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("LeaveEncashment", Val(frmITR3.sprPLAccount_Sheet1.Cells(66, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("LeaveTravelBenefit", Val(frmITR3.sprPLAccount_Sheet1.Cells(67, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ContributionToSuperAnnuation", Val(frmITR3.sprPLAccount_Sheet1.Cells(68, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ContributionToRecgPF", Val(frmITR3.sprPLAccount_Sheet1.Cells(69, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ContributionToGradutyFund", Val(frmITR3.sprPLAccount_Sheet1.Cells(70, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ContributionToOtherFund", Val(frmITR3.sprPLAccount_Sheet1.Cells(71, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("AnyOtherBenefit", Val(frmITR3.sprPLAccount_Sheet1.Cells(72, 6).Value))
                ' Insurance items read rows 77 to 80, and rows 82 to 87 follow for the expense
                ' items, with row 81 not read.
                cmdSaveFinacial.Parameters.AddWithValue("MedicalInsurance", Val(frmITR3.sprPLAccount_Sheet1.Cells(77, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("LIP", Val(frmITR3.sprPLAccount_Sheet1.Cells(78, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("KeyMansInsurance", Val(frmITR3.sprPLAccount_Sheet1.Cells(79, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("OtherInsurance", Val(frmITR3.sprPLAccount_Sheet1.Cells(80, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("WorkExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(82, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Entertainment", Val(frmITR3.sprPLAccount_Sheet1.Cells(83, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Hospitality", Val(frmITR3.sprPLAccount_Sheet1.Cells(84, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Conference", Val(frmITR3.sprPLAccount_Sheet1.Cells(85, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("SalesAndPromotion", Val(frmITR3.sprPLAccount_Sheet1.Cells(86, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Advertisement", Val(frmITR3.sprPLAccount_Sheet1.Cells(87, 6).Value))
                ' Commission, royalty and professional items are read in pairs at rows 89 to 90,
                ' 93 to 94 and 97 to 98. The rows in between are not stored.
                cmdSaveFinacial.Parameters.AddWithValue("CommissionPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(89, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CommissionOthers", Val(frmITR3.sprPLAccount_Sheet1.Cells(90, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("RoyaltyPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(93, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("RoyaltyWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(94, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfesionalPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(97, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfesionalWork", Val(frmITR3.sprPLAccount_Sheet1.Cells(98, 6).Value))
                ' Rows 100 to 110 are read consecutively for the travel, hospitality, gift and
                ' donation items.
                cmdSaveFinacial.Parameters.AddWithValue("HotelBoarding", Val(frmITR3.sprPLAccount_Sheet1.Cells(100, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("TravelingExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(101, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Foreignexpenses", Val(frmITR3.sprPLAccount_Sheet1.Cells(102, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ConveyanceExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(103, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("TelephoneExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(104, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("GuestHouseExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(105, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ClubExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(106, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("FestivalCelebrationExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(107, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ScholarShip", Val(frmITR3.sprPLAccount_Sheet1.Cells(108, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Gift", Val(frmITR3.sprPLAccount_Sheet1.Cells(109, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("Donation", Val(frmITR3.sprPLAccount_Sheet1.Cells(110, 6).Value))
                ' Taxes and rates paid read rows 112 to 120 in order. A grid row added inside that
                ' block would shift every one of these nine columns.
                cmdSaveFinacial.Parameters.AddWithValue("UnionExciseDutyTaxPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(112, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ServiceTaxPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(113, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("VATPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(114, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CessPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(115, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("CGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(116, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("SGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(117, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("IGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(118, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("UGSTPaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(119, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("AnyOtherRatePaid", Val(frmITR3.sprPLAccount_Sheet1.Cells(120, 6).Value))
                ' Audit fee and other expenses read rows 122 and 123. The bad-debt items take rows
                ' 125 to 127, and the provisions take rows 129 and 130.
                cmdSaveFinacial.Parameters.AddWithValue("AuditFee", Val(frmITR3.sprPLAccount_Sheet1.Cells(122, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("OtherExpences", Val(frmITR3.sprPLAccount_Sheet1.Cells(123, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("BadDebts", Val(frmITR3.sprPLAccount_Sheet1.Cells(125, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("BaddebtsOthersmorethanRsonelakh", Val(frmITR3.sprPLAccount_Sheet1.Cells(126, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("BaddebtsOtherslessthanRsonelakh", Val(frmITR3.sprPLAccount_Sheet1.Cells(127, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProvisionForBadDebts", Val(frmITR3.sprPLAccount_Sheet1.Cells(129, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("OtherProvision", Val(frmITR3.sprPLAccount_Sheet1.Cells(130, 6).Value))
                ' The interest, depreciation, tax-provision and balance items read rows 133, 134,
                ' 136, 138, 139, 141 and 143, skipping the rows between.
                cmdSaveFinacial.Parameters.AddWithValue("InterestAmount", Val(frmITR3.sprPLAccount_Sheet1.Cells(133, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("InterestOthers", Val(frmITR3.sprPLAccount_Sheet1.Cells(134, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("DepreciationAmount", Val(frmITR3.sprPLAccount_Sheet1.Cells(136, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProvisionForCurrentTax", Val(frmITR3.sprPLAccount_Sheet1.Cells(138, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ProfitForDeferredTax", Val(frmITR3.sprPLAccount_Sheet1.Cells(139, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("BalanceBFFromPreviousYear", Val(frmITR3.sprPLAccount_Sheet1.Cells(141, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("TransferToReserveSurplus", Val(frmITR3.sprPLAccount_Sheet1.Cells(143, 6).Value))
                ' The gross-receipts summary items read rows 148 to 152. The profession items read
                ' rows 154 to 157, and rows 144 to 147 and 153 are not read.
                cmdSaveFinacial.Parameters.AddWithValue("GrossReceiptsAcc", Val(frmITR3.sprPLAccount_Sheet1.Cells(148, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("GrossReceiptsOth", Val(frmITR3.sprPLAccount_Sheet1.Cells(149, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("GrossProfit", Val(frmITR3.sprPLAccount_Sheet1.Cells(150, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ExpencesPY", Val(frmITR3.sprPLAccount_Sheet1.Cells(151, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("NetProfitPY", Val(frmITR3.sprPLAccount_Sheet1.Cells(152, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("GrossReceiptsProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(154, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("GrossProfitProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(155, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("ExpencesPYProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(156, 6).Value))
                cmdSaveFinacial.Parameters.AddWithValue("NetProfitPYProfession", Val(frmITR3.sprPLAccount_Sheet1.Cells(157, 6).Value))
                ' Row 75 sits earlier in the grid than the rows above, yet adding it last is fine.
                ' Binding is by name, so its value still fills @AmountIfYes.
                cmdSaveFinacial.Parameters.AddWithValue("AmountIfYes", Val(frmITR3.sprPLAccount_Sheet1.Cells(75, 6).Value))


                ' The insert runs after the profit-and-loss delete has already been committed. If
                ' it throws, the exception goes to the caller and the year is left without a
                ' profit-and-loss row.
                cmdSaveFinacial.ExecuteNonQuery()

        End Select
    End Sub

End Class
