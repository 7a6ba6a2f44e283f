' Builds the salary section of a Syncfusion DocIO Word computation table for the assessee and
' assessment year held in BriteRexMain, appending every row through AddRowWithData so the table's
' row order is simply the order of calls. The data source is chosen once: if SalaryForm16 has rows
' for the assessee, each Form 16 employer gets its gross salary, section 10 allowances and section
' 16 deductions. Otherwise the figures come from SalMain, SalPerk and SalBasicAllowances, with a
' non-taxable salary row for non-resident statuses. In that second path, when any employer has
' exempt allowances and the first perk row is flagged for compensation, a section 89 relief
' worksheet is appended, built from SalCompensation, dtTaxDetails and the text boxes of
' frmTaxDetail. Any runtime error is logged and reported, and the method then exits without
' raising.
Imports System.Data.SqlClient
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO.ReportWriter

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Rows are appended to the passed table in place. The method also writes strEmployerName,
    ''' which is not declared here and so is shared with other code of the class.
    ''' </summary>
    Private Shared Sub STIncomeSalary(ByRef ComputationTable As IWTable)

        ' Set when any SalMain employer has a nonzero AllowanceExempt. Only that case builds the
        ' compensation and relief worksheet near the end; otherwise stored section 102 report rows
        ' are deleted.
        Dim Emp10ChckChk As Boolean
        ' True only when dtOption has a SalAllow row whose KeyValue text is "True". It switches
        ' both paths from one summary line per employer to itemised salary rows.
        Dim FlgPensionRelief As Boolean
        ' Running sum of SalaryIncome over all Form 16 rows, before the standard deduction is
        ' subtracted.
        Dim dblTotIncomeFromSalary As Double
        ' Assigned, not added, from each Form 16 row's Relief89. After the loop it holds the last
        ' row's value, which is printed as the standard deduction u/s 16(ia) and subtracted from
        ' the salary total.
        Dim dblTotRelief89 As Double
        ' Filled only from the first NonTaxableSalary row. While no row is read it stays Nothing,
        ' which VB compares equal to "", so no row is printed.
        Dim NonTaxDesc As String
        Dim NonTaxAmt As String
        ' Reused for two sums in the compensation worksheet: first gratuity, VRS and pension
        ' received, then, after a reset, the exempt portion.
        Dim Perk17 As Double
        ' Holds TotTaxableCompensation from the last SalCompensation row read, since each row
        ' overwrites it.
        Dim Perk As Double
        ' Sum of TotTaxableComp over every SalCompensation row, printed as tax already payable at
        ' the average rate.
        Dim TaxableComp As Double

        ' Any runtime error, such as a failed query, a missing column or an empty table indexed at
        ' row 0, jumps to L1. Rows already appended stay in the table.
        On Error GoTo L1
        Dim D As Int16 = 0

        ' The Length check guards the (0) index on the next line, so a missing SalAllow option
        ' leaves the flag False instead of raising.
        If BriteRexMain.dtOption.Select("KeyName = 'SalAllow'").Length > 0 Then

            If BriteRexMain.dtOption.Select("KeyName = 'SalAllow'")(0).Item("KeyValue").ToString = "True" Then
                FlgPensionRelief = True
            End If

        End If

        ' Each query is built into the shared StrSql before Connect.GetTable runs it. Form 16 rows
        ' are ordered by SrNo, and SrNo is later the key into SalAllow10.
        BriteRexMain.StrSql = "SELECT * FROM SalaryForm16 WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and " & "AY='" & BriteRexMain.strAY & "' Order by SrNo"

        ' The row count of this table picks the layout: one or more Form 16 rows use the branch
        ' below, none falls to the SalMain branch.
        Dim dtEmployerDetails As DataTable = Connect.GetTable(BriteRexMain.StrSql)

        Dim dtEmployerAllowances As DataTable
        Dim dtEmployerSalary As DataTable
        Dim dtBasicandAllo As DataTable

        ' Get the table if Income is From Salary
        If dtEmployerDetails.Rows.Count > 0 Then

            ' Allowances for every employer are loaded once and filtered per employer with
            ' DataTable.Select inside the loop.
            BriteRexMain.StrSql = "select * from SalAllow10 WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and " & "AY='" & BriteRexMain.strAY & "' Order by EmployerId"
            dtEmployerAllowances = Connect.GetTable(BriteRexMain.StrSql)

            ' Ordering by EmployerId then SalType keeps each filtered component array in SalType
            ' order.
            BriteRexMain.StrSql = "select * from Sal_17desc WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and " & "AY='" & BriteRexMain.strAY & "' Order by EmployerId,SalType"
            dtEmployerSalary = Connect.GetTable(BriteRexMain.StrSql)

            For i As Int16 = 0 To dtEmployerDetails.Rows.Count - 1

                ' Overwritten each pass, so after the loop it names the last Form 16 employer.
                strEmployerName = dtEmployerDetails.Rows(i).Item("EmployerName").ToString

                If FlgPensionRelief Then

                    ' Heading row for the employer. The itemised salary components follow
                    ' underneath it.
                    AddRowWithData(ComputationTable, "# From " + dtEmployerDetails.Rows(i).Item("EmployerName"), "", "", "", False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False, False)
                    ' Matches components by loop position, not by SrNo. For example, the second
                    ' Form 16 row (i = 1) selects EmployerId = 2.
                    Dim FoundSalary() As DataRow = dtEmployerSalary.Select("EmployerId=" & (i + 1).ToString & "")
                    If FoundSalary.Length > 0 Then
                        Dim AllowCount As Int16 = 0
                        For Each dr As DataRow In FoundSalary
                            ' A single component prints unnumbered with no Gross Salary row. With
                            ' several, each is numbered from 1 and the Gross Salary row follows
                            ' the last one. For three components the output is 1, 2, 3 and then
                            ' Gross Salary with TotalSalary.
                            If FoundSalary.Length = 1 Then
                                AddRowWithData(ComputationTable, dr("AllowDesc").ToString, "", dr("AllowAmount").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                ' AllowCount counts the rows already written, so AllowCount + 1
                                ' equal to Length marks the final element.
                                If FoundSalary.Length = AllowCount + 1 Then
                                    AddRowWithData(ComputationTable, (AllowCount + 1).ToString & "." & dr("AllowDesc").ToString, "", dr("AllowAmount").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                    AddRowWithData(ComputationTable, "• Gross Salary ", "", dtEmployerDetails.Rows(i).Item("TotalSalary").ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                                Else
                                    AddRowWithData(ComputationTable, ((AllowCount + 1).ToString) & ". " & dr("AllowDesc").ToString, "", dr("AllowAmount").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                            End If
                            AllowCount += 1
                        Next
                    End If
                Else
                    ' Without itemising, each employer gets one line carrying TotalSalary.
                    AddRowWithData(ComputationTable, "•Gross Salary From " + dtEmployerDetails.Rows(i).Item("EmployerName").ToString, "", dtEmployerDetails.Rows(i).Item("TotalSalary").ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                ' Val reads the leading number from the text. A blank or non-numeric value gives 0
                ' and skips the allowance block.
                If Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString) <> 0 Then

                    AddRowWithData(ComputationTable, "Less: Allowances exempt u/s 10", "", "", "", False, True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    ' With an SrNo, allowances are itemised from SalAllow10. Without one, only a
                    ' heading and the AllowanceExempt amount are printed.
                    If dtEmployerDetails.Rows(i).Item("SrNo").ToString <> "" Then
                        Dim dr() As DataRow = dtEmployerAllowances.Select("EmployerId=" + dtEmployerDetails.Rows(i).Item("SrNo").ToString + "")
                        Dim AllowCount As Int16 = 0
                        For Each dr10 As DataRow In dr
                            ' One allowance puts its amount in the third column. With several,
                            ' each amount goes in the second column and the last row also carries
                            ' AllowanceExempt in the third. For example, 5000 and 3000 with
                            ' AllowanceExempt 8000 print 5000, then 3000 beside 8000.
                            If dr.Length = 1 Then
                                AddRowWithData(ComputationTable, dr10("AllowDesc").ToString, "", dr10("AllowAmount").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Else
                                If dr.Length = AllowCount + 1 Then
                                    AddRowWithData(ComputationTable, (AllowCount + 1).ToString & ". " & dr10("AllowDesc").ToString, dr10("AllowAmount").ToString, dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString, "", False, False, False, True, True, False, False, False, False, False, False, False, False, False, False, False, False)
                                Else
                                    AddRowWithData(ComputationTable, (AllowCount + 1).ToString & ". " & dr10("AllowDesc").ToString, dr10("AllowAmount").ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                End If
                            End If
                            AllowCount += 1
                        Next
                    Else
                        ' The heading and the amount are written as two separate rows, with the
                        ' amount text in the first column.
                        AddRowWithData(ComputationTable, "•Less: Allowances exempt u/s 10 (As per Form No. 16 Enclosed)", "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(ComputationTable, dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                End If

                ' Deduction rows appear only when the amount is nonzero. They are display rows;
                ' the total uses SalaryIncome as stored.
                If Val(dtEmployerDetails.Rows(i).Item("EntertainmentAllow").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "• Less: Entertainment Allowance u/s 16(ii)", "", dtEmployerDetails.Rows(i).Item("EntertainmentAllow").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                If Val(dtEmployerDetails.Rows(i).Item("ProfTax").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "• Less: Professional Tax u/s 16(iii)", "", dtEmployerDetails.Rows(i).Item("ProfTax").ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                dblTotRelief89 = Val(dtEmployerDetails.Rows(i).Item("Relief89").ToString)

                ' SalaryIncome is taken as already net of the rows above. Each employer's own
                ' SalaryIncome is shown on its Total Salary row.
                dblTotIncomeFromSalary += Val(dtEmployerDetails.Rows(i).Item("SalaryIncome"))
                AddRowWithData(ComputationTable, "• Total Salary ", "", dtEmployerDetails.Rows(i).Item("SalaryIncome").ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)

            Next
            ' strAY is compared as text. For "YYYY-YY" values, character order matches year order,
            ' so "2020-21" passes and "2018-19" does not. The deduction row appears only when the
            ' amount is also positive.
            If BriteRexMain.strAY >= "2019-20" And dblTotRelief89 > 0 Then
                AddRowWithData(ComputationTable, "• Less: Standard deduction u/s 16(ia)", "", dblTotRelief89, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
            Else
                ' Zeroing keeps an unshown deduction out of the subtraction below.
                dblTotRelief89 = 0
            End If


            ' Final figure in the fourth column. For example, SalaryIncome of 400000 and 200000
            ' with a last Relief89 of 50000 gives 550000.
            AddRowWithData(ComputationTable, "Income chargeable under the head 'Salaries'", "", "", dblTotIncomeFromSalary - dblTotRelief89, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)

        Else

            Dim i As Integer
            ' Sums each SalMain row's TotalTaxableSal; this, not the displayed balances, drives
            ' the chargeable figure.
            Dim total As Double = 0

            ' Perk and basic-allowance rows for all employers are loaded once and filtered per
            ' employer by EmoloyerNo.
            BriteRexMain.StrSql = "SELECT * FROM SalPerk WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and " & "AY='" & BriteRexMain.strAY & "'"
            Dim dtPerk As DataTable = Connect.GetTable(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "SELECT * FROM SalBasicAllowances WHERE AssesseeNo =" & BriteRexMain.intAssesseeNo.ToString & " and " & "AY='" & BriteRexMain.strAY & "'"
            dtBasicandAllo = Connect.GetTable(BriteRexMain.StrSql)

            BriteRexMain.StrSql = "SELECT * FROM SalMain WHERE AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and " & "AY='" & BriteRexMain.strAY & "' "

            ' The Form 16 table is emptied and replaced by the SalMain result for the same
            ' assessee and AY.
            dtEmployerDetails.Clear()
            dtEmployerDetails = New DataTable
            dtEmployerDetails = Connect.GetTable(BriteRexMain.StrSql)

            ' The standard deduction is read from the first SalMain row only and applied once
            ' after all employers.
            Dim SD As Double = 0
            If dtEmployerDetails.Rows.Count > 0 Then
                SD = Val(dtEmployerDetails.Rows(0).Item("StandardDed").ToString)
            End If

            For i = 0 To dtEmployerDetails.Rows.Count - 1
                Dim ArrVal As Double = 0
                Dim Tot As Double
                ' SalMain's EmoloyerNo is matched against SalPerk's EmployerId.
                Dim FlgGetPerk() As DataRow = dtPerk.Select("EmployerId = " + dtEmployerDetails.Rows(i).Item("EmoloyerNo").ToString + "")
                ' Pension is summed over every perk row of this employer.
                Dim Pension As Double = 0
                If FlgGetPerk.Length > 0 Then
                    For Each dr As DataRow In FlgGetPerk
                        Pension += Val(dr("PensionAmt").ToString)
                    Next
                End If
                ' Pension or perquisites split the employer into salary, pension and perquisite
                ' rows with a computed gross. Otherwise a single gross line is printed.
                If Val(Pension) > 0 Or Val(dtEmployerDetails.Rows(i).Item("Perquisite").ToString) > 0 Then
                    ' BasicAndAllo includes pension, so the salary row shows the difference. For
                    ' example, 600000 with pension 100000 shows salary 500000, and no salary row
                    ' when the difference is zero.
                    If Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString) - Val(Pension) > 0 Then

                        If Not FlgPensionRelief Then
                            AddRowWithData(ComputationTable, "• Salary From " + dtEmployerDetails.Rows(i).Item("EmployerName").ToString, "", Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString) - Val(Pension), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                            strEmployerName = dtEmployerDetails.Rows(i).Item("EmployerName").ToString
                        Else
                            ' Only rows with Exempt=0 are itemised here, each showing NetSalary.
                            Dim FoundSalaryBasic() As DataRow = dtBasicandAllo.Select("EmployerId = " + dtEmployerDetails.Rows(i).Item("EmoloyerNo").ToString + " and Exempt=0")
                            If FoundSalaryBasic.Length > 0 Then

                                AddRowWithData(ComputationTable, "• Salary From " + dtEmployerDetails.Rows(i).Item("EmployerName").ToString, "", "", "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                                For Each dr As DataRow In FoundSalaryBasic
                                    AddRowWithData(ComputationTable, dr("SalDetails").ToString, "", dr("NetSalary").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                                Next
                            End If

                        End If


                    End If
                    ' The gross starts from the full BasicAndAllo, pension included, so pension is
                    ' not added again.
                    ArrVal += Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString)

                    If Val(Pension) > 0 Then
                        ' When the whole amount is pension, the pension row becomes the employer's
                        ' headline. Otherwise it is a sub-row under the salary line.
                        If Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString) - Val(Pension) = 0 Then
                            AddRowWithData(ComputationTable, "• Pension from " + dtEmployerDetails.Rows(i).Item("EmployerName").ToString, "", Pension, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "Pension ", "", Pension, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If

                    ' Perquisites are added to the gross. For example, 600000 plus 50000 gives
                    ' Gross Salary 650000.
                    If Val(dtEmployerDetails.Rows(i).Item("Perquisite").ToString) > 0 Then
                        AddRowWithData(ComputationTable, "ADD:  Value of Perquisites u/s 17(2) (As Per Annexure A)", "", Val(dtEmployerDetails.Rows(i).Item("Perquisite").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        ArrVal += Val(dtEmployerDetails.Rows(i).Item("Perquisite").ToString)
                    End If

                    AddRowWithData(ComputationTable, "• Gross Salary", "", ArrVal.ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)

                    ' Tot starts at gross and is reduced by exemptions below to produce the
                    ' Balance row.
                    Tot = ArrVal
                Else
                    If Not FlgPensionRelief Then
                        AddRowWithData(ComputationTable, "• Gross Salary From " + dtEmployerDetails.Rows(i).Item("EmployerName").ToString, "", Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString).ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        ' Unlike the itemising above, this selects all rows regardless of Exempt
                        ' and shows SalTotal. Exactly one row falls back to the summary line.
                        Dim FoundSalaryBasic() As DataRow = dtBasicandAllo.Select("EmployerId = " + dtEmployerDetails.Rows(i).Item("EmoloyerNo").ToString + "")
                        If FoundSalaryBasic.Length = 1 Then
                            AddRowWithData(ComputationTable, "• Gross Salary From " + dtEmployerDetails.Rows(i).Item("EmployerName").ToString, "", Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString).ToString, "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            For Each dr2 As DataRow In FoundSalaryBasic
                                AddRowWithData(ComputationTable, dr2("SalDetails").ToString, "", dr2("SalTotal").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            Next
                        End If
                    End If
                    Tot = Val(dtEmployerDetails.Rows(i).Item("BasicAndAllo").ToString)
                End If

                If Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString) <> 0 Then

                    ' Records that at least one employer had exempt allowances, for the worksheet
                    ' decision after the loop.
                    Emp10ChckChk = True
                    If Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString) <> 0 And Val(dtEmployerDetails.Rows(i).Item("EntAllowances").ToString) = 0 Then


                        AddRowWithData(ComputationTable, "Less: Allowances exempt u/s 10 (As Per Annexure B)", "", Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Less: Allowances exempt u/s 10 (As Per Annexure B)", "", Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' Tot is reduced so the Balance row reflects the exemption.
                    Tot -= Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString)
                End If
                If Not (Val(dtEmployerDetails.Rows(i).Item("EntAllowances").ToString) = 0) Then
                    AddRowWithData(ComputationTable, "•Less: Entertainment Allowance u/s 16(ii)", "", Val(dtEmployerDetails.Rows(i).Item("EntAllowances").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Tot -= Val(dtEmployerDetails.Rows(i).Item("EntAllowances").ToString)
                End If
                ' Balance is printed only after at least one subtraction. For example, 650000 less
                ' 20000 exempt and 5000 entertainment gives 625000.
                If Val(dtEmployerDetails.Rows(i).Item("EntAllowances").ToString) <> 0 Or Val(dtEmployerDetails.Rows(i).Item("AllowanceExempt").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "Balance", "", Tot.ToString, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                End If

                ' Professional tax is printed but not subtracted from Tot. The chargeable total
                ' relies on the stored TotalTaxableSal.
                If Not (Val(dtEmployerDetails.Rows(i).Item("ProfTax").ToString) = 0) Then

                    If SD > 0 Then
                        AddRowWithData(ComputationTable, "•Less: Professional Tax u/s 16(iii)", "", Val(dtEmployerDetails.Rows(i).Item("ProfTax").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "•Less: Professional Tax u/s 16(iii)", "", Val(dtEmployerDetails.Rows(i).Item("ProfTax").ToString), "", True, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
                ' The chargeable income sums the stored per-employer value, not the Tot computed
                ' above.
                total += Val(dtEmployerDetails.Rows(i).Item("TotalTaxableSal").ToString)
            Next

            ' Non-taxable salary is shown only for these two residential status strings.
            If BriteRexMain.strResStatus = "Non-Resident" Or BriteRexMain.strResStatus = "R-NOR" Then

                ' Opened on demand and closed after reading. The query is parameterised with
                ' assessee number and AY.
                If BriteRexMain.cnTPIT.State <> ConnectionState.Open Then BriteRexMain.cnTPIT.Open()
                BriteRexMain.StrSql = "Select * From NonTaxableSalary where AssesseeNo = @AssesseeNo And AY = @AY"
                ' blnIsMySql selects the SQL Server or the MySQL client; both read the same two
                ' columns.
                If BriteRexMain.blnIsMySql = False Then

                    Dim comm As New SqlClient.SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                    comm.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                    comm.Parameters.AddWithValue("@AY", BriteRexMain.strAY.ToString())
                    Dim dr As SqlClient.SqlDataReader = comm.ExecuteReader()
                    If dr.HasRows Then
                        ' Only the first matching row is read.
                        dr.Read()
                        NonTaxDesc = dr.Item("NonTaxableDesc").ToString
                        NonTaxAmt = dr.Item("NonTaxableAmt").ToString
                    End If
                    dr.Close()

                    BriteRexMain.cnTPIT.Close()

                Else
                    If BriteRexMain.cnTPITMysql.State <> ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()
                    Dim comm As New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
                    comm.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                    comm.Parameters.AddWithValue("@AY", BriteRexMain.strAY.ToString())
                    Dim dr As MySql.Data.MySqlClient.MySqlDataReader = comm.ExecuteReader()
                    If dr.HasRows Then
                        dr.Read()
                        NonTaxDesc = dr.Item("NonTaxableDesc").ToString
                        NonTaxAmt = dr.Item("NonTaxableAmt").ToString
                    End If
                    dr.Close()

                    BriteRexMain.cnTPITMysql.Close()

                End If

                ' The amount is printed as stored text, under its own description.
                If NonTaxDesc <> "" Then
                    AddRowWithData(ComputationTable, NonTaxDesc, "", NonTaxAmt, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If

            ' Same text comparison of AY as in the Form 16 branch. SD is zeroed when the row is
            ' not shown, so the subtraction below has no effect.
            If BriteRexMain.strAY >= "2019-20" And SD > 0 Then
                AddRowWithData(ComputationTable, "•Less: Standard deduction u/s 16(ia)", "", SD, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
            Else
                SD = 0
            End If

            ' For example, total 625000 with SD 50000 gives 575000.
            AddRowWithData(ComputationTable, "Income chargeable under the head 'Salaries'", "", "", total - SD, True, False, False, False, False, False, False, False, False, False, False, True, False, False, False, False, True)

            dtEmployerDetails.Dispose()

            ' The compensation worksheet is built only when some employer had exempt allowances.
            ' Otherwise the stored section 102 rows are deleted.
            If Emp10ChckChk = True Then

                ' The Compensation text of the first perk row is converted to Boolean by VB. The
                ' table must hold at least one row, or the error handler takes over.
                If dtPerk.Rows(0).Item("Compensation").ToString Then

                    For i = 0 To dtPerk.Rows.Count - 1

                        ' Sums gratuity, VRS and pension received over all perk rows, across every
                        ' employer.
                        Perk17 = Perk17 + Val(dtPerk.Rows(i).Item("GratuityRec").ToString) +
                               Val(dtPerk.Rows(i).Item("VRSAmt").ToString) +
                               Val(dtPerk.Rows(i).Item("PensionAmt").ToString)

                    Next

                    AddRowWithData(ComputationTable, "Compensation / Gratuity Received", "", Perk17, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    ' Reset so the same variable can hold the exempt total.
                    Perk17 = 0
                    For i = 0 To dtPerk.Rows.Count - 1

                        ' Only the commuted pension is halved and only the pension gratuity
                        ' divided by three. Math.Round rounds the running sum each pass, to even
                        ' at .5. For example, 90000 and 60000 give 45000 + 20000 = 65000.
                        Perk17 = Math.Round(Perk17 + Val(dtPerk.Rows(i).Item("TotArrears").ToString) +
                               Val(dtPerk.Rows(i).Item("ArrearsToGPF").ToString) +
                               Val(dtPerk.Rows(i).Item("PenExempt").ToString) +
                               Val(dtPerk.Rows(i).Item("PenCommutedNGovt").ToString) / 2 +
                               Val(dtPerk.Rows(i).Item("PensionGratuity").ToString) / 3)


                    Next
                    AddRowWithData(ComputationTable, "Less: Exempt u/s 10", "", Perk17, "", True, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)

                    ' Compensation rows are read in TaxableAY order, so Perk ends with the last
                    ' year's value.
                    BriteRexMain.StrSql = "select TotTaxableCompensation,TotTaxableComp from SalCompensation where " & "AssesseeNo=@AssesseeNo and AY=@AY order by TaxableAY"
                    If BriteRexMain.blnIsMySql = False Then

                        If BriteRexMain.cnTPIT.State <> ConnectionState.Open Then BriteRexMain.cnTPIT.Open()
                        Dim comm As New SqlClient.SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
                        comm.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                        comm.Parameters.AddWithValue("@AY", BriteRexMain.strAY)
                        Dim dr As SqlClient.SqlDataReader = comm.ExecuteReader()
                        If dr.HasRows Then

                            ' Perk is overwritten on each row while TaxableComp accumulates across
                            ' rows.
                            While dr.Read()
                                Perk = Val(dr.Item("TotTaxableCompensation").ToString)
                                TaxableComp += Val(dr.Item("TotTaxableComp").ToString)
                            End While

                        End If
                        dr.Close()

                        BriteRexMain.cnTPIT.Close()


                    Else
                        If BriteRexMain.cnTPITMysql.State <> ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()
                        Dim comm As New MySql.Data.MySqlClient.MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
                        comm.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
                        comm.Parameters.AddWithValue("@AY", BriteRexMain.strAY)
                        Dim dr As MySql.Data.MySqlClient.MySqlDataReader = comm.ExecuteReader()
                        If dr.HasRows Then

                            While dr.Read()
                                Perk = Val(dr.Item("TotTaxableCompensation").ToString)
                                TaxableComp += Val(dr.Item("TotTaxableComp").ToString)
                            End While

                        End If
                        dr.Close()

                        BriteRexMain.cnTPITMysql.Close()
                    End If
                    AddRowWithData(ComputationTable, "Taxable compensation / gratuity", "", Perk, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                    ' Uses the first dtTaxDetails row: ReturnedIncome plus LTCGAfterSetOff, less
                    ' the taxable compensation.
                    AddRowWithData(ComputationTable, "Income excluding compensation / gratuity", "", Val(BriteRexMain.dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString) + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString) - Perk, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Total income (including taxable compensation / gratuity)", "", Val(BriteRexMain.dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString) + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, False)
                    ' Tax figures come from frmTaxDetail text boxes via Val, so that form must
                    ' already hold the computed values.
                    AddRowWithData(ComputationTable, "Tax on total income", "", Val(frmTaxDetail.txtTaxOnReturnedIncome.Text), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Rebate u/s 87A", "", Val(frmTaxDetail.txtRebate88.Text), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Tax after rebate", "", Val(frmTaxDetail.txtTaxAftRebate.Text), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Add: Surcharge", "", Val(frmTaxDetail.txtSC.Text), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Add: Education Cess", "", Val(frmTaxDetail.txtCess.Text), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Total Tax", "", Val(frmTaxDetail.txtTaxPlusCess.Text), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, False)

                    ' The label shows income from dtTaxDetails, but the percentage divides by the
                    ' form's txtIncome plus txtLTCG. For example, 60000 over 600000 prints 10.00%.
                    AddRowWithData(ComputationTable, "Average rate of tax (" & Val(frmTaxDetail.txtTaxPlusCess.Text).ToString & " / " & (Val(BriteRexMain.dtTaxDetails.Rows(0).Item("ReturnedIncome").ToString) + Val(BriteRexMain.dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)).ToString & " * 100 ) =  " & Format(Val(frmTaxDetail.txtTaxPlusCess.Text) / (Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)) * 100, "0.00").ToString & "%", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Dim AvgRateIncome As Double = (Val(frmTaxDetail.txtTaxPlusCess.Text) / (Val(frmTaxDetail.txtIncome.Text) + Val(frmTaxDetail.txtLTCG.Text)) * 100)
                    AddRowWithData(ComputationTable, "Tax on compensation / gratuity by applying average rate of tax", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' For example, Perk 200000 at 10.00% prints 20000, rounded by Math.Round.
                    AddRowWithData(ComputationTable, Perk.ToString & " X " & Format(AvgRateIncome, "0.00") & " % ", "", Math.Round(Perk * AvgRateIncome / 100), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Less: Tax payable by applying average rate of tax (as per worksheet)", "", TaxableComp, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The relief figure is taken from frmTaxDetail.dblReliefForCompensation, not
                    ' computed here.
                    AddRowWithData(ComputationTable, "Relief under section 89", "", frmTaxDetail.dblReliefForCompensation, "", True, False, False, False, False, False, True, False, False, False, False, False, False, False, False, False, False)

                End If

            Else
                ' Removes the section 102 rows for this assessee and AY from the report table
                ' named by strReportTable.
                BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 102 AND AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY & "';"
                Connect.RunSql(BriteRexMain.StrSql)
            End If

            dtPerk.Dispose()

            dtBasicandAllo.Dispose()
        End If

' Common exit. The error handler resumes here, so callers never see an exception from this method.
L0:

        Exit Sub

L1:
        ' Logs the error with this method's location, then reports it. Resume L0 clears the error
        ' and leaves normally.
        ClsError.LogError("clsSTIncWord - STIncomeSalary()")
        ClsError.ReportErrors()
        Resume L0

    End Sub


End Class
