' Loads figures for one assessee into this form from the database: auditor details when a name is
' chosen, tax and relief amounts, interest amounts with a return code, and summed balance-sheet
' values placed into spreadsheet cells. Every query is built as text from the class-level fields
' intAssesseeNo, strAY and strFY, with each text value passed through SqlText, and is run through
' GetTable or Getsqlvalue. The shared strsql field is overwritten by each method, and dt1 is
' replaced when relief rows are read. FillTaxDetails reads the first row of dtTaxDetails, so that
' table needs to be loaded before it is called. blnIsMySql selects the MySQL branch in
' FillTaxDetails and the extra backslash escaping in SqlText.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds master rows whose Description is 'Auditor' and whose Col17 equals the chosen name,
    ''' then copies Col11, Col4 and Col5 of the first match into the membership number, PAN and firm
    ''' boxes. A DBNull column becomes an empty string. When nothing matches, the three boxes keep
    ''' whatever they already held, and when several rows match, only the first is used.
    ''' </summary>
    Private Sub txtAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAuditorName.SelectedIndexChanged
        Dim DtMaster As New DataTable
        strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" & SqlText(txtAuditorName.Text) & "'"
        DtMaster = GetTable(strsql)
        If DtMaster.Rows.Count > 0 Then
            txtAuditorMembershipNo.Text = IIf(IsDBNull(DtMaster.Rows(0).Item("Col11")), "", DtMaster.Rows(0).Item("Col11"))
            mskAuditorPAN.Text = IIf(IsDBNull(DtMaster.Rows(0).Item("Col4")), "", DtMaster.Rows(0).Item("Col4"))
            txtAuditorNameProprietorshipFirm.Text = IIf(IsDBNull(DtMaster.Rows(0).Item("Col5")), "", DtMaster.Rows(0).Item("Col5"))
        End If


    End Sub
    ''' <summary>
    ''' Copies tax, rebate, prepaid tax, agricultural income and relief figures from the first row
    ''' of dtTaxDetails into the form's boxes. When that table has no rows, nothing is changed.
    ''' </summary>
    Private Sub FillTaxDetails()
        Dim TaxOnBook As Double
        Dim TaxOnRegularIncome As Double
        Dim TaxOnLTCGIncome As Double
        If dtTaxDetails.Rows.Count > 0 Then
            TaxOnBook = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString))
            TaxOnRegularIncome = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("RegularTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString))
            TaxOnLTCGIncome = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("LTCGTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString))

            ' The normal-rate tax is only chosen here when book tax plus LTCG tax is positive and
            ' aggregate income is positive. With book tax 0 nothing is set. With book 50000 and
            ' regular 60000 the regular figure is shown and the rebate is taken from
            ' AgricultureTax. With book 70000 and regular 60000 the book figure is shown and the
            ' rebate box is left as it was.
            If TaxOnBook + TaxOnLTCGIncome > 0 And Val(txtAggregateIncome.Text) > 0 Then
                If TaxOnBook = 0 Then
                Else
                    If TaxOnBook <= TaxOnRegularIncome Then
                        txtNormalRateTax.Text = TaxOnRegularIncome
                        txtRebate.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString))
                    Else
                        txtNormalRateTax.Text = TaxOnBook
                    End If
                End If
            End If


            ' Whenever the rebate box evaluates to 0, the normal-rate tax is replaced by the Tax
            ' value of the 'Regular Income' row in TaxDetailsOther for this assessee and year.
            ' This overrides anything the block above put there, so the order of these two blocks
            ' decides which figure wins.
            If Val(txtRebate.Text) = 0 Then
                If blnIsMySql = False Then
                    Dim cmd As SqlCommand
                    Dim PLAccountValue As Double = 0
                    cmd = New SqlCommand
                    ' The SQL Server and MySQL branches build the same query text, and both read
                    ' the single value through Getsqlvalue.
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & SqlText(strAY) & "' and Description='Regular Income'"
                    PLAccountValue = Val(Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = PLAccountValue

                Else
                    Dim cmd As MySqlCommand
                    Dim PLAccountValue As Double = 0
                    cmd = New MySqlCommand
                    strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & SqlText(strAY) & "' and Description='Regular Income'"
                    PLAccountValue = Val(Getsqlvalue(strsql, Nothing)).ToString
                    txtNormalRateTax.Text = PLAccountValue

                End If
            End If
            ' From here on the boxes are filled straight from the tax row, and each column is
            ' converted to a number with Val.
            txtRebate87A.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("Rebate88E").ToString), 0, Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString))
            txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SurCharge").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString))
            txtTaxPaid115JD.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxCredit").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxCredit").ToString))
            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid").ToString), 0, Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString))

            ' Runs after the SAPaid value has been written, so the box ends up holding SAPaid plus
            ' TaxPaidBeforeSA. For example, 10000 and 2500 give 12500.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))


            txtNetAgriIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString), 0, Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString))
            ' Unlike its neighbours, this value is converted with Val alone and has no DBNull
            ' check.
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)
            txtTotalDeductionAllowable.Text = IIf(IsDBNull(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString), 0, Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString))
            ' Relief rows are only read when the tax row's Relief amount is above 0.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & SqlText(strAY.ToString) & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    ' Each ReliefDetails row is routed by its Section text: "89", "90" and "91" go
                    ' to their own boxes, and any other section is ignored. If two rows share a
                    ' section, the later row overwrites the earlier one.
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString = "89" Then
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
    ''' Reads the first InterestDetails row for this assessee and year. For each of 234A, 234B and
    ''' 234C, a Tic value of 1 or more shows the user-entered amount, and anything else shows the
    ''' system amount. With no row, nothing on the form changes.
    ''' </summary>
    Private Sub FillInterestDetails()
        Dim dtInterestDetails As New DataTable
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & SqlText(strAY) & "' ;"
        dtInterestDetails = GetTable(strsql)
        If dtInterestDetails.Rows.Count > 0 Then
            If Val(dtInterestDetails.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dtInterestDetails.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dtInterestDetails.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dtInterestDetails.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dtInterestDetails.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dtInterestDetails.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dtInterestDetails.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dtInterestDetails.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dtInterestDetails.Rows(0).Item("Int234CSystem").ToString
            End If
            Dim strDueDate As String = dtInterestDetails.Rows(0).Item("DueDate").ToString
            Dim strReturnFiled As String = dtInterestDetails.Rows(0).Item("ReturnFileOn").ToString

            ' The return code is only set for an Original return whose due date and filing date
            ' both parse as dates. Filing on or before the due date selects index 0, and filing
            ' even one day after selects index 1. Other return types or unparseable dates leave
            ' the selection unchanged. CDate parses the text using the current culture's date
            ' format.
            If cboReturnType.Text = "Original" Then
                If IsDate(strDueDate) And IsDate(strReturnFiled) Then
                    If CDate(strDueDate) >= CDate(strReturnFiled) Then
                        cboReturnCode.SelectedIndex = 0
                    Else
                        cboReturnCode.SelectedIndex = 1
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes balance-sheet totals for this assessee and financial year into column 6 of
    ''' sprBalanceSheet_Sheet1, with one fixed row index per column. Rows not named below are not
    ''' written by this method.
    ''' </summary>
    Private Sub FillScheduleBS()

        Dim IntColNo As Integer
        Dim dtScheduleBS As New DataTable

        strsql = "SELECT * FROM FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & SqlText(strFY) & "'"
        dtScheduleBS = GetTable(strsql)

        ' The first query only checks that rows exist. When none exist, the sheet is left
        ' untouched rather than being filled with empty sums.
        If dtScheduleBS.Rows.Count <= 0 Then Exit Sub


        ' Summing every column over all matching rows collapses them into one total row, so
        ' several entries for the same year are added together. A column that is NULL in every row
        ' sums to NULL, and that NULL shows as an empty cell once ToString is applied.
        strsql = "select sum(PropritorCapital)as PropritorCapital,sum(RevaluationReserve) as RevaluationReserve, sum(CapitalReserve) as CapitalReserve,sum(StatutaryReserve) as StatutaryReserve,sum(AnyOtherReserve) as AnyOtherReserve,sum(ForeginCurrencyLoan) as ForeginCurrencyLoan,sum(SecLoanFromBank) as SecLoanFromBank, sum(SecLoanFromOther) as SecLoanFromOther,sum(UnSecLoanFromBank) as UnSecLoanFromBank,sum(UnSecLoanFromOther) as UnSecLoanFromOther,sum(DeferredtaxLiability) as DeferredtaxLiability,sum(GrossBlock) as GrossBlock,sum(Depriciation) as Depriciation,sum(CapitalWorkInProgress) as CapitalWorkInProgress,sum(QuotedGovtOthSecurities) as QuotedGovtOthSecurities,sum(UnquotedGovtOthSecurities) as UnquotedGovtOthSecurities,sum(EquityShare) as EquityShare,sum(PreferenceShare) as PreferenceShare, sum(Debenture) as Debenture,sum(PackagingMaterial) as PackagingMaterial,sum(RawMaterial) as RawMaterial,sum(StockInProcess) as StockInProcess,sum(FinishedGood) as FinishedGood,sum(SundryDebtors) as SundryDebtors,sum(CashInHand) as CashInHand,sum(BalanceWithBank) as BalanceWithBank,sum(OtherCurrentAsset) as OtherCurrentAsset,sum(AdvanceRecoverable) as AdvanceRecoverable,sum(Deposits) as Deposits,sum(BalanceWithTaxAuthorities) as BalanceWithTaxAuthorities,sum(SundryCreditors) as SundryCreditors,sum(LiabilityForLeasedAsset) as LiabilityForLeasedAsset,sum(InterestAccured) as InterestAccured,sum(InterestAccuredDueOnLoan) as InterestAccuredDueOnLoan,sum(ProvisionForIT) as ProvisionForIT,sum(ProvisionForFBT) as ProvisionForFBT,sum(ProvisionForWT) as ProvisionForWT,sum(ProvisionForLeaveEncashment) as ProvisionForLeaveEncashment,sum(OtherProvision) as OtherProvision,sum(MiscExpend) as MiscExpend,sum(DeferredTaxAsset) as DeferredTaxAsset,sum(PLAccount) as PLAccount,sum(AmtTotalSundryDebtors) as AmtTotalSundryDebtors,sum(AmtTotalSundryCreaditors) as AmtTotalSundryCreaditors,sum(AmtTotalStockInTrade) as AmtTotalStockInTrade,sum(AmtCashBalance) as AmtCashBalance from FinBSIndOrHUF where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & SqlText(strFY) & "'"
        dtScheduleBS = GetTable(strsql)
        If dtScheduleBS.Rows.Count > 0 Then
            IntColNo = 6
            ' An aggregate query with no GROUP BY returns one row, so this loop writes column 6
            ' once. Any further rows would overwrite the same cells.
            For i As Integer = 0 To dtScheduleBS.Rows.Count - 1
                sprBalanceSheet_Sheet1.Cells(1, IntColNo).Text = dtScheduleBS.Rows(i).Item("PropritorCapital").ToString
                sprBalanceSheet_Sheet1.Cells(3, IntColNo).Text = dtScheduleBS.Rows(i).Item("RevaluationReserve").ToString
                sprBalanceSheet_Sheet1.Cells(4, IntColNo).Text = dtScheduleBS.Rows(i).Item("CapitalReserve").ToString
                sprBalanceSheet_Sheet1.Cells(5, IntColNo).Text = dtScheduleBS.Rows(i).Item("StatutaryReserve").ToString
                sprBalanceSheet_Sheet1.Cells(6, IntColNo).Text = dtScheduleBS.Rows(i).Item("AnyOtherReserve").ToString
                sprBalanceSheet_Sheet1.Cells(11, IntColNo).Text = dtScheduleBS.Rows(i).Item("ForeginCurrencyLoan").ToString
                sprBalanceSheet_Sheet1.Cells(13, IntColNo).Text = dtScheduleBS.Rows(i).Item("SecLoanFromBank").ToString
                sprBalanceSheet_Sheet1.Cells(14, IntColNo).Text = dtScheduleBS.Rows(i).Item("SecLoanFromOther").ToString
                sprBalanceSheet_Sheet1.Cells(18, IntColNo).Text = dtScheduleBS.Rows(i).Item("UnSecLoanFromBank").ToString
                sprBalanceSheet_Sheet1.Cells(19, IntColNo).Text = dtScheduleBS.Rows(i).Item("UnSecLoanFromOther").ToString
                sprBalanceSheet_Sheet1.Cells(22, IntColNo).Text = dtScheduleBS.Rows(i).Item("DeferredtaxLiability").ToString
                sprBalanceSheet_Sheet1.Cells(25, IntColNo).Text = dtScheduleBS.Rows(i).Item("GrossBlock").ToString
                sprBalanceSheet_Sheet1.Cells(26, IntColNo).Text = dtScheduleBS.Rows(i).Item("Depriciation").ToString
                sprBalanceSheet_Sheet1.Cells(28, IntColNo).Text = dtScheduleBS.Rows(i).Item("CapitalWorkInProgress").ToString
                sprBalanceSheet_Sheet1.Cells(32, IntColNo).Text = dtScheduleBS.Rows(i).Item("QuotedGovtOthSecurities").ToString
                sprBalanceSheet_Sheet1.Cells(33, IntColNo).Text = dtScheduleBS.Rows(i).Item("UnquotedGovtOthSecurities").ToString
                sprBalanceSheet_Sheet1.Cells(36, IntColNo).Text = dtScheduleBS.Rows(i).Item("EquityShare").ToString
                sprBalanceSheet_Sheet1.Cells(37, IntColNo).Text = dtScheduleBS.Rows(i).Item("PreferenceShare").ToString
                sprBalanceSheet_Sheet1.Cells(38, IntColNo).Text = dtScheduleBS.Rows(i).Item("Debenture").ToString
                sprBalanceSheet_Sheet1.Cells(44, IntColNo).Text = dtScheduleBS.Rows(i).Item("PackagingMaterial").ToString
                sprBalanceSheet_Sheet1.Cells(45, IntColNo).Text = dtScheduleBS.Rows(i).Item("RawMaterial").ToString
                sprBalanceSheet_Sheet1.Cells(46, IntColNo).Text = dtScheduleBS.Rows(i).Item("StockInProcess").ToString
                sprBalanceSheet_Sheet1.Cells(47, IntColNo).Text = dtScheduleBS.Rows(i).Item("FinishedGood").ToString
                sprBalanceSheet_Sheet1.Cells(49, IntColNo).Text = dtScheduleBS.Rows(i).Item("SundryDebtors").ToString
                sprBalanceSheet_Sheet1.Cells(51, IntColNo).Text = dtScheduleBS.Rows(i).Item("CashInHand").ToString
                sprBalanceSheet_Sheet1.Cells(52, IntColNo).Text = dtScheduleBS.Rows(i).Item("BalanceWithBank").ToString
                sprBalanceSheet_Sheet1.Cells(54, IntColNo).Text = dtScheduleBS.Rows(i).Item("OtherCurrentAsset").ToString
                sprBalanceSheet_Sheet1.Cells(57, IntColNo).Text = dtScheduleBS.Rows(i).Item("AdvanceRecoverable").ToString
                sprBalanceSheet_Sheet1.Cells(58, IntColNo).Text = dtScheduleBS.Rows(i).Item("Deposits").ToString
                sprBalanceSheet_Sheet1.Cells(59, IntColNo).Text = dtScheduleBS.Rows(i).Item("BalanceWithTaxAuthorities").ToString
                sprBalanceSheet_Sheet1.Cells(64, IntColNo).Text = dtScheduleBS.Rows(i).Item("SundryCreditors").ToString
                sprBalanceSheet_Sheet1.Cells(65, IntColNo).Text = dtScheduleBS.Rows(i).Item("LiabilityForLeasedAsset").ToString
                sprBalanceSheet_Sheet1.Cells(66, IntColNo).Text = dtScheduleBS.Rows(i).Item("InterestAccured").ToString
                sprBalanceSheet_Sheet1.Cells(67, IntColNo).Text = dtScheduleBS.Rows(i).Item("InterestAccuredDueOnLoan").ToString
                sprBalanceSheet_Sheet1.Cells(70, IntColNo).Text = dtScheduleBS.Rows(i).Item("ProvisionForIT").ToString
                sprBalanceSheet_Sheet1.Cells(71, IntColNo).Text = dtScheduleBS.Rows(i).Item("ProvisionForWT").ToString
                sprBalanceSheet_Sheet1.Cells(72, IntColNo).Text = dtScheduleBS.Rows(i).Item("ProvisionForLeaveEncashment").ToString
                sprBalanceSheet_Sheet1.Cells(73, IntColNo).Text = dtScheduleBS.Rows(i).Item("OtherProvision").ToString
                sprBalanceSheet_Sheet1.Cells(77, IntColNo).Text = dtScheduleBS.Rows(i).Item("MiscExpend").ToString
                sprBalanceSheet_Sheet1.Cells(78, IntColNo).Text = dtScheduleBS.Rows(i).Item("DeferredTaxAsset").ToString
                sprBalanceSheet_Sheet1.Cells(79, IntColNo).Text = dtScheduleBS.Rows(i).Item("PLAccount").ToString
                sprBalanceSheet_Sheet1.Cells(83, IntColNo).Text = dtScheduleBS.Rows(i).Item("AmtTotalSundryDebtors").ToString
                sprBalanceSheet_Sheet1.Cells(84, IntColNo).Text = dtScheduleBS.Rows(i).Item("AmtTotalSundryCreaditors").ToString
                sprBalanceSheet_Sheet1.Cells(85, IntColNo).Text = dtScheduleBS.Rows(i).Item("AmtTotalStockInTrade").ToString
                sprBalanceSheet_Sheet1.Cells(86, IntColNo).Text = dtScheduleBS.Rows(i).Item("AmtCashBalance").ToString

            Next
        End If

    End Sub
    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal. Nothing becomes an empty string. Each
    ''' single quote is doubled, so a'b becomes a''b.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        value = value.Replace("'", "''")
        ' MySQL treats a backslash inside a string literal as an escape character by default, so
        ' on MySQL each backslash is also doubled. For example, a\b becomes a\\b, and the stored
        ' value keeps its single backslash.
        If blnIsMySql Then value = value.Replace("\", "\\")
        Return value
    End Function
End Class
