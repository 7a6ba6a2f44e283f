' Builds the salary section of a tax computation report for the current assessee and assessment
' year, working through shared report state: it deletes the old section rows, reloads the empty
' section into dtReport, appends rows with AddRow and saves them with UpdateDataSet. The data
' source is chosen by whether SalaryForm16 rows exist. If they do, a per-employer summary is
' printed. If not, detailed SalMain, SalPerk and SalBasicAllowances data build gross salary,
' exemptions and deductions for each employer. In that detailed path, when any employer had exempt
' allowances, a compensation and gratuity relief worksheet is also written under section 105,
' using tax figures read from frmTaxDetail.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class clsSTIncome


#Region "Sal / Fam Pension "

    Private Shared Sub STIncomeSalary()
        Dim blnShowAllowExp As Boolean

        ' Section 102 rows are cleared first, so a run that produces no exempt-allowance detail
        ' leaves no stale rows from an earlier run.
        BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "'"
        RunSql(BriteRexMain.StrSql)

        ' Sec is set to 1 before any rows are built, matching the Sec = 1 rows that are deleted
        ' and reloaded just below.
        Sec = 1
        Dim dblTotSal As Double
        Dim rsIncome As Boolean

        ' The order is delete, then select the now-empty section into dtReport to get its schema,
        ' then append rows, then save with UpdateDataSet using the same StrSelect.
        BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 1 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "'"
        RunSql(BriteRexMain.StrSql)
        Dim StrSelect As String = "SELECT * FROM " & BriteRexMain.strReportTable & " WHERE Sec = 1 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "'"

        dtReport.Clear()
        ' dtReport is shared class state. Every AddRow call below appends to whatever table it
        ' points to at that moment.
        dtReport = GetTable(StrSelect)
        'load income details from database table
        If BriteRexMain.dtOption.Select("KeyName = 'SalAllow'").Length > 0 Then
            ' The itemised allowance breakdown is shown only when the SalAllow option's KeyValue
            ' is exactly the text "True". A missing option leaves blnShowAllowExp False.
            If BriteRexMain.dtOption.Select("KeyName = 'SalAllow'")(0).Item("KeyValue").ToString = "True" Then
                blnShowAllowExp = True
            End If
        End If

        BriteRexMain.StrSql = "SELECT * FROM SalaryForm16 WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' Order by SrNo"
        Dim dtMain As DataTable = GetTable(BriteRexMain.StrSql)
        ' SalaryForm16 rows take priority. The detailed SalMain path in the Else branch runs only
        ' when no Form 16 summary rows exist for this assessee and year.
        If dtMain.Rows.Count > 0 Then

            '1.a Get Data From SalAllow10 Table
            BriteRexMain.StrSql = "select * from SalAllow10 WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' Order by EmployerId"
            Dim dtAllow10 As DataTable = GetTable(BriteRexMain.StrSql)

            'Get Data From Sal_17desc Table
            BriteRexMain.StrSql = "select * from Sal_17desc WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' Order by EmployerId,SalType"
            Dim dtSalAllow As DataTable = GetTable(BriteRexMain.StrSql)
            Dim dblRelief89 As Double 'For Relief u/s 89
            ' Each SalaryForm16 row is one employer. Rows come back ordered by SrNo.
            For i As Int16 = 0 To dtMain.Rows.Count - 1 'For More than one Employer
                strEmployerName = dtMain.Rows(i).Item("EmployerName").ToString
                If blnShowAllowExp Then

                    AddRow(" From " & dtMain.Rows(i).Item("EmployerName").ToString, "", "", "", "", "", "", "")

                    ' Sal_17desc items are matched by position, with EmployerId = i + 1, while
                    ' exempt allowances further down are matched by the row's SrNo value.
                    Dim drSaAllow() As DataRow = dtSalAllow.Select("EmployerId=" & (i + 1).ToString & "")
                    If drSaAllow.Length > 0 Then
                        Dim j As Int16 = 0
                        For Each dr As DataRow In drSaAllow
                            ' A single item is printed without a number. With two or more items
                            ' they are numbered 1., 2., and so on, and the last one is followed by
                            ' an underlined Gross Salary row taken from TotalSalary. A lone item
                            ' gets no Gross Salary row.
                            If drSaAllow.Length = 1 Then
                                AddRow("     " & dr.Item("AllowDesc").ToString, "", dr.Item("AllowAmount").ToString, "", "", "", "", "")
                            ElseIf drSaAllow.Length = j + 1 Then
                                AddRow("     " & j + 1 & ". " & dr.Item("AllowDesc").ToString, "", dr.Item("AllowAmount").ToString, "", "", "", "", "")
                                AddRow("• Gross Salary ", "", dtMain.Rows(i).Item("TotalSalary").ToString, "", "", Line, "", "")
                            Else
                                AddRow("     " & j + 1 & ". " & dr.Item("AllowDesc").ToString, "", dr.Item("AllowAmount").ToString, "", "", "", "", "")
                            End If
                            j += 1
                        Next
                    End If
                Else
                    AddRow("Gross Salary From " & dtMain.Rows(i).Item("EmployerName").ToString, "", dtMain.Rows(i).Item("TotalSalary").ToString, "", "", "", "", "")
                End If

                ' Val turns empty or non-numeric text into 0, so these rows appear only for real
                ' nonzero amounts.
                If Not Val(dtMain.Rows(i).Item("AllowanceExempt").ToString) = 0 Then
                    AddRow("Less: Allowances exempt u/s 10", "", "", "", "", "", "", "")
                    ' With a SrNo, each SalAllow10 item is listed. Otherwise a single line refers
                    ' to the enclosed Form 16.
                    If Not dtMain.Rows(i).Item("SrNo").ToString = "" Then
                        Dim drSaAllow() As DataRow = dtAllow10.Select("EmployerId=" & dtMain.Rows(i).Item("SrNo").ToString & "")
                        Dim j As Int16 = 0
                        For Each dr As DataRow In drSaAllow
                            If drSaAllow.Length = 1 Then
                                AddRow("     " & dr.Item("AllowDesc").ToString, "", dr.Item("AllowAmount").ToString, "", "", "", "", "")
                            ElseIf drSaAllow.Length = j + 1 Then
                                ' With several exempt items, each amount goes in the first amount
                                ' column, and the last row also carries the employer's total
                                ' AllowanceExempt in the next column, underlined. A single item
                                ' puts its amount straight in that next column.
                                AddRow("     " & j + 1 & ". " & dr.Item("AllowDesc").ToString, dr.Item("AllowAmount").ToString, dtMain.Rows(i).Item("AllowanceExempt").ToString, "", "", Line, "", "")
                            Else
                                AddRow("     " & j + 1 & ". " & dr.Item("AllowDesc").ToString, dr.Item("AllowAmount").ToString, "", "", "", "", "", "")
                            End If
                            j += 1
                        Next
                    Else
                        AddRow("Less: Allowances exempt u/s 10 (As per Form No. 16 Enclosed)", "", dtMain.Rows(i).Item("AllowanceExempt").ToString, "", "", "", "", "")
                    End If
                End If
                If Not Val(dtMain.Rows(i).Item("EntertainmentAllow").ToString) = 0 Then AddRow("Less: Entertainment Allowance u/s 16(ii)", "", dtMain.Rows(i).Item("EntertainmentAllow").ToString, "", "", "", "", "")
                If Not Val(dtMain.Rows(i).Item("ProfTax").ToString) = 0 Then AddRow("Less: Professional Tax u/s 16(iii)", "", dtMain.Rows(i).Item("ProfTax").ToString, "", "", "", "", "")
                'Relief u/s 89
                dblRelief89 = Val(dtMain.Rows(i).Item("Relief89").ToString)
                ' The chargeable total adds each employer's SalaryIncome as stored. It is not
                ' recomputed from the rows printed above.
                dblTotSal += Val(dtMain.Rows(i).Item("SalaryIncome"))
                ' A per-employer Total Salary row is printed only in itemised mode with more than
                ' one employer.
                If blnShowAllowExp And dtMain.Rows.Count > 1 Then
                    AddRow(" Total Salary ", "", dtMain.Rows(i).Item("SalaryIncome").ToString, "", "", 4, "", "")
                End If
            Next

            'Relief u/s 89
            If BriteRexMain.strAY >= "2019-20" And dblRelief89 > 0 Then
                AddRow("Less: Standard deduction u/s 16(ia)", "", dblRelief89, "", "", Line, "", "")
            Else
                dblRelief89 = 0
            End If

            ' Example: two employers with SalaryIncome 400000 and 300000, and a last Relief89 of
            ' 50000, give 700000 - 50000 = 650000.
            AddRow("Income chargeable under the head 'Salaries'", "", "", dblTotSal - dblRelief89, "", "", "", "")
            ShowHRACalculationOnSOI()
            ' This saves the section 1 rows built above. HRA rows from ShowHRACalculationOnSOI are
            ' added to dtReport before the save.
            UpdateDataSet(StrSelect, dtReport)
        Else


            ' dblGross is the running balance for the current employer after exempt and
            ' entertainment allowances, printed as the Balance row.
            Dim dblGross As Double = 0
            BriteRexMain.StrSql = "SELECT * FROM SalPerk WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "'"
            Dim dtPerk As DataTable = GetTable(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "SELECT * FROM SalBasicAllowances WHERE AssesseeNo =" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "'"
            Dim dtBasicAllow As DataTable = GetTable(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "SELECT * FROM SalMain WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY & "' "
            dtMain.Clear()
            dtMain = New DataTable
            dtMain = GetTable(BriteRexMain.StrSql)
            ' The standard deduction is taken once, from the first SalMain row only.
            Dim dblStandardDed As Double = 0
            Dim dblBasicSal As Double = 0
            If dtMain.Rows.Count > 0 Then
                dblStandardDed = Val(dtMain.Rows(0).Item("StandardDed").ToString)
            End If

            ' In this path each SalMain row is one employer. SalPerk and SalBasicAllowances rows
            ' are linked through EmoloyerNo.
            For i As Integer = 0 To dtMain.Rows.Count - 1

                'For Pension 
                Dim drDetails() As DataRow = dtPerk.Select("EmployerId = " & dtMain.Rows(i).Item("EmoloyerNo").ToString & "")
                ' s totals the PensionAmt of every SalPerk row for this employer.
                Dim s As Double = 0
                If drDetails.Length > 0 Then
                    For Each dr As DataRow In drDetails
                        s += Val(dr.Item("PensionAmt").ToString)
                    Next
                End If
                ' When there is pension or perquisite income, salary, pension and perquisites are
                ' shown as separate lines and then a Gross Salary subtotal. Otherwise a single
                ' Gross Salary line is printed.
                If Val(s) > 0 Or Val(dtMain.Rows(i).Item("Perquisite").ToString) > 0 Then
                    If (Val(dtMain.Rows(i).Item("BasicAndAllo").ToString) - Val(s)) > 0 Then
                        If blnShowAllowExp = False Then
                            AddRow("• Salary From " & dtMain.Rows(i).Item("EmployerName").ToString, Val(dtMain.Rows(i).Item("BasicAndAllo").ToString) - Val(s), "", "", "", "", "", "")
                            strEmployerName = dtMain.Rows(i).Item("EmployerName").ToString
                        Else
                            ' In itemised mode only non-exempt components (Exempt=0) are listed,
                            ' with their NetSalary values.
                            Dim drDetails1() As DataRow = dtBasicAllow.Select("EmployerId = " & dtMain.Rows(i).Item("EmoloyerNo").ToString & " and Exempt=0")
                            If drDetails1.Length > 0 Then
                                AddRow("• Salary From " & dtMain.Rows(i).Item("EmployerName").ToString, "", "", "", "", "", "", "")
                                For Each dr As DataRow In drDetails1
                                    AddRow(" " & dr.Item("SalDetails").ToString, dr.Item("NetSalary").ToString, "", "", "", "", "", "")
                                Next
                            End If
                        End If
                    End If

                    ' dblBasicSal is declared outside the loop and never reset, so each Gross
                    ' Salary figure is cumulative over the employers processed so far in this
                    ' branch.
                    dblBasicSal = dblBasicSal + Val(dtMain.Rows(i).Item("BasicAndAllo").ToString)
                    If Val(s) > 0 Then
                        If Val(dtMain.Rows(i).Item("BasicAndAllo").ToString) - Val(s) = 0 Then
                            AddRow("• Pension from " & dtMain.Rows(i).Item("EmployerName").ToString, s, "", "", "", "", "", "")
                        Else
                            AddRow("  Pension ", s, "", "", "", "", "", "")
                        End If
                    End If
                    If Val(dtMain.Rows(i).Item("Perquisite").ToString) > 0 Then
                        AddRow("  ADD:  Value of Perquisites u/s 17(2) (As Per Annexure A)", Val(dtMain.Rows(i).Item("Perquisite").ToString), "", "", "", "", "", "")
                        dblBasicSal += Val(dtMain.Rows(i).Item("Perquisite").ToString)
                    End If

                    ' This underlines the last row added for the employer (perquisite, pension or
                    ' salary line), which sits just above the Gross Salary subtotal.
                    dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                    AddRow("  Gross Salary", "", dblBasicSal.ToString, "", "", "", "", "")

                    dblGross = dblBasicSal
                Else

                    If blnShowAllowExp = False Then
                        AddRow("• Gross Salary From " & dtMain.Rows(i).Item("EmployerName").ToString, "", Val(dtMain.Rows(i).Item("BasicAndAllo").ToString).ToString, "", "", "", "", "")
                    Else
                        Dim drDetails1() As DataRow = dtBasicAllow.Select("EmployerId = " & dtMain.Rows(i).Item("EmoloyerNo").ToString & "")
                        ' A single component prints as one Gross Salary line. Several components
                        ' are listed, and the last one is underlined and given the employer's
                        ' BasicAndAllo total in Col2.
                        If drDetails1.Length = 1 Then
                            AddRow("• Gross Salary From " & dtMain.Rows(i).Item("EmployerName").ToString, "", Val(dtMain.Rows(i).Item("BasicAndAllo").ToString).ToString, "", "", "", "", "")
                        Else
                            For Each dr As DataRow In drDetails1
                                AddRow(" " & dr.Item("SalDetails").ToString, dr.Item("SalTotal").ToString, "", "", "", "", "", "")
                            Next
                            dtReport.Rows(dtReport.Rows.Count - 1).Item("Und1") = Line
                            dtReport.Rows(dtReport.Rows.Count - 1).Item("Col2") = Val(dtMain.Rows(i).Item("BasicAndAllo").ToString).ToString
                        End If

                    End If
                    dblGross = Val(dtMain.Rows(i).Item("BasicAndAllo").ToString)
                End If

                If Not Val(dtMain.Rows(i).Item("AllowanceExempt").ToString) = 0 Then
                    ' rsIncome records that at least one employer had exempt allowances. That
                    ' decides below whether the compensation worksheet and the allowance annexure
                    ' are produced.
                    rsIncome = True
                    ' The underline goes on whichever deduction row comes last: this row when
                    ' there is no entertainment allowance, otherwise the entertainment row.
                    If Not Val(dtMain.Rows(i).Item("AllowanceExempt").ToString) = 0 And Val(dtMain.Rows(i).Item("EntAllowances").ToString) = 0 Then
                        AddRow("  Less: Allowances exempt u/s 10 (As Per Annexure B)", "", Val(dtMain.Rows(i).Item("AllowanceExempt").ToString), "", "", Line, "", "")

                    Else
                        AddRow("  Less: Allowances exempt u/s 10 (As Per Annexure B)", "", Val(dtMain.Rows(i).Item("AllowanceExempt").ToString), "", "", "", "", "")
                    End If
                    dblGross = dblGross - Val(dtMain.Rows(i).Item("AllowanceExempt").ToString)
                End If

                If Not Val(dtMain.Rows(i).Item("EntAllowances").ToString) = 0 Then
                    AddRow("  Less: Entertainment Allowance u/s 16(ii)", "", Val(dtMain.Rows(i).Item("EntAllowances").ToString), "", "", Line, "", "")
                    dblGross = dblGross - Val(dtMain.Rows(i).Item("EntAllowances").ToString)
                End If

                If Not Val(dtMain.Rows(i).Item("EntAllowances").ToString) = 0 Or Not Val(dtMain.Rows(i).Item("AllowanceExempt").ToString) = 0 Then
                    ' Example: gross 520000, exempt 30000 and entertainment 5000 give a Balance of
                    ' 485000.
                    AddRow("  Balance", "", dblGross, "", "", "", "", "")
                End If

                If Not Val(dtMain.Rows(i).Item("ProfTax").ToString) = 0 Then

                    ' Professional tax is underlined only when no standard deduction follows,
                    ' because the standard deduction row carries the underline otherwise.
                    If dblStandardDed > 0 Then
                        AddRow("  Less: Professional Tax u/s 16(iii)", "", Val(dtMain.Rows(i).Item("ProfTax").ToString), "", "", "", "", "")
                    Else
                        AddRow("  Less: Professional Tax u/s 16(iii)", "", Val(dtMain.Rows(i).Item("ProfTax").ToString), "", "", Line, "", "")
                    End If
                End If
                ' The section total adds the stored TotalTaxableSal value, not the dblGross
                ' balance computed above.
                dblTotSal += Val(dtMain.Rows(i).Item("TotalTaxableSal").ToString)
            Next

            'Non Taxable Salary only For NRI And R-NOR
            If BriteRexMain.strResStatus = "Non-Resident" Or BriteRexMain.strResStatus = "R-NOR" Then
                Dim NonTaxDesc As String
                Dim NonTaxAmt As String

                ' The query is parameterised and run on whichever backend blnIsMySql selects. The
                ' connection is closed again after reading.
                If BriteRexMain.cnTPIT.State <> ConnectionState.Open Then BriteRexMain.cnTPIT.Open()
                BriteRexMain.StrSql = "Select * From NonTaxableSalary where AssesseeNo = @AssesseeNo And AY = @AY"
                If BriteRexMain.blnIsMySql = False Then
                    Dim cmd As New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                    cmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                    cmd.Parameters.AddWithValue("@AY", BriteRexMain.strAY.ToString())
                    Dim dr As SqlDataReader
                    dr = cmd.ExecuteReader()
                    If dr.HasRows Then
                        dr.Read()
                        NonTaxDesc = dr.Item("NonTaxableDesc").ToString()
                        NonTaxAmt = dr.Item("NonTaxableAmt").ToString()
                    End If
                    dr.Close()
                    BriteRexMain.cnTPIT.Close()
                Else
                    If BriteRexMain.cnTPITMysql.State <> ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()
                    Dim cmdmy As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
                    cmdmy.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                    cmdmy.Parameters.AddWithValue("@AY", BriteRexMain.strAY.ToString())
                    Dim drmy As MySqlDataReader
                    drmy = cmdmy.ExecuteReader()
                    If drmy.HasRows Then
                        drmy.Read()
                        NonTaxDesc = drmy.Item("NonTaxableDesc").ToString()
                        NonTaxAmt = drmy.Item("NonTaxableAmt").ToString()
                    End If
                    drmy.Close()
                    BriteRexMain.cnTPITMysql.Close()
                End If
                ' If no row was found, NonTaxDesc stays Nothing, which VB compares as equal to "",
                ' so no row is added.
                If NonTaxDesc <> "" Then
                    AddRow(NonTaxDesc, "", NonTaxAmt, "", "", "", "", "")
                End If
            End If

            ' The same string comparison of AY as above applies. Below 2019-20, or with a zero
            ' deduction, dblStandardDed is zeroed so the total is unchanged.
            If BriteRexMain.strAY >= "2019-20" And dblStandardDed > 0 Then
                AddRow("  Less: Standard deduction u/s 16(ia)", "", dblStandardDed, "", "", Line, "", "")
            Else
                dblStandardDed = 0
            End If

            AddRow("Income chargeable under the head 'Salaries'", "", "", dblTotSal - dblStandardDed, "", "", "", "")
            ShowHRACalculationOnSOI()
            'Check the values and Update To the Database table

            UpdateDataSet(StrSelect, dtReport)
            ' dtMain is released only after the report is saved, because its rows are read right
            ' up to the final total.
            dtMain.Dispose()

            If rsIncome = True Then

                ' The Compensation field of the first SalPerk row is converted from text to
                ' Boolean and decides whether the section 105 worksheet is written.
                If dtPerk.Rows(0).Item("Compensation").ToString Then
                    StrSelect = "SELECT * FROM " & BriteRexMain.strReportTable & " WHERE Sec = 105 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "'"

                    dtReport.Clear()
                    ' The section 105 rows are reloaded into dtReport, so the rows below go to
                    ' that section. Unlike sections 1 and 102, no delete is issued for 105 here.
                    dtReport = GetTable(StrSelect)


                    'Code Add for Compensation
                    Sec = 105
                    Dim dblexempt As Double
                    Dim TotTaxablecompensationi, TotalTaxableCompensation As Double
                    For i As Integer = 0 To dtPerk.Rows.Count - 1
                        ' Gross compensation is the total of gratuity, VRS and pension amounts
                        ' over all SalPerk rows.
                        dblexempt = dblexempt + Val(dtPerk.Rows(i).Item("GratuityRec").ToString) + Val(dtPerk.Rows(i).Item("VRSAmt").ToString) + Val(dtPerk.Rows(i).Item("PensionAmt").ToString)
                    Next
                    AddRow("Compensation / Gratuity Received", dblexempt, "", "", "", "", "", "")

                    dblexempt = 0
                    For i As Integer = 0 To dtPerk.Rows.Count - 1
                        ' Exempt amount per row: arrears + arrears to GPF + PenExempt + half of
                        ' PenCommutedNGovt + one third of PensionGratuity, rounded to even at each
                        ' step. Example: 10000 + 9001/2 + 3000/3 = 15500.5, which rounds to 15500.
                        dblexempt = Math.Round(dblexempt + Val(dtPerk.Rows(i).Item("TotArrears").ToString) + Val(dtPerk.Rows(i).Item("ArrearsToGPF").ToString) + Val(dtPerk.Rows(i).Item("PenExempt").ToString) + Val(dtPerk.Rows(i).Item("PenCommutedNGovt").ToString) / 2 + Val(dtPerk.Rows(i).Item("PensionGratuity").ToString) / 3)
                    Next

                    AddRow("Less: Exempt u/s 10", dblexempt, "", "", Line, "", "", "")


                    ' Rows come ordered by TaxableAY. TotalTaxableCompensation ends as the last
                    ' row's value, while TotTaxablecompensationi sums TotTaxableComp over all
                    ' rows.
                    BriteRexMain.StrSql = "select TotTaxableCompensation,TotTaxableComp from SalCompensation where AssesseeNo=@AssesseeNo and AY=@AY order by TaxableAY"
                    If Not BriteRexMain.blnIsMySql Then
                        Dim cmdcop As New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                        cmdcop.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                        cmdcop.Parameters.AddWithValue("@AY", BriteRexMain.strAY)
                        Dim drcomp As SqlDataReader
                        drcomp = cmdcop.ExecuteReader
                        If drcomp.HasRows Then
                            Do While drcomp.Read
                                TotalTaxableCompensation = Val(drcomp.Item("TotTaxableCompensation").ToString)
                                TotTaxablecompensationi += Val(drcomp.Item("TotTaxableComp").ToString)
                            Loop
                        End If
                        drcomp.Close()
                        BriteRexMain.cnTPIT.Close()
                    Else
                        Dim cmdcop As New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
                        cmdcop.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                        cmdcop.Parameters.AddWithValue("@AY", BriteRexMain.strAY)
                        Dim drcomp As MySqlDataReader
                        drcomp = cmdcop.ExecuteReader
                        If drcomp.HasRows Then
                            Do While drcomp.Read
                                TotalTaxableCompensation = Val(drcomp.Item("TotTaxableCompensation").ToString)
                                TotTaxablecompensationi += Val(drcomp.Item("TotTaxableComp").ToString)
                            Loop
                        End If
                        drcomp.Close()
                        BriteRexMain.cnTPITMysql.Close()
                    End If
                    AddRow("Taxable compensation / gratuity", TotalTaxableCompensation, "", "", "", "", "", "")

                    ' Example: returned income 900000 plus LTCG after set-off 100000, less taxable
                    ' compensation 200000, gives 800000.
                    AddRow("Income excluding compensation / gratuity", Val(BriteRexMain.dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString) + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString) - TotalTaxableCompensation, "", "", Line, "", "", "")
                    AddRow("Total income (including taxable compensation / gratuity)", Val(BriteRexMain.dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString) + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString), "", "", "", "", "", "")

                    ' These tax figures are read from the text boxes of frmTaxDetail, so the
                    ' worksheet reflects whatever that form currently shows.
                    AddRow("Tax on total income", Val(frmTaxDetail.txtTaxOnReturnedIncome.Text), "", "", "", "", "", "")
                    AddRow("Rebate u/s 87A", Val(frmTaxDetail.txtRebate88.Text), "", "", Line, "", "", "")
                    AddRow("Tax after rebate", Val(frmTaxDetail.txtTaxAftRebate.Text), "", "", "", "", "", "")

                    AddRow("Add: Surcharge", Val(frmTaxDetail.txtSC.Text), "", "", Line, "", "", "")
                    AddRow("Add: Education Cess", Val(frmTaxDetail.txtCess.Text), "", "", Line, "", "", "")
                    AddRow("Total Tax", Val(frmTaxDetail.txtTaxPlusCess.Text), "", "", "", "", "", "")


                    ' The label's divisor comes from dtTaxDetails, but the percentage is computed
                    ' from the form's txtIncome plus txtLTCG. Example: 104000 / 1000000 * 100 =
                    ' 10.40%. A zero divisor gives Infinity or NaN in Double arithmetic rather
                    ' than an error.
                    AddRow("Average rate of tax (" & Val(frmTaxDetail.txtTaxPlusCess.Text).ToString & " / " & (Val(BriteRexMain.dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString) + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)).ToString & " * 100 ) =  " & Format(Val(frmTaxDetail.txtTaxPlusCess.Text) / (Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)) * 100, "0.00").ToString & "%", "", "", "", "", "", "", "")
                    Dim tx As Double = Val(frmTaxDetail.txtTaxPlusCess.Text) / (Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)) * 100

                    AddRow("Tax on compensation / gratuity by applying average rate of tax", "", "", "", "", "", "", "")
                    ' Example: 200000 X 10.40 % gives Round(20800) = 20800.
                    AddRow("   " & TotalTaxableCompensation.ToString & " X " & Format(tx, "0.00") & " % ", Round(TotalTaxableCompensation * tx / 100), "", "", "", "", "", "")
                    AddRow("Less: Tax payable by applying average rate of tax (as per worksheet)", TotTaxablecompensationi, "", "", Line, "", "", "")
                    ' The relief figure is taken directly from
                    ' frmTaxDetail.dblReliefForCompensation, not derived from the rows above.
                    AddRow("Relief under section 89", frmTaxDetail.dblReliefForCompensation, "", "", "", "", "", "")
                    UpdateDataSet(StrSelect, dtReport)
                End If
                ' This runs whenever exempt allowances exist, whether or not the compensation
                ' worksheet was written. It receives the same perk and allowance tables.
                ReportAllowancesExemptUS10(dtPerk, dtBasicAllow)
            Else
                ' With no exempt allowances, section 102 is cleared again so no annexure rows
                ' remain for this assessee and year.
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "'"
                RunSql(BriteRexMain.StrSql)
            End If
            dtPerk.Dispose()
            dtBasicAllow.Dispose()
        End If

    End Sub

#End Region

End Class
