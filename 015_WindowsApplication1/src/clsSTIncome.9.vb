' Builds the section 104 block of a report table, showing book profit and minimum tax. It first
' deletes and reloads the section 104 rows, then reads one row of stored figures for the current
' assessee and year, from either SQL Server or MySQL. It then appends display rows through AddRow
' and saves them with UpdateDataSet. Company assessees get book-profit adjustments and MAT lines.
' All other assessees get deduction add-backs and AMT lines. The method relies on shared class
' state: strReportTable, dtReport, intAssesseeNo, strAY, blnIsMySql, Sec and the open connections.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class clsSTIncome

    ''' <summary>
    ''' The steps must run in order: delete the old rows, load the now-empty section into dtReport,
    ''' append rows, and only then call UpdateDataSet. The same select string is used for both the
    ''' load and the save.
    ''' </summary>
    Private Shared Sub STBookProfit()
        Dim strSqlStr, StrSqlSTIncomeSelect, strAdjustPos, strAdjustNeg As String
        Dim drNewRowPart, DetailSTIncome As DataRow
        Dim dtAdjustment As New DataTable
        Dim cmdDetailSTIncome As SqlCommand
        Dim rdrDetailSTIncome As SqlDataReader
        Dim cmdSTIncome As MySqlCommand
        Dim rdrSTIncome As MySqlDataReader
        ' Doubles start at 0, so every amount shows as 0 when no AOPCoTrustGenInfo row matches.
        Dim dblAdjustmentPos, dblAdjustmentneg, dblBookProfit, dblMat, dblCoNetProfit, dblDeductionSec10A,
            dbldeductionchapVI, dblSurcharge, dblEdu As Double

        ' Removing the previous section 104 rows first keeps a rerun from showing the block twice.
        StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 104 ;"
        RunSql(StrSql)

        ' strSqlStr is kept until the end because UpdateDataSet needs the same query that dtReport
        ' was loaded from.
        strSqlStr = "SELECT * FROM " & strReportTable & " WHERE Sec = 104 ;"
        dtReport.Clear()
        dtReport = GetTable(strSqlStr)

        StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit,Deduction10A,DeductionChapVI,CoSurcharge,coEdu FROM AOPCoTrustGenInfo WHERE AssesseeNo = @AssesseeNo AND AY = @AY"
        ' Both branches read the same seven columns and differ only in the provider. Only the
        ' first matching row is read.
        If Not blnIsMySql Then
            cmdDetailSTIncome = New SqlCommand(StrSql, cnTPIT)
            cmdDetailSTIncome.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmdDetailSTIncome.Parameters.AddWithValue("@AY", strAY)
            rdrDetailSTIncome = cmdDetailSTIncome.ExecuteReader()
            If rdrDetailSTIncome.HasRows Then
                rdrDetailSTIncome.Read()
                ' Val turns an empty or non-numeric field into 0 rather than failing.
                dblBookProfit = Val(rdrDetailSTIncome("CoBookProfit").ToString)
                dblMat = Val(rdrDetailSTIncome("CoMat").ToString)
                dblCoNetProfit = Val(rdrDetailSTIncome("CoNetProfit").ToString)
                dbldeductionchapVI = Val(rdrDetailSTIncome("DeductionChapVI").ToString)
                dblDeductionSec10A = Val(rdrDetailSTIncome("Deduction10A").ToString)
                dblSurcharge = Val(rdrDetailSTIncome("CoSurcharge").ToString)
                dblEdu = Val(rdrDetailSTIncome("coEdu").ToString)
            End If
            rdrDetailSTIncome.Close()
        Else
            cmdSTIncome = New MySqlCommand(StrSql, cnTPITMysql)
            cmdSTIncome.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmdSTIncome.Parameters.AddWithValue("@AY", strAY)
            rdrSTIncome = cmdSTIncome.ExecuteReader()
            If rdrSTIncome.HasRows Then
                rdrSTIncome.Read()
                dblBookProfit = Val(rdrSTIncome("CoBookProfit").ToString)
                dblMat = Val(rdrSTIncome("CoMat").ToString)
                dblCoNetProfit = Val(rdrSTIncome("CoNetProfit").ToString)
                dbldeductionchapVI = Val(rdrSTIncome("DeductionChapVI").ToString)
                dblDeductionSec10A = Val(rdrSTIncome("Deduction10A").ToString)
                dblSurcharge = Val(rdrSTIncome("CoSurcharge").ToString)
                dblEdu = Val(rdrSTIncome("coEdu").ToString)
            End If
            rdrSTIncome.Close()
        End If

        ' Sec is set to 104 before the first AddRow of the block.
        Sec = 104 : AddRow("Net Income", "", "", dblCoNetProfit, "", "", "", "")

        ' Select Case True takes the first case whose condition is true. Any status ending in
        ' "Company" takes the MAT path, and everything else falls to Case Else.
        Select Case True
            Case strAssesseeStatus.EndsWith("Company")
                StrSql = "SELECT * FROM " & "" & "BookProfitAdjustment WHERE AssesseeNo = " & _
                                                 intAssesseeNo.ToString & " AND AY = '" & strAY & "'"

                dtAdjustment = GetTable(StrSql)
                For i = 0 To dtAdjustment.Rows.Count - 1 Step 1
                    ' The loop adds each row's amount to a running total. For example, PositiveAmt
                    ' values of 100 and 50 give dblAdjustmentPos = 150.
                    dblAdjustmentPos = dblAdjustmentPos + dtAdjustment.Rows(i)("PositiveAmt").ToString
                    dblAdjustmentneg = dblAdjustmentneg + dtAdjustment.Rows(i)("NegativeAmt").ToString
                Next
                ' The "Add:" header and its rows appear only when the positive total is above
                ' zero. Rows with a zero amount are skipped.
                If Val(dblAdjustmentPos) > 0 Then
                    AddRow("Add:", "", "", "", "", "", "", "")
                    For j = 0 To dtAdjustment.Rows.Count - 1
                        If Val(dtAdjustment.Rows(j)("PositiveAmt").ToString) = 0 Then
                            'Do Nothing..........
                        Else
                            ' Only the row at the last index carries the section total in the
                            ' fourth column and a 1 in the sixth. Earlier rows show just their own
                            ' amount.
                            If j = dtAdjustment.Rows.Count - 1 Then
                                AddRow("    " & dtAdjustment.Rows(j)("PositiveAdjustment").ToString, "",
                                       Val(dtAdjustment.Rows(j)("PositiveAmt").ToString), dblAdjustmentPos, "", 1, "", "")
                            Else
                                AddRow("    " & dtAdjustment.Rows(j)("PositiveAdjustment").ToString, "",
                                       Val(dtAdjustment.Rows(j)("PositiveAmt").ToString), "", "", "", "", "")
                            End If
                        End If
                    Next
                End If
                ' The "Less:" block mirrors the positive block, using the negative amounts and the
                ' negative total.
                If Val(dblAdjustmentneg) > 0 Then
                    AddRow("Less:", "", "", "", "", "", "", "")
                    For j = 0 To dtAdjustment.Rows.Count - 1
                        If Val(dtAdjustment.Rows(j)("NegativeAmt").ToString) = 0 Then
                            'Do Nothing..........
                        Else
                            If j = dtAdjustment.Rows.Count - 1 Then
                                AddRow("    " & dtAdjustment.Rows(j)("NegativeAdjustment").ToString, "",
                                       Val(dtAdjustment.Rows(j)("NegativeAmt").ToString), dblAdjustmentneg, "", 1, "", "")
                            Else
                                AddRow("    " & dtAdjustment.Rows(j)("NegativeAdjustment").ToString, "",
                                       Val(dtAdjustment.Rows(j)("NegativeAmt").ToString), "", "", "", "", "")
                            End If
                        End If
                    Next
                End If

                drNewRowPart = dtReport.NewRow
                drNewRowPart("Sec") = 104

                AddRow("Book Profit", "", "", dblBookProfit, "", "", 4, "")
                ' A negative stored MAT is clamped to 0, so -500 shows as 0.
                dblMat = IIf(dblMat < 0, 0, dblMat)
                AddRow("• Computation of Minimum Alternative Tax u/s 115JB", "", "", "", "", "", "", "")

                ' Assessment years are compared as strings. This works because they share the
                ' "YYYY-YY" form, so "2019-20" < "2020-21" picks the 18.5% label. Only the label
                ' changes; the amount shown is the stored value.
                If strAY < "2020-21" Then
                    AddRow("18.5% of Book Profit", "", "", dblMat, "", "", "", "")
                Else
                    AddRow("15% of Book Profit", "", "", dblMat, "", "", "", "")
                End If

                AddRow("Add: Surcharge ", "", "", dblSurcharge, "", "", "", "")
                ' Years before "2019-20" get the 3% cess label, and later years get the 4% label.
                ' In both cases the amount is the stored dblEdu.
                If strAY < "2019-20" Then
                    AddRow("Add: Education Cess @3% ", "", "", dblEdu, "", "", Line, "")
                Else
                    AddRow("Add: Health and Education Cess @4% ", "", "", dblEdu, "", "", Line, "")
                End If

                ' MAT is the sum of tax, surcharge and cess. For example, 1000 + 100 + 44 gives
                ' 1144.
                AddRow("Minimum Alternative Tax (MAT)", "", "", (dblMat + dblSurcharge + dblEdu).ToString, "", "", Line, "")

                ' When the tax-detail form's flag is set, an extra MAT row with a zero amount is
                ' added.
                If frmTaxDetail.bnlMATCreditNotAllowable Then
                    AddRow("Minimum Alternative Tax (MAT) in case of u/s" & frmTaxDetail.str115BA, "", "", 0, "", "", Line,
                           "")
                End If
            Case Else
                AddRow("Add:", "", "", "", "", "", "", "")

                ' When both deductions are present, each is listed in the second column and their
                ' total goes on a separate line. When only one is present, it goes straight into
                ' the fourth column with a 1.
                If dbldeductionchapVI > 0 Then
                    If dblDeductionSec10A > 0 Then
                        AddRow("    Deduction Claimed under any section included in Chapter VI-A", dbldeductionchapVI, "",
                               "", "", "", "", "")
                    Else
                        AddRow("    Deduction Claimed under any section included in Chapter VI-A", "", "", dbldeductionchapVI, "",
                               "", 1, "")
                    End If
                End If
                If dblDeductionSec10A > 0 Then
                    If dbldeductionchapVI > 0 Then
                        AddRow("    Deduction Claimed u/s 10AA", dblDeductionSec10A, "", "", "", "", "", "")
                    Else
                        AddRow("    Deduction Claimed u/s 10AA", "", "", dblDeductionSec10A, "", "", 1, "")
                    End If
                End If

                ' The combined line appears only when both deductions are non-zero. For example,
                ' 200 and 300 give a line showing 500.
                If dbldeductionchapVI <> 0 And dblDeductionSec10A <> 0 Then
                    AddRow("", "", "", dbldeductionchapVI + dblDeductionSec10A, "", "", 1, "")
                End If

                ' The stored book profit figure is shown here as the adjusted total income.
                AddRow("Adjusted Total Income u/s 115JC(1)", "", "", dblBookProfit, "", "", 1, "")
                dblMat = IIf(dblMat < 0, 0, dblMat)
                AddRow("• Computation of Alternative Minimum Tax u/s 115JC", "", "", dblMat, "", "", "", "")
                AddRow("Add: Surcharge ", "", "", dblSurcharge, "", "", Line, "")
                ' AMT adds tax, surcharge and dblEdu, even though this branch prints no separate
                ' cess row.
                AddRow("Alternative Minimum Tax (AMT)", "", "", dblMat + dblSurcharge + dblEdu, "", "", Line, "")
        End Select
        ' Writes the rows appended to dtReport back to the report table through the section 104
        ' select.
        UpdateDataSet(strSqlStr, dtReport)
    End Sub

End Class
