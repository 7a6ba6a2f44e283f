' Fills parts of an income-tax return form for one assessee and one assessment or financial year
' from database tables. Each method sets the form-wide strsql string and then runs it through
' GetTable or Getsqlvalue. Choosing an auditor name copies that auditor's details from the master
' table. FillTaxDetails turns the first row of dtTaxDetails, plus rows from TaxDetailsOther and
' ReliefDetails, into the tax computation boxes; it also reads txtAggregateIncome, so dtTaxDetails
' and that box must be filled before it runs. FillInterestDetails fills the 234A, 234B and 234C
' interest boxes and, for original returns, picks the return code from the due and filing dates.
' FillScheduleBS writes summed balance-sheet amounts into one column of the balance sheet grid.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the selected auditor by matching Col17 of master rows whose Description is Auditor.
    ''' Apostrophes are doubled so that a name containing one stays inside the SQL literal. Only the
    ''' first match is used, and when nothing matches the three auditor boxes keep what they held
    ''' before.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim DTDirInd As New DataTable
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & Replace(txtAuditorName.Text, "'", "''") & "'"
        DTDirInd = GetTable(strsql)
        If DTDirInd.Rows.Count > 0 Then
            ' A NULL column gives an empty box. Col11 feeds the membership number, Col4 the PAN
            ' and Col5 the firm name.
            txtAuditorMembershipNo.Text = IIf(IsDBNull(DTDirInd.Rows(0).Item("Col11")), "", DTDirInd.Rows(0).Item("Col11"))
            mskAuditorPAN.Text = IIf(IsDBNull(DTDirInd.Rows(0).Item("Col4")), "", DTDirInd.Rows(0).Item("Col4"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(DTDirInd.Rows(0).Item("Col5")), "", DTDirInd.Rows(0).Item("Col5"))
        End If
    End Sub

#Region "Tax"
    Private Sub FillTaxDetails()
        ' Does nothing when dtTaxDetails has no rows. Every read below uses row 0 only.
        If dtTaxDetails.Rows.Count > 0 Then
            ' Each amount is taken as Val of the column's text, so a NULL, empty or non-numeric
            ' value reads as 0.
            Dim dTaxTotal As Double = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString))
            Dim dRegularTax As Double = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString))
            Dim dLTCGTax As Double = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString))
            ' The normal-rate tax is set here only when total tax plus LTCG tax is above 0 and the
            ' aggregate income box holds a positive number. Otherwise the box keeps its earlier
            ' text until the rebate check below.
            If ((dTaxTotal + dLTCGTax) > 0) And (Val(txtAggregateIncome.Text) > 0) Then
                If dTaxTotal = 0 Then
                Else
                    ' Example: a total of 50000 with regular tax of 60000 shows 60000 and puts
                    ' AgricultureTax into txtRebate. A total of 70000 with regular tax of 60000
                    ' shows 70000 and leaves txtRebate as it was. A total of exactly 0 sets
                    ' nothing.
                    If (dTaxTotal <= dRegularTax) Then
                        txtNormalRateTax.Text = dRegularTax
                        txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString))
                    Else
                        txtNormalRateTax.Text = dTaxTotal
                    End If
                End If
            End If
            ' Whenever the rebate box reads as 0, including when it is empty, the normal-rate tax
            ' set above is replaced by the Tax of the Regular Income row in TaxDetailsOther for
            ' this assessee and year. The SQL Server and MySQL branches run the same query through
            ' Getsqlvalue.
            If Val(txtRebate.Text) = 0 Then
                If blnIsMySql = False Then
                    Dim sqlComm As New SqlCommand
                    Dim dTax As Double = 0
                    ' AssesseeNo is compared as quoted text here, while the other queries in this
                    ' form compare it unquoted.
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' and Description='Regular Income'"
                    dTax = Val(Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = dTax
                Else
                    Dim sqlComm As New MySqlCommand
                    Dim dTax As Double = 0
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' and Description='Regular Income'"
                    dTax = Val(Getsqlvalue(strsql, Nothing)).ToString
                    txtNormalRateTax.Text = dTax
                End If
            End If
            ' The remaining boxes are copied from the same first row whether or not the tax branch
            ' above ran.
            txtRebate87A.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("Rebate88E").ToString), 0, Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString))
            txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString))
            txtTaxPaid115JD.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxCredit").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString))
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString))
            ' The self-assessment tax shown is SAPaid plus TaxPaidBeforeSA; for example, 1000 and
            ' 500 give 1500.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            txtNetAgriIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString))
            ' UnabAgriLoss goes straight through Val, so a NULL shows 0 just as in the fields
            ' around it.
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)
            txtTotalDeductionAllowable.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString), 0, Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString))

            ' ReliefDetails is read only when the summary row has a positive Relief. Each row is
            ' routed by its Section text to the 89, 90 or 91 box, and other sections are ignored.
            ' If a section appears twice, the later row wins. A box whose section has no row keeps
            ' its prior text.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY.ToString, "'", "''") & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString = "89" Then
                            ' A NULL Amount shows 0; any other value is shown as its text.
                            txtRelief89.Text = IIf(IsDBNull(dt1.Rows(intM).Item("Amount")), 0, dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "90" Then
                            txtRelief90.Text = IIf(IsDBNull(dt1.Rows(intM).Item("Amount")), 0, dt1.Rows(intM).Item("Amount").ToString)
                        ElseIf dt1.Rows(intM).Item("Section").ToString = "91" Then
                            txtRelief91.Text = IIf(IsDBNull(dt1.Rows(intM).Item("Amount")), 0, dt1.Rows(intM).Item("Amount").ToString)
                        End If
                    Next
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads the first InterestDetails row for the assessee and year. When there is no row, neither
    ''' the interest boxes nor the return code change.
    ''' </summary>
    Private Sub FillInterestDetails()
        Dim dtfillint As New DataTable
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' ;"
        dtfillint = GetTable(strsql)
        If (dtfillint.Rows.Count > 0) Then
            ' For each of 234A, 234B and 234C, a flag of 1 or more shows the user-entered amount.
            ' Anything else, including an empty flag that Val reads as 0, shows the system amount.
            If Val(dtfillint.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtfillint.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dtfillint.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dtfillint.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtfillint.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dtfillint.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dtfillint.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtfillint.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dtfillint.Rows(0).Item("Int234CSystem").ToString
            End If
            ' The dates are kept as text and checked with IsDate before CDate. An empty or
            ' malformed value skips the return-code choice instead of raising a conversion error.
            Dim strDueDate As String = dtfillint.Rows(0).Item("DueDate").ToString
            Dim strReturnOn As String = dtfillint.Rows(0).Item("ReturnFileOn").ToString
            ' Only original returns get a return code here, and only when both dates parse. Filing
            ' on or before the due date selects index 0, and filing later selects index 1. For
            ' example, filing ten days after the due date gives 1. Other return types leave the
            ' combo box unchanged.
            If cboReturnType.Text = "Original" Then
                If IsDate(strDueDate) = True And IsDate(strReturnOn) Then
                    If CDate(strDueDate) >= CDate(strReturnOn) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If
    End Sub
#End Region

#Region "Other Income"
#End Region

#Region "Proffesional Income"
#End Region

#Region "Balance Sheet"
    ''' <summary>
    ''' FillSchedule BS
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillScheduleBS()
        Dim ColNo As Integer
        Dim DTBS As New DataTable
        ' The first query only checks that the assessee has balance-sheet rows for the financial
        ' year. When there are none, the grid is left untouched.
        strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "'"
        DTBS = GetTable(strsql)
        If DTBS.Rows.Count <= 0 Then Exit Sub
        'here sum function is used
        strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "'"
        ' The aggregate query sums each column over all of the assessee's rows for the year and
        ' returns a single row, so the loop below runs once. A column that is NULL in every row
        ' sums to NULL and leaves its cell blank.
        DTBS = GetTable(strsql)
        If DTBS.Rows.Count > 0 Then
            ' All totals go into grid column 6. The row indices follow the grid's layout, and rows
            ' not written here keep their contents.
            ColNo = 6
            For intRow As Integer = 0 To DTBS.Rows.Count - 1
                ' Capital and the four reserve amounts fill rows 1 and 3 to 6.
                sprBalanceSheet_Sheet1.Cells(1, ColNo).Text = DTBS.Rows(intRow).Item("PropritorCapital").ToString
                sprBalanceSheet_Sheet1.Cells(3, ColNo).Text = DTBS.Rows(intRow).Item("RevaluationReserve").ToString
                sprBalanceSheet_Sheet1.Cells(4, ColNo).Text = DTBS.Rows(intRow).Item("CapitalReserve").ToString
                sprBalanceSheet_Sheet1.Cells(5, ColNo).Text = DTBS.Rows(intRow).Item("StatutaryReserve").ToString
                sprBalanceSheet_Sheet1.Cells(6, ColNo).Text = DTBS.Rows(intRow).Item("AnyOtherReserve").ToString
                ' Loans are split across rows 11 to 19: foreign currency, then secured and
                ' unsecured loans from banks and others.
                sprBalanceSheet_Sheet1.Cells(11, ColNo).Text = DTBS.Rows(intRow).Item("ForeginCurrencyLoan").ToString
                sprBalanceSheet_Sheet1.Cells(13, ColNo).Text = DTBS.Rows(intRow).Item("SecLoanFromBank").ToString
                sprBalanceSheet_Sheet1.Cells(14, ColNo).Text = DTBS.Rows(intRow).Item("SecLoanFromOther").ToString
                sprBalanceSheet_Sheet1.Cells(18, ColNo).Text = DTBS.Rows(intRow).Item("UnSecLoanFromBank").ToString
                sprBalanceSheet_Sheet1.Cells(19, ColNo).Text = DTBS.Rows(intRow).Item("UnSecLoanFromOther").ToString
                sprBalanceSheet_Sheet1.Cells(22, ColNo).Text = DTBS.Rows(intRow).Item("DeferredtaxLiability").ToString
                ' Gross block and depreciation sit in adjacent rows 25 and 26, with capital work
                ' in progress in row 28.
                sprBalanceSheet_Sheet1.Cells(25, ColNo).Text = DTBS.Rows(intRow).Item("GrossBlock").ToString
                sprBalanceSheet_Sheet1.Cells(26, ColNo).Text = DTBS.Rows(intRow).Item("Depriciation").ToString
                sprBalanceSheet_Sheet1.Cells(28, ColNo).Text = DTBS.Rows(intRow).Item("CapitalWorkInProgress").ToString

                ' Investment amounts fill rows 32 to 38.
                sprBalanceSheet_Sheet1.Cells(32, ColNo).Text = DTBS.Rows(intRow).Item("QuotedGovtOthSecurities").ToString
                sprBalanceSheet_Sheet1.Cells(33, ColNo).Text = DTBS.Rows(intRow).Item("UnquotedGovtOthSecurities").ToString
                sprBalanceSheet_Sheet1.Cells(36, ColNo).Text = DTBS.Rows(intRow).Item("EquityShare").ToString
                sprBalanceSheet_Sheet1.Cells(37, ColNo).Text = DTBS.Rows(intRow).Item("PreferenceShare").ToString
                sprBalanceSheet_Sheet1.Cells(38, ColNo).Text = DTBS.Rows(intRow).Item("Debenture").ToString

                ' Inventory items fill rows 44 to 47; sundry debtors, cash and bank balances
                ' follow in rows 49, 51 and 52.
                sprBalanceSheet_Sheet1.Cells(44, ColNo).Text = DTBS.Rows(intRow).Item("PackagingMaterial").ToString
                sprBalanceSheet_Sheet1.Cells(45, ColNo).Text = DTBS.Rows(intRow).Item("RawMaterial").ToString
                sprBalanceSheet_Sheet1.Cells(46, ColNo).Text = DTBS.Rows(intRow).Item("StockInProcess").ToString
                sprBalanceSheet_Sheet1.Cells(47, ColNo).Text = DTBS.Rows(intRow).Item("FinishedGood").ToString
                sprBalanceSheet_Sheet1.Cells(49, ColNo).Text = DTBS.Rows(intRow).Item("SundryDebtors").ToString
                sprBalanceSheet_Sheet1.Cells(51, ColNo).Text = DTBS.Rows(intRow).Item("CashInHand").ToString
                sprBalanceSheet_Sheet1.Cells(52, ColNo).Text = DTBS.Rows(intRow).Item("BalanceWithBank").ToString

                ' Other current assets go in row 54, and advances, deposits and balances with tax
                ' authorities in rows 57 to 59.
                sprBalanceSheet_Sheet1.Cells(54, ColNo).Text = DTBS.Rows(intRow).Item("OtherCurrentAsset").ToString
                sprBalanceSheet_Sheet1.Cells(57, ColNo).Text = DTBS.Rows(intRow).Item("AdvanceRecoverable").ToString
                sprBalanceSheet_Sheet1.Cells(58, ColNo).Text = DTBS.Rows(intRow).Item("Deposits").ToString
                sprBalanceSheet_Sheet1.Cells(59, ColNo).Text = DTBS.Rows(intRow).Item("BalanceWithTaxAuthorities").ToString

                ' Current liabilities fill rows 64 to 67.
                sprBalanceSheet_Sheet1.Cells(64, ColNo).Text = DTBS.Rows(intRow).Item("SundryCreditors").ToString
                sprBalanceSheet_Sheet1.Cells(65, ColNo).Text = DTBS.Rows(intRow).Item("LiabilityForLeasedAsset").ToString
                sprBalanceSheet_Sheet1.Cells(66, ColNo).Text = DTBS.Rows(intRow).Item("InterestAccured").ToString

                sprBalanceSheet_Sheet1.Cells(67, ColNo).Text = DTBS.Rows(intRow).Item("InterestAccuredDueOnLoan").ToString
                ' Provisions for income tax, wealth tax, leave encashment and other provisions
                ' fill rows 70 to 73.
                sprBalanceSheet_Sheet1.Cells(70, ColNo).Text = DTBS.Rows(intRow).Item("ProvisionForIT").ToString
                sprBalanceSheet_Sheet1.Cells(71, ColNo).Text = DTBS.Rows(intRow).Item("ProvisionForWT").ToString
                sprBalanceSheet_Sheet1.Cells(72, ColNo).Text = DTBS.Rows(intRow).Item("ProvisionForLeaveEncashment").ToString
                sprBalanceSheet_Sheet1.Cells(73, ColNo).Text = DTBS.Rows(intRow).Item("OtherProvision").ToString

                ' Miscellaneous expenditure, deferred tax asset and the profit and loss account
                ' fill rows 77 to 79.
                sprBalanceSheet_Sheet1.Cells(77, ColNo).Text = DTBS.Rows(intRow).Item("MiscExpend").ToString
                sprBalanceSheet_Sheet1.Cells(78, ColNo).Text = DTBS.Rows(intRow).Item("DeferredTaxAsset").ToString
                sprBalanceSheet_Sheet1.Cells(79, ColNo).Text = DTBS.Rows(intRow).Item("PLAccount").ToString

                ' Rows 83 to 86 take the total sundry debtors, total sundry creditors, total
                ' stock-in-trade and cash balance amounts, kept apart from the itemised rows
                ' above.
                sprBalanceSheet_Sheet1.Cells(83, ColNo).Text = DTBS.Rows(intRow).Item("AmtTotalSundryDebtors").ToString
                sprBalanceSheet_Sheet1.Cells(84, ColNo).Text = DTBS.Rows(intRow).Item("AmtTotalSundryCreaditors").ToString
                sprBalanceSheet_Sheet1.Cells(85, ColNo).Text = DTBS.Rows(intRow).Item("AmtTotalStockInTrade").ToString
                sprBalanceSheet_Sheet1.Cells(86, ColNo).Text = DTBS.Rows(intRow).Item("AmtCashBalance").ToString
            Next intRow
        End If
    End Sub
#End Region
End Class
