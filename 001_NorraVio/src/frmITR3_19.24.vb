' Fills part of a tax-return form for the current assessee from database tables, using the shared
' fields intAssesseeNo, strAY, strFY, strsql and dt1. FillTaxDetails reads the first row of the
' shared dtTaxDetails table. It then queries TaxDetailsOther, ReliefDetails and InterestDetails
' and writes the results into text boxes and the return-code combo box. FillScheduleBS builds
' column 6 of the balance-sheet sheet in two passes: it first sums four items from BussBSDetails,
' then overwrites most cells with summed FinBSIndOrHUF figures and adds four more totals onto the
' first pass. Change handlers are called directly with Nothing arguments so that dependent fields
' recompute after the values are loaded.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Data.OleDb
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the raw ReturnFileOn text from the InterestDetails row; it keeps its previous value
    ''' when no interest row is found.
    ''' </summary>
    Dim strVerDate As String

    ''' <summary>
    ''' Loads tax, relief and interest figures into the form; the InterestDetails part and the final
    ''' recalculation run even when dtTaxDetails has no rows.
    ''' </summary>
    Private Sub FillTaxDetails()

        If dtTaxDetails.Rows.Count > 0 Then
            ' Val on ToString turns a DBNull or non-numeric field into 0, so missing figures count
            ' as zero rather than raising an error.
            Dim TaxOnTotalInc As Double = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString)
            Dim RegularTax As Double = Val(dtTaxDetails.Rows(0)("RegularTax").ToString)
            Dim LTCGTax As Double = Val(dtTaxDetails.Rows(0)("LTCGTax").ToString)

            ' Both sides of And are evaluated; tax figures are only copied when there is positive
            ' tax (regular plus LTCG) and positive aggregate income.
            If (TaxOnTotalInc + LTCGTax > 0 And Val(txtAggregateIncome.Text) > 0) Then

                If TaxOnTotalInc <> 0 Then
                    ' When regular tax is at least the tax on total income, the form shows regular
                    ' tax and puts the difference, taken as agricultural tax, into the rebate box.
                    If TaxOnTotalInc <= RegularTax Then
                        txtNormalRateTax.Text = RegularTax

                        ' Adds 1 when the three figures are exactly 1 apart. For example,
                        ' RegularTax 10500, AgricultureTax 2000 and TaxOnTotalInc 8499 give a
                        ' difference of 1, so the rebate becomes 2001 and not 2000.
                        If RegularTax - Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString) - TaxOnTotalInc = 1 Then
                            txtRebate.Text = Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString) + 1
                        Else
                            txtRebate.Text = Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString)
                        End If
                    Else
                        ' In this branch txtRebate is not written, so it keeps whatever value it
                        ' already held.
                        txtNormalRateTax.Text = TaxOnTotalInc
                    End If
                End If
            End If

            strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
            ' The Regular Income tax from TaxDetailsOther becomes 0 when no row matches, because
            ' Val of an empty value is 0.
            Dim RegularIncomeTax As Double = Val(Getsqlvalue(strsql, Nothing).ToString)

            ' This override runs after the branch above. With no rebate, the normal-rate tax is
            ' always replaced by the TaxDetailsOther figure. With a rebate but no regular-income
            ' tax, both boxes are cleared.
            If Val(txtRebate.Text) = 0 Then
                txtNormalRateTax.Text = RegularIncomeTax
            Else
                If RegularIncomeTax = 0 And Val(txtRebate.Text) > 0 Then
                    txtNormalRateTax.Text = 0
                    txtRebate.Text = 0
                End If
            End If

            txtRebate87A.Text = Val(dtTaxDetails.Rows(0)("Rebate88E").ToString)
            txtSurcharge.Text = Val(dtTaxDetails.Rows(0)("SurCharge").ToString)
            ' Called directly so that the field derived from rebate and surcharge recalculates now
            ' that both are set; the handler must accept Nothing for its sender and arguments.
            txtTaxPybleOnRebate_TextChanged(Nothing, Nothing)

            ' Takes 25% of 60% of the 115BBE total and rounds it with Math.Round, which rounds
            ' halves to even. For example, 100000 gives 100000 × 0.6 × 0.25 = 15000.
            txtSurcharge25per.Text = Round(Val(txtOSTot115BBE.Text) * 0.6 * 0.25)
            txtTaxPaid115JD.Text = Val(dtTaxDetails.Rows(0)("TaxCredit").ToString)
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0)("SAPaid").ToString)
            ' Self-assessment tax shown is SAPaid plus TaxPaidBeforeSA; for example, 3000 and 500
            ' show as 3500.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString)
            txtNetAgriIncome.Text = Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString)
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString)
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString)

            ' The relief boxes are only filled when the total Relief is positive; otherwise they
            ' keep their prior contents.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                ' Rows for sections other than 89, 90 and 91 are ignored. If two rows share a
                ' section, the later row overwrites the earlier one instead of being added to it.
                For intM = 0 To dt1.Rows.Count - 1
                    If dt1.Rows(intM).Item("Section").ToString = "89" Then
                        txtRelief89.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                    ElseIf dt1.Rows(intM).Item("Section").ToString = "90" Then
                        txtRelief90.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                    ElseIf dt1.Rows(intM).Item("Section").ToString = "91" Then
                        txtRelief91.Text = Val(dt1.Rows(intM).Item("Amount").ToString)
                    End If
                Next
            End If

        End If

        ' The interest query uses the same assessee and AY and reuses the shared dt1 table,
        ' replacing the relief rows loaded above.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then

            ' For each interest type, a tick value of 1 or more selects the user-entered amount;
            ' otherwise the system-computed amount is used. The text is copied as it is, so a
            ' DBNull shows as blank.
            If Val(dt1.Rows(0)("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dt1.Rows(0)("Int234AUser").ToString
            Else
                txtInt234A.Text = dt1.Rows(0)("Int234ASystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dt1.Rows(0)("Int234BUser").ToString
            Else
                txtInt234B.Text = dt1.Rows(0)("Int234BSystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dt1.Rows(0)("Int234CUser").ToString
            Else
                txtInt234C.Text = dt1.Rows(0)("Int234CSystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234FTic").ToString) >= 1 Then
                txtInt234F.Text = dt1.Rows(0)("Int234FUser").ToString
            Else
                txtInt234F.Text = dt1.Rows(0)("Int234FSystem").ToString
            End If

            ' strVerDate is stored whether or not the value parses as a date.
            strVerDate = dt1.Rows(0)("ReturnFileOn").ToString

            ' The return code is only chosen when both dates parse; IsDate and CDate read them
            ' under the current culture's date format.
            If (IsDate(dt1.Rows(0)("DueDate").ToString) And IsDate(dt1.Rows(0)("ReturnFileOn").ToString)) Then
                ' Only the "Original" return type sets cboReturnCode; any other type leaves the
                ' selection unchanged.
                Select Case cboReturnType.Text
                    Case "Original"
                        ' The date literals are converted with CDate under the current culture as
                        ' well. Index 0 is chosen when the due date is 30/09/2019 and filing was
                        ' on or before 31/10/2019, or when filing was on or before the due date.
                        If CDate(dt1.Rows(0)("ReturnFileOn").ToString) <= CDate("31/10/2019") And CDate(dt1.Rows(0)("DueDate").ToString) = CDate("30/09/2019") Then
                            cboReturnCode.SelectedIndex = 0
                        ElseIf CDate(dt1.Rows(0)("DueDate").ToString) >= CDate(dt1.Rows(0)("ReturnFileOn").ToString) Then
                            cboReturnCode.SelectedIndex = 0
                        Else
                            ' For example, a due date of 31/07/2019 and filing on 15/08/2019 fail
                            ' both tests above, so index 1 is selected.
                            cboReturnCode.SelectedIndex = 1
                        End If
                End Select
            End If
        End If

        ' Triggers the schedule recalculation last, after all the boxes it may read have been
        ' filled.
        sprSchAMTC16_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Builds balance-sheet column 6, where rows 82 to 85 hold totals for sundry debtors, sundry
    ''' creditors, inventories and cash that are collected from two tables.
    ''' </summary>
    Private Sub FillScheduleBS()

        ' Rows 82 to 85 are zeroed first because both loops below add to them; without this,
        ' calling the method again would count the amounts twice.
        sprBalanceSheet_Sheet1.Cells(82, 6).Value = 0
        sprBalanceSheet_Sheet1.Cells(83, 6).Value = 0
        sprBalanceSheet_Sheet1.Cells(84, 6).Value = 0
        sprBalanceSheet_Sheet1.Cells(85, 6).Value = 0

        'From BussBSDetails for SundryCreditors
        strsql = "select * from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        Dim intC As Integer
        Dim dtBSDetails As DataTable
        dtBSDetails = GetTable(strsql)
        ' Each BussBSDetails row can carry both a liability and an asset description, so both are
        ' checked on every row and amounts are added up across rows.
        For i As Int16 = 0 To dtBSDetails.Rows.Count - 1

            Dim LiaDesc As String = dtBSDetails.Rows(i)("LiaDescriptions").ToString
            Select Case LiaDesc
                Case "Sundry Creditors"
                    ' Sundry creditors add up across rows; for example, 400 and 600 give 1000 in
                    ' row 83.
                    sprBalanceSheet_Sheet1.Cells(83, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) + Val(dtBSDetails.Rows(i)("LiaAmount").ToString)
                Case Else

            End Select

            Dim AssDesc As String = dtBSDetails.Rows(i)("AssDescriptions").ToString
            Select Case AssDesc
                Case "Sundry Debtors"
                    ' Debtors, inventories and cash add into rows 82, 84 and 85; descriptions not
                    ' listed here are ignored.
                    sprBalanceSheet_Sheet1.Cells(82, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(82, 6).Value) + Val(dtBSDetails.Rows(i)("AssAmount").ToString)
                Case "Inventories"
                    sprBalanceSheet_Sheet1.Cells(84, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) + Val(dtBSDetails.Rows(i)("AssAmount").ToString)
                Case "Cash-in-Hand"
                    sprBalanceSheet_Sheet1.Cells(85, 6).Value = Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) + Val(dtBSDetails.Rows(i)("AssAmount").ToString)
                Case Else
            End Select
        Next

        ' FinBSIndOrHUF is filtered by financial year (strFY), not by assessment year like the
        ' other queries.
        strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
        dtBSDetails.Clear()
        dtBSDetails = New DataTable
        dtBSDetails = GetTable(strsql)

        If dtBSDetails.Rows.Count > 0 Then

            ' An aggregate query with no GROUP BY returns one row that sums all matching records,
            ' so the loop below runs once per call.
            strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
            dtBSDetails = GetTable(strsql)

            If dtBSDetails.Rows.Count > 0 Then
                ' Writes to the same column 6 that holds the BussBSDetails totals.
                intC = 6
                For intRow As Integer = 0 To dtBSDetails.Rows.Count - 1
                    ' These cells are overwritten with the summed value as text; a null sum shows
                    ' as an empty cell.
                    sprBalanceSheet_Sheet1.Cells(1, intC).Text = dtBSDetails.Rows(intRow).Item("PropritorCapital").ToString
                    sprBalanceSheet_Sheet1.Cells(3, intC).Text = dtBSDetails.Rows(intRow).Item("RevaluationReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(4, intC).Text = dtBSDetails.Rows(intRow).Item("CapitalReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(5, intC).Text = dtBSDetails.Rows(intRow).Item("StatutaryReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(6, intC).Text = dtBSDetails.Rows(intRow).Item("AnyOtherReserve").ToString
                    sprBalanceSheet_Sheet1.Cells(11, intC).Text = dtBSDetails.Rows(intRow).Item("ForeginCurrencyLoan").ToString
                    sprBalanceSheet_Sheet1.Cells(13, intC).Text = dtBSDetails.Rows(intRow).Item("SecLoanFromBank").ToString
                    sprBalanceSheet_Sheet1.Cells(14, intC).Text = dtBSDetails.Rows(intRow).Item("SecLoanFromOther").ToString
                    sprBalanceSheet_Sheet1.Cells(18, intC).Text = dtBSDetails.Rows(intRow).Item("UnSecLoanFromBank").ToString
                    sprBalanceSheet_Sheet1.Cells(19, intC).Text = dtBSDetails.Rows(intRow).Item("UnSecLoanFromOther").ToString
                    sprBalanceSheet_Sheet1.Cells(22, intC).Text = dtBSDetails.Rows(intRow).Item("DeferredtaxLiability").ToString
                    sprBalanceSheet_Sheet1.Cells(25, intC).Text = dtBSDetails.Rows(intRow).Item("GrossBlock").ToString
                    sprBalanceSheet_Sheet1.Cells(26, intC).Text = dtBSDetails.Rows(intRow).Item("Depriciation").ToString
                    sprBalanceSheet_Sheet1.Cells(28, intC).Text = dtBSDetails.Rows(intRow).Item("CapitalWorkInProgress").ToString
                    sprBalanceSheet_Sheet1.Cells(32, intC).Text = dtBSDetails.Rows(intRow).Item("QuotedGovtOthSecurities").ToString
                    sprBalanceSheet_Sheet1.Cells(33, intC).Text = dtBSDetails.Rows(intRow).Item("UnquotedGovtOthSecurities").ToString
                    sprBalanceSheet_Sheet1.Cells(36, intC).Text = dtBSDetails.Rows(intRow).Item("EquityShare").ToString
                    sprBalanceSheet_Sheet1.Cells(37, intC).Text = dtBSDetails.Rows(intRow).Item("PreferenceShare").ToString
                    sprBalanceSheet_Sheet1.Cells(38, intC).Text = dtBSDetails.Rows(intRow).Item("Debenture").ToString
                    sprBalanceSheet_Sheet1.Cells(44, intC).Text = dtBSDetails.Rows(intRow).Item("PackagingMaterial").ToString
                    sprBalanceSheet_Sheet1.Cells(45, intC).Text = dtBSDetails.Rows(intRow).Item("RawMaterial").ToString
                    sprBalanceSheet_Sheet1.Cells(46, intC).Text = dtBSDetails.Rows(intRow).Item("StockInProcess").ToString
                    sprBalanceSheet_Sheet1.Cells(47, intC).Text = dtBSDetails.Rows(intRow).Item("FinishedGood").ToString
                    sprBalanceSheet_Sheet1.Cells(49, intC).Text = dtBSDetails.Rows(intRow).Item("SundryDebtors").ToString
                    sprBalanceSheet_Sheet1.Cells(51, intC).Text = dtBSDetails.Rows(intRow).Item("CashInHand").ToString
                    sprBalanceSheet_Sheet1.Cells(52, intC).Text = dtBSDetails.Rows(intRow).Item("BalanceWithBank").ToString
                    sprBalanceSheet_Sheet1.Cells(54, intC).Text = dtBSDetails.Rows(intRow).Item("OtherCurrentAsset").ToString
                    sprBalanceSheet_Sheet1.Cells(57, intC).Text = dtBSDetails.Rows(intRow).Item("AdvanceRecoverable").ToString
                    sprBalanceSheet_Sheet1.Cells(58, intC).Text = dtBSDetails.Rows(intRow).Item("Deposits").ToString
                    sprBalanceSheet_Sheet1.Cells(59, intC).Text = dtBSDetails.Rows(intRow).Item("BalanceWithTaxAuthorities").ToString
                    sprBalanceSheet_Sheet1.Cells(64, intC).Text = dtBSDetails.Rows(intRow).Item("SundryCreditors").ToString
                    sprBalanceSheet_Sheet1.Cells(65, intC).Text = dtBSDetails.Rows(intRow).Item("LiabilityForLeasedAsset").ToString
                    sprBalanceSheet_Sheet1.Cells(66, intC).Text = dtBSDetails.Rows(intRow).Item("InterestAccured").ToString
                    sprBalanceSheet_Sheet1.Cells(67, intC).Text = dtBSDetails.Rows(intRow).Item("InterestAccuredDueOnLoan").ToString
                    sprBalanceSheet_Sheet1.Cells(70, intC).Text = dtBSDetails.Rows(intRow).Item("ProvisionForIT").ToString
                    sprBalanceSheet_Sheet1.Cells(71, intC).Text = dtBSDetails.Rows(intRow).Item("ProvisionForLeaveEncashment").ToString
                    sprBalanceSheet_Sheet1.Cells(72, intC).Text = dtBSDetails.Rows(intRow).Item("OtherProvision").ToString
                    sprBalanceSheet_Sheet1.Cells(76, intC).Text = dtBSDetails.Rows(intRow).Item("MiscExpend").ToString
                    sprBalanceSheet_Sheet1.Cells(77, intC).Text = dtBSDetails.Rows(intRow).Item("DeferredTaxAsset").ToString
                    sprBalanceSheet_Sheet1.Cells(78, intC).Text = dtBSDetails.Rows(intRow).Item("PLAccount").ToString

                    ' Rows 82 to 85 are added to rather than overwritten, combining both tables.
                    ' For example, debtors of 1200 from BussBSDetails plus an
                    ' AmtTotalSundryDebtors of 800 give 2000.
                    sprBalanceSheet_Sheet1.Cells(82, intC).Text = Val(sprBalanceSheet_Sheet1.Cells(82, intC).Value) + Val(dtBSDetails.Rows(intRow).Item("AmtTotalSundryDebtors").ToString)
                    sprBalanceSheet_Sheet1.Cells(83, intC).Text = Val(sprBalanceSheet_Sheet1.Cells(83, intC).Value) + Val(dtBSDetails.Rows(intRow).Item("AmtTotalSundryCreaditors").ToString)
                    sprBalanceSheet_Sheet1.Cells(84, intC).Text = Val(sprBalanceSheet_Sheet1.Cells(84, intC).Value) + Val(dtBSDetails.Rows(intRow).Item("AmtTotalStockInTrade").ToString)
                    sprBalanceSheet_Sheet1.Cells(85, intC).Text = Val(sprBalanceSheet_Sheet1.Cells(85, intC).Value) + Val(dtBSDetails.Rows(intRow).Item("AmtCashBalance").ToString)
                Next
            End If
        End If

    End Sub

End Class
