' Builds the section 104 rows of the report table, showing book profit and minimum or alternative
' minimum tax for the current assessee and assessment year. Old section 104 rows are deleted and
' the now empty set is loaded into dtReport. Stored figures are then read from AOPCoTrustGenInfo
' through SQL Server or MySQL, depending on BriteRexMain.blnIsMySql. Rows are appended through
' AddRow and saved with UpdateDataSet, using the same select text. Company statuses get book
' profit adjustments and MAT lines, any other status gets Chapter VI-A and 10AA add-backs and AMT
' lines.
Option Strict Off
Option Explicit On

Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class clsSTIncome

    Private Shared Sub STBookProfit()
        ' Any runtime error, such as a failed query or a missing column, jumps to PROC_ERR, which
        ' skips the final UpdateDataSet, so nothing built so far is saved.
        On Error GoTo PROC_ERR

        Dim dtAdjustment As New DataTable()
        Dim strSQL As String
        Dim drReport As DataRow
        Dim dblPositiveAmt As Double
        Dim dblNegativeAmt As Double
        Dim dblBookProfit As Double
        Dim dblMAT As Double
        Dim dblNetProfit As Double
        Dim dblAMT As Double
        Dim dblSurcharge As Double
        Dim dblEduCess As Double
        Dim dblExemptedIncome As Double
        Dim sqlCmd As SqlCommand
        Dim sdrData As SqlDataReader
        Dim mySqlCmd As MySqlCommand
        Dim mysdrData As MySqlDataReader
        Dim IIR As Integer = 0

        ' The delete comes before the select, so dtReport starts with no section 104 rows and
        ' running the method again does not duplicate them.
        BriteRexMain.StrSql = "DELETE FROM " & BriteRexMain.strReportTable & " WHERE Sec = 104 ;"
        Connect.RunSql((BriteRexMain.StrSql))
        ' strSQL must stay unchanged until the final save, because UpdateDataSet reuses it; the
        ' other queries go through BriteRexMain.StrSql instead.
        strSQL = "SELECT * FROM " & BriteRexMain.strReportTable & " WHERE Sec = 104 ;"
        dtReport.Clear()
        dtReport = Connect.GetTable(strSQL)

        BriteRexMain.StrSql = "SELECT CoNetProfit,CoMat,CoBookProfit,Deduction10A,DeductionChapVI,CoSurcharge,coEdu" & " FROM AOPCoTrustGenInfo" & " WHERE AssesseeNo = @AssesseeNo AND AY = @AY"

        ' Both branches run the same parameterised query and read the same seven columns from the
        ' first row only. If no row matches, every amount stays 0 and the report is built from
        ' zeros.
        If Not BriteRexMain.blnIsMySql Then
            sqlCmd = New SqlCommand((BriteRexMain.StrSql), BriteRexMain.cnTPIT)
            sqlCmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
            sqlCmd.Parameters.AddWithValue("@AY", BriteRexMain.strAY)
            sdrData = sqlCmd.ExecuteReader

            If sdrData.HasRows Then
                sdrData.Read()
                ' A null column gives an empty string, which Val turns into 0. DeductionChapVI is
                ' stored in dblExemptedIncome and Deduction10A in dblAMT, and the later rows use
                ' them that way.
                dblBookProfit = Val(sdrData.Item("CoBookProfit").ToString())
                dblMAT = Val(sdrData.Item("CoMat").ToString())
                dblNetProfit = Val(sdrData.Item("CoNetProfit").ToString())
                dblExemptedIncome = Val(sdrData.Item("DeductionChapVI").ToString())
                dblAMT = Val(sdrData.Item("Deduction10A").ToString())
                dblSurcharge = Val(sdrData.Item("CoSurcharge").ToString())
                dblEduCess = Val(sdrData.Item("coEdu").ToString())
            End If
            sdrData.Close()
        Else
            mySqlCmd = New MySqlCommand((BriteRexMain.StrSql), BriteRexMain.cnTPITMysql)
            mySqlCmd.Parameters.AddWithValue("@AssesseeNo", BriteRexMain.intAssesseeNo)
            mySqlCmd.Parameters.AddWithValue("@AY", BriteRexMain.strAY)
            mysdrData = mySqlCmd.ExecuteReader

            If mysdrData.HasRows Then
                mysdrData.Read()
                dblBookProfit = Val(mysdrData.Item("CoBookProfit").ToString())
                dblMAT = Val(mysdrData.Item("CoMat").ToString())
                dblNetProfit = Val(mysdrData.Item("CoNetProfit").ToString())
                dblExemptedIncome = Val(mysdrData.Item("DeductionChapVI").ToString())
                dblAMT = Val(mysdrData.Item("Deduction10A").ToString())
                dblSurcharge = Val(mysdrData.Item("CoSurcharge").ToString())
                dblEduCess = Val(mysdrData.Item("coEdu").ToString())
            End If
            mysdrData.Close()
        End If

        Sec = 104

        AddRow("Net Income", "", "", dblNetProfit, "", "", "", "")

        ' A status ending in "Company" takes the MAT path, and every other status takes the AMT
        ' path in the Else branch.
        If True = BriteRexMain.strAssesseeStatus.EndsWith("Company") Then
            ' This query is built by concatenation, so apostrophes in the year are doubled to keep
            ' the quoted literal intact.
            BriteRexMain.StrSql = "SELECT * FROM BookProfitAdjustment" & " WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " AND AY = '" & BriteRexMain.strAY.Replace("'", "''") & "'"
            dtAdjustment = Connect.GetTable(BriteRexMain.StrSql)

            For IIR = 0 To dtAdjustment.Rows.Count - 1
                ' With Option Strict Off, the cell text is converted to Double before the
                ' addition, so a cell that cannot be converted raises an error and goes to
                ' PROC_ERR.
                dblPositiveAmt = dblPositiveAmt + dtAdjustment.Rows(IIR).Item("PositiveAmt").ToString()
                dblNegativeAmt = dblNegativeAmt + dtAdjustment.Rows(IIR).Item("NegativeAmt").ToString()
            Next

            ' The header and its detail rows appear only when the summed amount is positive. For
            ' example, amounts of 500, 0 and 300 give a total of 800, and the zero row is not
            ' listed.
            If Val(dblPositiveAmt) > 0 Then
                AddRow("Add:", "", "", "", "", "", "", "")
                For IIR = 0 To dtAdjustment.Rows.Count - 1
                    If Val(dtAdjustment.Rows(IIR).Item("PositiveAmt").ToString()) <> 0 Then
                        ' The running total is placed in the fourth column beside the entry for
                        ' the row with the last index, and earlier entries carry only their own
                        ' amount.
                        If IIR = dtAdjustment.Rows.Count - 1 Then
                            AddRow("    " & dtAdjustment.Rows(IIR).Item("PositiveAdjustment").ToString(), "", Val(dtAdjustment.Rows(IIR).Item("PositiveAmt").ToString()), dblPositiveAmt, "", 1, "", "")
                        Else
                            AddRow("    " & dtAdjustment.Rows(IIR).Item("PositiveAdjustment").ToString(), "", Val(dtAdjustment.Rows(IIR).Item("PositiveAmt").ToString()), "", "", "", "", "")
                        End If
                    End If
                Next
            End If

            If Val(dblNegativeAmt) > 0 Then
                AddRow("Less:", "", "", "", "", "", "", "")
                For IIR = 0 To dtAdjustment.Rows.Count - 1
                    If Val(dtAdjustment.Rows(IIR).Item("NegativeAmt").ToString()) <> 0 Then
                        If IIR = dtAdjustment.Rows.Count - 1 Then
                            AddRow("    " & dtAdjustment.Rows(IIR).Item("NegativeAdjustment").ToString(), "", Val(dtAdjustment.Rows(IIR).Item("NegativeAmt").ToString()), dblNegativeAmt, "", 1, "", "")
                        Else
                            AddRow("    " & dtAdjustment.Rows(IIR).Item("NegativeAdjustment").ToString(), "", Val(dtAdjustment.Rows(IIR).Item("NegativeAmt").ToString()), "", "", "", "", "")
                        End If
                    End If
                Next
            End If

            drReport = dtReport.NewRow
            drReport("Sec") = 104

            AddRow("Book Profit", "", "", dblBookProfit, "", "", 4, "")

            ' A negative stored MAT is shown as 0. IIf evaluates both branches, which is harmless
            ' here because both are plain values.
            dblMAT = IIf(dblMAT < 0, 0, dblMAT)

            AddRow("• Computation of Minimum Alternative Tax u/s 115JB", "", "", "", "", "", "", "")

            ' The years are compared as text, which orders correctly for the fixed "YYYY-YY"
            ' format. For example, "2021-22" is not less than "2020-21", so it gets the 15% label.
            ' Only the label changes, and the amount is always the stored CoMat.
            If Not BriteRexMain.strAY < "2020-21" Then
                AddRow("15% of Book Profit", "", "", dblMAT, "", "", "", "")
            Else
                AddRow("18.5% of Book Profit", "", "", dblMAT, "", "", "", "")
            End If
            AddRow("Add: Surcharge ", "", "", dblSurcharge, "", "", "", "")
            If Not BriteRexMain.strAY < "2019-20" Then
                AddRow("Add: Health and Education Cess @4% ", "", "", dblEduCess, "", "", Line, "")
            Else
                AddRow("Add: Education Cess @3% ", "", "", dblEduCess, "", "", Line, "")
            End If
            ' The MAT total is the sum of the three stored figures, sent as text. For example,
            ' 150000 + 0 + 6000 gives "156000".
            AddRow("Minimum Alternative Tax (MAT)", "", "", (dblMAT + dblSurcharge + dblEduCess).ToString(), "", "", Line, "")

            ' When frmTaxDetail flags MAT credit as not allowable, an extra row naming
            ' frmTaxDetail.str115BA is added with a zero amount.
            If frmTaxDetail.bnlMATCreditNotAllowable Then
                AddRow("Minimum Alternative Tax (MAT) in case of u/s" & frmTaxDetail.str115BA, "", "", 0, "", "", Line, "")
            End If
        Else
            ' This "Add:" header is written even when both deductions are zero.
            AddRow("Add:", "", "", "", "", "", "", "")
            If dblExemptedIncome > 0 Then
                If dblAMT > 0 Then
                    AddRow("    Deduction Claimed under any section included in Chapter VI-A", dblExemptedIncome, "", "", "", "", "", "")
                Else
                    AddRow("    Deduction Claimed under any section included in Chapter VI-A", "", "", dblExemptedIncome, "", "", 1, "")
                End If
            End If
            If dblAMT > 0 Then
                If dblExemptedIncome > 0 Then
                    AddRow("    Deduction Claimed u/s 10AA", dblAMT, "", "", "", "", "", "")
                Else
                    AddRow("    Deduction Claimed u/s 10AA", "", "", dblAMT, "", "", 1, "")
                End If
            End If
            If Not (dblExemptedIncome = 0) And Not (dblAMT = 0) Then
                AddRow("", "", "", dblExemptedIncome + dblAMT, "", "", 1, "")
            End If
            ' The stored CoBookProfit is shown here as adjusted total income and is not recomputed
            ' from net income plus the add-backs above.
            AddRow("Adjusted Total Income u/s 115JC(1)", "", "", dblBookProfit, "", "", 1, "")
            dblMAT = IIf(dblMAT < 0, 0, dblMAT)
            AddRow("• Computation of Alternative Minimum Tax u/s 115JC", "", "", dblMAT, "", "", "", "")
            AddRow("Add: Surcharge ", "", "", dblSurcharge, "", "", Line, "")
            ' The AMT total includes the stored cess figure, even though this branch prints no
            ' separate cess row.
            AddRow("Alternative Minimum Tax (AMT)", "", "", dblMAT + dblSurcharge + dblEduCess, "", "", Line, "")
        End If

        ' Saves dtReport using the same select text that loaded it, which is why strSQL was left
        ' unchanged.
        Call Connect.UpdateDataSet(strSQL, (dtReport))

PROC_EXIT:
        Exit Sub

' The fixed label identifies this method in the error log, and Resume PROC_EXIT clears the error
' and leaves without saving.
PROC_ERR:
        Const strDefMessage As String = "clsSTIncome - STBookProfit()"
        ClsError.LogError(strDefMessage)
        ClsError.ReportErrors()
        Resume PROC_EXIT

    End Sub

End Class
