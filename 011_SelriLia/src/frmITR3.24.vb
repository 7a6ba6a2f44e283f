' Fills two parts of the income-tax form from the database for the current assessee and assessment
' year, using the shared fields intAssesseeNo, strAY and strsql. FillDeductionDetails reads the
' Deduction rows and writes them into the deduction grid. For 80CCE it expands the investments
' into 80C and 80CCD rows, and it merges every 80D row into one row written at the end. It then
' calls the grid's change handler directly. FillExemptIncome totals exempt amounts from
' other-income, capital-gain, salary and firm-share tables into the exempt-income text boxes,
' calling CalculateTotalCG after it seeds two STCG sheet cells.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch table shared by both methods; each query replaces it, so it holds only the result of
    ''' the last query run.
    ''' </summary>
    Private dt1 As DataTable

    Private Sub FillDeductionDetails()
        On Error GoTo Err_Renamed
        ' intRow is the next grid row to write, and strval is the loop index over the Deduction
        ' rows.
        Dim intRow, strval As Short
        Dim lngInv80CCD, lngInvEmployee, lngInvEmployer, lngInvest80c As Long
        Dim lngOtherPaid80D, lngOtherGr80D As Long
        Dim strOthOtherInfo, Dim80CCD As String
        Dim objtbl As DataTable
        ' The grid is filled from row 0, and rows are added one at a time whenever intRow reaches
        ' RowCount.
        intRow = 0
        strsql = "select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        objtbl = Connect.GetTable(strsql)
        If objtbl.Rows.Count > 0 Then
            For strval = 0 To objtbl.Rows.Count - 1
                If intRow >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                ' Rows are grouped by the text before the first "-", trimmed, so a row reading
                ' "80D - Medical" is handled as "80D".
                Select Case objtbl.Rows(strval).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                    Case "80CCE"
                        strsql = "select * from Investment80CCE where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                        dt1 = New DataTable
                        dt1 = Connect.GetTable(strsql)
                        Dim80CCD = ""
                        If dt1.Rows.Count > 0 Then
                            ' Each investment is routed by the section tag in its description; a
                            ' description with none of the 80CCD tags is counted as 80C.
                            For intM = 0 To dt1.Rows.Count - 1
                                Dim80CCD = dt1.Rows(intM)("InvestmentDesc").ToString
                                If Dim80CCD.Contains("80CCD(1)") Then
                                    lngInvEmployee = lngInvEmployee + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                                ElseIf Dim80CCD.Contains("80CCD(2)") Then
                                    lngInvEmployer = lngInvEmployer + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                                ElseIf Dim80CCD.Contains("80CCD(1B)") Then
                                    lngInv80CCD = lngInv80CCD + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                                Else
                                    lngInvest80c = lngInvest80c + Val(dt1.Rows(intM)("InvestmentAmt").ToString)
                                End If
                            Next
                        End If
                        sprDeduction_Sheet1.Cells(intRow, 0).Text = "80C"
                        sprDeduction_Sheet1.Cells(intRow, 1).Text = lngInvest80c
                        ' The allowed 80C amount is capped at 150000; for example, 200000 invested
                        ' shows 200000 gross and 150000 allowed.
                        sprDeduction_Sheet1.Cells(intRow, 2).Text = IIf(lngInvest80c > 150000, 150000, lngInvest80c)
                        intRow = intRow + 1
                        If lngInvEmployee > 0 Then
                            sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployeeOrSE"
                            sprDeduction_Sheet1.Cells(intRow, 1).Text = lngInvEmployee
                            ' The employee 80CCD(1) share may only use what the 80C cap leaves
                            ' over. With 80C at 120000 and the employee share at 50000, the
                            ' allowed amount becomes 30000. With 80C at 160000 or more, it becomes
                            ' 0.
                            If lngInvest80c >= 150000 Then
                                lngInvEmployee = 0
                            ElseIf lngInvEmployee > 150000 - lngInvest80c Then
                                lngInvEmployee = 150000 - lngInvest80c
                            End If
                            sprDeduction_Sheet1.Cells(intRow, 2).Text = lngInvEmployee
                            intRow = intRow + 1
                            If intRow >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                        End If
                        If lngInvEmployer > 0 Then
                            sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer"
                            sprDeduction_Sheet1.Cells(intRow, 1).Text = lngInvEmployer
                            sprDeduction_Sheet1.Cells(intRow, 2).Text = lngInvEmployer
                            intRow = intRow + 1
                            If intRow >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                        End If
                        ' This is a string comparison on the year text, so "2016-17" and later
                        ' pass and "2015-16" does not.
                        If lngInv80CCD > 0 And strAY >= "2016-17" Then
                            sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCD1B"
                            sprDeduction_Sheet1.Cells(intRow, 1).Text = lngInv80CCD
                            sprDeduction_Sheet1.Cells(intRow, 2).Text = lngInv80CCD
                            intRow = intRow + 1
                            If intRow >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                        End If
                    Case "80D"
                        ' 80D rows are not written here. Their gross and deductible amounts are
                        ' summed across rows, and only the last row's other-info text is kept.
                        lngOtherPaid80D = lngOtherPaid80D + Val(objtbl.Rows(strval).Item("DeductibleAmt").ToString)
                        lngOtherGr80D = lngOtherGr80D + Val(objtbl.Rows(strval).Item("DedGrossAmt").ToString)
                        strOthOtherInfo = objtbl.Rows(strval).Item("DedOtherInfo").ToString()
                    Case "80CCD(2)"
                        sprDeduction_Sheet1.Cells(intRow, 0).Text = "80CCDEmployer"
                        sprDeduction_Sheet1.Cells(intRow, 1).Text = objtbl.Rows(strval).Item("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(intRow, 2).Text = objtbl.Rows(strval).Item("DeductibleAmt").ToString
                        intRow = intRow + 1
                        If intRow >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                    Case Else
                        ' Any other section is copied as is: the code before the "-", the gross
                        ' amount and the deductible amount.
                        sprDeduction_Sheet1.Cells(intRow, 0).Text = objtbl.Rows(strval).Item("Deduction").ToString.Split("-").ElementAt(0).Trim
                        sprDeduction_Sheet1.Cells(intRow, 1).Text = objtbl.Rows(strval).Item("DedGrossAmt").ToString
                        sprDeduction_Sheet1.Cells(intRow, 2).Text = objtbl.Rows(strval).Item("DeductibleAmt").ToString
                        intRow = intRow + 1
                        If intRow >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                End Select
            Next
        End If

        ' A single merged 80D row is appended after all the other rows, and only when the summed
        ' deductible amount is positive.
        If lngOtherPaid80D > 0 Then
            sprDeduction_Sheet1.Cells(intRow, 0).Text = "80D"
            sprDeduction_Sheet1.Cells(intRow, 1).Text = lngOtherGr80D
            sprDeduction_Sheet1.Cells(intRow, 2).Text = lngOtherPaid80D
            ' From AY 2017-18 onward, the 80D row gets its cell type set and the other-info text
            ' in column 3; earlier years leave column 3 untouched.
            If strAY >= "2017-18" Then
                Set80DCellTypeText(intRow, sprDeduction_Sheet1)
                sprDeduction_Sheet1.Cells(intRow, 3).Text = strOthOtherInfo
            End If
            intRow = intRow + 1
        End If
        objtbl.Dispose()
        ' The change handler is called with Nothing for both sender and event args, so it must not
        ' depend on them.
        sprDeduction_Change(Nothing, Nothing)
Exit_Renamed:
        Exit Sub
' Any runtime error logs the method label, reports it and exits, and rows already written stay in
' the grid.
Err_Renamed:
        ClsError.LogError("frmITR3 - FillDeduction()")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub

    Private Function FillExemptIncome() As Double
        Dim lngExmptDiv, lngExmptInt, lngExmptLTCG, lngExmptOth As Double
        Dim strOthIncomeSource, strOthExemptSource As String
        On Error GoTo Err_Renamed
        strsql = "select strOthIncomeSource,OthIncome,OthIncOthInfo from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Sources are upper-cased and matched exactly against the listed descriptions, so spelling
        ' must match the stored text.
        For intM = 0 To dt1.Rows.Count - 1
            strOthIncomeSource = dt1.Rows(intM)("strOthIncomeSource").ToString.ToUpper
            Select Case strOthIncomeSource
                ' A plain "DIVIDEND" source goes to other exempt income, not to the dividend box.
                Case "DIVIDEND"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "DIVIDEND INCOME FROM DOMESTIC COMPANY U/S115BBDA"
                    ' A row whose amount is over 1000001 contributes 1000000; otherwise its full
                    ' amount is added.
                    lngExmptDiv = lngExmptDiv + If(Val(dt1.Rows(intM)("OthIncome").ToString) > 1000001, 1000000, Val(dt1.Rows(intM)("OthIncome").ToString))
                Case "PPF INTEREST", "ACCRUED INTEREST ON SUKANYA SAMRIDHI ACCOUNT"
                    lngExmptInt = lngExmptInt + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "INCOME FROM UNITS OF UTI / MUTUAL FUND / SPECIFIED CO."
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "ALLOWANCES (OTHER THAN DAILY) RECEIVED BY MLA"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "INCOME OF NEW PENSION SYSTEM TRUST"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "SUM RECEIVED UNDER A LIFE INSURANCE POLICY"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "INCOME OF PRASAR BHARATI 10(23BBH)"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "INCOME RECEIVED BY FOREIGN COMPANY IN INDIAN CURRENCY FOR IMPORT OF CRUDE OIL"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "ALLOWANCES (SALARY) RECEIVED BY MEMBER OF PARLIAMENT EXEMPT"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "INCOME FROM TRANSFER OF UNITS OF THE UNIT SCHEME, 1964"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case "DAILY ALLOWANCES RECEIVED BY MLA"
                    lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                Case Else
                    ' For unlisted sources, the other-info text decides. If it contains "EXEMPT"
                    ' and the source contains "INTEREST", the row counts as exempt interest. If it
                    ' contains only "EXEMPT", the row counts as other exempt income. Otherwise the
                    ' row is ignored.
                    strOthExemptSource = dt1.Rows(intM)("OthIncOthInfo").ToString
                    If UCase(strOthExemptSource).Contains("EXEMPT") And strOthIncomeSource.Contains("INTEREST") Then
                        lngExmptInt = lngExmptInt + Val(dt1.Rows(intM)("OthIncome").ToString)
                    ElseIf UCase(strOthExemptSource).Contains("EXEMPT") Then
                        lngExmptOth = lngExmptOth + Val(dt1.Rows(intM)("OthIncome").ToString)
                    End If
            End Select

        Next

        strsql = "Select LTCG10,ExemptAgriculture,us947Not111A,us947111A,LandAcquired,BuyBackShare" &
                 " From CGOther Where  AssesseeNo = '" & intAssesseeNo.ToString & "' and AY = '" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Only the first CGOther row is read.
        If dt1.Rows.Count > 0 Then
            lngExmptLTCG = lngExmptLTCG + Val(dt1.Rows(0)("LTCG10").ToString)
            lngExmptOth = lngExmptOth + Val(dt1.Rows(0)("ExemptAgriculture").ToString)
            lngExmptOth = lngExmptOth + Val(dt1.Rows(0)("BuyBackShare").ToString)
            lngExmptOth = lngExmptOth + Val(dt1.Rows(0)("LandAcquired").ToString)

            ' The two us947 amounts are placed in fixed STCG sheet cells before CalculateTotalCG
            ' is called.
            sprSTCG_Sheet1.Cells(21, 4).Value = Val(dt1.Rows(0)("us947111A").ToString)
            sprSTCG_Sheet1.Cells(45, 4).Value = Val(dt1.Rows(0)("us947Not111A").ToString)
        End If
        CalculateTotalCG()
        '------------- exempt ltcg
        Dim strSharesType As String
        strSharesType = ""
        ' Sums LTCG rows taxed at rate 0 for the listed share and unit asset types, and adds the
        ' total to exempt LTCG.
        strSharesType = "(AssetType='Listed Securities/Units' or AssetType='Listed Shares and Securities' or AssetType='Units of UTI or Equity Oriented Mutual Fund' or AssetType='Units of Debts Oriented Mutual Fund'" &
                        " or AssetType='Listed Securities/Units') and CGType='LTCG' and TaxRate=0"
        strsql = "Select sum(CapitalGain) as CGTotal from capitalGain where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and " & strSharesType
        strsql = strsql & ""
        lngExmptLTCG = lngExmptLTCG + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        ' Non-taxable salary is added to other exempt income only for a Non-Resident or R-NOR
        ' status.
        If cboResStatus.Text = "Non-Resident" Or cboResStatus.Text = "R-NOR" Then
            strsql = "Select NonTaxableAmt From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY ='" & strAY.ToString & "'"
            lngExmptOth = lngExmptOth + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        End If
        txtInterestExmptIncome.Text = lngExmptInt
        txtDividendExmptIncome.Text = lngExmptDiv
        ' Only the LTCG total is floored at zero, so -5000 shows as 0; the other boxes show their
        ' sums unchanged.
        txtLTCGExmptIncome.Text = IIf(lngExmptLTCG < 0, 0, lngExmptLTCG)

        strsql = "SELECT sum(ProfitShare) FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        ' For AY 2015-16 the firm profit share fills its own box. For every other year it is added
        ' to other exempt income instead.
        If strAY = "2015-16" Then
            txtShareProfitFirm.Text = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        Else
            lngExmptOth = lngExmptOth + Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
        End If
        txtOtherExemptIncome.Text = lngExmptOth

Exit_Renamed:
        Exit Function
' Errors log the label, report and exit, leaving any boxes already filled as they are.
Err_Renamed:
        ClsError.LogError("frmITR3 - CalExemptIncome")
        ClsError.ReportErrors()
        Resume Exit_Renamed
    End Function
End Class
