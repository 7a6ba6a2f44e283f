' Gathers exempt income and tax details for the current assessee and assessment year and writes
' them into the form's text boxes. CalExemptIncome reads OthIncome, CGOther, capitalGain and, for
' non-residents, NonTaxableSalary. It sorts the amounts into interest, dividend, long-term capital
' gain and other buckets. Along the way it sets two cells on the STCG sheet and calls
' CalculateTotalCG. FillTaxDetails reads the first row of dtTaxDetails, which must already be
' loaded, plus TaxDetailsOther and ReliefDetails. Both methods overwrite the non-local strsql, dt1
' and intM, and send any runtime error to ClsError before exiting.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Function CalExemptIncome() As Double
        On Error GoTo PROC_ERR
        Dim strsql2 As String = ""
        Dim strValue As String = ""

        ' Rows are matched on assessee number and assessment year, with both values placed
        ' straight into the SQL text.
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString() & "'  and AY='" & strAY.ToString() & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Doubles start at 0, so a bucket with no matching rows is written to its box as 0.
        Dim dividend, interestAcc, DivExmpt As Double
        For intM = 0 To dt1.Rows.Count - 1

            strValue = dt1.Rows(intM)("strOthIncomeSource").ToString()
            ' Upper-casing makes the Case labels match regardless of letter case, but the rest of
            ' the source text must match exactly.
            strValue = UCase(strValue)

            Select Case strValue
                Case "DIVIDEND"
                    ' Val reads only the leading number, so "1500abc" gives 1500 and an empty or
                    ' non-numeric amount gives 0.
                    dividend += Val(dt1.Rows(intM)("OthIncome").ToString())
                Case "PPF INTEREST"
                    interestAcc += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT"
                    interestAcc += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "SUM RECEIVED UNDER A LIFE INSURANCE POLICY"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())

                ' Sources not listed above count only when their extra-info text contains
                ' "EXEMPT". Those whose name also contains "INTEREST" go to interest and the rest
                ' go to other exempt income. For example, "Bank Interest" with info "exempt" adds
                ' to interest, while the same row without "exempt" is ignored.
                Case Else

                    strsql2 = dt1.Rows(intM)("OthIncOthInfo").ToString()

                    If UCase(strsql2).Contains("EXEMPT") And UCase(strValue).Contains("INTEREST") Then

                        interestAcc += Val(dt1.Rows(intM)("OthIncome").ToString())

                    ElseIf UCase(strsql2).Contains("EXEMPT") Then
                        DivExmpt += Val(dt1.Rows(intM)("OthIncome").ToString())
                    End If

            End Select


        Next

        ' Only the first CGOther row is used.
        strsql = "Select LTCG10,ExemptAgriculture,us947Not111A,us947111A,LandAcquired From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString() & "' and AY = '" & strAY & "'"
        Dim tempexmpt As Double
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' LTCG10 counts toward exempt long-term gains, while agricultural and land-acquisition
            ' amounts count toward other exempt income.
            tempexmpt = tempexmpt + IIf(IsDBNull(dt1.Rows(0)("LTCG10")), 0, Val(dt1.Rows(0)("LTCG10")))
            DivExmpt = DivExmpt + IIf(IsDBNull(dt1.Rows(0)("ExemptAgriculture")), 0, Val(dt1.Rows(0)("ExemptAgriculture")))
            DivExmpt = DivExmpt + IIf(IsDBNull(dt1.Rows(0)("LandAcquired")), 0, Val(dt1.Rows(0)("LandAcquired")))
            ' The two us947 amounts go to rows 21 and 45, column 4 of the STCG sheet.
            ' CalculateTotalCG runs only when a CGOther row exists, after both cells are set.
            sprSTCG_Sheet1.Cells(21, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947111A")), 0, Val(dt1.Rows(0)("us947111A")))
            sprSTCG_Sheet1.Cells(45, 4).Value = IIf(IsDBNull(dt1.Rows(0)("us947Not111A")), 0, Val(dt1.Rows(0)("us947Not111A")))
            CalculateTotalCG()
        End If
        Dim strCont As String
        strCont = ""
        ' Selects long-term gains taxed at a zero rate on listed securities, listed shares or
        ' mutual-fund units.
        strCont = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' " & _
                "or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund' or AssetType='Listed Securities/Units') " & _
                "and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' and " & strCont & ""
        ' SUM gives NULL when no rows match, which is why the result is checked for DBNull; the
        ' query runs twice.
        tempexmpt = tempexmpt + IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))


        ' Only "Non-Resident" and "R-NOR" statuses add the non-taxable salary amount to other
        ' exempt income.
        If cboResStatus.Text = "Non-Resident" = True Or cboResStatus.Text = "R-NOR" Then


            strsql = "Select NonTaxableAmt From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString() & " And AY ='" & strAY.ToString() & "'"
            DivExmpt = DivExmpt + IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))
        End If

        txtInterestExmptIncome.Text = interestAcc

        txtDividendExmptIncome.Text = dividend
        ' A negative long-term total is shown as 0; for example, LTCG10 of -500 with no zero-rate
        ' gains displays 0.
        txtLTCGExmptIncome.Text = IIf(tempexmpt < 0, 0, tempexmpt)
        txtOtherExemptIncome.Text = DivExmpt

PROC_EXIT:
        Exit Function
' Logs the error under this procedure's name, reports it, then Resume clears the error and leaves.
PROC_ERR:
        Dim strProcName As String
        strProcName = "frmITR2 - CalExemptIncome"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume PROC_EXIT

    End Function

    ''' <summary>
    ''' Only row 0 of dtTaxDetails is read; an empty table leaves every box unchanged.
    ''' </summary>
    Private Sub FillTaxDetails()
        On Error GoTo PROC_ERR

        If dtTaxDetails.Rows.Count > 0 Then
            Dim taxOnTotalIncome As Double = Val(dtTaxDetails.Rows(0)("TaxOnTotalIncome").ToString())
            Dim RegularTax As Double = Val(dtTaxDetails.Rows(0)("RegularTax").ToString())
            Dim LongTermTax As Double = Val(dtTaxDetails.Rows(0)("LTCGTax").ToString())
            ' Boxes are filled only when tax on total income plus LTCG tax is positive, and a zero
            ' tax on total income leaves them as they are. For example, TaxOnTotalIncome 50000
            ' with RegularTax 60000 shows 60000 and puts AgricultureTax in the rebate box. With
            ' RegularTax 40000 instead, it shows 50000 and the rebate box is untouched.
            If taxOnTotalIncome + LongTermTax > 0 Then
                If taxOnTotalIncome = 0 Then
                ElseIf taxOnTotalIncome <= RegularTax Then
                    txtNormalRateTax.Text = RegularTax
                    txtRebate.Text = Val(dtTaxDetails.Rows(0)("AgricultureTax").ToString())
                Else
                    txtNormalRateTax.Text = taxOnTotalIncome
                End If
            End If

            ' A zero or non-numeric rebate box replaces the normal-rate tax with the "Regular
            ' Income" tax from TaxDetailsOther; both branches run the same query.
            If Val(txtRebate.Text) = 0 Then

                If blnIsMySql = False Then
                    Dim Cmd As New SqlCommand

                    Dim tax As Double = 0
                    strsql = "select Tax from TaxDetailsOther where " &
                        "AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' and Description='Regular Income'"
                    tax = Val(Getsqlvalue(strsql, Nothing))
                    txtNormalRateTax.Text = tax
                Else
                    Dim Cmd As New MySqlCommand

                    Dim tax As Double = 0
                    strsql = "select Tax from TaxDetailsOther where " &
                        "AssesseeNo='" & intAssesseeNo.ToString() & "' and AY='" & strAY & "' and Description='Regular Income'"
                    tax = Val(Getsqlvalue(strsql, Nothing)).ToString()
                    txtNormalRateTax.Text = tax

                End If
            End If

            ' ToString turns a DBNull field into an empty string, which Val reads as 0.
            txtRebate87A.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("Rebate88E").ToString()), 0, Val(dtTaxDetails.Rows(0)("Rebate88E").ToString()))
            txtSurcharge.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SurCharge").ToString()), 0, Val(dtTaxDetails.Rows(0)("SurCharge").ToString()))

            txtAdvTaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString()), 0, Val(dtTaxDetails.Rows(0)("AdvTaxPaid").ToString()))
            txtSATaxPaid.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("SAPaid").ToString()), 0, Val(dtTaxDetails.Rows(0)("SAPaid").ToString()))
            ' Self-assessment shown is SAPaid plus TaxPaidBeforeSA; for example, 2000 and 500
            ' display 2500.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString()), 0, Val(dtTaxDetails.Rows(0)("TaxPaidBeforeSA").ToString()))


            txtNetAgriIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriReceipts").ToString()), 0, Val(dtTaxDetails.Rows(0)("AgriReceipts").ToString()))
            txtExpenditureIncome.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("AgriExpenses").ToString()), 0, Val(dtTaxDetails.Rows(0)("AgriExpenses").ToString()))
            ' An empty or null unabsorbed agricultural loss shows as 0.
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0)("UnabAgriLoss").ToString())
            txtTotalDeductionAllowable.Text = IIf(IsDBNull(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString()), 0, Val(dtTaxDetails.Rows(0)("DeductibleAmtTotal").ToString()))

            ' Relief rows are read only when the Relief total is positive. Sections 89, 90 and 91
            ' fill their own boxes, other sections are ignored, and a repeated section keeps the
            ' last row's amount.
            If Val(dtTaxDetails.Rows(0)("Relief").ToString()) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY.ToString() & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM)("Section").ToString() = "89" Then
                            txtRelief89.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString())
                        ElseIf dt1.Rows(intM)("Section").ToString() = "90" Then
                            txtRelief90.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString())
                        ElseIf dt1.Rows(intM)("Section").ToString() = "91" Then
                            txtRelief91.Text = IIf(IsDBNull(dt1.Rows(intM)("Amount")), 0, dt1.Rows(intM)("Amount").ToString())

                        End If
                    Next
                End If
            End If

        End If
PROC_EXIT:
        Exit Sub

' Same error path as above: log, report, then return without filling the remaining boxes.
PROC_ERR:
        Dim strProcName As String
        strProcName = "frmITR2 - FillTaxDetails"
        Call ClsError.LogError(strProcName)
        Call ClsError.ReportErrors()
        Resume PROC_EXIT

    End Sub

End Class
