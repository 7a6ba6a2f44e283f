' Builds the Section 102 part of an assessee's salary-income report, which lists allowances and
' retirement receipts treated as exempt under section 10 for one assessment year. It first deletes
' this section's earlier report rows and reloads the empty report table. It then walks the
' perquisite rows (gratuity, commuted pension, superannuation contribution, leave encashment,
' voluntary retirement) and the SalHRA table, followed by each named allowance in the
' basic-allowances table, a catch-all for other exempt allowances, and a grand total read from
' SalMain. Everything is scoped by the shared Sec, intAssesseeNo and strAY values. The delete and
' reload must come before any AddRow call, and Connect.UpdateDataSet must come after the last one.
Imports WindowsApplication1.BriteRexMain

Partial Public Class clsSTIncome
    ''' <summary>
    ''' dtSalPerk is filtered on the gratuity, pension, leave and VRS columns, and
    ''' dtSalBasicAllowances on SalDetails, Exempt, SalAmount, SalTotal, Months, Remark and
    ''' EmployerId. dtSalPerk is disposed partway through, so the caller should not rely on it after
    ''' this call returns.
    ''' </summary>
    Private Shared Sub ReportAllowancesExemptUS10(ByRef dtSalPerk As DataTable, ByRef dtSalBasicAllowances As DataTable)
        ' Sec is a shared field. Setting it to 102 before building the SQL ties the delete, the
        ' reload and the final save to this section only, so rows that other report sections own
        ' under the same assessee and AY are left alone.
        Sec = 102

        ' Clearing this section's rows first means running the report again for the same assessee
        ' and AY replaces its lines instead of adding a second copy under them.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = " & Sec.ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        Connect.RunSql(StrSql)
        ' StrSql2 is reused unchanged at the end as the command for Connect.UpdateDataSet. StrSql
        ' is overwritten several times in between, so the save depends on this separate variable.
        Dim StrSql2 As String = "SELECT * FROM " & strReportTable & " WHERE Sec = " & Sec.ToString & " AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        ' The delete has just removed every row that matches this key, so the table that comes
        ' back has the report table's columns and no rows for this section.
        dtReport = Connect.GetTable(StrSql2)
        Dim i As Int16
        Dim RowSalBasicAllowances() As DataRow
        Dim HRAExemption As Double
        Dim dtHRA As DataTable
        Dim GratuityGovt As Boolean
        Dim GratuityGA1972, GratuityOtherEmp As Boolean
        Dim PeriodSMon, PeriodSYr, Years As Int16
        Dim Gratuity, SalDrawnBefore, GratuityUS As Double
        Dim FifteenDaysSalary As Double
        Dim TotalExempt As Double
        ' The Gratuity column is compared with the string 'True' in the DataTable filter syntax,
        ' so only rows whose flag reads True are returned.
        RowSalBasicAllowances = dtSalPerk.Select("Gratuity = 'True'")
        If RowSalBasicAllowances.Length > 0 Then
            For Each drRow In RowSalBasicAllowances
                ' Each flag is read as text and converted to Boolean by VB. "True" and "False"
                ' convert, but an empty string from a null column would raise a cast error here.
                GratuityGovt = drRow("GratuityGovt").ToString
                GratuityGA1972 = drRow("GratuityGA1972").ToString
                GratuityOtherEmp = drRow("GratuityOtherEmp").ToString
                PeriodSMon = Val(drRow("PeriodServiceM").ToString)
                PeriodSYr = Val(drRow("PeriodServiceY").ToString)
                Gratuity = Val(drRow("GratuityRec").ToString)
                SalDrawnBefore = Val(drRow("SalDrawnBefore").ToString)
                ' Service of more than six months counts as a whole extra year. For example, 12
                ' years 7 months gives Years = 13, while 12 years 6 months gives Years = 12.
                If PeriodSMon <= 6 Then
                    Years = Val(PeriodSYr)
                Else
                    Years = Val(PeriodSYr) + 1
                End If
                ' Every employer name in this method is looked up in SalMain by assessee, AY and
                ' the row's EmployerId, using the column spelled EmoloyerNo. The same lookup
                ' pattern recurs in each block below.
                AddRow("• Gratuity [Sec. 10(10)] From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                ' The government-employee block and the Gratuity Act / other-employee block are
                ' separate If statements. When a row has both flags set, both run, and both add to
                ' TotalExempt.
                If GratuityGovt = True Then
                    AddRow("Govt. Employee (exempt)")
                    AddRow("   Gratuity Actually Received is wholly exempt u/s 10(10)(i)", , , Gratuity)
                    TotalExempt = TotalExempt + Gratuity
                    AddRow("")
                End If
                If GratuityGA1972 = True Or GratuityOtherEmp = True Then
                    ' Select Case True runs the first case whose flag is True. If GratuityGA1972
                    ' and GratuityOtherEmp are both set, the covered-employee wording wins.
                    Select Case True
                        Case GratuityGA1972
                            AddRow("  Employee covered by the Payment of Gratuity Act 1972")
                        Case GratuityOtherEmp
                            AddRow("  Other Employee (not covered by the Payment of Gratuity Act 1972")
                    End Select
                    AddRow("    Period of Service: " & PeriodSYr.ToString & " years " & PeriodSMon.ToString & " months")

                    AddRow("          Gratuity received is exempt to the extent of the Least of the following :")
                    Select Case True
                        Case GratuityGA1972
                            AddRow("          a. Gratuity actually received", Gratuity)
                        Case GratuityOtherEmp
                            AddRow("          a. Gratuity actually received", Gratuity)
                    End Select
                    ' The ceiling is 20 × 100000 = 2,000,000. For an AY string that sorts at or
                    ' before "2018-19" it drops to 1,000,000. The comparison is an ordinary string
                    ' comparison, which orders correctly only while AY values keep the same
                    ' "yyyy-yy" layout.
                    GratuityUS = 20 * 100000
                    If strAY <= "2018-19" Then GratuityUS = 10 * 100000
                    AddRow("          b. Amount specified by the Govt.", GratuityUS)
                    Select Case True
                        Case GratuityGA1972
                            AddRow("          c. 15 days salary for each completed year of service")
                            ' The three candidates are the gratuity received, the ceiling, and
                            ' salary × 15 / 26 × Years. For example, salary 26000 and Years 10
                            ' give 26000 × 15 / 26 × 10 = 150000. With a gratuity of 200000 and a
                            ' ceiling of 2,000,000, the candidates are 200000, 2000000 and 150000.
                            FifteenDaysSalary = MinOf3(Val(Gratuity), GratuityUS, Val(SalDrawnBefore) * 15 / 26 * Years)
                            AddRow("              i.e. (" & FormatNumber(SalDrawnBefore, 0, TriState.False, TriState.False, TriState.True) & " x 15 / 26 working days in a month) x " & Str(Years) & " years", , FifteenDaysSalary, , , Line)
                        Case GratuityOtherEmp
                            AddRow("          c. Half months average salary for each year of completed service")
                            FifteenDaysSalary = MinOf3(Val(Gratuity), GratuityUS, Val(SalDrawnBefore) * 15 / 26 * Years)
                            AddRow("            (i.e." & FormatNumber(SalDrawnBefore, 0, TriState.False, TriState.False, TriState.True) & " x 1/2 x " & PeriodSYr.ToString & " years)", , FifteenDaysSalary, , , Line)
                    End Select

                    ' TotalExempt is not reset before this loop, so it sums the figures from every
                    ' gratuity row. Its first use here relies on the default of zero. It is
                    ' printed once after the loop.
                    TotalExempt = TotalExempt + FifteenDaysSalary
                    AddRow("")
                End If
                i += 1
            Next
            AddRow("", , , TotalExempt, , , Line)
        End If
        ' HRA figures come straight from the SalHRA table rather than from either parameter.
        ' ExcessOfRent and HRAExemption are read as stored, and this method does not recompute
        ' them.
        StrSql = "SELECT * FROM SalHRA WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
        dtHRA = Connect.GetTable(StrSql)
        If dtHRA.Rows.Count > 0 Then
            AddRow("• House Rent Allowances [Sec. 10(13A)& Rule 2A]")
            ' j is the last row index, so the loop covers rows 0 through Count - 1. The i counter
            ' is reused from the gratuity loop and reset here.
            Dim j As Int16 = dtHRA.Rows.Count - 1
            i = 0
            Do While i <= j
                AddRow("  From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & dtHRA.Rows(i)("EmployerId").ToString))
                AddRow("  HRA Received Rs. " & dtHRA.Rows(i)("HARPerMonth").ToString & " for " & dtHRA.Rows(i)("NoMonth").ToString & " months - Rent paid Rs. " & dtHRA.Rows(i)("RentPaid").ToString & " for " & dtHRA.Rows(i)("NoMonth").ToString & " months")
                AddRow("     Exempt to the extent of the Least of the following :")
                AddRow("        a. HRA actually received per month", dtHRA.Rows(i)("HARPerMonth").ToString)
                ' The district is read from a text box on frmAssesseeIndex and upper-cased, so
                ' "Mumbai" and "MUMBAI" match alike. Only the 50% or 40% label changes. The amount
                ' printed in both branches is the stored Salary column.
                If UCase(frmAssesseeIndex.txtDistrict.Text) = "MUMBAI" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "KOLKATA" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "DELHI" Or UCase(frmAssesseeIndex.txtDistrict.Text) = "CHENNAI" Then
                    AddRow("        b. 50% of Salary*", dtHRA.Rows(i)("Salary").ToString)
                Else
                    AddRow("        b. 40% of Salary*", dtHRA.Rows(i)("Salary").ToString)
                End If
                AddRow("        c. The excess of rent paid over 10% of salary*", dtHRA.Rows(i)("ExcessOfRent").ToString, , , 1)
                ' When both the rent excess and the month count are zero, a blank line takes the
                ' place of the "per month (being the least)" line. The stored HRAExemption is
                ' still added to the total below.
                If Val(dtHRA.Rows(i)("ExcessOfRent").ToString) = 0 And Val(dtHRA.Rows(i)("NoMonth").ToString) = 0 Then
                    AddRow("")
                Else
                    Dim MonthlyHRA As Double
                    ' The monthly figure shown is the smaller of HARPerMonth and Salary. For
                    ' example, HRA of 12000 against Salary of 10000 prints 10000.
                    If Val(dtHRA.Rows(i)("HARPerMonth").ToString) > Val(dtHRA.Rows(i)("Salary").ToString) Then
                        MonthlyHRA = Val(dtHRA.Rows(i)("Salary").ToString)
                    Else
                        MonthlyHRA = Val(dtHRA.Rows(i)("HARPerMonth").ToString)
                    End If
                    AddRow("     Rs." & Str(MonthlyHRA) & " per month (being the least) x" & dtHRA.Rows(i)("NoMonth").ToString & " months is exempt", , dtHRA.Rows(i)("HRAExemption").ToString)
                End If
                ' The total adds the stored HRAExemption for every row, whichever branch printed
                ' it. Val turns an empty or non-numeric value into 0.
                HRAExemption = HRAExemption + Val(dtHRA.Rows(i)("HRAExemption").ToString)
                i += 1
            Loop
            AddRow("HRA Exempt u/s 10(13A)", , , HRAExemption)
        End If
        ' dtHRA is disposed whether or not it held rows, and it is not used after this point.
        dtHRA.Dispose()
        RowSalBasicAllowances = Nothing
        Dim MonthlyPension, Pension, PensionExempt, PensionCommutedNGG, PensionGGG, PensionGratuity As Double
        ' A single filter picks up rows that have a pension amount, a superannuation contribution,
        ' or both. The two parts are then checked separately inside the loop.
        RowSalBasicAllowances = dtSalPerk.Select("PensionAmt>0 or ContributionPerkAmt >0")
        If RowSalBasicAllowances.Length > 0 Then
            For Each drRow In RowSalBasicAllowances
                MonthlyPension = Val(drRow("MonthlyPension").ToString)
                PensionGGG = Val(drRow("PensionGovt").ToString)
                PensionExempt = Val(drRow("PenExempt").ToString)
                PensionGratuity = Val(drRow("PensionGratuity").ToString)
                PensionCommutedNGG = Val(drRow("PenCommutedNGovt").ToString)
                Pension = Val(drRow("PensionAmt").ToString)
                ' The commuted-pension lines appear only when PensionAmt exceeds MonthlyPension.
                ' For example, 300000 against 25000 qualifies, while 20000 against 25000 prints
                ' nothing for this row except a possible superannuation line.
                If Pension > MonthlyPension Then
                    AddRow("• Commuted Pension [Sec. 10(10A)] From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                    ' Each of the four pension figures is printed only when it is positive, so any
                    ' mix of them can appear under one employer heading.
                    If PensionGGG > 0 Then
                        AddRow("  Received by Govt Employee (Wholly Exempt u/s 10(10A)(i))", , , PensionGGG)
                    End If
                    If PensionExempt > 0 Then
                        AddRow("  Wholly Exempt u/s 10(18)", , , PensionExempt)
                    End If
                    If PensionGratuity > 0 Then
                        AddRow("  Received by Non Government Employee", , PensionGratuity)
                        ' A non-government employee who also receives gratuity has one third shown
                        ' as exempt. For example, PensionGratuity of 90000 gives 30000.
                        AddRow("  Exempt 1/3 of the Commuted Pension since Employee receives Gratuity ", , , PensionGratuity / 3)
                    End If
                    If PensionCommutedNGG > 0 Then
                        AddRow("  Received by Non Government Employee", , PensionCommutedNGG)
                        ' Without gratuity, one half is shown as exempt. For example,
                        ' PenCommutedNGovt of 90000 gives 45000.
                        AddRow("  Exempt 1/2 of the Commuted Pension", , , PensionCommutedNGG / 2)
                    End If
                End If
                If Val(drRow("ContributionPerkAmt").ToString) > 0 Then
                    ' The cap is 150000 for AY strings that sort at or after "2017-18" and 100000
                    ' before that. For example, a contribution of 180000 shows 150000, and 80000
                    ' shows 80000 in either period.
                    If strAY >= "2017-18" Then
                        AddRow("• Employer's Contribution towards an approved Superannuation fund Rs. " & Val(drRow("ContributionPerkAmt").ToString).ToString & " exempt Rs.", , , If(Val(drRow("ContributionPerkAmt").ToString) > 150000, 150000, Val(drRow("ContributionPerkAmt").ToString)), , , Line)
                    Else
                        AddRow("• Employer's Contribution towards an approved Superannuation fund Rs. " & Val(drRow("ContributionPerkAmt").ToString).ToString & " exempt Rs.", , , If(Val(drRow("ContributionPerkAmt").ToString) > 100000, 100000, Val(drRow("ContributionPerkAmt").ToString)), , , , Line)
                    End If
                End If
            Next

        End If
        RowSalBasicAllowances = Nothing
        ' Leave encashment rows are selected by the LeaveSalEncash flag, compared as the string
        ' 'True'.
        RowSalBasicAllowances = dtSalPerk.Select("LeaveSalEncash = 'True'")
        If RowSalBasicAllowances.Length > 0 Then
            For Each drRow In RowSalBasicAllowances
                Dim LeaveSalGovt, LeaveSalNonGovt As Boolean
                ' These fields are assigned directly rather than through ToString and Val. A null
                ' in any of them cannot be converted to Boolean, Double or Integer and will raise
                ' an error.
                LeaveSalGovt = drRow("LeaveSalGovt")
                LeaveSalNonGovt = drRow("LeaveSalNonGovt")
                Dim RetiredSalaryAmount, EarnedLeaveAmount, UnEncashedLeave, SumLeave As Double
                Dim LeaveBalYrs, LeaveRate, LeaveAvailed As Integer
                RetiredSalaryAmount = drRow("RetireLeaveSal")
                UnEncashedLeave = drRow("SalFor10MBefRet1")
                LeaveBalYrs = drRow("ServiceRend")
                LeaveRate = drRow("LeaveDaysPerYear")
                LeaveAvailed = drRow("LeaveAvailed")
                AddRow("• Leave encashment at the time of Retirement [Sec. 10(10AA)]")
                If drRow("LeaveSalEncash").ToString = "True" Then
                    If drRow("LeaveSalNonGovt").ToString = "True" Then
                        ' Earned-leave cash = (10-month salary / 10) × (years × days per year −
                        ' days availed) / 30. For example, 500000 / 10 × (20 × 30 − 300) / 30 =
                        ' 50000 × 300 / 30 = 500000.
                        EarnedLeaveAmount = Val(UnEncashedLeave) / 10 * (Val(LeaveBalYrs) * Val(LeaveRate) - Val(LeaveAvailed)) / 30
                        ' MinOf3 receives 300000, the amount received, and MinOf2's result for the
                        ' 10-month salary and the earned-leave cash. For non-government employees
                        ' this is the figure shown as the total line.
                        SumLeave = MinOf3(300000, Val(RetiredSalaryAmount), MinOf2(Val(UnEncashedLeave), EarnedLeaveAmount))
                    Else
                        ' For any other row that reaches this point, the whole amount received is
                        ' used as SumLeave.
                        SumLeave = Val(RetiredSalaryAmount)
                    End If
                End If
                AddRow(" • From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                ' The government flag is checked first. A row with neither LeaveSalGovt nor
                ' LeaveSalNonGovt set prints only the heading, the employer line and a blank line.
                Select Case True
                    Case LeaveSalGovt
                        AddRow("   Received by Govt Employee (Wholly Exempt u/s 10(10AA)(i))", , , RetiredSalaryAmount)
                    Case LeaveSalNonGovt
                        AddRow("   Received by Non Government Employee")
                        AddRow("        Exempt to the extent of the Least of the following:")
                        AddRow("         a. Leave Encashment actually received", , RetiredSalaryAmount)
                        AddRow("         b. Amount specified by the Govt.", , 300000)
                        AddRow("         c. Cash equivalent of Earned Leave for every year of actual service rendered", , EarnedLeaveAmount)
                        AddRow("             Gross leave entitlement(" & LeaveBalYrs.ToString & " yrs  x " & LeaveRate.ToString & " = " & Val(LeaveBalYrs) * Val(LeaveRate) & " days )")
                        AddRow("             Less: Leave availed while in service " & LeaveAvailed.ToString & " days")
                        ' Days standing to credit = years × days per year − days availed. For
                        ' example, 20 × 30 − 300 = 300 days. This is the same expression that
                        ' feeds EarnedLeaveAmount above.
                        AddRow("             Leave standing to the credit at the time of retirement " & Val(LeaveBalYrs) * Val(LeaveRate) - Val(LeaveAvailed) & " days")
                        AddRow("             (i.e Rs. " & Val(UnEncashedLeave) / 10 & " x " & Val(LeaveBalYrs) * Val(LeaveRate) - Val(LeaveAvailed) & " / 30 )")
                        AddRow("         d. Salary for 10 months immediately preciding the retirement", , UnEncashedLeave, , , Line)
                        AddRow("", , , SumLeave, , , Line)
                End Select
                AddRow("")
                i += 1
            Next
        End If
        Dim CountStr, CountStr2 As String
        CountStr = ""
        Dim YearService, Age, LastSalary, MonthLeft As Integer
        Dim AmtReceived, VRSExempted As Double
        RowSalBasicAllowances = Nothing
        ' VRS rows are selected by their flag. The four numeric fields are then assigned from text
        ' into Integer, so an empty value cannot be converted and raises an error.
        RowSalBasicAllowances = dtSalPerk.Select("VRS ='True'")
        If RowSalBasicAllowances.Length > 0 Then
            For Each drRow In RowSalBasicAllowances

                YearService = drRow("VRSCompletedYrsOfSrv").ToString
                Age = drRow("VRSAge").ToString
                LastSalary = drRow("VRSLastSalary").ToString
                MonthLeft = drRow("VRSBalMonOfSrv").ToString
                AmtReceived = drRow("VRSAmt").ToString
                AddRow("• Amount Received on Voluntary Retirement [Sec. 10(10C)]")
                CountStr = i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString)
                ' When service years, age, months left and last salary are all zero, only the flat
                ' limit applies. For example, 650000 received shows 500000, and 400000 received
                ' shows 400000. The employer line then carries the amount. Otherwise the employer
                ' line is printed with an empty amount and the detailed calculation follows.
                If YearService = 0 And Age = 0 And MonthLeft = 0 And LastSalary = 0 Then
                    VRSExempted = IIf(Val(AmtReceived) > 500000, 500000, Val(AmtReceived))
                    AddRow(CountStr, , , VRSExempted)
                Else
                    AddRow(CountStr, , , "")
                End If
                ' The Rule 2BA message is shown when at least one of age or service is given and
                ' service is under 10 years and age is under 40. Any other non-zero input falls to
                ' the detailed calculation.
                If (YearService <> 0 Or Age <> 0) And Val(YearService) < 10 And Val(Age) < 40 Then
                    AddRow("  As per Rule 2BA, exemption does not apply since 40 yrs age or 10 yrs Service is not completed.")
                ElseIf YearService <> 0 Or Age <> 0 Or MonthLeft <> 0 Or LastSalary <> 0 Then
                    AddRow("  Amount received or receivable", , AmtReceived)

                    AddRow("  As per Rule 2BA, exemption should not exceed")
                    AddRow("     Last month salary x Balance months of service left (" & FormatNumber(Val(LastSalary), 0, TriState.False, TriState.False, TriState.True).ToString & " x " & MonthLeft.ToString & " m)", Val(LastSalary).ToString * Val(MonthLeft).ToString)
                    AddRow("  OR 3 months sal for each completed year of service (" & FormatNumber(Val(LastSalary), 0, TriState.False, TriState.False, TriState.True).ToString & " x 3 x " & YearService.ToString & " yr)", (Val(LastSalary) * 3 * Val(YearService)).ToString, , , Line)
                    AddRow("", , MaxOf2(Val(LastSalary) * 3 * Val(YearService), Val(LastSalary) * Val(MonthLeft)), , , Line)
                    ' The limit is the larger of 3 months' salary per year of service and salary ×
                    ' months left, then compared with 500000 and the amount received. For example,
                    ' salary 40000, 20 years and 48 months left give 2,400,000 and 1,920,000.
                    ' MaxOf2 receives both, and MinOf3 then receives 500000, the amount received
                    ' and that result.
                    VRSExempted = MinOf3(500000, Val(AmtReceived), MaxOf2(Val(LastSalary) * 3 * Val(YearService), Val(LastSalary) * Val(MonthLeft)))
                    AddRow("  Exemption u/s 10(10C) (Maximum upto Rs. 5,00,000)", VRSExempted)
                End If
                AddRow("")
                i += 1
            Next
        End If
        RowSalBasicAllowances = Nothing
        ' dtSalPerk is not used after this line. Because it was passed ByRef, the caller's
        ' reference points at the disposed table.
        dtSalPerk.Dispose()

        Dim intTotal As Double
        Dim Exempt As Double
        Dim salvalue As Double
        ' sals collects the quoted SalDetails names handled by the named blocks below. Each block
        ' appends its own name, and the final catch-all filter excludes all of them with NOT IN. A
        ' new named block must append its name here too, or its rows will also appear in the
        ' catch-all list.
        Dim sals As String = "'Employers Contribution to Recognised PF'"
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails = 'Employers Contribution to Recognised PF'")
        i = 0
        CountStr = ""
        If RowSalBasicAllowances.Length > 0 Then
            AddRow("• Employer's contribution to Recognised Provident Fund")
            For Each drRow In RowSalBasicAllowances
                ' These fields are converted from text into Double. An empty value cannot be
                ' converted and raises an error.
                Exempt = drRow("Exempt").ToString
                salvalue = drRow("SalAmount").ToString
                intTotal = drRow("SalTotal").ToString
                CountStr = i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString) & "(Rs." & salvalue.ToString & " X 12 Months)"
                AddRow(CountStr, intTotal)
                ' The monthly limit shown is the yearly Exempt divided by 12. For example, 18000
                ' shows 1500 per month.
                AddRow("       Exempt upto Rs." & Val(Exempt / 12).ToString & " per month", , , Exempt)
                i += 1
            Next
        End If
        sals += ",'Conveyance Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails = 'Conveyance Allowance'")
        i = 0
        Dim Months As Integer
        Dim ExemptSP As Double
        If RowSalBasicAllowances.Length > 0 Then
            ' TotalExempt is reset here and reused as the running total for each allowance block
            ' from this point on.
            TotalExempt = 0
            AddRow("• Conveyance Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                Months = drRow("Months").ToString
                ExemptSP = drRow("Exempt").ToString
                salvalue = drRow("SalAmount").ToString
                intTotal = drRow("SalTotal").ToString
                CountStr = drRow("Remark").ToString
                Dim blnConvance As Boolean
                ' The Remark column carries the blind-or-disabled flag for conveyance. Only the
                ' exact text "True" sets it.
                If CountStr = "True" Then blnConvance = True Else blnConvance = False
                CountStr = " " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString) & "(Rs." & salvalue.ToString & " X " & Months.ToString & " Months)"
                AddRow(CountStr, intTotal)
                ' AY strings sorting at or after "2016-17" get the 3200 and 1600 limits in the
                ' label, and earlier years get 1600 and 800. Only the label changes. The amount
                ' shown is the stored Exempt column.
                Select Case strAY
                    Case Is >= "2016-17"
                        If blnConvance Then
                            CountStr2 = "     Exempt upto Rs. 3,200 per month (for Blind or Disabled with lower extremities)"
                        Else
                            CountStr2 = "     Exempt upto Rs. 1,600 per month"
                        End If
                    Case Else
                        If blnConvance Then
                            CountStr2 = "     Exempt upto Rs. 1,600 per month (for Blind or Disabled with lower extremities)"
                        Else
                            CountStr2 = "     Exempt upto Rs. 800 per month"
                        End If
                End Select
                ' The exempt amount goes in the fourth argument position only when it is the
                ' single row of the block, that is, when nothing has been summed yet and this is
                ' the last index. Otherwise it goes in the third position and a total line
                ' follows. For example, one employer with 19200 puts 19200 in the fourth position.
                ' Two employers with 19200 and 9600 put both in the third position.
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr2, , , ExemptSP)
                Else
                    AddRow(CountStr2, , ExemptSP)
                End If

                TotalExempt = TotalExempt + ExemptSP

                i += 1
            Next
            ' The total line is printed only when the running sum exceeds the last row's amount.
            ' With the two-employer example, 28800 > 9600, so "Total Exempt 28800" is added. A
            ' single row gives 19200 = 19200, so no total line appears.
            If TotalExempt > ExemptSP Then
                AddRow("  Total Exempt", , , TotalExempt, , , Line)
            End If
            AddRow("")
        End If

        sals += ",'Children Education Allowance'"
        CountStr = ""
        RowSalBasicAllowances = Nothing
        ' This block and the allowance blocks after it repeat the conveyance pattern: reset
        ' TotalExempt and i, print one employer line and one amount line per row, place the exempt
        ' amount by the single-row rule, and add a total line when there is more than one
        ' contributing row.
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Children Education Allowance'")
        i = 0
        Dim Months2 As Integer
        Dim Children As Integer
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Children Education Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months2 = drRow("Months").ToString
                Exempt = drRow("Exempt").ToString
                salvalue = drRow("SalAmount").ToString
                intTotal = drRow("SalTotal").ToString
                ' For children's allowances, the number of children is taken from the Remark
                ' column through Val. Non-numeric or empty text counts as 0.
                Children = Val(drRow("Remark").ToString)
                AddRow("     For " & Str(Children) & " children (Rs." & Str(salvalue) & " x" & Str(Months2) & " months)", intTotal)
                CountStr2 = "     Exempt upto Rs. 100 Per child per month for a maximum of 2 children"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr2, , , Exempt)
                Else
                    AddRow(CountStr2, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Children Hostel Expenditure Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Children Hostel Expenditure Allowance'")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Children Hostel Expenditure Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                ' In this block and most that follow, columns are assigned without ToString. A
                ' null column value cannot be converted to Integer or Double and will raise an
                ' error.
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                Children = Val(drRow("Remark").ToString)
                AddRow("     For " & Str(Children) & " children (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                ' The per-child limit appears only in the label text. The amount placed is the
                ' stored Exempt value, which this method does not recompute.
                CountStr = "     Exempt upto Rs. 300 Per child per month for a maximum of 2 children"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Counter-insurgency Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Counter-insurgency Allowance'")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Counter-insurgency Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                ' Each fixed-rate allowance prints its monthly limit as text only. The exempt
                ' figure always comes from the row's Exempt column.
                CountStr = "     Exempt upto Rs. 3900 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Highly Active Field Area Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Highly Active Field Area Allowance'")
        If RowSalBasicAllowances.Length > 0 Then

            TotalExempt = 0
            AddRow("• Highly Active Field Area Allowance [Sec. 10(14)]")
            i = 0
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                CountStr = "     Exempt upto Rs. 4200 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Island Duty Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Island Duty Allowance'")
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Island Duity Allowance [Sec. 10(14)]")
            i = 0
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                CountStr = "     Exempt upto Rs. 3250 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Transport Duty (monthly) Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Transport Duty (monthly) Allowance'")
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Transport Duty (monthly) Allowance [Sec. 10(14)]")
            i = 0
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                ' The label works out 70% of the monthly amount. For example, 12000 × 0.7 = 8400
                ' pm. The exempt amount placed is still the stored Exempt value.
                CountStr = "     Exempt: 70% of" & Str(salvalue) & " = " & Str(salvalue * 0.7) & " pm (maximum upto Rs. 10000 per month)"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Underground Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Underground Allowance'")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Underground Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months").ToString
                Exempt = drRow("Exempt").ToString
                salvalue = drRow("SalAmount").ToString
                intTotal = drRow("SalTotal").ToString
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                CountStr = "     Exempt upto Rs. 800 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Special Compensatory Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Special Compensatory Allowance'")
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Special Compensatory Allowance (Tribal/Schedule/Agency areas)[Sec. 10(14)]")
            i = 0
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                CountStr = "     Exempt upto Rs. 200 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Compensatory Field Area Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Compensatory Field Area Allowance'")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Compensatory Field Area Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                CountStr = "     Exempt upto Rs. 2600 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Compensatory Modified Field Area Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Compensatory Modified Field Area Allowance'")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• Compensatory Modified Field Area Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                CountStr = "     Exempt upto Rs. 1000 per month"
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'High altitude (uncongenial climate) Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='High altitude (uncongenial climate) Allowance'")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            TotalExempt = 0
            AddRow("• High altitude (uncongenial climate) Allowance [Sec. 10(14)]")
            For Each drRow In RowSalBasicAllowances
                Dim blnHeight As Boolean
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                ' The label chosen below depends on blnHeight, which is set on this line for every
                ' row.
                blnHeight = True
                AddRow("         (Rs." & Str(salvalue) & " x" & Str(Months) & " months)", intTotal)
                If blnHeight Then
                    CountStr = "       Exempt upto Rs. 1,600 per month (for altitude above 15,000 feet)"
                Else
                    CountStr = "       Exempt upto Rs. 1,060 per month (for altitude of 9,000 to 15,000 feet)"
                End If
                If TotalExempt = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                    AddRow(CountStr, , , Exempt)
                Else
                    AddRow(CountStr, , Exempt)
                End If

                TotalExempt = TotalExempt + Exempt

                i += 1
            Next
            If TotalExempt > Exempt Then
                AddRow("  Total Exempt", , , TotalExempt)
            End If
            AddRow("")
        End If
        CountStr = ""
        sals += ",'Entertainment Allowance'"
        RowSalBasicAllowances = Nothing
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails='Entertainment Allowance'")
        If RowSalBasicAllowances.Length > 0 Then
            ' Entertainment uses its own running total instead of TotalExempt, and the same
            ' single-row rule decides where each amount goes.
            Dim TotalEntertainment As Double
            TotalEntertainment = 0
            AddRow("• Entertainment Allowance [Sec. 16(ii)]")
            i = 0
            For Each drRow In RowSalBasicAllowances
                AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString))
                Months = drRow("Months")
                Exempt = drRow("Exempt")
                salvalue = drRow("SalAmount")
                intTotal = drRow("SalTotal")
                ' Only rows with a non-zero Exempt get the least-of-three breakdown. Rows with
                ' zero exempt show just the employer line.
                If Exempt <> 0 Then

                    AddRow(" " & i + 1 & ". From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString) & " for" & Str(Months) & " months")
                    AddRow("      Recd by Govt employee exempt to the extent of the least of the following:")
                    ' Monthly figures divide by Months. For example, 60000 over 12 months shows
                    ' 5000 received per month, and 20% gives 60000 × 0.2 / 12 = 1000. When Months
                    ' is zero these Double divisions yield Infinity or NaN rather than raising.
                    AddRow("        a. Entertainment allowance actually received", Str(salvalue / Months))
                    AddRow("        b. Rs. 5000 p.a. / 12 months", 5000 / 12)
                    AddRow("        c. 20% of Salary*", (salvalue * 0.2 / Months).ToString, , , Line)
                    ' The "being the least" figure shown is SalTotal divided by Months, formatted
                    ' to two decimals with grouping.
                    CountStr = "           i.e. Rs." & FormatNumber(intTotal / Months, 2, TriState.False, TriState.False, TriState.True) & " (being the least) x" & Str(Months) & " months"
                    If TotalEntertainment = 0 And i = (RowSalBasicAllowances.Length - 1) Then
                        AddRow(CountStr, , , Exempt)
                    Else
                        AddRow(CountStr, , Exempt)
                    End If
                End If
                ' Zero-exempt rows still go through this sum, but they add nothing. The final
                ' total line compares the sum with the last row's Exempt, in the same way as the
                ' other blocks.
                TotalEntertainment = TotalEntertainment + Exempt
                i += 1
            Next
            If TotalEntertainment > Exempt Then
                AddRow("  Total Exempt", , , TotalEntertainment)
            End If
            AddRow("")
        End If
        ' House Rent Allowance is added only to the exclusion list, because its detail was already
        ' printed from SalHRA above.
        sals += ",'House Rent Allowance'"
        RowSalBasicAllowances = Nothing
        ' The catch-all takes every remaining basic-allowance row with a positive Exempt whose
        ' SalDetails is not in the collected list, and prints one numbered line each with the
        ' stored exempt amount.
        RowSalBasicAllowances = dtSalBasicAllowances.Select("SalDetails NOT IN (" & sals & ") and Exempt>0")
        i = 0
        If RowSalBasicAllowances.Length > 0 Then
            For Each drRow In RowSalBasicAllowances
                CountStr = (i + 1).ToString & ". " & drRow("SalDetails").ToString & " From " & Connect.GetSqlvalue("SELECT EmployerName FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY & "' AND EmoloyerNo=" & drRow("EmployerId").ToString) & " Rs."
                AddRow(CountStr, , , drRow("Exempt").ToString)
                i += 1
            Next
        End If
        ' The grand total is summed from SalMain's AllowanceExempt rather than from the lines
        ' above. Without MySQL the value is converted to Float inside the SQL. With MySQL the
        ' plain SUM result is passed through Val, so a null sum becomes 0.
        If Not blnIsMySql Then
            AddRow("  Total Allowances exempt u/s 10", , , Connect.GetSqlvalue("SELECT SUM(convert(Float,AllowanceExempt)) FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"), , , 4)
        Else
            StrSql = "SELECT SUM(AllowanceExempt) FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            AddRow("  Total Allowances exempt u/s 10", , , Val(Connect.GetSqlvalue(StrSql).ToString), , , 4)
        End If
        ' The same SELECT that reloaded dtReport at the start is handed back with the table to
        ' Connect.UpdateDataSet. This must stay the last step so that every row added above is
        ' included.
        Connect.UpdateDataSet(StrSql2, dtReport)
    End Sub

End Class
