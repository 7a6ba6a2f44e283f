' Builds the Sec 102 block of the report table for the current assessee and assessment year. It is
' a worked statement of salary exemptions: gratuity, house rent allowance, commuted pension,
' superannuation contribution, leave encashment and voluntary retirement, then the provident fund,
' Sec. 10(14) and 16(ii) allowances and any other exempt allowance. Perquisite rows drive the
' early sections and basic-allowance rows the later ones, with each employer's name looked up in
' SalMain per row. Old Sec 102 rows are deleted first, every line goes out through AddRow, and the
' reloaded dtReport is saved with Connect.UpdateDataSet as the final step.
Imports WindowsApplication1.OfflineUtitlity
Partial Public Class clsSTIncome
    ''' <summary>
    ''' Both tables are only filtered with Select and read row by row. dtSalPerk carries the
    ''' per-employer retirement and perquisite flags and amounts. dtSalBasicAllowances has one row
    ''' per allowance per employer, with SalDetails, Months, SalAmount, SalTotal, Exempt and Remark
    ''' columns. Limits are computed here for gratuity, leave encashment, VRS, commuted pension and
    ''' superannuation; the allowance sections print the stored Exempt values.
    ''' </summary>
    Private Shared Sub ReportAllowancesExemptUS10(ByRef dtSalPerk As DataTable, ByRef dtSalBasicAllowances As DataTable)
        ' 102 identifies this block in the report table for both the delete and the reload below.
        Sec = 102
        ' Deleting before reloading means that running the report again replaces this assessee's
        ' Sec 102 rows for the year instead of adding a second copy.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = " & Sec.ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        Connect.RunSql(StrSql)
        ' SqlStr is kept because the same query is passed to Connect.UpdateDataSet at the end, so
        ' the save works against the row set loaded here.
        Dim SqlStr As String = "SELECT * FROM " & strReportTable & " WHERE Sec = " & Sec.ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        ' Clear empties the previous table object before the variable is pointed at the new one.
        ' Right after the delete the reload is expected to hold no rows, only the table's shape.
        dtReport.Clear()
        dtReport = Connect.GetTable(SqlStr)

        ' DblPeriod is Int16 despite its prefix, so the gratuity service period is held as whole
        ' years. J is Int16 too and starts at zero.
        Dim J, intYear, intMonth, DblPeriod As Int16
        ' DblHRA, DblSum, DblExempt and DblTotExempt are scratch values reused across sections.
        ' DblHRA is first the gratuity ceiling, then the leave cash equivalent, then an
        ' allowance's SalAmount or Exempt figure, so each section sets it before reading it.
        Dim DblTotal, DblHRA, DblSum, DblTotExempt, DblExempt, DblSalary, dblAllTaxable, Reimbursed As Double
        Dim blnGratuityGovt, blnGratuityGA, blnGratuityOthers As Boolean
        Dim intChildren As Integer
        Dim dr As DataRow()
        Dim dtHRa As DataTable, StrSal, strAllowances As String

        'a. Gratuity (Recd upon completion of CES)
        '(Sec. 10(10), Govt, PA Act 1972 & Other Employees)
        dr = dtSalPerk.Select("Gratuity = 'True'")
        ' Each matching row is one employer's gratuity. DblTotExempt accumulates the exempt part
        ' across all of them and is printed once after the loop.
        If dr.Length > 0 Then
            For Each drGen In dr
                ' The flag text is converted to Boolean, so these columns must hold True or False;
                ' an empty value fails the conversion.
                blnGratuityGovt = drGen("GratuityGovt").ToString
                blnGratuityGA = drGen("GratuityGA1972").ToString
                blnGratuityOthers = drGen("GratuityOtherEmp").ToString
                ' Val yields 0 for blank or non-numeric text, so missing service months or years
                ' count as zero.
                intMonth = Val(drGen("PeriodServiceM").ToString)
                intYear = Val(drGen("PeriodServiceY").ToString)
                DblTotal = Val(drGen("GratuityRec").ToString)
                DblSalary = Val(drGen("SalDrawnBefore").ToString)

                ' Service beyond six months counts as a further year: 10 years 7 months gives 11,
                ' while 10 years 6 months gives 10. Only the Gratuity Act formula below uses this
                ' rounded period.
                If intMonth <= 6 Then
                    DblPeriod = Val(intYear)
                Else
                    DblPeriod = Val(intYear) + 1
                End If

                AddRow("• Gratuity [Sec. 10(10)] From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drGen("EmployerId").ToString))
                ' A government-employee row is exempt in full. The whole amount received is added
                ' to the running total, with no least-of comparison.
                If blnGratuityGovt = True Then 'Govt
                    AddRow("Govt. Employee (exempt)")
                    AddRow("   Gratuity Actually Received is wholly exempt u/s 10(10)(i)", , , DblTotal)
                    DblTotExempt += DblTotal
                    AddRow()
                End If
                ' Covered and non-covered employees both take the least of three amounts. They
                ' differ only in the third, salary-based limit.
                If blnGratuityGA = True Or blnGratuityOthers = True Then
                    If blnGratuityGA = True Then
                        AddRow("  Employee covered by the Payment of Gratuity Act 1972")
                    ElseIf blnGratuityOthers = True Then
                        AddRow("  Other Employee (not covered by the Payment of Gratuity Act 1972")
                    End If
                    AddRow("    Period of Service: " & intYear.ToString & " years " & intMonth.ToString & " months")
                    AddRow("          Gratuity received is exempt to the extent of the Least of the following :")
                    Select Case True
                        Case blnGratuityGA = True
                            AddRow("          a. Gratuity actually received", DblTotal)
                        Case blnGratuityOthers = True
                            AddRow("          a. Gratuity actually received", DblTotal)
                    End Select

                    ' DblHRA here is only the statutory gratuity ceiling. AY is compared as a
                    ' string, which orders correctly for same-width YYYY-YY values, so 2019-20 and
                    ' later get 2000000 and earlier years 1000000.
                    DblHRA = 1000000
                    If strAY > "2018-19" Then
                        DblHRA = 2000000
                    End If
                    AddRow("          b. Amount specified by the Govt.", DblHRA)

                    Select Case True
                        Case blnGratuityGA = True
                            AddRow("          c. 15 days salary for each completed year of service")
                            ' Gratuity Act case: salary x 15 / 26 x rounded years. With a last
                            ' salary of 26000 and 10 years 7 months, 26000 x 15 / 26 = 15000, and
                            ' 15000 x 11 = 165000. The exemption is the smallest of that, the
                            ' amount received and the ceiling.
                            DblExempt = MinOf3(Val(DblTotal), DblHRA, Val(DblSalary) * 15 / 26 * DblPeriod)
                            AddRow("              i.e. (" & FormatNumber(DblSalary, 0, TriState.False, TriState.False, TriState.True) & " x 15 / 26 working days in a month) x " & Str(DblPeriod) & " years", , DblExempt, , , Line)
                        Case blnGratuityOthers = True
                            AddRow("          c. Half months average salary for each year of completed service")
                            ' The non-covered case uses half the salary times completed years,
                            ' without the month rounding. Salary 40000 with 10 years 9 months
                            ' gives 40000 / 2 x 10 = 200000 before the least-of comparison.
                            DblExempt = MinOf3(Val(DblTotal), DblHRA, Val(DblSalary) / 2 * intYear)
                            AddRow("            (i.e." & FormatNumber(DblSalary, 0, TriState.False, TriState.False, TriState.True) & " x 1/2 x " & intYear.ToString & " years)", , DblExempt, , , Line)
                    End Select
                    ' Only the least-of figure is added here, never the full amount received.
                    DblTotExempt += DblExempt
                    AddRow()
                End If
                ' J keeps counting here although this loop does not read it. The HRA loop
                ' reassigns J; if that loop does not run, this count carries into the leave and
                ' VRS numbering.
                J = J + 1
            Next
            ' Printed once, after all gratuity rows, with the combined exempt amount.
            AddRow(, , , DblTotExempt, , , Line)
        End If
        'g. House Rent Allowances (Sec. 10(13A)& Rule 2A)
        StrSql = "SELECT * FROM SalHRA WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        ' HRA figures come from the SalHRA table, not from the perquisite rows passed in, with one
        ' row per employer.
        dtHRa = Connect.GetTable(StrSql)
        ' Assigning Nothing to a Double sets it to 0, so the HRA sum starts from zero.
        DblTotal = Nothing
        If dtHRa.Rows.Count > 0 Then
            AddRow("• House Rent Allowances [Sec. 10(13A)& Rule 2A]")
            For J = 0 To dtHRa.Rows.Count - 1
                AddRow("  From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dtHRa.Rows(J)("EmployerId").ToString))
                AddRow("  HRA Received Rs. " + dtHRa.Rows(J)("HARPerMonth").ToString + " for " + dtHRa.Rows(J)("NoMonth").ToString + " months - Rent paid Rs. " + dtHRa.Rows(J)("RentPaid").ToString + " for " + dtHRa.Rows(J)("NoMonth") + " months")
                AddRow("     Exempt to the extent of the Least of the following :")
                AddRow("        a. HRA actually received per month", dtHRa.Rows(J)("HARPerMonth").ToString)
                ' The city is read from the assessee form's district text box. The four metro
                ' names select the 50% caption and any other district the 40% one. Only the
                ' caption changes: both print the stored Salary column.
                If UCase(frmAssesseeIndex.txtDistrict.Text) = "MUMBAI" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "KOLKATA" Or _
                    UCase(frmAssesseeIndex.txtDistrict.Text) = "DELHI" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "CHENNAI" Then
                    AddRow("        b. 50% of Salary*", dtHRa.Rows(J)("Salary").ToString)
                Else
                    AddRow("        b. 40% of Salary*", dtHRa.Rows(J)("Salary").ToString)
                End If
                ' The excess of rent over 10% of salary is taken precomputed from ExcessOfRent.
                AddRow("        c. The excess of rent paid over 10% of salary*", dtHRa.Rows(J)("ExcessOfRent").ToString, , , 1)
                ' With no excess rent and no months there is nothing to show, so only a blank line
                ' is written. The stored HRAExemption is still added to the total below.
                If Val(dtHRa.Rows(J)("ExcessOfRent").ToString) = 0 And Val(dtHRa.Rows(J)("NoMonth").ToString) = 0 Then
                    AddRow()
                Else
                    ' dblAllTaxable is the smaller of HARPerMonth and Salary, taking HARPerMonth
                    ' on a tie: 10000 and 8000 give 8000. The amount printed on the line is the
                    ' stored HRAExemption, not this figure times the months.
                    dblAllTaxable = If(Val(dtHRa.Rows(J).Item("HARPerMonth").ToString) > Val(dtHRa.Rows(J).Item("Salary").ToString), Val(dtHRa.Rows(J).Item("Salary").ToString), Val(dtHRa.Rows(J).Item("HARPerMonth").ToString))
                    AddRow("     Rs." & Str(dblAllTaxable) & " per month (being the least) x" & dtHRa.Rows(J)("NoMonth").ToString & " months is exempt", , dtHRa.Rows(J)("HRAExemption").ToString)
                End If
                ' The section total sums the stored HRAExemption of every row, including rows that
                ' printed only a blank line.
                DblTotal = DblTotal + Val(dtHRa.Rows(J)("HRAExemption").ToString)
            Next
            AddRow("HRA Exempt u/s 10(13A)", , , DblTotal)
        End If
        dtHRa.Dispose()
        dr = Nothing
        ' One pass serves two sections. A row enters if it has a commuted pension or a
        ' superannuation contribution, and each is tested separately inside.
        dr = dtSalPerk.Select("PensionAmt>0 or ContributionPerkAmt >0")
        If dr.Length > 0 Then
            For Each drGen In dr
                DblTotal = Val(drGen("MonthlyPension").ToString)
                Dim DblGovt As Double = Val(drGen("PensionGovt").ToString)
                Dim DblExempt1 As Double = Val(drGen("PenExempt").ToString)
                Dim dblGrat As Double = Val(drGen("PensionGratuity").ToString)
                Dim DblCommOther As Double = Val(drGen("PenCommutedNGovt").ToString)
                Dim dblCommted As Double = Val(drGen("PensionAmt").ToString)

                ' The commuted pension block prints only when PensionAmt exceeds MonthlyPension.
                ' Otherwise the row can still reach the superannuation check below.
                If dblCommted > DblTotal Then
                    AddRow("• Commuted Pension [Sec. 10(10A)] From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drGen("EmployerId").ToString))
                    ' Each of the four pension parts is printed only when positive, so one row may
                    ' show several. Nothing here adds them to a running total.
                    If DblGovt > 0 Then
                        AddRow("  Received by Govt Employee (Wholly Exempt u/s 10(10A)(i))", , , DblGovt)
                    End If
                    If DblExempt1 > 0 Then
                        AddRow("  Wholly Exempt u/s 10(18)", , , DblExempt1)
                    End If
                    ' With gratuity, the exempt part is one third, so 300000 shows 100000 exempt.
                    ' Without gratuity, the next branch exempts half, so 300000 shows 150000.
                    If dblGrat > 0 Then
                        AddRow("  Received by Non Government Employee", , dblGrat)
                        AddRow("  Exempt 1/3 of the Commuted Pension since Employee receives Gratuity ", , , dblGrat / 3)
                    End If
                    If DblCommOther > 0 Then
                        AddRow("  Received by Non Government Employee", , DblCommOther)
                        AddRow("  Exempt 1/2 of the Commuted Pension", , , DblCommOther / 2)
                    End If
                End If
                If Val(drGen("ContributionPerkAmt").ToString) > 0 Then
                    ' The superannuation cap is 150000 from AY 2017-18 on and 100000 before. A
                    ' contribution of 180000 shows 150000 exempt in 2017-18 and 100000 in 2016-17;
                    ' amounts under the cap show in full.
                    If strAY >= "2017-18" Then
                        AddRow("• Employer's Contribution towards an approved Superannuation fund Rs. " & Val(drGen("ContributionPerkAmt").ToString).ToString & " exempt Rs.", , , If(Val(drGen("ContributionPerkAmt").ToString) > 150000, 150000, Val(drGen("ContributionPerkAmt").ToString)), , , Line)
                    Else
                        AddRow("• Employer's Contribution towards an approved Superannuation fund Rs. " & Val(drGen("ContributionPerkAmt").ToString).ToString & " exempt Rs.", , , If(Val(drGen("ContributionPerkAmt").ToString) > 100000, 100000, Val(drGen("ContributionPerkAmt").ToString)), , , , Line)
                    End If
                End If
            Next
        End If

        ''A. Retirement benefits
        ''(Sec. 10(10A), 10(10AA), 10(10B) & 10(10C))
        'a. Leave encashment at the time of Retirement [Sec. 10(10AA)]
        dr = Nothing
        dr = dtSalPerk.Select("LeaveSalEncash = 'True'")
        ' Each flagged row is one employer's leave encashment at retirement.
        If dr.Length > 0 Then
            For Each drGen In dr
                ' These columns are converted directly from the row, so a DBNull in any of them
                ' fails conversion, unlike the Val-based reads in other sections.
                Dim Govt1 As Boolean = drGen("LeaveSalGovt")
                Dim NonGovt As Boolean = drGen("LeaveSalNonGovt")
                Dim DblSal As Double = drGen("RetireLeaveSal")
                Dim DblSalPer10Mon As Double = drGen("SalFor10MBefRet1")
                Dim intServ As Integer = drGen("ServiceRend")
                Dim intLeaveYr As Integer = drGen("LeaveDaysPerYear")
                Dim intLeaveAvail As Integer = drGen("LeaveAvailed")

                AddRow("• Leave encashment at the time of Retirement [Sec. 10(10AA)]")

                ' This repeats the Select filter. The real branch is non-government versus the
                ' rest.
                If drGen("LeaveSalEncash").ToString = "True" Then
                    If drGen("LeaveSalNonGovt").ToString = "True" Then
                        ' DblHRA now holds the cash equivalent of leave to credit: average monthly
                        ' salary over the last 10 months x days to credit / 30. A 10-month salary
                        ' of 500000 gives 50000 a month. 20 years x 30 days less 300 availed
                        ' leaves 300 days, and 50000 x 300 / 30 = 500000.
                        DblHRA = (Val(DblSalPer10Mon) / 10) * ((Val(intServ) * Val(intLeaveYr)) - Val(intLeaveAvail)) / 30
                        ' The exemption is the least of the ceiling, the amount received, the
                        ' 10-month salary and the cash equivalent. The ceiling is 2500000 from AY
                        ' 2023-24 and 300000 before. Continuing the example with 400000 received
                        ' under the later ceiling, the result is 400000.
                        If strAY >= "2023-24" Then
                            DblExempt = MinOf3(2500000, Val(DblSal), MinOf2(Val(DblSalPer10Mon), DblHRA))
                        Else
                            DblExempt = MinOf3(300000, Val(DblSal), MinOf2(Val(DblSalPer10Mon), DblHRA))
                        End If
                    Else
                        ' A row not marked non-government is treated as fully exempt.
                        DblExempt = Val(DblSal)
                    End If
                End If
                AddRow(" • From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drGen("EmployerId").ToString))
                ' Select Case True runs only the first true flag, so a row flagged both ways
                ' prints the government lines. A row with neither flag prints only the header and
                ' employer lines.
                Select Case True
                    Case Govt1 = True
                        AddRow("   Received by Govt Employee (Wholly Exempt u/s 10(10AA)(i))", , , DblSal)
                    Case NonGovt = True
                        AddRow("   Received by Non Government Employee")
                        AddRow("        Exempt to the extent of the Least of the following:")
                        AddRow("         a. Leave Encashment actually received", , DblSal)
                        If strAY >= "2023-24" Then
                            AddRow("         b. Amount specified by the Govt.", , 2500000)
                        Else
                            AddRow("         b. Amount specified by the Govt.", , 300000)
                        End If
                        AddRow("         c. Cash equivalent of Earned Leave for every year of actual service rendered", , DblHRA)
                        AddRow("             Gross leave entitlement(" & intServ.ToString & " yrs  x " & intLeaveYr.ToString & " = " & (Val(intServ) * Val(intLeaveYr)) & " days )")
                        AddRow("             Less: Leave availed while in service " & intLeaveAvail.ToString & " days")
                        AddRow("             Leave standing to the credit at the time of retirement " & ((Val(intServ) * Val(intLeaveYr)) - Val(intLeaveAvail)) & " days")
                        ' These lines repeat the cash-equivalent arithmetic for display. Keep them
                        ' in step with the calculation when changing the formula.
                        AddRow("             (i.e Rs. " & (Val(DblSalPer10Mon) / 10) & " x " & ((Val(intServ) * Val(intLeaveYr)) - Val(intLeaveAvail)) & " / 30 )")
                        AddRow("         d. Salary for 10 months immediately preciding the retirement", , DblSalPer10Mon, , , Line)
                        ' Only the non-government path prints DblExempt; the government path
                        ' printed DblSal itself.
                        AddRow(, , , DblExempt, , , Line)
                End Select
                AddRow()
                ' J carries on past this section and feeds the VRS entry numbers below.
                J = J + 1
            Next
        End If

        'b. Voluntary Retirement Receipt (VRS)
        '(Sec. 10(10C))
        Dim strVRS As String = ""
        dr = Nothing
        ' VRS rows: the four Rule 2BA inputs decide between a flat capped amount and the worked
        ' comparison.
        dr = dtSalPerk.Select("VRS ='True'")
        If dr.Length > 0 Then
            For Each drGen In dr
                ' These assign text to Integer and Double, so they rely on implicit string
                ' conversion; blank text fails to convert.
                Dim completedServices As Integer = drGen("VRSCompletedYrsOfSrv").ToString
                Dim completedAge As Integer = drGen("VRSAge").ToString
                Dim lastSalary As Integer = drGen("VRSLastSalary").ToString
                Dim balMonOfSrv As Integer = drGen("VRSBalMonOfSrv").ToString
                Dim DblVRS As Double = drGen("VRSAmt").ToString
                AddRow("• Amount Received on Voluntary Retirement [Sec. 10(10C)]")
                ' The entry number is J + 1, with J as the earlier sections left it, so numbering
                ' continues from their count.
                strVRS = J + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drGen("EmployerId").ToString)

                ' When all four inputs are zero, the amount received is exempt up to 500000:
                ' 650000 shows 500000 and 300000 shows 300000.
                If completedServices = 0 And completedAge = 0 And balMonOfSrv = 0 And lastSalary = 0 Then
                    DblTotal = IIf(Val(DblVRS) > 500000, 500000, Val(DblVRS))
                    AddRow(strVRS, , , DblTotal)
                Else
                    AddRow(strVRS)
                End If
                ' This branch runs when service or age is given and both are below the limits. 8
                ' years of service at age 35 prints the ineligibility note, while 8 years at age
                ' 45 goes on to the worked comparison.
                If (completedServices <> 0 Or completedAge <> 0) And (Val(completedServices) < 10 And Val(completedAge) < 40) Then
                    AddRow("  As per Rule 2BA, exemption does not apply since 40 yrs age or 10 yrs Service is not completed.")
                ElseIf Not (completedServices = 0 And completedAge = 0 And balMonOfSrv = 0 And lastSalary = 0) Then
                    AddRow("  Amount received or receivable", , DblVRS)
                    AddRow("  As per Rule 2BA, exemption should not exceed")
                    ' The product here is formed from two strings and depends on implicit
                    ' conversion back to numbers for the multiplication.
                    AddRow("     Last month salary x Balance months of service left (" & FormatNumber(Val(lastSalary), 0, TriState.False, TriState.False, TriState.True).ToString & " x " & balMonOfSrv.ToString & " m)", Val(lastSalary).ToString * Val(balMonOfSrv).ToString)
                    AddRow("  OR 3 months sal for each completed year of service (" & FormatNumber(Val(lastSalary), 0, TriState.False, TriState.False, TriState.True).ToString & " x 3 x " & completedServices.ToString & " yr)", (Val(lastSalary) * 3 * Val(completedServices)).ToString, , , Line)
                    ' The larger of the two Rule 2BA limits is printed, then capped by the amount
                    ' received and by 500000. With a last salary of 50000, 20 years of service and
                    ' 24 months left, 50000 x 3 x 20 = 3000000 against 50000 x 24 = 1200000. The
                    ' larger is 3000000, so the exemption is the smallest of 500000, the amount
                    ' received and 3000000.
                    AddRow(, , MaxOf2(Val(lastSalary) * 3 * Val(completedServices), Val(lastSalary) * Val(balMonOfSrv)), , , Line)
                    DblTotal = MinOf3(500000, Val(DblVRS), MaxOf2(Val(lastSalary) * 3 * Val(completedServices), Val(lastSalary) * Val(balMonOfSrv)))
                    AddRow("  Exemption u/s 10(10C) (Maximum upto Rs. 5,00,000)", DblTotal)
                End If
                AddRow()
                J = J + 1
            Next
        End If
        dr = Nothing
        ' dtSalPerk is not read again after this point.
        dtSalPerk.Dispose()

        ' strAllowances collects the quoted names of every allowance that gets its own section
        ' below. The final query excludes them so they are not listed twice.
        strAllowances = "'" & "Employers Contribution to Recognised PF" & "'"

        ' For PF rows, SalTotal is printed as the amount received and the stored Exempt as the
        ' exempt amount, with its monthly figure shown as Exempt / 12.
        dr = dtSalBasicAllowances.Select("SalDetails = 'Employers Contribution to Recognised PF'")
        ' J is reset here so PF employers are numbered from 1; later sections reset it only where
        ' they set J = 0 themselves.
        J = 0 : StrSal = ""
        If dr.Length > 0 Then
            AddRow("• Employer's contribution to Recognised Provident Fund")
            For Each dr1 In dr
                DblExempt = dr1("Exempt").ToString
                DblSum = dr1("SalAmount").ToString
                DblTotExempt = dr1("SalTotal").ToString
                ' The 12 months in this caption is fixed text, not read from the row.
                StrSal = (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString) & "(Rs." & DblSum.ToString & " X 12 Months)"
                AddRow(StrSal, DblTotExempt)
                AddRow("       Exempt upto Rs." & Val(DblExempt / 12).ToString & " per month", , , DblExempt)
                J += 1
            Next
        End If

        'b. Conveyance Allowance [Sec. 10(14)]
        strAllowances &= ",'Conveyance Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails = 'Conveyance Allowance'")
        J = 0
        ' Remark set to True marks a blind or lower-extremity-disabled employee. This only changes
        ' the caption; the amount shown is the stored Exempt.
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Conveyance Allowance [Sec. 10(14)]")
            Dim blnDisabledWithLE As Boolean
            For Each dr1 In dr
                intMonth = dr1("Months").ToString
                DblHRA = dr1("Exempt").ToString
                DblSum = dr1("SalAmount").ToString
                DblTotExempt = dr1("SalTotal").ToString
                StrSal = dr1("Remark").ToString
                If StrSal = "True" Then
                    blnDisabledWithLE = True
                Else
                    blnDisabledWithLE = False
                End If
                StrSal = " " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString) & "(Rs." & DblSum.ToString & " X " & intMonth.ToString & " Months)"
                AddRow(StrSal, DblTotExempt)
                ' The caption limits depend on AY: 3200 or 1600 per month from 2016-17, and 1600
                ' or 800 before.
                If strAY >= "2016-17" Then
                    If blnDisabledWithLE = True Then
                        StrSal = "     Exempt upto Rs. 3,200 per month (for Blind or Disabled with lower extremities)"
                    Else
                        StrSal = "     Exempt upto Rs. 1,600 per month"
                    End If
                Else
                    If blnDisabledWithLE = True Then
                        StrSal = "     Exempt upto Rs. 1,600 per month (for Blind or Disabled with lower extremities)"
                    Else
                        StrSal = "     Exempt upto Rs. 800 per month"
                    End If
                End If
                ' A single employer's exempt amount goes straight into the fourth AddRow argument,
                ' with no total line. With several employers, each amount goes in the third
                ' argument and a Total Exempt line follows. For example, two rows of 19200 both
                ' take the third argument, and since the total of 38400 exceeds the last 19200,
                ' the total line prints.
                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblHRA)
                Else
                    AddRow(StrSal, , DblHRA)
                End If
                DblTotal = DblTotal + DblHRA
                J += 1
            Next
            ' The total line prints only when the sum exceeds the last row's exempt amount, which
            ' happens once an earlier row contributed a nonzero amount.
            If DblTotal > DblHRA Then
                AddRow("  Total Exempt", , , DblTotal, , , Line)
            End If
            AddRow()
        End If
        'c. Children Education Allowance [Sec. 10(14)]
        strAllowances &= ",'Children Education Allowance'"
        StrSal = ""
        dr = Nothing
        ' For this allowance Remark holds the number of children, SalAmount is the monthly rate
        ' and SalTotal the amount received.
        dr = dtSalBasicAllowances.Select("SalDetails='Children Education Allowance'")
        J = 0

        If dr.Length > 0 Then
            DblTotExempt = 0
            AddRow("• Children Education Allowance [Sec. 10(14)]")
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months").ToString
                Reimbursed = dr1("Exempt").ToString
                DblHRA = dr1("SalAmount").ToString
                DblSum = dr1("SalTotal").ToString
                intChildren = Val(dr1("Remark").ToString)
                ' Str puts a leading space before non-negative numbers, which is why the captions
                ' join numbers with little or no extra spacing.
                AddRow("     For " & Str(intChildren) & " children (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 100 Per child per month for a maximum of 2 children"
                ' The placement rule matches the conveyance section, with Reimbursed holding the
                ' stored Exempt and DblTotExempt the running sum.
                If DblTotExempt = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , Reimbursed)
                Else
                    AddRow(StrSal, , Reimbursed)
                End If
                DblTotExempt += Reimbursed
                J = J + 1
            Next
            ' DblTotExempt is compared with the last row's Reimbursed, so the total line appears
            ' only when earlier rows contributed.
            If DblTotExempt > Reimbursed Then
                AddRow("  Total Exempt", , , DblTotExempt)
            End If
            AddRow()
        End If
        'd. Children Hostel Expenditure Allowance [Sec. 10(14)]
        StrSal = ""
        strAllowances &= ",'Children Hostel Expenditure Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Children Hostel Expenditure Allowance'")
        J = 0
        If dr.Length > 0 Then
            DblTotExempt = 0
            AddRow("• Children Hostel Expenditure Allowance [Sec. 10(14)]")
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                ' Values are assigned straight from the row without Val, so a DBNull in these
                ' columns fails conversion.
                intMonth = dr1("Months")
                Reimbursed = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                intChildren = Val(dr1("Remark").ToString)
                AddRow("     For " & Str(intChildren) & " children (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 300 Per child per month for a maximum of 2 children"
                If DblTotExempt = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , Reimbursed)
                Else
                    AddRow(StrSal, , Reimbursed)
                End If
                DblTotExempt += Reimbursed
                J = J + 1
            Next
            If DblTotExempt > Reimbursed Then
                AddRow("  Total Exempt", , , DblTotExempt)
            End If
            AddRow()
        End If
        'e. Counter-insurgency Allowance [Sec. 10(14)]
        StrSal = ""
        strAllowances &= ",'Counter-insurgency Allowance'"
        dr = Nothing
        ' This uses the same layout as the hostel section, without a child count.
        dr = dtSalBasicAllowances.Select("SalDetails='Counter-insurgency Allowance'")
        J = 0
        If dr.Length > 0 Then
            DblTotExempt = 0
            AddRow("• Counter-insurgency Allowance [Sec. 10(14)]")
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                Reimbursed = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 3900 per month"
                If DblTotExempt = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , Reimbursed)
                Else
                    AddRow(StrSal, , Reimbursed)
                End If
                DblTotExempt += Reimbursed
                J = J + 1
            Next
            If DblTotExempt > Reimbursed Then
                AddRow("  Total Exempt", , , DblTotExempt)
            End If
            AddRow()
        End If
        'f. Highly Active Field Area Allowance [Sec. 10(14)]
        StrSal = ""
        strAllowances &= ",'Highly Active Field Area Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Highly Active Field Area Allowance'")

        If dr.Length > 0 Then
            DblTotExempt = 0
            AddRow("• Highly Active Field Area Allowance [Sec. 10(14)]")
            ' J is reset inside the If here, so when this section has no rows J keeps its earlier
            ' value for the next section.
            J = 0
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                Reimbursed = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 4200 per month"
                If DblTotExempt = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , Reimbursed)
                Else
                    AddRow(StrSal, , Reimbursed)
                End If
                DblTotExempt += Reimbursed
                J = J + 1
            Next
            If DblTotExempt > Reimbursed Then
                AddRow("  Total Exempt", , , DblTotExempt)
            End If
            AddRow()
        End If
        'g. Island Duty Allowance [Sec. 10(14)]
        strAllowances &= ",'Island Duty Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Island Duty Allowance'")
        ' This section does not reset J, so its numbering and its last-row test use J as the
        ' previous section left it.
        StrSal = ""

        If dr.Length > 0 Then
            DblTotExempt = 0
            AddRow("• Island Duity Allowance [Sec. 10(14)]")
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                Reimbursed = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 3250 per month"
                If DblTotExempt = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , Reimbursed)
                Else
                    AddRow(StrSal, , Reimbursed)
                End If
                DblTotExempt += Reimbursed
                J = J + 1
            Next
            If DblTotExempt > Reimbursed Then
                AddRow("  Total Exempt", , , DblTotExempt)
            End If
            AddRow()
        End If
        'h. Transport Duty (monthly) Allowance [Sec. 10(14)]
        strAllowances &= ",'Transport Duty (monthly) Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Transport Duty (monthly) Allowance'")
        StrSal = ""

        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Transport Duty (monthly) Allowance [Sec. 10(14)]")
            J = 0
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                DblExempt = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                ' The caption computes 70% of the monthly rate for display only: 12000 gives 8400.
                ' The amount placed is the stored Exempt.
                StrSal = "     Exempt: 70% of" & Str(DblHRA) & " = " & Str(DblHRA * 0.7) & " pm (maximum upto Rs. 10000 per month)"

                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblExempt)
                Else
                    AddRow(StrSal, , DblExempt)
                End If
                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If
        'i. Underground Allowance [Sec. 10(14)]
        strAllowances &= ",'Underground Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Underground Allowance'")
        StrSal = ""

        ' J is reset before the If, so it is zero here whether or not any rows follow.
        J = 0
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Underground Allowance [Sec. 10(14)]")
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months").ToString
                DblExempt = dr1("Exempt").ToString
                DblHRA = dr1("SalAmount").ToString
                DblSum = dr1("SalTotal").ToString
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 800 per month"
                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblExempt)
                Else
                    AddRow(StrSal, , DblExempt)
                End If
                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If
        'j. Special Compensatory Allowance [Sec. 10(14)]
        strAllowances &= ",'Special Compensatory Allowance'"
        dr = Nothing
        ' J is not reset for this section and continues from the underground section's count.
        dr = dtSalBasicAllowances.Select("SalDetails='Special Compensatory Allowance'")
        StrSal = ""
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Special Compensatory Allowance (Tribal/Schedule/Agency areas)[Sec. 10(14)]")
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                DblExempt = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 200 per month"
                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblExempt)
                Else
                    AddRow(StrSal, , DblExempt)
                End If
                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If
        'k. Compensatory Field Area Allowance [Sec. 10(14)]
        strAllowances &= ",'Compensatory Field Area Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Compensatory Field Area Allowance'")
        StrSal = ""
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Compensatory Field Area Allowance [Sec. 10(14)]")
            J = 0
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                DblExempt = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 2600 per month"
                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblExempt)
                Else
                    AddRow(StrSal, , DblExempt)
                End If
                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If
        'l. Compensatory Modified Field Area Allowance [Sec. 10(14)]
        strAllowances &= ",'Compensatory Modified Field Area Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Compensatory Modified Field Area Allowance'")
        StrSal = ""
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Compensatory Modified Field Area Allowance [Sec. 10(14)]")
            J = 0
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                DblExempt = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                StrSal = "     Exempt upto Rs. 1000 per month"
                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblExempt)
                Else
                    AddRow(StrSal, , DblExempt)
                End If
                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If

        'm. High altitude (uncongenial climate) Allowance
        strAllowances &= ",'High altitude (uncongenial climate) Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='High altitude (uncongenial climate) Allowance'")
        StrSal = ""
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• High altitude (uncongenial climate) Allowance [Sec. 10(14)]")
            J = 0
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                DblExempt = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                Dim blnAltitudeAbove15000 As Boolean = True
                AddRow("         (Rs." & Str(DblHRA) & " x" & Str(intMonth) & " months)", DblSum)
                If blnAltitudeAbove15000 = True Then
                    StrSal = "       Exempt upto Rs. 1,600 per month (for altitude above 15,000 feet)"
                Else
                    StrSal = "       Exempt upto Rs. 1,060 per month (for altitude of 9,000 to 15,000 feet)"
                End If
                If DblTotal = 0 And J = dr.Length - 1 Then
                    AddRow(StrSal, , , DblExempt)
                Else
                    AddRow(StrSal, , DblExempt)
                End If
                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If

        'n. Entertainment Allowance to government employee [Sec. 16(ii)]
        strAllowances &= ",'Entertainment Allowance'"
        dr = Nothing
        dr = dtSalBasicAllowances.Select("SalDetails='Entertainment Allowance'")
        StrSal = ""

        ' Entertainment rows with a zero Exempt print only the employer line and add nothing to
        ' the total.
        If dr.Length > 0 Then
            DblTotal = 0
            AddRow("• Entertainment Allowance [Sec. 16(ii)]")
            J = 0
            For Each dr1 In dr
                AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString))
                intMonth = dr1("Months")
                DblExempt = dr1("Exempt")
                DblHRA = dr1("SalAmount")
                DblSum = dr1("SalTotal")
                If DblExempt <> 0 Then
                    AddRow(" " & (J + 1).ToString & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString) & " for" & Str(intMonth) & " months")

                    AddRow("      Recd by Govt employee exempt to the extent of the least of the following:")
                    ' These show monthly figures: SalAmount / Months as the amount received, 5000
                    ' / 12 = 416.67 as the fixed limit, and 20% of SalAmount / Months. With 12000
                    ' over 12 months that is 1000, 416.67 and 200. A Months value of zero makes
                    ' the floating-point division infinite rather than throwing.
                    AddRow("        a. Entertainment allowance actually received", Str(DblHRA / intMonth))
                    AddRow("        b. Rs. 5000 p.a. / 12 months", 5000 / 12)
                    AddRow("        c. 20% of Salary*", (DblHRA * 0.2 / intMonth).ToString, , , Line)
                    ' The least figure in the caption is SalTotal / Months, while the amount
                    ' placed is the stored Exempt.
                    StrSal = "           i.e. Rs." & FormatNumber(DblSum / intMonth, 2, TriState.False, TriState.False, TriState.True) & " (being the least) x" & Str(intMonth) & " months"

                    If DblTotal = 0 And J = dr.Length - 1 Then
                        AddRow(StrSal, , , DblExempt)
                    Else
                        AddRow(StrSal, , DblExempt)
                    End If
                End If

                DblTotal += DblExempt
                J = J + 1
            Next
            If DblTotal > DblExempt Then
                AddRow("  Total Exempt", , , DblTotal)
            End If
            AddRow()
        End If
        'other allowances
        strAllowances &= ",'House Rent Allowance'"

        dr = Nothing
        ' DataTable.Select with NOT IN over the quoted list picks every remaining allowance with a
        ' positive Exempt. Each one is listed with its stored Exempt and no sub-calculation.
        dr = dtSalBasicAllowances.Select("SalDetails NOT IN (" & strAllowances & ") and Exempt>0")

        J = 0
        If dr.Length > 0 Then
            For Each dr1 In dr
                StrSal = (J + 1).ToString & ". " & dr1("SalDetails").ToString & " From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dr1("EmployerId").ToString) & " Rs."
                AddRow(StrSal, , , dr1("Exempt").ToString)
                J += 1
            Next
        End If
        ' The grand total comes from SalMain's AllowanceExempt summed in SQL, not from the figures
        ' printed above. The non-MySQL branch converts the column to Float inside SUM. The MySQL
        ' branch sums it directly and passes the result through Val, which turns non-numeric text
        ' into 0.
        If Not blnIsMySql Then
            AddRow("  Total Allowances exempt u/s 10", , , Connect.GetSqlvalue("SELECT SUM(convert(Float,AllowanceExempt)) FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"), , , 4)
        Else
            StrSql = "SELECT SUM(AllowanceExempt) FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            AddRow("  Total Allowances exempt u/s 10", , , Val(Connect.GetSqlvalue(StrSql).ToString), , , 4)
        End If

        ' This saves dtReport using the same select that loaded it. It sits after every AddRow
        ' call so that all the rows produced above are included.
        Connect.UpdateDataSet(SqlStr, dtReport)
    End Sub
End Class
