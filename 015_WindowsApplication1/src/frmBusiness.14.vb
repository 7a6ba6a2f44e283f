' Adds the presumptive-income detail rows for one business to the statement-of-income report,
' covering professional receipts (44ADA), government-agent commission, LIC-agent commission and
' goods carriages (44AE). Each method reads the stored figures for the current assessee
' (intAssesseeNo), assessment year (strAY) and the given business serial number. It then compares
' the form-level BookProfit with the deemed or net figure. When book profit is at least that
' figure, only a bracketed note goes out; otherwise the deemed computation is written row by row
' through clsSTIncome.AddRow. BookOfAccount, BookProfit, NatureOfBusiness and strAssesseeStatus
' are read from form state, so they need to hold the current business's values before these
' methods run.
Imports System.Math
Imports MySql.Data.MySqlClient
Partial Public Class frmBusiness
    Inherits Form

#Region "Created For Private declarations"

#End Region

#Region "For 44ADA"

    ''' <summary>
    ''' Reads deemed profit, gross turnover and cash receipts for one business and writes the 44ADA
    ''' rows; the two provider branches run the same logic, and only the command, reader and
    ''' connection types differ.
    ''' </summary>
    Private Sub Report44ADADetails(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        ' blnIsMySql picks the SQL Server connection cnTPIT or the MySQL connection cnTPITMysql.
        If Not blnIsMySql Then
            Dim CmdDED44ADA As SqlClient.SqlCommand
            Dim RsDED44ADA As SqlClient.SqlDataReader
            Dim db44ADADeemedProfit As Double
            Dim db44ADATotalTurnover As Double
            Dim db44ADACashRecp As Double
            ' Only the assessment year goes in as a parameter; the assessee number and serial
            ' number are integers concatenated into the text.
            StrSql = "SELECT DeemedProfit,TotaLTurnover,CashRecp44ADA FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' The shared connection is opened only when it is closed or broken, and this method
            ' leaves it open afterwards.
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then cnTPIT.Open()
            CmdDED44ADA = New SqlClient.SqlCommand(StrSql, cnTPIT)
            CmdDED44ADA.Parameters.AddWithValue("@AY", strAY)
            RsDED44ADA = CmdDED44ADA.ExecuteReader
            ' Only the first matching row is read; when nothing matches, all three figures stay 0.
            If RsDED44ADA.HasRows = True Then
                RsDED44ADA.Read()
                ' Val of ToString turns a DBNull column into an empty string and so into 0, so
                ' missing amounts count as zero rather than raising an error.
                db44ADADeemedProfit = Val(RsDED44ADA("DeemedProfit").ToString)
                db44ADATotalTurnover = Val(RsDED44ADA("TotaLTurnover").ToString)
                db44ADACashRecp = Val(RsDED44ADA("CashRecp44ADA").ToString)
            End If
            ' The reader is closed before any report rows are added, which frees the shared
            ' connection for later commands.
            RsDED44ADA.Close()
            ' Any BookOfAccount value other than this one and "Not-Maintained" adds no 44ADA rows
            ' at all.
            If BookOfAccount = "Maintained (Not-Audited)" Then
                ' When book profit is at least the deemed profit, only notes are added. For
                ' example, book profit 6,00,000 against deemed profit 5,00,000 adds the notes and
                ' no deemed-profit row. With no stored row and a negative book profit, the else
                ' branch runs and prints a deemed profit of 0.
                If BookProfit >= db44ADADeemedProfit Then
                    If db44ADATotalTurnover > 0 Then
                        ' Years are compared as strings, which orders correctly only because every
                        ' year has the same "YYYY-YY" shape; "2025-26" sorts after "2024-25" at
                        ' the fourth character.
                        If strAY >= "2024-25" Then
                            ' The cash-receipt note appears only for 2024-25 onward and only when
                            ' some cash receipt was stored.
                            If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                        clsSTIncome.AddRow("   (Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    ' The status is upper-cased before EndsWith, so any status ending in "firm",
                    ' whatever its case, takes this branch.
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        ' Firms get 4 in the sixth column, where other statuses get an empty
                        ' string; the amount itself goes in the third column.
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", "", "", "")
                    End If
                    If strAY >= "2024-25" Then
                        If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                    ' The turnover note is written even when turnover is 0, unlike the book-profit
                    ' branch, which checks turnover first.
                    clsSTIncome.AddRow("   (Covered u/s 44ADA Being 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            End If
            ' This is a separate If, not ElseIf, but both tests compare the same variable, so at
            ' most one block runs.
            If BookOfAccount = "Not-Maintained" Then
                If BookProfit >= db44ADADeemedProfit Then
                    If db44ADATotalTurnover > 0 Then
                        If strAY >= "2024-25" Then
                            If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                        clsSTIncome.AddRow("   (Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", "", "", "")
                    End If
                    If strAY >= "2024-25" Then
                        If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44ADA Being 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            End If
        Else
            ' The MySQL path repeats the SQL Server logic line for line, so any change to the rows
            ' has to be made in both branches.
            Dim CmdDED44ADA As MySqlCommand
            Dim RsDED44ADA As MySqlDataReader
            Dim db44ADADeemedProfit As Double
            Dim db44ADATotalTurnover As Double
            Dim db44ADACashRecp As Double
            StrSql = "SELECT DeemedProfit,TotaLTurnover,CashRecp44ADA FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' The MySQL connection follows the same open-if-closed-or-broken rule and is also left
            ' open.
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then cnTPITMysql.Open()
            CmdDED44ADA = New MySqlCommand(StrSql, cnTPITMysql)
            CmdDED44ADA.Parameters.AddWithValue("@AY", strAY)
            RsDED44ADA = CmdDED44ADA.ExecuteReader
            If RsDED44ADA.HasRows = True Then
                RsDED44ADA.Read()
                db44ADADeemedProfit = Val(RsDED44ADA("DeemedProfit").ToString)
                db44ADATotalTurnover = Val(RsDED44ADA("TotaLTurnover").ToString)
                db44ADACashRecp = Val(RsDED44ADA("CashRecp44ADA").ToString)
            End If
            ' Closing the reader here frees the connection before the rows are written.
            RsDED44ADA.Close()
            If BookOfAccount = "Maintained (Not-Audited)" Then
                If BookProfit >= db44ADADeemedProfit Then
                    If db44ADATotalTurnover > 0 Then
                        If strAY >= "2024-25" Then
                            If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                        clsSTIncome.AddRow("   (Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", "", "", "")
                    End If
                    If strAY >= "2024-25" Then
                        If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44ADA Being 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            End If
            ' The Not-Maintained case produces the same rows as the Maintained (Not-Audited) case
            ' above.
            If BookOfAccount = "Not-Maintained" Then
                If BookProfit >= db44ADADeemedProfit Then
                    If db44ADATotalTurnover > 0 Then
                        If strAY >= "2024-25" Then
                            If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                        clsSTIncome.AddRow("   (Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", db44ADADeemedProfit, "", "", "", "", "")
                    End If
                    If strAY >= "2024-25" Then
                        If db44ADACashRecp > 0 Then clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(db44ADACashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44ADA Being 50% of the Gross Receipts of Rs." & FormatNumber(db44ADATotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            End If
        End If


    End Sub

#End Region

#Region "44AE Report to ST Income"

    ''' <summary>
    ''' Writes the government-agent commission rows for one business, reading through
    ''' Connect.GetTable instead of a direct command.
    ''' </summary>
    Private Sub ReportDetailsForGovtAgent(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        ' Here the year is quoted into the SQL text instead of being passed as a parameter.
        StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim dt1 As DataTable
        dt1 = Connect.GetTable(StrSql)
        Dim dbGovtAgentCommission As Double = 0
        Dim dbGovtAgentIncome As Double = 0
        If dt1.Rows.Count > 0 Then
            ' IIf evaluates both arguments, then CDbl converts whichever was chosen; a DBNull
            ' column becomes 0.
            dbGovtAgentCommission = CDbl(IIf(IsDBNull(dt1.Rows(0)("GovtAgentCommission")) = True, 0, dt1.Rows(0)("GovtAgentCommission")))
            dbGovtAgentIncome = CDbl(IIf(IsDBNull(dt1.Rows(0)("GovtAgentIncome")) = True, 0, dt1.Rows(0)("GovtAgentIncome")))
        End If
        ' Only books "Not-Maintained" produce rows here; any other value adds nothing.
        If BookOfAccount = "Not-Maintained" Then
            ' When book profit covers the stored agent income, only the total-commission note is
            ' written, and only if commission is positive.
            If BookProfit >= dbGovtAgentIncome Then
                If dbGovtAgentCommission > 0 Then
                    clsSTIncome.AddRow("   (Total commission received Rs." & FormatNumber(dbGovtAgentCommission, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            Else
                clsSTIncome.AddRow("   Gross Commission received", dbGovtAgentCommission, "", "", "", "", "", "")
                ' The deduction shown is half of the commission, computed here. For example,
                ' commission 80,000 shows a deduction of 40,000. The net line that follows prints
                ' the stored GovtAgentIncome, not commission minus this deduction.
                clsSTIncome.AddRow("   Less: ad hoc deduction 50%", (dbGovtAgentCommission / 2), "", "", clsSTIncome.Line, "", "", "")
                clsSTIncome.AddRow("   Net Income from Comission", dbGovtAgentIncome, "", "", "", "", "", "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the LIC-agent commission rows, summing every BussLICAgent row for the business, so
    ''' several entries are reported as one combined figure.
    ''' </summary>
    Private Sub ReportDetailsForLICAgent(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        ' A SUM query without GROUP BY returns one row even when nothing matches; its sums are
        ' then NULL, and Val of the empty ToString reads them as 0.
        StrSql = "SELECT sum(TotalCommissionIncludingBonus) as TotalCommissionIncludingBonus,sum(FirstYearCommissionReceived) as FirstYearCommissionReceived,sum(RenewalCommissionReceived) as RenewalCommissionReceived,sum(BonusCommissionAndOther) as BonusCommissionAndOther,sum(Deduction) as Deduction,sum(Income) as Income FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim dt1 As DataTable
        dt1 = Connect.GetTable(StrSql)
        Dim dbTotalCommissionIncludingBonus As Double = 0
        Dim dbFirstYearCommissionReceived As Double = 0
        Dim dbRenewalCommissionReceived As Double = 0
        Dim dbBonusCommissionAndOther As Double = 0
        Dim dbDeduction As Double = 0
        Dim dbIncome As Double = 0
        If dt1.Rows.Count > 0 Then
            dbTotalCommissionIncludingBonus = Val(dt1.Rows(0)("TotalCommissionIncludingBonus").ToString)
            dbFirstYearCommissionReceived = Val(dt1.Rows(0)("FirstYearCommissionReceived").ToString)
            dbRenewalCommissionReceived = Val(dt1.Rows(0)("RenewalCommissionReceived").ToString)
            dbBonusCommissionAndOther = Val(dt1.Rows(0)("BonusCommissionAndOther").ToString)
            dbDeduction = Val(dt1.Rows(0)("Deduction").ToString)
            dbIncome = Val(dt1.Rows(0)("Income").ToString)
        End If
        If BookOfAccount = "Not-Maintained" Then
            ' The comparison is against the stored summed Income, not against anything computed in
            ' this method.
            If BookProfit >= dbIncome Then
                If dbTotalCommissionIncludingBonus > 0 Then
                    clsSTIncome.AddRow("   (Total commission received Rs." & FormatNumber(dbTotalCommissionIncludingBonus, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            Else
                ' When neither first-year nor renewal commission is split out, the total less
                ' bonus takes a one-third deduction. For example, total 1,50,000 with bonus 30,000
                ' gives gross 1,20,000, deduction 40,000 and net 80,000.
                If dbFirstYearCommissionReceived = 0 And dbRenewalCommissionReceived = 0 Then
                    clsSTIncome.AddRow("   Gross Commission received", dbTotalCommissionIncludingBonus - dbBonusCommissionAndOther, "", "", "", "", "", "")
                    clsSTIncome.AddRow("   Less: ad hoc deduction 33.33%", Math.Round((dbTotalCommissionIncludingBonus - dbBonusCommissionAndOther) / 3), "", "", clsSTIncome.Line, "", "", "")
                    ' The net line appears only when there is a bonus, which keeps the
                    ' bonus-exclusive subtotal apart from the bonus row added further down.
                    If dbBonusCommissionAndOther > 0 Then
                        clsSTIncome.AddRow("", dbTotalCommissionIncludingBonus - dbBonusCommissionAndOther - Math.Round((dbTotalCommissionIncludingBonus - dbBonusCommissionAndOther) / 3), "", "", "", "", "", "")

                    End If
                Else
                    If dbFirstYearCommissionReceived > 0 Then
                        clsSTIncome.AddRow("   First year Commission", dbFirstYearCommissionReceived, "", "", "", "", "", "")
                        ' Half the first-year commission, rounded, is capped at 20,000. First-year
                        ' 60,000 gives 30,000, capped to 20,000, net 40,000; first-year 30,000
                        ' gives 15,000, net 15,000.
                        clsSTIncome.AddRow("   Less: ad hoc deduction 50% (maximum Rs. 20,000)", IIf(Math.Round(dbFirstYearCommissionReceived / 2) > 20000, 20000, Math.Round(dbFirstYearCommissionReceived / 2)), "", "", clsSTIncome.Line, "", "", "")
                        ' The net goes in the third column while the gross and deduction sit in
                        ' the second, and the same IIf cap expression is repeated to get it.
                        clsSTIncome.AddRow("", "", dbFirstYearCommissionReceived - IIf(Math.Round(dbFirstYearCommissionReceived / 2) > 20000, 20000, Math.Round(dbFirstYearCommissionReceived / 2)), "", "", "", "", "")

                    End If
                    If dbRenewalCommissionReceived > 0 Then
                        clsSTIncome.AddRow("   Renewal Commission", dbRenewalCommissionReceived, "", "", "", "", "", "")
                        ' The renewal deduction is 15% rounded and capped at 20,000. Renewal
                        ' 1,00,000 gives 15,000 and net 85,000; renewal 2,00,000 gives 30,000,
                        ' capped to 20,000, net 1,80,000.
                        Dim dbAdHocDed As Double = Math.Round(dbRenewalCommissionReceived * 0.15)
                        ' IIf returns Object, so CDbl is needed to put the capped value back into
                        ' the Double.
                        dbAdHocDed = CDbl(IIf(dbAdHocDed > 20000, 20000, dbAdHocDed))
                        clsSTIncome.AddRow("   Less: ad hoc deduction 15% (maximum Rs. 20,000)", dbAdHocDed, "", "", clsSTIncome.Line, "", "", "")
                        clsSTIncome.AddRow("", "", dbRenewalCommissionReceived - dbAdHocDed, "", "", clsSTIncome.Line, "", "")

                    End If
                End If
                ' Bonus is listed in the third column with no deduction applied to it.
                If dbBonusCommissionAndOther > 0 Then clsSTIncome.AddRow("   Bonus Commission and Other Allowance", "", dbBonusCommissionAndOther, "", "", "", "", "")
                ' The closing net line prints the stored summed Income, whichever breakdown was
                ' shown above.
                clsSTIncome.AddRow("   Net Income from LIC Commission", "", dbIncome, "", "", "", "", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the 44AE goods-carriage rows, one line per stored vehicle group plus totals when
    ''' there are several groups.
    ''' </summary>
    Private Sub ReportDetailsForGoodsCarriage(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim dt1 As DataTable
        Dim dblProfitOfTransport As Double
        dt1 = Connect.GetTable(StrSql)
        If dt1.Rows.Count > 0 Then
            ' Compute sums Income44AE across all rows; with no rows, dblProfitOfTransport stays 0.
            dblProfitOfTransport = CDbl(dt1.Compute("sum(Income44AE)", ""))
        End If
        ' Unlike the other methods, both the not-maintained and not-audited states are handled in
        ' a single block.
        If BookOfAccount = "Not-Maintained" Or BookOfAccount = "Maintained (Not-Audited)" Then
            If BookProfit >= dblProfitOfTransport Then
                ' Both branches write the same note, so the note depends only on book profit
                ' covering the 44AE total.
                If dblAddAmt > 0 Or dblLessAmt < 0 Then
                    clsSTIncome.AddRow("   (Profit Covered u/s 44AE)", "", "", "", "", "", "", "")
                Else
                    clsSTIncome.AddRow("   (Profit Covered u/s 44AE)", "", "", "", "", "", "", "")
                End If
            End If
            ' The heading and the vehicle list are written whenever the book state matches,
            ' whether or not book profit covered the 44AE total.
            clsSTIncome.AddRow("   Deemed profit from Plying & Hiring of Goods Carriage as required u/s 44AE", "", "", "", "", "", "", "")
            For rowCount As Integer = 0 To dt1.Rows.Count - 1
                Dim strGoodsVehicle As String = "       " & (rowCount + 1).ToString
                ' Any CarriageType other than these two cases leaves the label as just the
                ' indented serial number.
                Select Case dt1.Rows(rowCount)("CarriageType").ToString
                    Case "Heavy Goods Vehicle"
                        ' From 2019-20, heavy vehicles are described per ton per month at 1,000;
                        ' earlier years use 7,500 per vehicle per month. These strings are only
                        ' labels, and the amount shown always comes from the stored Income44AE.
                        If strAY >= "2019-20" Then
                            strGoodsVehicle = strGoodsVehicle & ". Heavy Goods Vehicle " & Trim(dt1.Rows(rowCount)("Desc44AE").ToString) & " -" & Str(dt1.Rows(rowCount)("NoCarriage").ToString) & " Nos. x" & Str(dt1.Rows(rowCount)("NoofTon").ToString) & " Ton. x" & Str(dt1.Rows(rowCount)("Months").ToString) & " Months x 1,000"
                        Else
                            strGoodsVehicle = strGoodsVehicle & ". Heavy Goods Vehicle " & Trim(dt1.Rows(rowCount)("Desc44AE").ToString) & " -" & Str(dt1.Rows(rowCount)("NoCarriage").ToString) & " Nos. x" & Str(dt1.Rows(rowCount)("Months").ToString) & " Months x 7,500"
                        End If
                    Case "Other Goods Vehicle"
                        strGoodsVehicle = strGoodsVehicle & ". Other Goods Vehicle " & Trim(dt1.Rows(rowCount)("Desc44AE").ToString) & " -" & Str(dt1.Rows(rowCount)("NoCarriage").ToString) & " Nos. x" & Str(dt1.Rows(rowCount)("Months").ToString) & " Months x 7,500"
                End Select
                ' A single vehicle row prints its amount directly, with no underline and no total
                ' rows.
                If dt1.Rows.Count = 1 Then
                    ' The amount is passed as text here, while the last-row case below passes the
                    ' raw column value.
                    clsSTIncome.AddRow(strGoodsVehicle, dt1.Rows(rowCount)("Income44AE").ToString, "", "", "", "", "", "")
                Else
                    ' With several rows, only the last one carries the line marker, followed by
                    ' the summed subtotal and the final 44AE profit line. For example, three rows
                    ' put the underline after the third amount, then the sum twice, first in the
                    ' second column and then in the third.
                    If rowCount = dt1.Rows.Count - 1 Then
                        clsSTIncome.AddRow(strGoodsVehicle, dt1.Rows(rowCount)("Income44AE"), "", "", clsSTIncome.Line, "", "", "")
                        clsSTIncome.AddRow("", dblProfitOfTransport, "", "", "", "", "", "")
                        ' The final profit line puts the total in the third column with a line
                        ' marker in the sixth, matching how the other methods place net figures.
                        clsSTIncome.AddRow("   Profit from Plying and Hiring of Goods Carriage (u/s. 44AE)", "", dblProfitOfTransport, "", "", clsSTIncome.Line, "", "")
                    Else
                        clsSTIncome.AddRow(strGoodsVehicle, dt1.Rows(rowCount)("Income44AE").ToString, "", "", "", "", "", "")
                    End If
                End If
            Next
        End If
    End Sub

#End Region

End Class
