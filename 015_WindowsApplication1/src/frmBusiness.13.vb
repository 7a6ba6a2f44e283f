' Builds the business-income part of a computation report for the assessee and assessment year
' held in the form fields intAssesseeNo and strAY. ReportCommanAddLess reads the add and less
' adjustments from BussAddLess and prints them under a net-profit figure. It keeps running totals
' in the shared fields dblAddAmt and dblLessAmt, so the less total comes off a profit already
' raised by the adds. Report44ADDefault reads one BookAccountDetails row for a business, from SQL
' Server or MySQL as blnIsMySql selects. It then prints either a deemed-profit line with its rate
' breakdown or only a coverage note, depending on how BookProfit compares with the deemed figure.
' A single adjustment and all 44AD lines go through clsSTIncome.AddRow, while several adjustments
' are written straight into the passed dtReport as Sec 3 rows.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Partial Public Class frmBusiness
    Inherits System.Windows.Forms.Form

#Region "Variable"
#End Region

#Region "All Business Functions Private"

    ''' <summary>
    ''' Prints the add adjustments, then the less adjustments, each followed by a running profit
    ''' figure. For example, with TotalNetProfit 100000, adds of 5000 and 3000, and one less of
    ''' 2000, the rows show 5000 and 3000 with an add total of 8000 and a running figure of 108000,
    ''' then -2000 with a running figure of 106000.
    ''' </summary>
    Private Sub ReportCommanAddLess(ByRef dtReport As DataTable, ByVal TotalNetProfit As Double)
        Dim dtAddLess As New DataTable
        Dim _Datarow As DataRow

        ' Both totals are form-level fields, so they are reset before each report; dblAddAmt must
        ' keep its value until the less part below uses it.
        dblAddAmt = 0 : dblLessAmt = 0

#Region "Preapare Report Add"

        ' Only adjustments with BussSrNo 0 are read. The assessee number and year are joined into
        ' the SQL text rather than passed as parameters.
        StrSql = "SELECT AddLessAmt,AddLessDesc FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessType = 'Add' AND BussSrNo = 0"
        dtAddLess = Connect.GetTable(StrSql)

        ' With no add rows nothing is printed and dblAddAmt stays 0, so the less figures are then
        ' worked from TotalNetProfit alone.
        If dtAddLess.Rows.Count > 0 Then
            ' A single adjustment is printed as a detail row with clsSTIncome.Line, then a row
            ' holding profit plus that amount; a DBNull amount counts as 0 in the sum.
            If dtAddLess.Rows.Count = 1 Then
                clsSTIncome.AddRow("   Add : " + dtAddLess.Rows(0).Item("AddLessDesc"), "", dtAddLess.Rows(0).Item("AddLessAmt"), "", "", clsSTIncome.Line, "", "")
                clsSTIncome.AddRow("", "", TotalNetProfit + IIf(IsDBNull(dtAddLess.Rows(0).Item("AddLessAmt")), 0, Val(dtAddLess.Rows(0).Item("AddLessAmt").ToString)), "", "", "", "", "")
                dblAddAmt += IIf(IsDBNull(dtAddLess.Rows(0).Item("AddLessAmt")), 0, Val(dtAddLess.Rows(0).Item("AddLessAmt").ToString))
            Else
                ' Two or more adjustments bypass clsSTIncome and go straight into dtReport. Each
                ' row carries its amount in Col1, and only the first description gets the "Add :"
                ' label.
                For c As Integer = 0 To dtAddLess.Rows.Count - 1 Step 1
                    _Datarow = dtReport.NewRow()
                    _Datarow("AssesseeNo") = intAssesseeNo.ToString
                    _Datarow("AY") = strAY.ToString
                    _Datarow("Sec") = 3
                    If c = 0 Then
                        _Datarow("Description") = "   Add : " + dtAddLess.Rows(c).Item("AddLessDesc")
                    Else
                        _Datarow("Description") = "             " + dtAddLess.Rows(c).Item("AddLessDesc")
                    End If
                    _Datarow("Col1") = dtAddLess.Rows(c).Item("AddLessAmt")
                    dblAddAmt += IIf(IsDBNull(dtAddLess.Rows(c).Item("AddLessAmt")), 0, Val(dtAddLess.Rows(c).Item("AddLessAmt").ToString))

                    ' The last detail row also gets the add total in Col2 and the underline
                    ' markers and is appended here. _Datarow is then replaced by a summary row
                    ' with no description holding TotalNetProfit plus the adds, which the Add
                    ' after this block appends.
                    If c = dtAddLess.Rows.Count - 1 Then
                        '' Add Add and Less Amount 
                        _Datarow("AssesseeNo") = intAssesseeNo.ToString
                        _Datarow("AY") = strAY.ToString
                        _Datarow("Description") = "             " + dtAddLess.Rows(c).Item("AddLessDesc")
                        _Datarow("Col2") = dblAddAmt
                        _Datarow("Und1") = clsSTIncome.Line
                        _Datarow("Und2") = clsSTIncome.Line
                        dtReport.Rows.Add(_Datarow)

                        _Datarow = dtReport.NewRow()
                        _Datarow("Sec") = 3
                        _Datarow("AssesseeNo") = intAssesseeNo.ToString
                        _Datarow("AY") = strAY.ToString
                        _Datarow("Col2") = TotalNetProfit + dblAddAmt
                    End If
                    ' For earlier rows this appends the detail row; on the last pass it appends
                    ' the summary row built just above.
                    dtReport.Rows.Add(_Datarow)
                Next
            End If
        End If

        ' Empties the add results before dtAddLess is reused for the less query.
        dtAddLess.Clear()

#End Region

#Region "Prepare Report Less"

        StrSql = "SELECT AddLessAmt,AddLessDesc FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND AddLessType = 'Less' AND BussSrNo = 0"
        dtAddLess = Connect.GetTable(StrSql)

        ' The less total starts again at 0, while dblAddAmt keeps the add total so the running
        ' figures below subtract from profit plus adds.
        dblLessAmt = 0
        If dtAddLess.Rows.Count > 0 Then
            If dtAddLess.Rows.Count = 1 Then
                ' A single less amount is shown negated, and the running figure subtracts it. A
                ' DBNull amount becomes an empty string, which Val reads as 0.
                clsSTIncome.AddRow("   Less : " + dtAddLess.Rows(0).Item("AddLessDesc"), "", -Val(dtAddLess.Rows(0).Item("AddLessAmt").ToString), "", "", clsSTIncome.Line, "", "")
                clsSTIncome.AddRow("", "", TotalNetProfit + dblAddAmt - Val(dtAddLess.Rows(0).Item("AddLessAmt").ToString), "", "", "", "", "")
                dblLessAmt += Val(dtAddLess.Rows(0).Item("AddLessAmt").ToString)
            Else
                ' With several less rows, Col1 keeps the stored positive amounts and the last
                ' row's Col2 holds their positive sum. For example, less rows of 1500 and 500
                ' after 108000 give a total of 2000 and a summary figure of 106000.
                For c As Integer = 0 To dtAddLess.Rows.Count - 1 Step 1
                    _Datarow = dtReport.NewRow()
                    _Datarow("Sec") = 3
                    _Datarow("AssesseeNo") = intAssesseeNo.ToString
                    _Datarow("AY") = strAY.ToString
                    If c = 0 Then
                        _Datarow("Description") = "   Less : " + dtAddLess.Rows(c).Item("AddLessDesc")
                    Else
                        _Datarow("Description") = "             " + dtAddLess.Rows(c).Item("AddLessDesc")
                    End If
                    _Datarow("Col1") = dtAddLess.Rows(c).Item("AddLessAmt")
                    dblLessAmt += Val(dtAddLess.Rows(c).Item("AddLessAmt").ToString)
                    If c = dtAddLess.Rows.Count - 1 Then
                        '' Add Add and Less Amount 
                        _Datarow("AssesseeNo") = intAssesseeNo.ToString
                        _Datarow("AY") = strAY.ToString
                        _Datarow("Description") = "             " & dtAddLess.Rows(c).Item("AddLessDesc").ToString
                        _Datarow("Col2") = dblLessAmt
                        _Datarow("Und1") = clsSTIncome.Line
                        _Datarow("Und2") = clsSTIncome.Line
                        dtReport.Rows.Add(_Datarow)

                        _Datarow = dtReport.NewRow()
                        _Datarow("AssesseeNo") = intAssesseeNo.ToString
                        _Datarow("AY") = strAY.ToString
                        _Datarow("Sec") = 3
                        _Datarow("Col2") = TotalNetProfit + dblAddAmt - dblLessAmt
                    End If
                    dtReport.Rows.Add(_Datarow)
                Next
            End If
        End If

#End Region

    End Sub

    ''' <summary>
    ''' Reads this business's 44AD figures and appends the deemed-profit or coverage rows for it
    ''' through clsSTIncome. BookProfit, BookOfAccount, strAssesseeStatus and NatureOfBusiness are
    ''' read from the form's state. If no row is found, every amount stays 0; with a non-negative
    ''' BookProfit, nothing is then printed.
    ''' </summary>
    Private Sub Report44ADDefault(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim ProfitOfBusinesDtl As Double
        Dim CashRecp As Double
        Dim MaterialSupplied As Double
        Dim WorkDone As Double

        Dim TotalTurnover As Double
        Dim AccountGTO As Double
        Dim Account6per As Double
        Dim GTO6PerAbove As Double
        Dim GTO8PerAbove As Double
        Dim Profit44AD As Double


#Region "Collect Data for 44AD"

        ' The same query runs against SQL Server or MySQL. Only the year is bound as @AY; the
        ' numbers are joined into the text.
        If Not blnIsMySql Then
            StrSql = "SELECT AccountGTO,Account6per,DeemedProfit,TotaLTurnover,MaterialSupplied,WorkDone,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            ' The shared connection is opened only if needed and is left open after the reader
            ' closes.
            If Not cnTPIT.State = ConnectionState.Open Then
                cnTPIT.Open()
            End If
            Dim Sqlcmd44AD As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Sqlcmd44AD.Parameters.AddWithValue("@AY", strAY)
            Dim SqlRead44AD As SqlDataReader = Sqlcmd44AD.ExecuteReader
            ' Only the first matching row is read.
            If SqlRead44AD.HasRows Then
                SqlRead44AD.Read()

                ' Val on ToString turns a DBNull column into 0.
                AccountGTO = Val(SqlRead44AD("AccountGTO").ToString)
                Account6per = Val(SqlRead44AD("Account6per").ToString)
                ProfitOfBusinesDtl = Val(SqlRead44AD("DeemedProfit").ToString)

                ' TotalTurnover keeps only the part of the stored turnover outside AccountGTO, and
                ' this part is printed against the 8% rate. For example, a stored turnover of
                ' 1500000 with AccountGTO 1000000 gives 500000.
                TotalTurnover = Val(SqlRead44AD("TotaLTurnover").ToString) - AccountGTO

                MaterialSupplied = Val(SqlRead44AD("MaterialSupplied").ToString)
                WorkDone = Val(SqlRead44AD("WorkDone").ToString)
                CashRecp = Val(SqlRead44AD("CashRecp44AD").ToString)

                GTO6PerAbove = Val(SqlRead44AD("GTO6PerAbove").ToString)
                GTO8PerAbove = Val(SqlRead44AD("GTO8PerAbove").ToString)
                Profit44AD = Val(SqlRead44AD("NetProfit44AD").ToString)
            End If
            SqlRead44AD.Close()
        Else
            ' This is the same query and parameter as the SQL Server branch, for the MySQL
            ' connection.
            StrSql = "SELECT AccountGTO,Account6per,DeemedProfit,TotaLTurnover,MaterialSupplied,WorkDone,CashRecp44AD,GTO6PerAbove,GTO8PerAbove,NetProfit44AD FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If Not cnTPITMysql.State = ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim Mysqlcmd44AD As New MySqlCommand(StrSql, cnTPITMysql)
            Mysqlcmd44AD.Parameters.AddWithValue("@AY", strAY)
            Dim MySqlRead44AD As MySqlDataReader = Mysqlcmd44AD.ExecuteReader
            If MySqlRead44AD.HasRows Then
                MySqlRead44AD.Read()

                AccountGTO = Val(MySqlRead44AD("AccountGTO").ToString)
                Account6per = Val(MySqlRead44AD("Account6per").ToString)
                ProfitOfBusinesDtl = Val(MySqlRead44AD("DeemedProfit").ToString)
                TotalTurnover = Val(MySqlRead44AD("TotaLTurnover").ToString) - AccountGTO

                MaterialSupplied = Val(MySqlRead44AD("MaterialSupplied").ToString)
                WorkDone = Val(MySqlRead44AD("WorkDone").ToString)
                CashRecp = Val(MySqlRead44AD("CashRecp44AD").ToString)

                GTO6PerAbove = Val(MySqlRead44AD("GTO6PerAbove").ToString)
                GTO8PerAbove = Val(MySqlRead44AD("GTO8PerAbove").ToString)
                Profit44AD = Val(MySqlRead44AD("NetProfit44AD").ToString)
            End If
            MySqlRead44AD.Close()
        End If

#End Region


#Region "Prepare Report"

        ' A positive Account6per selects the two-rate layout, where the deemed profit is
        ' Account6per plus DeemedProfit.
        If Account6per > 0 Then

            ' BookOfAccount must equal one of these two strings exactly; any other value adds no
            ' rows.
            If BookOfAccount = "Maintained (Not-Audited)" Then

                ' If book profit reaches the deemed total, only a coverage note is printed. For
                ' example, 60000 plus 40000 gives a deemed total of 100000; a BookProfit of 120000
                ' prints just the note, while 90000 prints the deemed-profit line.
                If BookProfit >= (ProfitOfBusinesDtl + Account6per) Then
                    ' This is a string comparison. It orders years correctly only while strAY
                    ' keeps the fixed "YYYY-YY" form, for example "2025-26" against "2024-25".
                    If strAY >= "2024-25" Then
                        If CashRecp > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44ADA Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True) & " and 8% Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ") of the total turnover/gross receipt", "", "", "", "", "", "", "")
                Else

                    ' For firms, 4 goes in the sixth AddRow argument; for everyone else that slot
                    ' is left empty.
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl + Account6per, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl + Account6per, "", "", "", "", "")
                    End If
                    ' AccountGTO is written with plain ToString here, so unlike the other amounts
                    ' it is not digit-grouped.
                    clsSTIncome.AddRow("   (Covered u/s 44AD Being 6% Rs." & AccountGTO.ToString() & " and 8% Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True) & " of the total turnover/gross receipt", "", "", "", "", "", "", "")
                    clsSTIncome.AddRow("       Covered u/s 44AD Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(Account6per, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    clsSTIncome.AddRow("       Covered u/s 44AD Profit on Other Receipt @8% on Rs. " & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(ProfitOfBusinesDtl, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    If strAY >= "2024-25" Then
                        If CashRecp > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            ElseIf BookOfAccount = "Not-Maintained" Then

                If BookProfit >= (ProfitOfBusinesDtl + Account6per) Then
                    If strAY >= "2024-25" Then
                        If CashRecp > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44AD being more than 6% Rs." & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True) & " and 8% Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True), "", "", "", "", "", "", "")
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl + Account6per, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl + Account6per, "", "", "", "", "")
                    End If

                    ' Without books, the 6% line shows the larger of Account6per and GTO6PerAbove,
                    ' and GTO6PerAbove when they are equal. For example, 6000 against 7500 shows
                    ' 7500, while the deemed total above still uses Account6per.
                    If Account6per > GTO6PerAbove Then
                        clsSTIncome.AddRow("      Covered u/s 44AD Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(Account6per, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    Else
                        clsSTIncome.AddRow("      Covered u/s 44AD Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(AccountGTO, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(GTO6PerAbove, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    End If

                    ' The 8% line makes the same choice between DeemedProfit and GTO8PerAbove.
                    If ProfitOfBusinesDtl > GTO8PerAbove Then
                        clsSTIncome.AddRow("       Covered u/s 44AD Profit on Other Receipt @8% on Rs. " & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(ProfitOfBusinesDtl, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    Else
                        clsSTIncome.AddRow("       Covered u/s 44AD Profit on Other Receipt @8% on Rs. " & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True).ToString & " Rs.", FormatNumber(GTO8PerAbove, 0, TriState.False, TriState.False, TriState.True).ToString, "", "", "", "", "", "")
                    End If

                    If strAY >= "2024-25" Then
                        If CashRecp > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                End If
            End If
        Else
            ' With Account6per zero or negative, the single-rate layout compares BookProfit with
            ' DeemedProfit alone.
            If BookOfAccount = "Maintained (Not-Audited)" Then

                If BookProfit >= ProfitOfBusinesDtl Then

                    ' The coverage note, and the cash note before it, are printed only when some
                    ' turnover remains after AccountGTO.
                    If TotalTurnover > 0 Then
                        If strAY >= "2024-25" Then
                            If CashRecp > 0 Then
                                clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                            End If
                        End If
                        clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl, "", "", "", "", "")
                    End If

                    If strAY >= "2024-25" Then
                        If CashRecp > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44AD Being 8% of the gross receipts of Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            ElseIf BookOfAccount = "Not-Maintained" Then
                ' This branch produces the same rows as the maintained-books branch above.
                If BookProfit >= ProfitOfBusinesDtl Then

                    If TotalTurnover > 0 Then
                        If strAY >= "2024-25" Then
                            If CashRecp > 0 Then
                                clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                            End If
                        End If
                        clsSTIncome.AddRow("   (Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                    End If
                Else
                    If UCase(strAssesseeStatus).EndsWith("FIRM") Then
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl, "", "", 4, "", "")
                    Else
                        clsSTIncome.AddRow("   Deemed profit from " & NatureOfBusiness.ToString() & " as required u/s 44AD", "", ProfitOfBusinesDtl, "", "", "", "", "")
                    End If

                    If strAY >= "2024-25" Then
                        If CashRecp > 0 Then
                            clsSTIncome.AddRow("   (Covered u/s 44AD Receipts in Cash of Rs." & FormatNumber(CashRecp, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                        End If
                    End If
                    clsSTIncome.AddRow("   (Covered u/s 44AD Being 8% of the gross receipts of Rs." & FormatNumber(TotalTurnover, 0, TriState.False, TriState.False, TriState.True) & ")", "", "", "", "", "", "", "")
                End If
            End If

        End If
#End Region
    End Sub

#End Region
End Class
