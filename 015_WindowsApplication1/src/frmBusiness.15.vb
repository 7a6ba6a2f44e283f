' Two report helpers read one BookAccountDetails row for the current assessee, assessment year and
' business serial number, then append explanatory section 44AD lines for civil construction or
' trading to clsSTIncome. The row comes from SQL Server or MySQL depending on blnIsMySql, through
' identical queries on the shared connections cnTPIT or cnTPITMysql. Every amount is parsed with
' Val, so a missing row or a NULL column leaves that amount at 0. The lines chosen depend on form
' state set elsewhere: strAY, BookOfAccount and BookProfit.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmBusiness
    Inherits Form


#Region "Fill Grid"
    ''' <summary>
    ''' Adds civil construction lines, choosing wording by assessment year (from 2017-18 on, or
    ''' earlier) and then by BookOfAccount; no line is added unless TotaLTurnover plus Account6per
    ''' is positive.
    ''' </summary>
    Private Sub ReportDetailsForCivilConstruction(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        ' Local Doubles start at 0 in VB, so if the query finds no row every amount stays 0 and
        ' the guard further down suppresses all output.
        Dim DeemedProfit As Double
        Dim TurnOverProfit As Double
        Dim TotaLTurnover As Double
        Dim MaterialSupplied As Double
        Dim WorkDone As Double
        Dim AccountGTO As Double
        Dim Account6per As Double
        Dim GTO6perAbove As Double
        If blnIsMySql = False Then
            ' Only the AY value is bound as a parameter; the assessee and serial numbers are
            ' Integers turned into text. The GTO8PerAbove column is later read into
            ' TurnOverProfit.
            StrSql = "SELECT WorkDone,MaterialSupplied,DeemedProfit,TotaLTurnover,GTO8PerAbove,AccountGTO,Account6per,GTO6perAbove FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' The connection is opened only when not already open and is left open afterwards for
            ' later callers.
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            ' Only the first matching row is read; any further rows with the same keys are
            ' ignored.
            If reader.HasRows Then
                reader.Read()
                ' A NULL column gives an empty string, and Val of an empty string is 0. Val also
                ' stops at the first non-numeric character, so "1,200" would read as 1.
                DeemedProfit = Val(reader("DeemedProfit").ToString())
                TotaLTurnover = Val(reader("TotaLTurnover").ToString())
                TurnOverProfit = Val(reader("GTO8PerAbove").ToString())
                MaterialSupplied = Val(reader("MaterialSupplied").ToString())
                WorkDone = Val(reader("WorkDone").ToString())
                AccountGTO = Val(reader("AccountGTO").ToString())
                Account6per = Val(reader("Account6per").ToString())
                GTO6perAbove = Val(reader("GTO6perAbove").ToString())
            End If
            ' The reader is closed before any later command runs on the same connection, which
            ' allows only one open reader at a time.
            reader.Close()
        Else
            ' Same query and column mapping as the SQL Server branch, run against the MySQL
            ' connection.
            StrSql = "SELECT WorkDone,MaterialSupplied,DeemedProfit,TotaLTurnover,GTO8PerAbove,AccountGTO,Account6per,GTO6perAbove FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim reader As MySqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                DeemedProfit = Val(reader("DeemedProfit").ToString())
                TotaLTurnover = Val(reader("TotaLTurnover").ToString())
                TurnOverProfit = Val(reader("GTO8PerAbove").ToString())
                MaterialSupplied = Val(reader("MaterialSupplied").ToString())
                WorkDone = Val(reader("WorkDone").ToString())
                AccountGTO = Val(reader("AccountGTO").ToString())
                Account6per = Val(reader("Account6per").ToString())
                GTO6perAbove = Val(reader("GTO6perAbove").ToString())
            End If
            reader.Close()
        End If
        ' For example, with no row, or with both amounts at 0, nothing is written.
        If TotaLTurnover + Account6per > 0 Then
            ' This is an ordinal string comparison, which works for equal-width "YYYY-YY" years:
            ' "2018-19" >= "2017-18" is true because '8' > '7' at the fourth character.
            If strAY >= "2017-18" Then
                ' A BookOfAccount value other than these two, such as "Audited", adds no lines.
                Select Case BookOfAccount
                    Case "Maintained (Not-Audited)"
                        ' When both GTO6perAbove and TurnOverProfit are positive, a single
                        ' combined coverage note replaces the deemed-profit figures.
                        If GTO6perAbove > 0 And TurnOverProfit > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True) & " and 8% Rs." & FormatNumber(DeemedProfit, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        ElseIf GTO6perAbove > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True), "", "", "", "", "", "", "")
                        ElseIf TurnOverProfit > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        Else
                            ' The third column carries DeemedProfit plus Account6per; for example,
                            ' 40,000 and 60,000 give 100,000.
                            clsSTIncome.AddRow("   Deemed Profit from Civil Construction/Contract as required u/s 44AD", "", (DeemedProfit + Account6per), "", "", "", "", "")
                            clsSTIncome.AddRow("   (Being 6% Rs. " & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True) & " and 8% Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & " of the total turnover/gross receipt)", "", "", "", "", "", "", "")
                        End If
                    Case "Not-Maintained"
                        ' After the combined case, at most one of the next two conditions can
                        ' hold, so their order does not change the result.
                        If GTO6perAbove > 0 And TurnOverProfit > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True) & " and 8% Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        ElseIf TurnOverProfit > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        ElseIf GTO6perAbove > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        Else
                            ' Here the heading has no amount; the working figures follow in the
                            ' second column.
                            clsSTIncome.AddRow("   Deemed Profit from Civil Construction/Contract as required u/s 44AD", "", "", "", "", "", "", "")
                            ' FormatNumber is called with 0 decimals, no leading zero, no
                            ' parentheses for negatives and digit grouping on.
                            clsSTIncome.AddRow("       Work Done Rs. ", FormatNumber(WorkDone, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                            ' The material and gross receipt rows appear only when
                            ' MaterialSupplied is positive. Gross receipt is computed here, for
                            ' example 500,000 work done less 100,000 material gives 400,000.
                            If MaterialSupplied > 0 Then
                                clsSTIncome.AddRow("       Less: Material supplied Rs. ", FormatNumber(MaterialSupplied, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                                clsSTIncome.AddRow("       Gross Receipt Rs. ", FormatNumber(WorkDone - MaterialSupplied, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                            End If
                            ' Each profit row is printed only when its own amount is positive, so
                            ' a year with only cheque receipts shows just the 6% row.
                            If Account6per > 0 Then
                                clsSTIncome.AddRow("       Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(Account6per, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                            End If
                            If DeemedProfit > 0 Then
                                clsSTIncome.AddRow("       Profit on Other Receipt @8% on Rs. " & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(DeemedProfit, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                            End If
                        End If
                End Select
            Else
                ' Before 2017-18, coverage is decided by comparing BookProfit with DeemedProfit
                ' rather than by the GTO columns.
                Select Case BookOfAccount
                    Case "Maintained (Not-Audited)"
                        ' A BookProfit exactly equal to DeemedProfit counts as covered, so no
                        ' deemed-profit amount is added.
                        If BookProfit >= DeemedProfit Then
                            ' A zero turnover prints a blank placeholder instead of "Rs.0".
                            If TotaLTurnover > 0 Then
                                clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                            Else
                                clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the gross receipts of Rs.________)", "", "", "", "", "", "", "")
                            End If
                        Else
                            clsSTIncome.AddRow("   Deemed profit from Civil Construction/Contract as required u/s 44AD", "", DeemedProfit, "", "", "", "", "")
                            clsSTIncome.AddRow("   (Being 8% of the gross receipts of Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    Case "Not-Maintained"
                        If BookProfit >= DeemedProfit Then
                            If TotaLTurnover > 0 Then
                                clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                            Else
                                clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the gross receipts of Rs.________)", "", "", "", "", "", "", "")
                            End If
                        Else
                            ' The heading carries no amount. The breakdown below uses the stored
                            ' TotaLTurnover as gross receipt and is skipped entirely when
                            ' DeemedProfit is 0.
                            clsSTIncome.AddRow("   Deemed profit from Civil Construction/Contract as required u/s 44AD", "", "", "", "", "", "", "")
                            If DeemedProfit > 0 Then
                                clsSTIncome.AddRow("       Work Done", WorkDone, "", "", "", "", "", "")
                                clsSTIncome.AddRow("       Less: Material supplied ", MaterialSupplied, "", "", "", "", "", "")
                                clsSTIncome.AddRow("       Gross Receipt", TotaLTurnover, "", "", "", "", "", "")
                                clsSTIncome.AddRow("       Deemed Profit @ 8%", DeemedProfit, "", "", "", "", "", "")
                            End If
                        End If
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds trading lines. When Account6per is positive, a split 6%/8% explanation is produced;
    ''' otherwise an 8%-only explanation. An "Audited" BookOfAccount adds nothing in either case.
    ''' </summary>
    Private Sub ReportDetailsForTrading(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim DeemedProfit As Double
        Dim TurnOverProfit As Double
        Dim TotaLTurnover As Double
        Dim AccountGTO As Double
        Dim Account6per As Double
        Dim CashRecp44AD As Double
        Dim GTO6perAbove As Double
        Dim GTO8PerAbove As Double
        Dim NetProfit44AD As Double
        If blnIsMySql = False Then
            StrSql = "SELECT AccountGTO,DeemedProfit,TotaLTurnover,Account6per,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                AccountGTO = Val(reader("AccountGTO").ToString())
                DeemedProfit = Val(reader("DeemedProfit").ToString())
                ' The stored turnover has the 6% base removed, so the 8% wording shows only the
                ' remainder; for example, 1,500,000 less AccountGTO 1,000,000 gives 500,000.
                TotaLTurnover = Val(reader("TotaLTurnover").ToString()) - AccountGTO
                Account6per = Val(reader("Account6per").ToString())
                CashRecp44AD = Val(reader("CashRecp44AD").ToString())
                GTO6perAbove = Val(reader("GTO6PerAbove").ToString())
                GTO8PerAbove = Val(reader("GTO8PerAbove").ToString())
                NetProfit44AD = Val(reader("NetProfit44AD").ToString())
            End If
            reader.Close()
        Else
            StrSql = "SELECT AccountGTO,DeemedProfit,TotaLTurnover,Account6per,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim reader As MySqlDataReader = cmd.ExecuteReader()
            If reader.HasRows Then
                reader.Read()
                AccountGTO = Val(reader("AccountGTO").ToString())
                DeemedProfit = Val(reader("DeemedProfit").ToString())
                TotaLTurnover = Val(reader("TotaLTurnover").ToString()) - AccountGTO
                Account6per = Val(reader("Account6per").ToString())
                CashRecp44AD = Val(reader("CashRecp44AD").ToString())
                GTO6perAbove = Val(reader("GTO6PerAbove").ToString())
                GTO8PerAbove = Val(reader("GTO8PerAbove").ToString())
                NetProfit44AD = Val(reader("NetProfit44AD").ToString())
            End If
            reader.Close()
        End If

        ' Account6per decides which set of lines applies: the 6%-and-8% lines or the 8%-only
        ' lines.
        If Account6per > 0 Then
            If BookOfAccount <> "Audited" Then
                ' Coverage needs BookProfit of at least DeemedProfit plus AccountGTO; for example,
                ' 40,000 and 1,000,000 require 1,040,000 or more.
                If BookProfit >= DeemedProfit + AccountGTO Then
                    ' Digit grouping is off in these two amounts, so 1000000 prints without
                    ' separators, unlike the cash line below.
                    clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.False) & " and 8% Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.False) & ")", "", "", "", "", "", "", "")
                    ' The cash receipts note is added only from 2024-25 onward, and only when
                    ' CashRecp44AD is positive.
                    If strAY >= "2024-25" Then
                        If CashRecp44AD > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp44AD, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                Else
                    ' The larger of Account6per and GTO6perAbove is shown; for example, 60,000
                    ' against 75,000 prints 75,000, and equal values print GTO6perAbove.
                    If Account6per > GTO6perAbove Then
                        clsSTIncome.AddRow("      Covered u/s 44AD Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(Val(AccountGTO), 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(Val(Account6per), 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    Else
                        clsSTIncome.AddRow("      Covered u/s 44AD Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(Val(AccountGTO), 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(Val(GTO6perAbove), 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    End If
                    ' Likewise, the larger of DeemedProfit and GTO8PerAbove is shown against the
                    ' reduced turnover.
                    If DeemedProfit > GTO8PerAbove Then
                        clsSTIncome.AddRow("       Covered u/s 44AD Profit on Other Receipt @8% on Rs. " & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(DeemedProfit, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    Else
                        clsSTIncome.AddRow("       Covered u/s 44AD Profit on Other Receipt @8% on Rs. " & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(GTO8PerAbove, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    End If
                    If strAY >= "2024-25" Then
                        If CashRecp44AD > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp44AD, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            End If
        Else
            If BookOfAccount <> "Audited" Then
                ' With no 6% portion and a zero deemed profit, nothing is added at all, not even
                ' the cash note.
                If DeemedProfit = 0 Then Exit Sub
                ' Equality again counts as covered, which gives a note only, with no amount in the
                ' third column.
                If BookProfit >= DeemedProfit Then
                    clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the total turnover/gross receipt of Rs. " & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.False) & ")", "", "", "", "", "", "", "")
                    If strAY >= "2024-25" Then
                        If CashRecp44AD > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp44AD, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                Else
                    ' The deemed profit goes in the third column, followed by the turnover it was
                    ' taken from.
                    clsSTIncome.AddRow("   Deemed profit from Retail Trading as required u/s 44AD", "", DeemedProfit, "", "", "", "", "")
                    clsSTIncome.AddRow("   (Covered u/s 44AD Being 8% of the total turnover/gross receipt of Rs." & FormatNumber(TotaLTurnover, 0, TriState.False, TriState.False, TriState.False) & ")", "", "", "", "", "", "", "")
                    ' The same 2024-25 cash receipts note is added in this branch when
                    ' CashRecp44AD is positive.
                    If strAY >= "2024-25" Then
                        If CashRecp44AD > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp44AD, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            End If
        End If
    End Sub
#End Region

End Class
