' Builds the salary-income section of a tax computation report for one assessee and assessment
' year, writing rows into a report table that is split into sections by Sec. It first deletes
' earlier Sec 102 and Sec 1 rows and loads the emptied Sec 1 set into dtReport. It then takes one
' of two paths: when SalaryForm16 has rows, it lists each employer with allowance details from
' SalAllow10 and Sal_17desc; otherwise it uses SalMain, SalPerk and SalBasicAllowances to show
' pension, perquisites, exemptions and deductions per employer. Both paths end with the income
' chargeable under Salaries and write dtReport back through UpdateDataSet. On the second path,
' exempt allowances can lead to a Sec 105 relief computation based on figures already shown on
' frmTaxDetail, followed by ReportAllowancesExemptUS10.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient



Partial Public Class clsSTIncome

    Private Shared Sub STIncomeSalary()

        ' Any runtime error jumps to ErrHandler, which logs and reports it and then leaves through
        ' ExitHere, so rows already deleted or saved before the failure stay as they are.
        On Error GoTo ErrHandler

        'Clean earlier summary report if generated before by another user
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        ' Sec 102 rows are removed on every run; the second path deletes them again at the end
        ' when no employer had exempt allowances.
        RunSql(StrSql)

        'FOR NEW REPORT METHOD
        Sec = 1

        'Clean earlier report data
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 1 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        RunSql(StrSql)


        'Open report table
        Dim rstQuery As String = "SELECT * FROM " & strReportTable & " WHERE Sec = 1 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
        dtReport.Clear()
        dtReport = GetTable(rstQuery)

        Dim dblSalIncome As Double, dblStdDeduction As Double
        Dim blnComp As Boolean

        ' blnEntAllow chooses between itemised allowance lines and single gross-salary lines; it
        ' stays False when the SalAllow option is missing or holds any text other than "True".
        Dim blnEntAllow As Boolean
        If dtOption.Select("KeyName = 'SalAllow'").Length > 0 Then
            If dtOption.Select("KeyName = 'SalAllow'")(0)("KeyValue").ToString = "True" Then
                blnEntAllow = True
            End If
        End If

        StrSql = "SELECT * FROM SalaryForm16 WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

        Dim dtEmp As DataTable = GetTable(StrSql)
        ' The Form 16 layout is used whenever SalaryForm16 has rows for this assessee and year;
        ' otherwise the Else branch builds the report from SalMain.
        If dtEmp.Rows.Count > 0 Then 'New Method starts from 2019-20
            ' Both detail tables are loaded once and then filtered per employer with
            ' DataTable.Select, instead of querying the database inside the loop.
            StrSql = "select * from SalAllow10 WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' Order by EmployerId"
            Dim dtAllow10 As DataTable = GetTable(StrSql)
            StrSql = "select * from Sal_17desc WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' Order by EmployerId,SalType"
            Dim Sal_17desc As DataTable = GetTable(StrSql)
            For i As Int16 = 0 To dtEmp.Rows.Count - 1
                strEmployerName = dtEmp.Rows(i)("EmployerName").ToString()
                If blnEntAllow = True Then
                    AddRow(" From " & dtEmp.Rows(i)("EmployerName").ToString, "", "", "", "", "", "", "")
                    ' Description rows are matched to the loop position plus one, so the first
                    ' Form 16 row picks EmployerId=1, the second EmployerId=2, and so on.
                    Dim dtDesc() As DataRow = Sal_17desc.Select("EmployerId=" & (i + 1).ToString & "")
                    If dtDesc.Length > 0 Then
                        For Each DRow As DataRow In dtDesc
                            AddRow("     " & DRow("AllowDesc").ToString, "", DRow("AllowAmount").ToString, "", "", "", "", "")
                        Next
                    End If
                Else
                    AddRow("Gross Salary From " & dtEmp.Rows(i)("EmployerName").ToString, "", dtEmp.Rows(i)("TotalSalary").ToString, "", "", "", "", "")
                End If
                ' Val returns 0 for blank or non-numeric text, so an empty AllowanceExempt column
                ' skips the whole exemption block.
                If Val(dtEmp.Rows(i)("AllowanceExempt").ToString) <> 0 Then
                    AddRow("Less: Allowances exempt u/s 10", "", "", "", "", "", "", "")
                    ' With a SrNo the exemption is itemised from SalAllow10 rows whose EmployerId
                    ' equals that SrNo; without one, a single line points to the enclosed Form 16.
                    If dtEmp.Rows(i)("SrNo").ToString <> "" Then
                        Dim dtRowsAllw10() As DataRow = dtAllow10.Select("EmployerId=" & dtEmp.Rows(i)("SrNo").ToString & "")
                        Dim iCount As Int16 = 0
                        For Each DRow As DataRow In dtRowsAllw10
                            ' A single allowance puts its amount in the third column; several are
                            ' numbered with amounts in the second column, and the last one also
                            ' carries the employer's total AllowanceExempt with Line for
                            ' underlining. For example, three allowances print as 1., 2. and 3.,
                            ' and the total appears on the third line.
                            If dtRowsAllw10.Length = 1 Then
                                AddRow("     " & DRow("AllowDesc").ToString, "", DRow("AllowAmount").ToString, "", "", "", "", "")
                            Else
                                If dtRowsAllw10.Length = iCount + 1 Then
                                    AddRow("     " & iCount + 1 & ". " & DRow("AllowDesc").ToString, DRow("AllowAmount").ToString, dtEmp.Rows(i)("AllowanceExempt").ToString, "", "", Line, "", "")
                                Else
                                    AddRow("     " & iCount + 1 & ". " & DRow("AllowDesc").ToString, DRow("AllowAmount").ToString, "", "", "", "", "", "")
                                End If
                            End If
                            iCount += 1
                        Next
                    Else
                        AddRow("Less: Allowances exempt u/s 10 (As per Form No. 16 Enclosed)", "", dtEmp.Rows(i)("AllowanceExempt").ToString, "", "", "", "", "")
                    End If

                End If


                If Val(dtEmp.Rows(i)("EntertainmentAllow").ToString) <> 0 Then
                    AddRow("Less: Entertainment Allowance u/s 16(ii)", "", dtEmp.Rows(i)("EntertainmentAllow").ToString, "", "", "", "", "")
                End If

                If Val(dtEmp.Rows(i)("ProfTax").ToString) <> 0 Then
                    AddRow("Less: Professional Tax u/s 16(iii)", "", dtEmp.Rows(i)("ProfTax").ToString, "", "", "", "", "")
                End If

                ' dblStdDeduction is overwritten on each pass, so after the loop it holds the
                ' Relief89 value of the last employer row, while dblSalIncome adds up SalaryIncome
                ' over all employers.
                dblStdDeduction = Val(dtEmp.Rows(i)("Relief89").ToString)
                dblSalIncome = dblSalIncome + Val(dtEmp.Rows(i)("SalaryIncome"))
                ' A per-employer subtotal appears only in the itemised layout when there is more
                ' than one employer.
                If blnEntAllow = True And dtEmp.Rows.Count > 1 Then
                    AddRow(" Total Salary ", "", dtEmp.Rows(i)("SalaryIncome").ToString, "", "", 4, "", "")
                End If
            Next
            ' strAY is compared as text; "2020-21" >= "2019-20" is True and "2018-19" is False,
            ' because all years share the same format. When the year or amount does not qualify,
            ' the deduction is set to zero so the final line is just the salary sum, e.g. 500000 +
            ' 300000 - 50000 = 750000 when it does qualify.
            If strAY >= "2019-20" And dblStdDeduction > 0 Then
                AddRow("Less: Standard deduction u/s 16(ia)", "", dblStdDeduction, "", "", Line, "", "")
            Else
                dblStdDeduction = 0
            End If
            AddRow("Income chargeable under the head 'Salaries'", "", "", dblSalIncome - dblStdDeduction, "", "", "", "")

            UpdateDataSet(rstQuery, dtReport)

        Else

            ' In this path the chargeable figure comes from TotalTaxableSal summed over the
            ' employers, not from the balances printed line by line.
            Dim dblTaxableSalary As Double = 0

            StrSql = "SELECT * FROM SalPerk WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"

            Dim dtPension As DataTable = GetTable(StrSql)

            StrSql = "SELECT * FROM SalBasicAllowances WHERE AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dtBasicAllowances As DataTable = GetTable(StrSql)

            StrSql = "SELECT * FROM SalMain WHERE AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' "
            ' dtEmp is reused here to hold SalMain rows, one per employer.
            dtEmp.Clear()

            dtEmp = New DataTable
            dtEmp = GetTable(StrSql)

            Dim dblStdDeduction16 As Double = 0
            If dtEmp.Rows.Count > 0 Then
                ' Only the first SalMain row supplies StandardDed, so the deduction is applied
                ' once for the whole assessee rather than per employer.
                dblStdDeduction16 = Val(dtEmp.Rows(0)("StandardDed").ToString)
            End If
            Dim dblTotalGrossSalary As Double

            For i As Integer = 0 To dtEmp.Rows.Count - 1
                Dim dblPension As Double = 0
                Dim dblNewGossSalary As Double
                ' Pension rows are matched on the EmoloyerNo column, and PensionAmt is summed
                ' across every matching SalPerk row.
                Dim dtPensionRows() As DataRow = dtPension.Select("EmployerId = " & dtEmp.Rows(i)("EmoloyerNo").ToString & "")
                If dtPensionRows.Length > 0 Then
                    For Each dr As DataRow In dtPensionRows
                        dblPension = dblPension + Val(dr("PensionAmt").ToString)
                    Next
                End If

                ' The detailed layout is used when there is pension or perquisite income. The
                ' salary line shows BasicAndAllo less pension and appears only when that
                ' difference is positive; e.g. 600000 and 100000 give a salary of 500000 and a
                ' pension of 100000.
                If Val(dblPension) > 0 Or Val(dtEmp.Rows(i)("Perquisite").ToString) > 0 Then
                    If Val(dtEmp.Rows(i)("BasicAndAllo").ToString) - Val(dblPension) > 0 Then
                        If Not blnEntAllow Then
                            AddRow("• Salary From " & dtEmp.Rows(i)("EmployerName").ToString, Val(dtEmp.Rows(i)("BasicAndAllo").ToString) - Val(dblPension), "", "", "", "", "", "")
                            strEmployerName = dtEmp.Rows(i)("EmployerName").ToString()
                        Else
                            ' In the itemised layout only non-exempt components (Exempt=0) are
                            ' listed, using their NetSalary amounts.
                            Dim DtBasAllrows() As DataRow = dtBasicAllowances.Select("EmployerId = " & dtEmp.Rows(i)("EmoloyerNo").ToString & " and Exempt=0")
                            If DtBasAllrows.Length > 0 Then
                                AddRow("• Salary From " & dtEmp.Rows(i)("EmployerName").ToString, "", "", "", "", "", "", "")
                                For Each dr As DataRow In DtBasAllrows
                                    AddRow(" " & dr("SalDetails").ToString, dr("NetSalary").ToString, "", "", "", "", "", "")
                                Next
                            End If
                        End If
                    End If
                    ' dblTotalGrossSalary is declared outside the loop and only added to, so each
                    ' Gross Salary line is a running total over the employers processed so far.
                    dblTotalGrossSalary += Val(dtEmp.Rows(i)("BasicAndAllo").ToString)
                    If Val(dblPension) > 0 Then
                        ' When BasicAndAllo is entirely pension, the pension gets its own bulleted
                        ' heading; otherwise it is an indented line under the salary.
                        If Val(dtEmp.Rows(i)("BasicAndAllo").ToString) - Val(dblPension) = 0 Then
                            AddRow("• Pension from " & dtEmp.Rows(i)("EmployerName").ToString, dblPension, "", "", "", "", "", "")
                        Else
                            AddRow("  Pension ", dblPension, "", "", "", "", "", "")
                        End If

                    End If
                    If Val(dtEmp.Rows(i)("Perquisite").ToString) > 0 Then
                        AddRow("  ADD:  Value of Perquisites u/s 17(2) (As Per Annexure A)", Val(dtEmp.Rows(i)("Perquisite").ToString), "", "", "", "", "", "")
                        dblTotalGrossSalary += Val(dtEmp.Rows(i)("Perquisite").ToString)
                    End If
                    ' The last row of dtReport gets Line in Und1, so the underline sits just above
                    ' the Gross Salary total.
                    dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                    AddRow("  Gross Salary", "", dblTotalGrossSalary.ToString, "", "", "", "", "")

                    dblNewGossSalary = dblTotalGrossSalary
                Else
                    ' Without pension or perquisites, one gross line is shown; in the itemised
                    ' layout with several components, each SalTotal is listed and the last row
                    ' takes the underline and the BasicAndAllo total in Col2.
                    If Not blnEntAllow Then
                        AddRow("• Gross Salary From " & dtEmp.Rows(i)("EmployerName").ToString, "", Val(dtEmp.Rows(i)("BasicAndAllo").ToString).ToString, "", "", "", "", "")
                    Else
                        Dim DtBasAllrows() As DataRow = dtBasicAllowances.Select("EmployerId = " & dtEmp.Rows(i)("EmoloyerNo").ToString & "")
                        If DtBasAllrows.Length = 1 Then
                            AddRow("• Gross Salary From " & dtEmp.Rows(i)("EmployerName").ToString, "", Val(dtEmp.Rows(i)("BasicAndAllo").ToString).ToString, "", "", "", "", "")
                        Else
                            For Each dr As DataRow In DtBasAllrows
                                AddRow(" " & dr("SalDetails").ToString, dr("SalTotal").ToString, "", "", "", "", "", "")
                            Next
                            dtReport.Rows(dtReport.Rows.Count - 1)("Und1") = Line
                            dtReport.Rows(dtReport.Rows.Count - 1)("Col2") = Val(dtEmp.Rows(i)("BasicAndAllo").ToString).ToString
                        End If
                    End If
                    dblNewGossSalary = Val(dtEmp.Rows(i)("BasicAndAllo").ToString)
                End If
                ' blnComp records that at least one employer had exempt allowances, which later
                ' enables the compensation section and the allowance annexure. The exemption line
                ' is underlined only when no entertainment line follows, so the rule always sits
                ' just above Balance.
                If Val(dtEmp.Rows(i)("AllowanceExempt").ToString) <> 0 Then
                    blnComp = True
                    If Val(dtEmp.Rows(i)("AllowanceExempt").ToString) <> 0 And Val(dtEmp.Rows(i)("EntAllowances").ToString) = 0 Then
                        AddRow("  Less: Allowances exempt u/s 10 (As Per Annexure B)", "", Val(dtEmp.Rows(i)("AllowanceExempt").ToString), "", "", Line, "", "")
                    Else
                        AddRow("  Less: Allowances exempt u/s 10 (As Per Annexure B)", "", Val(dtEmp.Rows(i)("AllowanceExempt").ToString), "", "", "", "", "")
                    End If
                    dblNewGossSalary = dblNewGossSalary - Val(dtEmp.Rows(i)("AllowanceExempt").ToString)
                End If
                If Val(dtEmp.Rows(i)("EntAllowances").ToString) <> 0 Then
                    AddRow("  Less: Entertainment Allowance u/s 16(ii)", "", Val(dtEmp.Rows(i)("EntAllowances").ToString), "", "", Line, "", "")
                    dblNewGossSalary = dblNewGossSalary - Val(dtEmp.Rows(i)("EntAllowances").ToString)
                End If
                ' Balance appears only when something was subtracted; e.g. gross 600000, exempt
                ' 20000 and entertainment 5000 give 575000.
                If Val(dtEmp.Rows(i)("EntAllowances").ToString) <> 0 Or Val(dtEmp.Rows(i)("AllowanceExempt").ToString) <> 0 Then
                    AddRow("  Balance", "", dblNewGossSalary, "", "", "", "", "")
                End If
                ' Professional tax is underlined only when no standard-deduction line will follow
                ' it.
                If Val(dtEmp.Rows(i)("ProfTax").ToString) <> 0 Then
                    If dblStdDeduction16 > 0 Then
                        AddRow("  Less: Professional Tax u/s 16(iii)", "", Val(dtEmp.Rows(i)("ProfTax").ToString), "", "", "", "", "")
                    Else
                        AddRow("  Less: Professional Tax u/s 16(iii)", "", Val(dtEmp.Rows(i)("ProfTax").ToString), "", "", Line, "", "")
                    End If
                End If
                dblTaxableSalary += Val(dtEmp.Rows(i)("TotalTaxableSal").ToString)
            Next

            ' For Non-Resident and R-NOR assessees, only the first NonTaxableSalary row is read,
            ' and its description and amount are added as a line. The year is passed as the @AY
            ' parameter.
            If strResStatus = "Non-Resident" Or strResStatus = "R-NOR" Then 'negative allowance
                'Checking Non Taxable Salary Desc and Amt
                If cnTPIT.State <> ConnectionState.Open Then
                    cnTPIT.Open()
                End If
                StrSql = "Select * From NonTaxableSalary where AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY"
                Dim strNonTaxableDesc As String
                Dim strNonTaxableAmt As String

                ' blnIsMySql picks SQL Server or MySQL; both branches run the same query and close
                ' their connection after reading.
                If blnIsMySql = False Then
                    Dim cmdNonTaxableSal As SqlCommand = New SqlCommand(StrSql, cnTPIT)
                    cmdNonTaxableSal.Parameters.AddWithValue("@AY", strAY.ToString)

                    Dim drNonTaxableSal As SqlDataReader = cmdNonTaxableSal.ExecuteReader()

                    If drNonTaxableSal.HasRows Then
                        drNonTaxableSal.Read()
                        strNonTaxableDesc = drNonTaxableSal("NonTaxableDesc").ToString
                        strNonTaxableAmt = drNonTaxableSal("NonTaxableAmt").ToString
                    End If
                    drNonTaxableSal.Close()
                    cnTPIT.Close()
                Else
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdNonTaxableSal As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
                    cmdNonTaxableSal.Parameters.AddWithValue("@AY", strAY.ToString)

                    Dim drNonTaxableSal As MySqlDataReader = cmdNonTaxableSal.ExecuteReader()

                    If drNonTaxableSal.HasRows Then
                        drNonTaxableSal.Read()
                        strNonTaxableDesc = drNonTaxableSal("NonTaxableDesc").ToString
                        strNonTaxableAmt = drNonTaxableSal("NonTaxableAmt").ToString
                    End If
                    drNonTaxableSal.Close()
                    cnTPITMysql.Close()
                End If
                ' When no row was found, the description was never assigned and no line is added.
                If strNonTaxableDesc <> "" Then
                    AddRow(strNonTaxableDesc, "", strNonTaxableAmt, "", "", "", "", "")
                End If
            End If
            ' This is the same year and amount test as on the Form 16 path, applied to the
            ' StandardDed value.
            If strAY >= "2019-20" And dblStdDeduction16 > 0 Then
                AddRow("  Less: Standard deduction u/s 16(ia)", "", dblStdDeduction16, "", "", Line, "", "")
            Else
                dblStdDeduction16 = 0
            End If

            AddRow("Income chargeable under the head 'Salaries'", "", "", dblTaxableSalary - dblStdDeduction16, "", "", "", "")

            ' The Sec 1 rows are saved before dtReport is reloaded for Sec 105 below.
            UpdateDataSet(rstQuery, dtReport)

            dtEmp.Dispose()

            If blnComp = True Then
                ' The Compensation flag is read from the first SalPerk row only, as text converted
                ' with CBool.
                If CBool(dtPension.Rows(0)("Compensation").ToString) = True Then 'Compensation received

                    'FOR NEW REPORT METHOD
                    rstQuery = "SELECT * FROM " & strReportTable & " WHERE Sec = 105 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
                    dtReport.Clear()
                    dtReport = GetTable(rstQuery)
                    Sec = 105
                    Dim dblTotalAmt As Double, dblTotalTaxList As Double, dblTaxPayable As Double
                    ' Amount received is gratuity, VRS and pension summed over all SalPerk rows.
                    For i As Integer = 0 To dtPension.Rows.Count - 1
                        dblTotalAmt = dblTotalAmt + Val(dtPension.Rows(i)("GratuityRec").ToString) + Val(dtPension.Rows(i)("VRSAmt").ToString) + Val(dtPension.Rows(i)("PensionAmt").ToString)
                    Next

                    AddRow("Compensation / Gratuity Received", dblTotalAmt, "", "", "", "", "", "")

                    dblTotalAmt = 0
                    For i As Integer = 0 To dtPension.Rows.Count - 1
                        ' The exempt amount adds arrears, arrears to GPF and exempt pension, half
                        ' of PenCommutedNGovt and a third of PensionGratuity, rounding after each
                        ' row. For example, 10000 commuted and 30000 gratuity give 5000 + 10000 =
                        ' 15000.
                        dblTotalAmt = Math.Round(dblTotalAmt + Val(dtPension.Rows(i)("TotArrears").ToString) + Val(dtPension.Rows(i)("ArrearsToGPF").ToString) + Val(dtPension.Rows(i)("PenExempt").ToString) + Val(dtPension.Rows(i)("PenCommutedNGovt").ToString) / 2 + Val(dtPension.Rows(i)("PensionGratuity").ToString) / 3)
                    Next
                    AddRow("Less: Exempt u/s 10", dblTotalAmt, "", "", Line, "", "", "")

                    ' Rows are ordered by TaxableAY; dblTotalTaxList keeps the value from the last
                    ' row read, while dblTaxPayable sums TotTaxableComp over all rows.
                    StrSql = "select TotTaxableCompensation,TotTaxableComp from SalCompensation where AssesseeNo=" & intAssesseeNo.ToString & " and AY=@AY order by TaxableAY"

                    If blnIsMySql = False Then 'SQL
                        If cnTPIT.State <> ConnectionState.Open Then
                            cnTPIT.Open()
                        End If
                        Dim cmdDesc As SqlCommand = New SqlCommand(StrSql, cnTPIT)
                        cmdDesc.Parameters.AddWithValue("@AY", strAY)

                        Dim drSource As SqlDataReader = cmdDesc.ExecuteReader()

                        If drSource.HasRows Then
                            Do While drSource.Read() 'just additions
                                dblTotalTaxList = Val(drSource("TotTaxableCompensation").ToString)
                                dblTaxPayable += Val(drSource("TotTaxableComp").ToString)
                            Loop
                        End If
                        drSource.Close()
                        cnTPIT.Close()
                    Else 'MySql
                        If cnTPITMysql.State <> ConnectionState.Open Then
                            cnTPITMysql.Open()
                        End If
                        Dim mCmdDesc As MySqlCommand = New MySqlCommand(StrSql, cnTPITMysql)
                        mCmdDesc.Parameters.AddWithValue("@AY", strAY)

                        Dim mDrSource As MySqlDataReader = mCmdDesc.ExecuteReader()

                        If mDrSource.HasRows Then
                            Do While mDrSource.Read() 'just additions
                                dblTotalTaxList = Val(mDrSource("TotTaxableCompensation").ToString)
                                dblTaxPayable += Val(mDrSource("TotTaxableComp").ToString)
                            Loop
                        End If
                        mDrSource.Close()
                        cnTPITMysql.Close()
                    End If

                    AddRow("Taxable compensation / gratuity", dblTotalTaxList, "", "", "", "", "", "")
                    ' Income excluding compensation is ReturnedIncome plus LTCGAfterSetOff less
                    ' the taxable compensation; e.g. 1000000 + 0 - 200000 = 800000.
                    AddRow("Income excluding compensation / gratuity", Val(dtTaxDetails.Rows(0)("ReturnedIncome").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString) - dblTotalTaxList, "", "", Line, "", "", "")

                    AddRow("Total income (including taxable compensation / gratuity)", Val(dtTaxDetails.Rows(0)("ReturnedIncome").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString), "", "", "", "", "", "")
                    ' Tax figures are read from text boxes on frmTaxDetail, so that form must
                    ' already hold the computed tax before this runs.
                    AddRow("Tax on total income", Val(frmTaxDetail.txtTaxOnReturnedIncome.Text), "", "", "", "", "", "")

                    AddRow("Rebate u/s 87A", Val(frmTaxDetail.txtRebate88.Text), "", "", Line, "", "", "")
                    AddRow("Tax after rebate", Val(frmTaxDetail.txtTaxAftRebate.Text), "", "", "", "", "", "")
                    AddRow("Add: Surcharge", Val(frmTaxDetail.txtSC.Text), "", "", Line, "", "", "")
                    AddRow("Add: Education Cess", Val(frmTaxDetail.txtCess.Text), "", "", Line, "", "", "")

                    AddRow("Total Tax", Val(frmTaxDetail.txtTaxPlusCess.Text), "", "", "", "", "", "")
                    ' The label shows the dtTaxDetails income, but the percentage divides
                    ' txtTaxPlusCess by txtIncome plus txtLTCG from the form. For example, a tax
                    ' of 100000 on 1000000 gives 10.00%, and 200000 of compensation then gives a
                    ' tax of 20000.
                    AddRow("Average rate of tax (" & Val(frmTaxDetail.txtTaxPlusCess.Text).ToString & " / " & (Val(dtTaxDetails.Rows(0)("ReturnedIncome").ToString) + Val(dtTaxDetails.Rows(0)("LTCGAfterSetOff").ToString)).ToString & " * 100 ) =  " & Format(Val(frmTaxDetail.txtTaxPlusCess.Text) / (Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)) * 100, "0.00").ToString & "%", "", "", "", "", "", "", "")
                    Dim dblAvgrRateTax As Double = ((Val(frmTaxDetail.txtTaxPlusCess.Text) / (Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)) * 100))
                    AddRow("Tax on compensation / gratuity by applying average rate of tax", "", "", "", "", "", "", "")
                    AddRow("   " & dblTotalTaxList.ToString & " X " & Format(dblAvgrRateTax, "0.00") & " % ", (Math.Round((dblTotalTaxList * dblAvgrRateTax / 100))), "", "", "", "", "", "")

                    ' The worksheet tax comes from the summed SalCompensation rows, and the relief
                    ' figure is taken directly from frmTaxDetail.dblReliefForCompensation.
                    AddRow("Less: Tax payable by applying average rate of tax (as per worksheet)", dblTaxPayable, "", "", Line, "", "", "")

                    AddRow("Relief under section 89", frmTaxDetail.dblReliefForCompensation, "", "", "", "", "", "")
                    UpdateDataSet(rstQuery, dtReport)
                End If
                ' The allowance annexure is produced whenever blnComp is set, whether or not the
                ' compensation flag was true.
                ReportAllowancesExemptUS10(dtPension, dtBasicAllowances)
            Else
                'Clean earlier summary report if generated before
                StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "';"
                RunSql(StrSql)

            End If

            dtPension.Dispose()
            dtBasicAllowances.Dispose()

        End If
' The normal exit and the error handler both leave through here, so the handler's Resume returns
' control to a single exit point.
ExitHere:
        Exit Sub
ErrHandler:
        LogError("clsSTIncome - STIncomeSalary()")
        ReportErrors()
        Resume ExitHere
    End Sub
End Class
