' Builds the adjustment and partnership-income sections of a business income computation. It
' queries assessee tables for the current assessee (intAssesseeNo) and assessment year (strAY),
' then appends formatted rows to the shared ComputationTable through AddRowWithData. Add and less
' adjustments for one business are totalled into the shared dblAddAmt and dblLessAmt fields and
' turned into BookProfit, starting from NetProfitLoss. Common adjustments stored under business
' serial number 0 are applied to a net profit the caller passes in. Two further routines list a
' business's income from an AOP or BOI and its income from partnership firms or LLPs. Every query
' goes through the shared StrSql field and GetTable, so each call overwrites StrSql.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ServiceProcess
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports System.Convert
Imports MySql.Data.MySqlClient
Imports WindowsApplication1.clsSTIncWord

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Appends the add and less adjustments recorded for one business and leaves BookProfit set to
    ''' NetProfitLoss plus additions minus deductions; the rows go to ComputationTable, not to
    ''' dtReport. Example: NetProfitLoss 100000 with additions of 5000 and 2000 and one deduction of
    ''' 3000 gives running figures of 107000 and then 104000, and BookProfit ends at 104000.
    ''' </summary>
    Private Shared Sub ReportAddAddLessRows(ByRef dtReport As System.Data.DataTable, ByVal BussSrNo As Integer)
        ' Both totals are shared fields, so they must be reset here or a previous business's
        ' amounts would be carried into this one's totals and into BookProfit.
        dblAddAmt = 0
        dblLessAmt = 0

        Dim row As DataRow
        StrSql = "SELECT SectionName,SrNo,Description,amount FROM BussAdjDetails WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND BussSrNo = " + BussSrNo.ToString + ""
        Dim Adjdt As DataTable = GetTable(StrSql)

        ' Loads every add and less entry for this business once; the entries are split by
        ' AddLessType below with DataTable.Select rather than with separate queries.
        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND BussSrNo = " + BussSrNo.ToString
        Dim dtBussAddLess As DataTable = GetTable(StrSql)

        'Adjustments
        Dim Rows() As DataRow = dtBussAddLess.Select("AddLessType = " & "'" & "Add" & "'", "")
        Dim dblcount As Int16 = 0
        ' The guard tests all rows, not only the Add rows, so a business with only deductions
        ' still gets a Total Addition row of 0 and a running figure equal to NetProfitLoss. With
        ' no rows at all nothing is written.
        If dtBussAddLess.Rows.Count > 0 Then
            For Each Row In Rows
                ' The column value is shown as stored, while the total uses Val, which turns an
                ' empty or null amount into 0 instead of failing.
                AddRowWithData(ComputationTable, "Add : " + Row.Item("AddLessDesc"), Row.Item("AddLessAmt"), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                dblAddAmt = dblAddAmt + Val(Row.Item("AddLessAmt").ToString)
            Next

            ' The total row carries the sum in both amount positions; the blank-description row
            ' after it carries the running figure, NetProfitLoss plus additions.
            AddRowWithData(ComputationTable, "Total Addition", dblAddAmt, dblAddAmt, "", True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
            AddRowWithData(ComputationTable, "", "", NetProfitLoss + dblAddAmt, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)


            Rows = Nothing
            ' Deductions come from the same table already loaded, so no second query is needed for
            ' them.
            Rows = dtBussAddLess.Select("AddLessType = " & "'" & "Less" & "'", "")
            dblcount = 0

            For Each Row In Rows
                ' The amount is negated only for display: an entry of 3000 shows as -3000 while
                ' dblLessAmt grows by 3000.
                AddRowWithData(ComputationTable, "Less : " + Row.Item("AddLessDesc"), -Val(Row.Item("AddLessAmt").ToString), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                dblLessAmt = dblLessAmt + Val(Row.Item("AddLessAmt").ToString)
            Next

            ' The deduction total is passed as positive in one amount position and negative in the
            ' next; the following row gives the final figure, which equals the BookProfit assigned
            ' below.
            AddRowWithData(ComputationTable, "Total Deduction", dblLessAmt, -dblLessAmt, "", True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
            AddRowWithData(ComputationTable, "", "", NetProfitLoss + dblAddAmt - dblLessAmt, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        End If
        ' Assigned outside the guard so BookProfit is refreshed even when the business has no
        ' adjustments, in which case it equals NetProfitLoss.
        BookProfit = NetProfitLoss + dblAddAmt - dblLessAmt
    End Sub

    ''' <summary>
    ''' Appends the common add and less adjustments, those stored with BussSrNo 0 and so not tied to
    ''' one business, to a net profit supplied by the caller. It leaves the totals in dblAddAmt and
    ''' dblLessAmt, and unlike the per-business routine it does not set BookProfit. Example:
    ''' TotalNetProfit 50000 with an addition of 1000 and a deduction of 4000 yields running figures
    ''' of 51000 and then 47000.
    ''' </summary>
    Private Shared Sub ReportCommanAddLess(ByRef dtReport As System.Data.DataTable, ByVal TotalNetProfit As Double)
        Dim dtAddLessCom As New System.Data.DataTable
        dblAddAmt = 0
        dblLessAmt = 0
        ' Additions and deductions are fetched by separate queries filtered on AddLessType, so
        ' each section is written only when it has rows of its own.
        StrSql = "SELECT AddLessAmt,AddLessDesc FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND AddLessType = 'Add' AND BussSrNo = 0"
        dtAddLessCom = GetTable(StrSql)
        Dim lngRow As Int16
        If dtAddLessCom.Rows.Count > 0 Then
            For lngRow = 0 To dtAddLessCom.Rows.Count - 1
                AddRowWithData(ComputationTable, "Add : " + dtAddLessCom.Rows(lngRow).Item("AddLessDesc"), dtAddLessCom.Rows(lngRow).Item("AddLessAmt"), "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                ' Null amounts count as 0. IIf evaluates both branches, so Val still runs on the
                ' null value's empty text, which also gives 0.
                dblAddAmt = dblAddAmt + IIf(IsDBNull(dtAddLessCom.Rows(lngRow).Item("AddLessAmt")) = True, 0, Val(dtAddLessCom.Rows(lngRow).Item("AddLessAmt").ToString))
            Next

            ' Here the first amount position is left blank and the total goes to the second,
            ' unlike the per-business Total Addition row.
            AddRowWithData(ComputationTable, "Total Addition", "", dblAddAmt, "", True, False, False, False, True, False, False, False, False, True, False, False, False, False, False, False, False)
            AddRowWithData(ComputationTable, "", "", TotalNetProfit + dblAddAmt, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        End If
        ' The table is cleared, and then the variable is replaced by the result of the next query.
        dtAddLessCom.Clear()
        StrSql = "SELECT AddLessAmt,AddLessDesc FROM BussAddLess WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND AddLessType = 'Less' AND BussSrNo = 0"
        dtAddLessCom = GetTable(StrSql)
        ' Only dblLessAmt is reset before the deductions; dblAddAmt is kept because the running
        ' figure below still includes the additions.
        dblLessAmt = 0
        If dtAddLessCom.Rows.Count > 0 Then
            For lngRow = 0 To dtAddLessCom.Rows.Count - 1
                AddRowWithData(ComputationTable, "Less : " + dtAddLessCom.Rows(lngRow).Item("AddLessDesc"), -Val(dtAddLessCom.Rows(lngRow).Item("AddLessAmt").ToString), "", "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, False, False)
                dblLessAmt = dblLessAmt + Val(dtAddLessCom.Rows(lngRow).Item("AddLessAmt").ToString)
            Next

            AddRowWithData(ComputationTable, "Total Deduction", -dblLessAmt, -dblLessAmt, "", True, False, False, False, False, False, False, False, False, True, False, False, False, False, False, False, False)
            ' When there were no additions, dblAddAmt is 0 here, so the final figure is
            ' TotalNetProfit minus the deductions.
            AddRowWithData(ComputationTable, "", "", TotalNetProfit + dblAddAmt - dblLessAmt, "", False, False, False, False, True, False, False, False, False, False, False, False, False, False, False, True, False)
        End If
    End Sub

    ''' <summary>
    ''' Lists the AOP or BOI income recorded for one business, using only the first matching
    ''' BookAccountDetails row. Both branches run the same query, each building a command on the
    ''' connection for the database selected by blnIsMySql, and both read the data through GetTable.
    ''' Nothing is written when no row matches.
    ''' </summary>
    Private Shared Sub ReportAddIncomeFromAOPBOI(ByRef dtReport As System.Data.DataTable, ByVal BussSrNo As String)
        If blnIsMySql = False Then
            StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND BussSrNo = " + BussSrNo.ToString
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim dtBookAccount As DataTable = GetTable(StrSql)

            If dtBookAccount.Rows.Count > 0 Then
                With dtBookAccount.Rows(0)
                    ' Salary, interest and commission rows are each written only when their amount
                    ' is nonzero. The nested checks treat a null amount as 0 and a null
                    ' AOPProfitSharFlag as False.
                    If .Item("AOPSalary") <> 0 Then
                        If IIf(IsDBNull(.Item("AOPSalary")) = True, 0, .Item("AOPSalary")) = 0 And IIf(IsDBNull(.Item("AOPCommission")) = True, 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) = False Then
                            AddRowWithData(ComputationTable, "   Remuneration", "", .Item("AOPSalary"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "   Remuneration", "", .Item("AOPSalary"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    If .Item("AOPInterest") <> 0 Then
                        If IIf(IsDBNull(.Item("AOPCommission")) = True, 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) = False Then
                            AddRowWithData(ComputationTable, "   Interest", "", .Item("AOPInterest"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "   Interest", "", .Item("AOPInterest"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    If .Item("AOPCommission") <> 0 Then
                        If IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) = False Then
                            AddRowWithData(ComputationTable, "   Commission", "", .Item("AOPCommission"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "   Commission", "", .Item("AOPCommission"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    ' The profit share flag decides the closing layout. When the flag is set, the
                    ' profit share is listed and then the total AOP income; when it is clear or
                    ' null, the total comes first and the profit share appears only in a note
                    ' marking it exempt. For example, with the flag clear and AOPProfitShare
                    ' 20000, the note shows that value as text.
                    If IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) Then
                        AddRowWithData(ComputationTable, "   Profit Share", "", .Item("AOPProfitShare"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(ComputationTable, "   Income from AOP / BOI", "", .Item("AOPTotalIncome"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "   Income from AOP / BOI", "", .Item("AOPTotalIncome"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(ComputationTable, "   **Profit Share from AOP/BOI Rs." + .Item("AOPProfitShare").ToString + " exempt", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End With
            End If
        Else
            StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND BussSrNo = " + BussSrNo.ToString
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim dtBookAccount As DataTable = GetTable(StrSql)

            If dtBookAccount.Rows.Count > 0 Then
                With dtBookAccount.Rows(0)
                    ' Row layout and rules here match the other database branch line for line, so
                    ' any change to one branch needs the same change in the other to keep both
                    ' databases producing the same report.
                    If .Item("AOPSalary") <> 0 Then
                        If IIf(IsDBNull(.Item("AOPSalary")) = True, 0, .Item("AOPSalary")) = 0 And IIf(IsDBNull(.Item("AOPCommission")) = True, 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) = False Then
                            AddRowWithData(ComputationTable, "   Remuneration", "", .Item("AOPSalary"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "   Remuneration", "", .Item("AOPSalary"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    If .Item("AOPInterest") <> 0 Then
                        If IIf(IsDBNull(.Item("AOPCommission")) = True, 0, .Item("AOPCommission")) = 0 And IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) = False Then
                            AddRowWithData(ComputationTable, "   Interest", "", .Item("AOPInterest"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "   Interest", "", .Item("AOPInterest"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    If .Item("AOPCommission") <> 0 Then
                        If IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) = False Then
                            AddRowWithData(ComputationTable, "   Commission", "", .Item("AOPCommission"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "   Commission", "", .Item("AOPCommission"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    If IIf(IsDBNull(.Item("AOPProfitSharFlag")) = True, False, .Item("AOPProfitSharFlag")) Then
                        AddRowWithData(ComputationTable, "   Profit Share", "", .Item("AOPProfitShare"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(ComputationTable, "   Income from AOP / BOI", "", .Item("AOPTotalIncome"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "   Income from AOP / BOI", "", .Item("AOPTotalIncome"), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        AddRowWithData(ComputationTable, "   **Profit Share from AOP/BOI Rs." + .Item("AOPProfitShare").ToString + " exempt", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes one block per partner firm or LLP row recorded for the business: a heading with the
    ''' firm name, then each allowable, total, actual, profit share and capital figure that is
    ''' nonzero. Val turns null or empty values into 0, so those lines are skipped rather than
    ''' failing.
    ''' </summary>
    Private Shared Sub ReportAddIncomeFromFirmRows(ByRef dtReport As System.Data.DataTable, ByVal BussSrNo As String)
        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' AND BussSrNo = " + BussSrNo.ToString
        Dim dtFromFirm As DataTable = GetTable(StrSql)
        If dtFromFirm.Rows.Count > 0 Then
            For count As Integer = 0 To dtFromFirm.Rows.Count - 1

                ' The heading row carries no amounts; it separates one firm's lines from the next
                ' firm's.
                AddRowWithData(ComputationTable, "• Income as a partner in " + dtFromFirm.Rows(count).Item("FirmName").ToString, "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                If Val(dtFromFirm.Rows(count).Item("InterestAllowable").ToString) <> 0 Then
                    If dtFromFirm.Rows(count).Item("SalaryAllowable") = 0 Then
                        AddRowWithData(ComputationTable, "Interest allowable u/s 40(b)(iv)", "", dtFromFirm.Rows(count).Item("InterestAllowable").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Interest allowable u/s 40(b)(iv)", "", dtFromFirm.Rows(count).Item("InterestAllowable").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
                If Val(dtFromFirm.Rows(count).Item("SalaryAllowable").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "Remuneration allowable u/s 40(b)(v)", "", dtFromFirm.Rows(count).Item("SalaryAllowable").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                If Val(dtFromFirm.Rows(count).Item("TotalSalaryInterest").ToString) <> 0 Then
                    ' dtReport must hold one row per business in serial-number order, because
                    ' business 1 is read from row 0. That row's BusOrProfNature decides whether
                    ' the total is labelled as income from the LLP or from the firm.
                    If dtReport.Rows(Val(BussSrNo) - 1).Item("BusOrProfNature").ToString = "Income from LLP" Then
                        AddRowWithData(ComputationTable, "Income from the LLP", "", dtFromFirm.Rows(count).Item("TotalSalaryInterest").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Income from the firm", "", dtFromFirm.Rows(count).Item("TotalSalaryInterest").ToString, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                End If
                ' Actual amounts received appear only inside note text with no amount value, so
                ' they never enter an amount column.
                If Val(dtFromFirm.Rows(count).Item("InterestActual").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "(Actual Interest received Rs." + dtFromFirm.Rows(count).Item("InterestActual").ToString + ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                If Val(dtFromFirm.Rows(count).Item("SalaryActual").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "(Actual Remuneration received Rs." + dtFromFirm.Rows(count).Item("SalaryActual").ToString + ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
                If Val(dtFromFirm.Rows(count).Item("ProfitShare").ToString) <> 0 Then
                    ' For one specific licensed user id, the profit share is laid out as figures:
                    ' the share, then an exemption line with 0 in the next amount position and
                    ' clsSTIncome.Line passed for the first two flags. Every other user gets a
                    ' single exemption note. In both layouts the percentage is included only when
                    ' ProfitPercent is nonzero.
                    If LicenseUserId = "office@vendor.example" Then
                        If Val(dtFromFirm.Rows(count).Item("ProfitPercent").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "Profit Share (" + dtFromFirm.Rows(count).Item("ProfitPercent").ToString + "%) from firm Rs.", dtFromFirm.Rows(count).Item("ProfitShare").ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            AddRowWithData(ComputationTable, "Less exempt u/s 10(2A) Rs.", dtFromFirm.Rows(count).Item("ProfitShare").ToString, 0, "", clsSTIncome.Line, clsSTIncome.Line, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "**Profit Share from firm Rs." + dtFromFirm.Rows(count).Item("ProfitShare").ToString + " exempt u/s 10(2A)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    Else
                        If Val(dtFromFirm.Rows(count).Item("ProfitPercent").ToString) <> 0 Then
                            AddRowWithData(ComputationTable, "**Profit Share (" + dtFromFirm.Rows(count).Item("ProfitPercent").ToString + "%) from firm Rs." + dtFromFirm.Rows(count).Item("ProfitShare").ToString + " exempt u/s 10(2A)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        Else
                            AddRowWithData(ComputationTable, "**Profit Share from firm Rs." + dtFromFirm.Rows(count).Item("ProfitShare").ToString + " exempt u/s 10(2A)", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                End If
                ' The capital balance is informational only and is written as a note with no
                ' amount.
                If Val(dtFromFirm.Rows(count).Item("CapitalBalanceon31stMarch").ToString) <> 0 Then
                    AddRowWithData(ComputationTable, "(Capital Balance on 31st March Rs." + dtFromFirm.Rows(count).Item("CapitalBalanceon31stMarch").ToString + ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            Next
        End If
    End Sub
End Class
