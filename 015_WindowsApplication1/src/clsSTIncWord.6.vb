' Builds the section 44AD presumptive-income lines of a tax computation. Each routine loads one
' BookAccountDetails row for the current assessee, assessment year and business serial number,
' from SQL Server or MySQL as blnIsMySql selects, then appends text and amount rows to the shared
' ComputationTable through AddRowWithData. Both routines read class-level state such as
' intAssesseeNo, strAY, BookOfAccount and BookProfit, so that state must describe the business
' being printed before either is called. BookProfit decides between a single "covered" note and an
' itemised deemed-profit breakdown, which is split into 6% and 8% parts when Account6per is
' positive. The shared connections are opened on demand and left open; only the readers are
' closed.
Option Strict Off
Option Explicit On

Imports Syncfusion.DocIO.DocIO
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports System.Data.OleDb
Partial Public Class clsSTIncWord
    ''' <summary>
    ''' Writes the 44AD rows for a non-trading business. Rows go to ComputationTable, not to
    ''' dtReport. Cash-receipt lines use CashRecp44AD here, but ReportDetailsForTrading maps the
    ''' same columns to different variable names, so check the column before copying logic between
    ''' the two.
    ''' </summary>
    Private Shared Sub Report44ADDefault(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim DeemedProfit As Double
        Dim TurnoverBelow100L As Double
        Dim TurnoverAbove100L As Double
        Dim TotalCashPayment As Double
        Dim MaterialConsume As Double
        Dim GTOMaterial As Double
        Dim GTOWorkDone As Double
        Dim PayCash As Double
        Dim AccountGTO As Double
        Dim Account6per As Double
        ' Both branches run the same query and field mapping; only the provider and connection
        ' differ, so any change to the column list must be made twice.
        If blnIsMySql = False Then
            ' AssesseeNo and BussSrNo are integers concatenated into the text, while the
            ' assessment year goes through the @AY parameter.
            StrSql = "SELECT AccountGTO,Account6per,DeemedProfit,TotaLTurnover,MaterialSupplied,WorkDone,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' The shared connection is opened only when it is not already open, and it is
            ' deliberately not closed here, so later report steps can reuse it.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            ' If() turns a Nothing strAY into an empty string, so the parameter always carries a
            ' string value.
            cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Only the first matching row is read. With no row, every amount stays 0 and the
            ' branches below work on zeros.
            If rdr.HasRows = True Then
                rdr.Read()
                ' Val turns a DBNull column (ToString gives "") into 0 and parses without regard
                ' to culture, stopping at the first non-numeric character.
                AccountGTO = Val(rdr("AccountGTO").ToString)
                Account6per = Val(rdr("Account6per").ToString)
                DeemedProfit = Val(rdr("DeemedProfit").ToString)
                ' The 8% base is the total turnover minus the 6% (banked) turnover, e.g. 5,000,000
                ' - 3,000,000 = 2,000,000.
                TurnoverBelow100L = Val(rdr("TotaLTurnover").ToString) - AccountGTO
                GTOMaterial = Val(rdr("MaterialSupplied").ToString)
                GTOWorkDone = Val(rdr("WorkDone").ToString)
                PayCash = Val(rdr("CashRecp44AD").ToString)
                ' GTO6PerAbove and GTO8PerAbove feed the alternative 6% and 8% figures compared in
                ' the Not-Maintained branch. NetProfit44AD lands in TotalCashPayment.
                TurnoverAbove100L = Val(rdr("GTO6PerAbove").ToString)
                MaterialConsume = Val(rdr("GTO8PerAbove").ToString)
                TotalCashPayment = Val(rdr("NetProfit44AD").ToString)
            End If
            ' The reader must be closed before another command runs on the same shared connection.
            rdr.Close()
        Else
            StrSql = "SELECT AccountGTO,Account6per,DeemedProfit,TotaLTurnover,MaterialSupplied,WorkDone,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' MySQL path, mirroring the SQL Server block above, including opening the shared
            ' connection only when needed.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim rdr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
            If rdr.HasRows = True Then
                rdr.Read()
                AccountGTO = Val(rdr("AccountGTO").ToString)
                Account6per = Val(rdr("Account6per").ToString)
                DeemedProfit = Val(rdr("DeemedProfit").ToString)
                TurnoverBelow100L = Val(rdr("TotaLTurnover").ToString) - AccountGTO
                GTOMaterial = Val(rdr("MaterialSupplied").ToString)
                GTOWorkDone = Val(rdr("WorkDone").ToString)
                PayCash = Val(rdr("CashRecp44AD").ToString)
                TurnoverAbove100L = Val(rdr("GTO6PerAbove").ToString)
                MaterialConsume = Val(rdr("GTO8PerAbove").ToString)
                TotalCashPayment = Val(rdr("NetProfit44AD").ToString)
            End If
            rdr.Close()
        End If
        ' A positive Account6per means the receipts are split into a 6% part and an 8% part;
        ' otherwise only the 8% rate applies.
        If Account6per > 0 Then
            ' Only the exact strings "Maintained (Not-Audited)" and "Not-Maintained" produce rows.
            ' Any other BookOfAccount value adds nothing.
            If BookOfAccount = "Maintained (Not-Audited)" Then
                ' Books are treated as covered when the declared profit reaches the combined
                ' deemed profit. With 180,000 at 6% and 160,000 at 8%, a BookProfit of 350,000
                ' gives the covered note, while 300,000 gives the itemised rows.
                If BookProfit >= DeemedProfit + Account6per Then
                    ' This is a plain string comparison, valid only while years keep the "YYYY-YY"
                    ' form: "2025-26" passes, "2023-24" does not.
                    If strAY >= "2024-25" Then
                        If PayCash > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    ' Text-only note; both amount arguments are blank, so nothing is added to the
                    ' amount columns.
                    AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, False, False, True) & " and 8% Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True) & ") of the total turnover/gross receipt", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    ' The status check is case-insensitive on the suffix only, so "Partnership
                    ' Firm" matches.
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        ' The combined deemed profit goes in the third value argument, the main
                        ' amount column; the breakdown rows below put their amounts in the second.
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", (DeemedProfit + Account6per), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", (DeemedProfit + Account6per), "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' The 6% base is printed as raw ToString here, without the digit grouping
                    ' FormatNumber applies elsewhere.
                    AddRowWithData(ComputationTable, "(Being 6% Rs." & AccountGTO.ToString & " and 8% Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True) & " of the total turnover/gross receipt", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' FormatNumber with 0 decimals and grouping on, e.g. 180000 prints as
                    ' "180,000" under a comma-grouping culture.
                    AddRowWithData(ComputationTable, "Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, False, False, True).ToString & " Rs.", FormatNumber(Account6per, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    AddRowWithData(ComputationTable, "Profit on Other Receipt @8% on Rs. " & FormatNumber(TurnoverBelow100L, 0, False, False, True).ToString & " Rs.", FormatNumber(DeemedProfit, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    If strAY >= "2024-25" Then
                        If PayCash > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                End If
            ElseIf BookOfAccount = "Not-Maintained" Then
                ' Same covered test as the maintained-books case, using the same combined deemed
                ' profit.
                If BookProfit >= DeemedProfit + Account6per Then
                    If strAY >= "2024-25" Then
                        If PayCash > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    ' Text-only note, like the maintained-books version, but this text omits the
                    ' closing "of the total turnover" wording.
                    AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, False, False, True) & " and 8% Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True), "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", DeemedProfit + Account6per, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", DeemedProfit + Account6per, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If

                    ' Prints the larger of the computed 6% profit and the GTO6PerAbove figure. For
                    ' example, 180,000 against 200,000 prints 200,000. A tie prints the
                    ' GTO6PerAbove value. The total row above still shows DeemedProfit +
                    ' Account6per.
                    If Account6per > TurnoverAbove100L Then
                        AddRowWithData(ComputationTable, "Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, False, False, True).ToString & " Rs.", FormatNumber(Account6per, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, False, False, True).ToString & " Rs.", FormatNumber(TurnoverAbove100L, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' Same rule for the 8% part: the larger of DeemedProfit and the GTO8PerAbove
                    ' figure is printed, with ties going to GTO8PerAbove.
                    If DeemedProfit > MaterialConsume Then
                        AddRowWithData(ComputationTable, "Profit on Other Receipt @8% on Rs. " & FormatNumber(TurnoverBelow100L, 0, False, False, True).ToString & " Rs.", FormatNumber(DeemedProfit, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Profit on Other Receipt @8% on Rs. " & FormatNumber(TurnoverBelow100L, 0, False, False, True).ToString & " Rs.", FormatNumber(MaterialConsume, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' The cash line follows the breakdown in this case, whereas in the covered
                    ' case it precedes the note.
                    If strAY >= "2024-25" Then
                        If PayCash > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                End If
            End If
        Else

            ' Only the 8% rate applies from here, so the whole turnover is compared against
            ' DeemedProfit alone.
            If BookOfAccount = "Maintained (Not-Audited)" Then
                ' When BookProfit covers the deemed profit, the note appears only if there is a
                ' positive 8% base. With zero turnover, no row is added at all.
                If BookProfit >= DeemedProfit Then
                    If TurnoverBelow100L > 0 Then
                        If strAY >= "2024-25" Then
                            If PayCash > 0 Then
                                AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Else
                    ' The firm check again leads to a row carrying DeemedProfit in the main amount
                    ' column.
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", DeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", DeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    If strAY >= "2024-25" Then
                        If PayCash > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    ' The base shown is the turnover left after subtracting AccountGTO, which
                    ' equals the full turnover when no 6% turnover is recorded.
                    AddRowWithData(ComputationTable, "(Being 8% of the gross receipts of Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                End If
            ElseIf BookOfAccount = "Not-Maintained" Then
                ' The Not-Maintained case repeats the maintained-books rules without the max
                ' comparisons used in the split-rate branch.
                If BookProfit >= DeemedProfit Then
                    If TurnoverBelow100L > 0 Then
                        If strAY >= "2024-25" Then
                            If PayCash > 0 Then
                                AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") = True Then
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", DeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Deemed profit from " & NatureOfBusiness.ToString & " as required u/s 44AD", "", DeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    If strAY >= "2024-25" Then
                        If PayCash > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(PayCash, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                    AddRowWithData(ComputationTable, "(Being 8% of the gross receipts of Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the 44AD rows for a trading business. Unlike Report44ADDefault, it only checks that
    ''' BookOfAccount is not "Audited" and uses a fixed "Retail Trading" label. The split-rate path
    ''' here prints no combined deemed-profit total.
    ''' </summary>
    Private Shared Sub ReportDetailsForTrading(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim DeemedProfit As Double
        Dim TurnoverBelow100L As Double
        Dim TotalCashPayment As Double
        Dim MaterialConsume As Double
        Dim PayCash As Double
        Dim AccountGTO As Double
        Dim Account6per As Double
        ' NetProfit44AD is loaded into this variable.
        Dim NetProfit44ADNonNumeric As Double
        ' Provider choice and query are the same pattern as in Report44ADDefault. The select list
        ' differs: MaterialSupplied and WorkDone are not read.
        If blnIsMySql = False Then
            StrSql = "SELECT AccountGTO,DeemedProfit,TotaLTurnover,Account6per,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim rdr As SqlClient.SqlDataReader = cmd.ExecuteReader
            If rdr.HasRows = True Then
                rdr.Read()
                AccountGTO = Val(rdr("AccountGTO").ToString)
                DeemedProfit = Val(rdr("DeemedProfit").ToString)
                ' The same derivation of the 8% base: TotaLTurnover minus AccountGTO.
                TurnoverBelow100L = Val(rdr("TotaLTurnover").ToString) - AccountGTO
                Account6per = Val(rdr("Account6per").ToString)
                ' Column mapping differs from Report44ADDefault: CashRecp44AD feeds
                ' TotalCashPayment (printed as cash receipts), GTO6PerAbove feeds PayCash, and
                ' GTO8PerAbove feeds MaterialConsume.
                TotalCashPayment = Val(rdr("CashRecp44AD").ToString)
                PayCash = Val(rdr("GTO6PerAbove").ToString)
                MaterialConsume = Val(rdr("GTO8PerAbove").ToString)
                NetProfit44ADNonNumeric = Val(rdr("NetProfit44AD").ToString)

            End If
            ' The reader is closed so the shared connection stays free for the next command.
            rdr.Close()
        Else
            StrSql = "SELECT AccountGTO,DeemedProfit,TotaLTurnover,Account6per,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' MySQL path, mirroring the SQL Server block above; the shared connection is opened on
            ' demand and left open.
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim rdr As MySql.Data.MySqlClient.MySqlDataReader = cmd.ExecuteReader
            If rdr.HasRows = True Then
                rdr.Read()
                AccountGTO = Val(rdr("AccountGTO").ToString)
                DeemedProfit = Val(rdr("DeemedProfit").ToString)
                TurnoverBelow100L = Val(rdr("TotaLTurnover").ToString) - AccountGTO
                Account6per = Val(rdr("Account6per").ToString)
                TotalCashPayment = Val(rdr("CashRecp44AD").ToString)
                PayCash = Val(rdr("GTO6PerAbove").ToString)
                MaterialConsume = Val(rdr("GTO8PerAbove").ToString)
                NetProfit44ADNonNumeric = Val(rdr("NetProfit44AD").ToString)

            End If
            rdr.Close()
        End If
        ' A positive Account6per selects the split 6%/8% presentation.
        If Account6per > 0 Then
            ' Any value other than exactly "Audited", including an empty string, takes this path.
            If BookOfAccount <> "Audited" Then
                If BookProfit >= DeemedProfit + Account6per Then
                    ' FormatNumber is called with grouping off here, so 3000000 prints as
                    ' "3000000", unlike the grouped amounts in the breakdown rows.
                    AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, False, False, False) & " and 8% Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, False) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    ' The same text-based year test as in Report44ADDefault; the cash line follows
                    ' the covered note.
                    If strAY >= "2024-25" Then
                        If TotalCashPayment > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(TotalCashPayment, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                Else
                    ' Prints the larger of the computed 6% profit and the GTO6PerAbove value held
                    ' in PayCash. For example, 180,000 against 150,000 prints 180,000; a tie
                    ' prints PayCash.
                    If Account6per > PayCash Then
                        ' Val over a Double formats it back through a string, which leaves the
                        ' value as read from the row.
                        AddRowWithData(ComputationTable, "Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(Val(AccountGTO), 0, False, False, True).ToString & " Rs.", FormatNumber(Val(Account6per), 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(Val(AccountGTO), 0, False, False, True).ToString & " Rs.", FormatNumber(Val(PayCash), 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' Prints the larger of DeemedProfit and the GTO8PerAbove value held in
                    ' MaterialConsume, with ties going to MaterialConsume.
                    If DeemedProfit > MaterialConsume Then
                        AddRowWithData(ComputationTable, "Profit on Other Receipt @8% on Rs. " & FormatNumber(TurnoverBelow100L, 0, False, False, True).ToString & " Rs.", FormatNumber(DeemedProfit, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    Else
                        AddRowWithData(ComputationTable, "Profit on Other Receipt @8% on Rs. " & FormatNumber(TurnoverBelow100L, 0, False, False, True).ToString & " Rs.", FormatNumber(MaterialConsume, 0, False, False, True).ToString, "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                    End If
                    ' The cash-receipt line closes the breakdown when the year test passes and
                    ' cash receipts are positive.
                    If strAY >= "2024-25" Then
                        If TotalCashPayment > 0 Then
                            AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(TotalCashPayment, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        End If
                    End If
                End If
            End If
        Else

            ' With no 6% part, the same "not Audited" test gates the 8%-only presentation.
            If BookOfAccount <> "Audited" Then
                ' A zero deemed profit, including the no-row case, adds no rows for this business.
                If DeemedProfit = 0 Then

                Else
                    ' Covered when BookProfit at least equals the 8% deemed profit. For example, a
                    ' deemed profit of 160,000 is covered by a BookProfit of 160,000 or more.
                    If BookProfit >= DeemedProfit Then

                        ' The 8% base is printed without digit grouping, matching the note in the
                        ' split-rate branch.
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the total turnover/gross receipt of Rs. " & FormatNumber(TurnoverBelow100L, 0, False, False, False) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        If strAY >= "2024-25" Then
                            If TotalCashPayment > 0 Then
                                AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(TotalCashPayment, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                    Else
                        ' The label is fixed to retail trading and does not use NatureOfBusiness.
                        ' The amount sits in the main amount column.
                        AddRowWithData(ComputationTable, "Deemed profit from Retail Trading as required u/s 44AD", "", DeemedProfit, "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        ' The explanatory base row follows the amount row, and the cash line comes
                        ' after both.
                        AddRowWithData(ComputationTable, "(Being 8% of the total turnover/gross receipt of Rs." & FormatNumber(TurnoverBelow100L, 0, False, False, False) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                        If strAY >= "2024-25" Then
                            If TotalCashPayment > 0 Then
                                AddRowWithData(ComputationTable, "(Receipts in Cash of Rs." & FormatNumber(TotalCashPayment, 0, False, False, True) & ")", "", "", "", False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False)
                            End If
                        End If
                    End If

                End If
            End If
        End If
    End Sub
End Class
