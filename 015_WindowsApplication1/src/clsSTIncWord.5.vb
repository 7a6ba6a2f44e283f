' Adds explanatory rows about section 44ADA presumptive profit to the shared ComputationTable for
' one business of the current assessee and assessment year. It reads deemed profit, total turnover
' and cash receipts from BookAccountDetails over SQL Server or MySQL, depending on blnIsMySql. It
' then compares the shared BookProfit with that deemed profit to pick the wording. Both database
' branches repeat the same query and row logic, so a change to one must be made in the other too.
' The caller must first set the shared assessee number, AY, BookOfAccount, BookProfit, assessee
' status and NatureOfBusiness.
Imports System.Data.SqlClient
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' BussSrNo selects which business of the assessee is read. Rows are written to the shared
    ''' ComputationTable, and nothing is returned.
    ''' </summary>
    Private Shared Sub Report44ADADetails(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        ' Only the data-access classes differ between the two branches; the SQL text, parameters
        ' and row decisions are identical.
        If blnIsMySql = False Then
            Dim cmd As SqlCommand
            Dim dtr As SqlDataReader
            ' The query is written into the shared StrSql field, so any other code reading StrSql
            ' afterwards sees this query.
            StrSql = "SELECT DeemedProfit,TotaLTurnover,CashRecp44ADA FROM BookAccountDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY AND BussSrNo = @BussSrNo"
            ' The shared connection is opened only when needed and is left open afterwards for
            ' later calls.
            If cnTPIT.State = ConnectionState.Closed Or cnTPIT.State = ConnectionState.Broken Then
                cnTPIT.Open()
            End If
            cmd = New SqlCommand(StrSql, cnTPIT)
            ' Named parameters carry the assessee number, AY and business number, so none of these
            ' values is concatenated into the SQL text.
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmd.Parameters.AddWithValue("@AY", strAY)
            cmd.Parameters.AddWithValue("@BussSrNo", BussSrNo)
            ' Only the first matching row is used. Any further rows for the same key are ignored.
            dtr = cmd.ExecuteReader()
            Dim dblDeemedProfit As Double
            Dim dblTurnOver As Double
            Dim dblCashRecp As Double
            ' If no row matches, all three amounts stay at their default of 0, and the comparisons
            ' below run against zeros.
            If dtr.HasRows = True Then
                dtr.Read()
                ' Val of ToString turns a database null into 0, because the null's string is
                ' empty. It also parses leading digits, so "150000.50" gives 150000.5.
                dblDeemedProfit = Val(dtr("DeemedProfit").ToString)
                dblTurnOver = Val(dtr("TotaLTurnover").ToString)
                dblCashRecp = Val(dtr("CashRecp44ADA").ToString)
            End If
            ' The reader is closed before rows are added so that the shared connection is free for
            ' the next command.
            dtr.Close()
            ' Only this status and "Not-Maintained" produce rows. For any other BookOfAccount
            ' value, the method adds nothing.
            If BookOfAccount = "Maintained (Not-Audited)" Then
                ' When the book profit reaches the deemed profit, only note rows are added and no
                ' amount is placed in the table. Example: BookProfit 600000 against deemed profit
                ' 500000 takes this path.
                If BookProfit >= dblDeemedProfit Then
                    ' With zero turnover the whole note block is skipped, so a missing database
                    ' row with non-negative book profit adds no rows.
                    If dblTurnOver > 0.0 Then
                        ' AY is compared as text, which orders correctly for the fixed "YYYY-YY"
                        ' form: "2025-26" passes, "2023-24" does not.
                        If strAY >= "2024-25" Then
                            If dblCashRecp > 0.0 Then
                                ' FormatNumber with 0 decimals and digit grouping rounds the
                                ' amount to a whole number. For example, 125000.6 prints as
                                ' 125,001 with the current culture's grouping.
                                Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                        ' The cash-receipts note, when present, comes before this gross-receipts
                        ' note.
                        Call AddRowWithData(ComputationTable, "(Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Else
                    ' Both branches add the same row, so the assessee status currently has no
                    ' effect on the output.
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        ' The deemed profit goes in as the third argument, the only amount in
                        ' these rows. The other rows pass empty strings there.
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' The cash note sits between the deemed-profit row and the gross-receipts row.
                    ' In the other branch, it sits before the gross-receipts note.
                    If strAY >= "2024-25" Then
                        If dblCashRecp > 0.0 Then
                            Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    ' This note is added even when turnover is 0. Example: a missing row with
                    ' BookProfit of -1000 yields a deemed profit of 0 and "Gross Receipts of
                    ' Rs.0".
                    Call AddRowWithData(ComputationTable, "(Being 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If
            ' This is a separate If rather than an ElseIf. BookOfAccount can equal only one
            ' string, so at most one of the two blocks runs.
            If BookOfAccount = "Not-Maintained" Then
                ' The rows and their order match the "Maintained (Not-Audited)" block exactly.
                If BookProfit >= dblDeemedProfit Then
                    If dblTurnOver > 0.0 Then
                        If strAY >= "2024-25" Then
                            If dblCashRecp > 0.0 Then
                                Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                        Call AddRowWithData(ComputationTable, "(Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    If strAY >= "2024-25" Then
                        If dblCashRecp > 0.0 Then
                            Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    Call AddRowWithData(ComputationTable, "(Being 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If
        Else
            ' The MySQL branch mirrors the SQL Server branch above, using the MySql.Data client
            ' classes and cnTPITMysql.
            Dim cmd As MySql.Data.MySqlClient.MySqlCommand
            Dim dtr As MySql.Data.MySqlClient.MySqlDataReader
            ' The @-prefixed parameter names are accepted by the MySQL client, so the same SQL
            ' text serves both databases.
            StrSql = "SELECT DeemedProfit,TotaLTurnover,CashRecp44ADA FROM BookAccountDetails WHERE AssesseeNo = @AssesseeNo AND AY = @AY AND BussSrNo = @BussSrNo"
            ' As with cnTPIT, the MySQL connection is opened on demand and not closed here.
            If cnTPITMysql.State = ConnectionState.Closed Or cnTPITMysql.State = ConnectionState.Broken Then
                cnTPITMysql.Open()
            End If
            cmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo)
            cmd.Parameters.AddWithValue("@AY", strAY)
            cmd.Parameters.AddWithValue("@BussSrNo", BussSrNo)
            ' As above, only the first returned row is read.
            dtr = cmd.ExecuteReader()
            Dim dblDeemedProfit As Double
            Dim dblTurnOver As Double
            Dim dblCashRecp As Double
            ' A missing row again leaves all three amounts at 0.
            If dtr.HasRows = True Then
                dtr.Read()
                dblDeemedProfit = Val(dtr("DeemedProfit").ToString)
                dblTurnOver = Val(dtr("TotaLTurnover").ToString)
                dblCashRecp = Val(dtr("CashRecp44ADA").ToString)
            End If
            ' The reader must be closed before cnTPITMysql can run another command, because a
            ' MySQL connection allows only one open reader.
            dtr.Close()
            ' The decision tree below repeats the SQL Server branch: the profit comparison, the
            ' turnover check, the AY text check and the cash-receipts check.
            If BookOfAccount = "Maintained (Not-Audited)" Then
                If BookProfit >= dblDeemedProfit Then
                    If dblTurnOver > 0.0 Then
                        If strAY >= "2024-25" Then
                            If dblCashRecp > 0.0 Then
                                Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                        Call AddRowWithData(ComputationTable, "(Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    If strAY >= "2024-25" Then
                        If dblCashRecp > 0.0 Then
                            Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    Call AddRowWithData(ComputationTable, "(Being 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If
            ' As in the first branch, this second status check is independent, and unmatched
            ' statuses add no rows.
            If BookOfAccount = "Not-Maintained" Then
                If BookProfit >= dblDeemedProfit Then
                    If dblTurnOver > 0.0 Then
                        If strAY >= "2024-25" Then
                            If dblCashRecp > 0.0 Then
                                Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                        Call AddRowWithData(ComputationTable, "(Covered u/s 44ADA being more than 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        Call AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44ADA", "", dblDeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    If strAY >= "2024-25" Then
                        If dblCashRecp > 0.0 Then
                            Call AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(dblCashRecp, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    ' This is the last row added for a business whose book profit is below the
                    ' deemed profit.
                    Call AddRowWithData(ComputationTable, "(Being 50% of the Gross Receipts of Rs." & FormatNumber(dblTurnOver, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                End If
            End If
        End If
    End Sub

End Class
