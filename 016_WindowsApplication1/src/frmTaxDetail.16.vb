' Computes two figures for the tax detail form from shared form state (assessment year, assessee
' status, audit flags, the due and return date boxes, net tax) and from the form's grids.
' CalculateInterest234A sums the tax paid up to a cutoff date, fills one row of the interest grid
' and copies the result into its text box. CalculateInterest234F decides whether a fixed late fee
' applies and sets its text box and tooltip. Both methods may overwrite mskDueDate for trusts in
' 2023-24, so whichever runs first changes the due date the other one sees.
Imports BriteRexSubs

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on row 0 of the interest grid only. It sums the tax paid by a cutoff date, then counts
    ''' months from the day after the due date (or a fixed start date) to the return date, and
    ''' charges the rate on the unpaid tax. Any runtime error goes to L1.
    ''' </summary>
    Public Sub CalculateInterest234A()
        Dim intMon As Integer
        On Error GoTo L1
        Dim row As Int16 = 0
        Dim dblTotalTaxPaidBeforeSA As Double = 0
        ' This override runs before the date checks below, so the grid and the cutoff see the
        ' replaced due date.
        If strAY = "2023-24" And UCase(strAssesseeStatus.Contains("Trust")) Then
            mskDueDate.Text = "30/11/2023"
        End If
        ' If either date box does not hold a valid date, the method leaves both the grid and the
        ' text box unchanged.
        If IsDate(mskDueDate.Text) <> True Or IsDate(mskReturnDate.Text) <> True Then Exit Sub

        ' The cutoff for counting tax as paid in time depends on the year, the audit flag and the
        ' company status. Each loop adds column 4 for rows whose column 2 date is on or before
        ' that cutoff. Rows with a blank or invalid date are skipped.
        If strAY = "2021-22" And blnAuditedReturn = False And (UCase(strAssesseeStatus.EndsWith("Company")) = False) Then
            For i As Int16 = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/07/2021") Then
                        dblTotalTaxPaidBeforeSA += Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        ElseIf strAY = "2021-22" And (blnAuditedReturn = True Or (UCase(strAssesseeStatus.EndsWith("Company") = True))) Then
            For i As Int16 = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    ' Audited or company returns in 2021-22 use a later cutoff when bln92E is set.
                    If bln92E = True Then
                        If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("30/11/2021") Then
                            dblTotalTaxPaidBeforeSA += Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                        End If
                    Else
                        If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/10/2021") Then
                            dblTotalTaxPaidBeforeSA += Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                        End If
                    End If
                End If
            Next
        ElseIf strAY = "2020-21" And blnAuditedReturn = False And (UCase(strAssesseeStatus.EndsWith("Company")) = False) Then
            For i As Int16 = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/07/2020") Then
                        dblTotalTaxPaidBeforeSA += Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        ElseIf strAY = "2020-21" And (blnAuditedReturn = True Or (UCase(strAssesseeStatus.EndsWith("Company") = True))) Then
            For i As Int16 = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate("31/10/2020") Then
                        dblTotalTaxPaidBeforeSA += Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        Else
            ' For any other year or status, the cutoff is the due date itself.
            For i As Int16 = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                If IsDate(mskDueDate.Text) = True And IsDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) = True Then
                    If CDate(sprTaxPaidBeforeSA_Sheet1.Cells(i, 2).Text) <= CDate(mskDueDate.Text) Then
                        dblTotalTaxPaidBeforeSA += Val(sprTaxPaidBeforeSA_Sheet1.Cells(i, 4).Value)
                    End If
                End If
            Next
        End If

        ' Sets up row 0 with a rate of 0.01, a start date of the day after the due date and an end
        ' date of the return date. The branches below may replace the start date.
        txt234A.Text = 0
        spr234A_Sheet1.Cells(0, 0).Value = 0.01
        spr234A_Sheet1.Cells(0, 1).Text = Format(CDate(mskDueDate.Text).AddDays(1), "dd/MM/yyyy")
        spr234A_Sheet1.Cells(0, 2).Text = mskReturnDate.Text
        ' The fixed start dates apply only when the unpaid tax is over 100000 for these years. A
        ' smaller shortfall in 2021-22 falls through to the general branch, which uses the due
        ' date. Example: with a return date of 15/10/2021, DateDiff counts 2 month boundaries from
        ' 01/08/2021, plus 1 gives 3 months.
        If Val(txtNetTax.Text) - dblTotalTaxPaidBeforeSA > 100000 And strAY = "2021-22" And blnAuditedReturn = False And (UCase(strAssesseeStatus.EndsWith("Company")) = False) Then
            If IsDate(spr234A_Sheet1.Cells(row, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(row, 2).Text) = True Then
                If CDate("31/07/2021") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMon = DateDiff(DateInterval.Month, CDate("01/08/2021"), CDate(spr234A_Sheet1.Cells(row, 2).Text)) + 1
                    spr234A_Sheet1.Cells(0, 1).Text = "31/07/2021"
                End If
            End If
        ElseIf Val(txtNetTax.Text) - dblTotalTaxPaidBeforeSA > 100000 And strAY = "2021-22" And (blnAuditedReturn = True Or (UCase(strAssesseeStatus.EndsWith("Company") = True))) Then
            If IsDate(spr234A_Sheet1.Cells(row, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(row, 2).Text) = True Then
                If bln92E = True Then
                    If CDate("30/11/2021") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                        intMon = DateDiff(DateInterval.Month, CDate("01/12/2021"), CDate(spr234A_Sheet1.Cells(row, 2).Text)) + 1
                        spr234A_Sheet1.Cells(0, 1).Text = "30/11/2021"
                    End If
                Else
                    If CDate("31/10/2021") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                        intMon = DateDiff(DateInterval.Month, CDate("01/11/2021"), CDate(spr234A_Sheet1.Cells(row, 2).Text)) + 1
                        spr234A_Sheet1.Cells(0, 1).Text = "31/10/2021"
                    End If
                End If
            End If
        ElseIf Val(txtNetTax.Text) - dblTotalTaxPaidBeforeSA > 100000 And strAY = "2020-21" And blnAuditedReturn = False And (UCase(strAssesseeStatus.EndsWith("Company")) = False) Then
            If IsDate(spr234A_Sheet1.Cells(row, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(row, 2).Text) = True Then
                If CDate("01/08/2020") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMon = DateDiff(DateInterval.Month, CDate("01/08/2020"), CDate(spr234A_Sheet1.Cells(row, 2).Text)) + 1
                    spr234A_Sheet1.Cells(0, 1).Text = "01/08/2020"
                End If
            End If
        ElseIf Val(txtNetTax.Text) - dblTotalTaxPaidBeforeSA > 100000 And strAY = "2020-21" And (blnAuditedReturn = True Or (UCase(strAssesseeStatus.EndsWith("Company") = True))) Then
            If IsDate(spr234A_Sheet1.Cells(row, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(row, 2).Text) = True Then
                If CDate("01/11/2020") < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMon = DateDiff(DateInterval.Month, CDate("01/11/2020"), CDate(spr234A_Sheet1.Cells(row, 2).Text)) + 1
                    spr234A_Sheet1.Cells(0, 1).Text = "01/11/2020"
                End If
            End If
        Else
            If IsDate(spr234A_Sheet1.Cells(row, 1).Text) = True And IsDate(spr234A_Sheet1.Cells(row, 2).Text) = True Then
                If CDate(mskDueDate.Text) < CDate(spr234A_Sheet1.Cells(0, 2).Text) Then
                    intMon = DateDiff(DateInterval.Month, CDate(spr234A_Sheet1.Cells(row, 1).Text), CDate(spr234A_Sheet1.Cells(row, 2).Text)) + 1
                End If
            End If
        End If
        spr234A_Sheet1.Cells(row, 0).Text = 0.01
        ' intMon is 0 when no branch computed months, so the grid shows 0 months and the interest
        ' comes to 0.
        If intMon > 0 Then
            spr234A_Sheet1.Cells(row, 3).Text = intMon
        Else
            spr234A_Sheet1.Cells(row, 3).Text = 0
        End If

        ' The shortfall is rounded down to whole hundreds before the rate is applied. Example:
        ' 250550 unpaid gives Int(2505.5) = 2505, times 0.01 * 100 = 1, times 3 months = 7515.
        If Val(txtNetTax.Text) - dblTotalTaxPaidBeforeSA > 0 Then
            spr234A_Sheet1.Cells(row, 4).Text = Val(txtNetTax.Text) - dblTotalTaxPaidBeforeSA
            spr234A_Sheet1.Cells(row, 5).Value = Str(Int(Val(spr234A_Sheet1.Cells(row, 4).Value) / 100) * (Val(spr234A_Sheet1.Cells(row, 0).Value) * 100) * Val(spr234A_Sheet1.Cells(row, 3).Value))
            txt234A.Text = Val(spr234A_Sheet1.Cells(row, 5).Value)
        Else
            spr234A_Sheet1.Cells(row, 4).Text = 0
            spr234A_Sheet1.Cells(row, 5).Value = 0
            txt234A.Text = 0
        End If
L0:
        Exit Sub
' Logs the error, reports it, then resumes at L0, which only exits. Grid cells filled before the
' error keep their values.
L1:
        ClsError.LogError("frmTaxDetail - Calculate234AInterest()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Starts the fee at 0 and returns early in several cases. It then checks income against a
    ''' threshold that depends on status and age, and sets a fixed amount. The tooltip at the end is
    ''' set only when no early exit is taken.
    ''' </summary>
    Public Sub CalculateInterest234F()
        Dim blnFiled1000Returns As Boolean
        Dim dblPotentialGrossTotalIncome As Double
        Dim strGrossTotalIncome As String
        txt234F.Text = 0
        ' AY strings in the form "YYYY-YY" compare correctly as plain text, so "2017-18" and any
        ' earlier year exit with no fee.
        If strAY <= "2017-18" Then Exit Sub
        ' This is the masked box's text when no date has been entered.
        If mskDueDate.Text = "  /  /" Then Exit Sub

        ' Scans the return list on the assessee index form for the current year. The fee stays 0
        ' if a row has at least 14 characters in column 4 and "139(1)" in column 6. It also stays
        ' 0 if an "Original" row with a blank column 6 is dated before the due date.
        For index As Int16 = 0 To (frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1)
            If strAY = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 0).Text) And Len(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 4).Text) >= 14 And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 6).Text) = "139(1)" Then
                Exit Sub
            ElseIf strAY = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 0).Text And Len(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 4).Text) >= 14 And frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 3).Text = "Original" And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 6).Text) = "" And IsDate(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 1).Text) Then
                If CDate(Me.mskDueDate.Text) > CDate(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(index, 1).Text) Then Exit Sub
            End If
        Next

        blnFiled1000Returns = False
        dblPotentialGrossTotalIncome = 0
        ' For these two years, the fee is skipped when the due date is the stated date and the
        ' return is no later than the stated cutoff.
        Select Case strAY
            Case "2019-20"
                If IsDate(mskDueDate.Text) = True Then
                    If mskReturnDate.Text <= CDate("31/10/2019") And mskDueDate.Text = CDate("30/09/2019") Then
                        Exit Sub
                    End If
                End If
            Case "2018-19"
                If IsDate(mskDueDate.Text) = True Then
                    If mskReturnDate.Text <= CDate("31/10/2018") And mskDueDate.Text = CDate("30/09/2018") Then
                        Exit Sub
                    End If
                End If
        End Select

        ' The fee is considered only for a return filed after the due date. Otherwise txt234F
        ' stays 0.
        If CDate(Me.mskReturnDate.Text) > CDate(Me.mskDueDate.Text) Then

            ' Income for the threshold test is salary after set-off plus dblTotSI plus each
            ' CurrYearIncome value in dtIncomeAfterSetoff.
            dblPotentialGrossTotalIncome = dblSalaryIncomeAftCurrSetoff + dblTotSI

            If dtIncomeAfterSetoff.Rows.Count > 0 Then
                For rowIndex As Int16 = 0 To (dtIncomeAfterSetoff.Rows.Count - 1)
                    dblPotentialGrossTotalIncome += Val(dtIncomeAfterSetoff.Rows(rowIndex).Item("CurrYearIncome").ToString)
                Next
            End If
            Select Case strAssesseeStatus
                Case "Individual"
                    ' Resident individuals use 500000 when very senior and 300000 when senior. All
                    ' other individuals use 250000.
                    If blnVerySeniorCitizen = True And strResStatus = "Resident" Then
                        If dblPotentialGrossTotalIncome > 500000 Then
                            blnFiled1000Returns = True
                        End If
                    Else
                        If blnSeniorCitizen = True And strResStatus = "Resident" Then
                            If dblPotentialGrossTotalIncome > 300000 Then
                                blnFiled1000Returns = True
                            End If
                        Else
                            If dblPotentialGrossTotalIncome > 250000 Then
                                blnFiled1000Returns = True
                            End If
                        End If
                    End If
                Case "HUF"
                    If dblPotentialGrossTotalIncome > 250000 Then
                        blnFiled1000Returns = True
                    End If
                Case "AOP", "AOP(Trust)", "BOI", "Society Regd under Societies Regd Act", "Trust/Institution Regd u/s 12A"
                    If strAY = "2023-24" And UCase(strAssesseeStatus.Contains("Trust")) Then
                        mskDueDate.Text = "30/11/2023"
                    End If

                    ' And binds before Or here. The fee applies when today is on or after the due
                    ' date with income over 250000, or when txtTaxOnReturnedIncome is positive
                    ' whatever the date.
                    If Date.Now >= CDate(mskDueDate.Text) And dblPotentialGrossTotalIncome > 250000 Or Val(txtTaxOnReturnedIncome.Text) > 0 Then
                        blnFiled1000Returns = True
                    End If
                Case Else
                    ' For any other status, the fee applies once today is on or after the due
                    ' date, whatever the income.
                    If Date.Now < CDate(mskDueDate.Text) Then
                    Else
                        blnFiled1000Returns = True
                    End If
            End Select

            If blnFiled1000Returns = True Then
                ' From 2021-22, LTCG plus income up to 500000 gives 1000, and anything higher
                ' gives 5000.
                If strAY >= "2021-22" Then
                    If (Val(txtLTCG.Text) + Val(txtIncome.Text)) <= 500000 Then
                        txt234F.Text = 1000
                    Else
                        txt234F.Text = 5000
                    End If
                Else
                    If (Val(txtLTCG.Text) + Val(txtIncome.Text)) <= 500000 Then
                        txt234F.Text = 1000
                    Else
                        ' For earlier years above 500000, a return dated on or after 1 January of
                        ' the year after strAYLeft gives 10000. Example: strAYLeft 2018 gives the
                        ' date 01/01/2019. Both later branches give 5000.
                        If CDate(mskReturnDate.Text) >= CDate("01/01/" & Val(strAYLeft + 1).ToString) Then
                            txt234F.Text = 10000
                        Else
                            If CDate(mskReturnDate.Text) > CDate("01/08/" & strAYLeft) Then
                                txt234F.Text = 5000
                            Else
                                txt234F.Text = 5000
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' The tooltip shows the income figure used for the threshold test, which is 0 when the
        ' return was not late.
        strGrossTotalIncome = "Gross Total Income Rs. " + dblPotentialGrossTotalIncome.ToString + vbCrLf +
        " If the Gross Total Income (before allowing any deductions under section 80C to 80U) exceeds the basic exemption limit." + vbCrLf +
        " if Total Income < 5 Lakh then Late Fee Rs. 1000 otherwise before 31 December Rs. Five Thousand after 31 December Ten Thousand."
        ToolTip1.SetToolTip(txt234F, strGrossTotalIncome)
    End Sub

End Class
