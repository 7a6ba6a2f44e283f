' Builds the business-income lines of a tax computation for four kinds of business: government
' agency commission, goods carriages taxed under section 44AE, civil construction under section
' 44AD, and LIC agency commission. Each routine reads the saved figures for one business serial
' number of the current assessee and assessment year. It then appends explanatory rows to the
' shared ComputationTable through AddRowWithData. The rows it adds depend on the shared
' BookOfAccount text and, in most routines, on how BookProfit compares with the deemed or net
' income. All four routines use shared state set elsewhere: StrSql, intAssesseeNo, strAY and the
' connections.
Imports System
Imports System.Data
Imports System.Data.OleDb

Imports Syncfusion.Pdf
Imports Syncfusion.DocIO.DLS
Imports MySql.Data.MySqlClient

Partial Public Class clsSTIncWord

    ''' <summary>
    ''' Shows the government-agent commission break-up, but only when books are "Not-Maintained".
    ''' The net figure printed is the stored GovtAgentIncome, not a value worked out here.
    ''' </summary>
    Private Shared Sub ReportDetailsForGovtAgent(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim dblComm As Double
        Dim dblGovtInc As Double

        ' StrSql is a shared field, so this overwrites whatever query text another routine left in
        ' it.
        StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim dtGovt As DataTable = GetTable(StrSql)
        dblComm = 0
        dblGovtInc = 0
        ' If there is no row, both amounts stay 0. Only the first matching row is read.
        If dtGovt.Rows.Count > 0 Then
            dblComm = IIf(IsDBNull(dtGovt.Rows(0)!GovtAgentCommission), 0, dtGovt.Rows(0)!GovtAgentCommission)
            dblGovtInc = IIf(IsDBNull(dtGovt.Rows(0)!GovtAgentIncome), 0, dtGovt.Rows(0)!GovtAgentIncome)
        End If

        If BookOfAccount = "Not-Maintained" Then

            ' When book profit is at least the stored agency income, only a note giving the total
            ' commission is shown, and only if that commission is positive. Otherwise the full 50%
            ' working is printed; for example, commission 40,000 gives a deduction of 20,000.
            If BookProfit >= dblGovtInc Then
                If dblComm > 0 Then
                    AddRowWithData(ComputationTable, "(Total commission received Rs." & FormatNumber(dblComm, 0, , , TriState.True) & ")")
                End If
            Else
                AddRowWithData(ComputationTable, "Gross Commission received", dblComm)
                AddRowWithData(ComputationTable, "Less: ad hoc deduction 50%", dblComm / 2, , , , , , True)

                AddRowWithData(ComputationTable, "Net Income from Comission", dblGovtInc, , , , , True)
            End If
        End If


    End Sub


    ''' <summary>
    ''' Prints the deemed-profit working for goods carriages under section 44AE when books are not
    ''' maintained or not audited. It adds one line per vehicle row and, when there are several
    ''' rows, a subtotal and a total.
    ''' </summary>
    Private Shared Sub ReportDetailsForGoodsCarriage(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim dbl44AE As Double

        StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim dtGoods As DataTable = GetTable(StrSql)
        If dtGoods.Rows.Count > 0 Then
            ' Compute sums Income44AE over all rows. It is only called when rows exist, so dbl44AE
            ' stays 0 for an empty table.
            dbl44AE = dtGoods.Compute("sum(Income44AE)", "")
        End If
        If BookOfAccount = "Not-Maintained" Or BookOfAccount = "Maintained (Not-Audited)" Then
            ' When book profit reaches the deemed amount, a covered note is added first. Which of
            ' the two texts is used depends on the shared dblAddAmt and dblLessAmt. The vehicle
            ' lines are then printed in every case.
            If BookProfit >= dbl44AE Then
                If dblAddAmt > 0 Or dblLessAmt < 0 Then
                    AddRowWithData(ComputationTable, "Profit Covered u/s 44AE)", "", "", "")
                Else
                    AddRowWithData(ComputationTable, "(Profit Covered u/s 44AE)", "", "", "")
                End If
            End If
            AddRowWithData(ComputationTable, "Deemed profit from Plying & Hiring of Goods Carriage as required u/s 44AE")
            For noC As Integer = 0 To dtGoods.Rows.Count - 1
                ' Each line starts with its 1-based serial number, indented by spaces.
                Dim strQ As String = "       " & (noC + 1).ToString
                Select Case dtGoods.Rows(noC)!CarriageType.ToString
                    Case "Heavy Goods Vehicle"
                        ' strAY is compared as a string, so the year test relies on the "yyyy-yy"
                        ' layout sorting in year order. From "2019-20" a heavy vehicle line shows
                        ' count x tons x months x 1,000; earlier years show count x months x
                        ' 7,500.
                        If strAY >= "2019-20" Then
                            strQ = strQ & ". Heavy Goods Vehicle " & Trim(dtGoods.Rows(noC)!Desc44AE.ToString) & " -" & Str(dtGoods.Rows(noC)!NoCarriage.ToString) & " Nos. x" & Str(dtGoods.Rows(noC)!NoofTon.ToString) & " Ton. x" & Str(dtGoods.Rows(noC)!Months.ToString) & " Months x 1,000"
                        Else
                            strQ = strQ & ". Heavy Goods Vehicle " & Trim(dtGoods.Rows(noC)!Desc44AE.ToString) & " -" & Str(dtGoods.Rows(noC)!NoCarriage.ToString) & " Nos. x" & Str(dtGoods.Rows(noC)!Months.ToString) & " Months x 7,500"
                        End If
                    Case "Other Goods Vehicle"
                        strQ = strQ & ". Other Goods Vehicle " & Trim(dtGoods.Rows(noC)!Desc44AE.ToString) & " -" & Str(dtGoods.Rows(noC)!NoCarriage.ToString) & " Nos. x" & Str(dtGoods.Rows(noC)!Months.ToString) & " Months x 7,500"
                End Select
                ' A single vehicle gets only its own line. With several vehicles, the last one
                ' also adds the subtotal and the 44AE total row. For example, two rows of 45,000
                ' and 30,000 give 75,000 in both of those rows.
                If dtGoods.Rows.Count = 1 Then
                    AddRowWithData(ComputationTable, strQ, dtGoods.Rows(noC)!Income44AE.ToString)
                Else
                    If noC = dtGoods.Rows.Count - 1 Then
                        AddRowWithData(ComputationTable, strQ, dtGoods.Rows(noC)!Income44AE)
                        AddRowWithData(ComputationTable, "", dbl44AE)
                        AddRowWithData(ComputationTable, "Profit from Plying and Hiring of Goods Carriage (u/s. 44AE)", "", dbl44AE, "", , , , , , True)
                    Else
                        AddRowWithData(ComputationTable, strQ, dtGoods.Rows(noC)!Income44AE.ToString)
                    End If
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Prints the section 44AD civil-construction working. It reads one BookAccountDetails row
    ''' through the SQL Server or MySQL connection, chosen by blnIsMySql.
    ''' </summary>
    Private Shared Sub ReportDetailsForCivilConstruction(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        Dim dblProfitMore8Per As Double
        Dim dblTotalTO As Double
        Dim dblGTO8PerMore As Double
        Dim dblWorkDone As Double
        Dim dblMatSupplied As Double
        Dim dblAcGTO6Per As Double
        Dim dblProf6per As Double
        Dim dblGTO6PerMore As Double
        If blnIsMySql = False Then
            ' The assessment year is passed as the @AY parameter. The other values are joined into
            ' the text. Either connection is opened when needed and left open after the reader
            ' closes.
            StrSql = "SELECT WorkDone,MaterialSupplied,DeemedProfit,TotaLTurnover,GTO8PerAbove,AccountGTO,Account6per,GTO6perAbove FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' Val of the ToString result turns DBNull into 0, so any missing column reads as zero.
            ' If no row matches, every amount stays 0.
            If dr.HasRows Then
                dr.Read()
                dblProfitMore8Per = Val(dr!DeemedProfit.ToString)
                dblTotalTO = Val(dr!TotaLTurnover.ToString)
                dblGTO8PerMore = Val(dr!GTO8PerAbove.ToString)
                dblMatSupplied = Val(dr!MaterialSupplied.ToString)
                dblWorkDone = Val(dr!WorkDone.ToString)
                dblAcGTO6Per = Val(dr!AccountGTO.ToString)
                dblProf6per = Val(dr!Account6per.ToString)
                dblGTO6PerMore = Val(dr!GTO6perAbove.ToString)
            End If
            dr.Close()
        Else
            StrSql = "SELECT WorkDone,MaterialSupplied,DeemedProfit,TotaLTurnover,GTO8PerAbove,AccountGTO,Account6per,GTO6perAbove FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = @AY AND BussSrNo = " & BussSrNo.ToString
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            cmd.Parameters.AddWithValue("@AY", strAY)
            Dim dr As MySqlDataReader = cmd.ExecuteReader
            If dr.HasRows Then
                dr.Read()
                dblProfitMore8Per = Val(dr!DeemedProfit.ToString)
                dblTotalTO = Val(dr!TotaLTurnover.ToString)
                dblGTO8PerMore = Val(dr!GTO8PerAbove.ToString)
                dblMatSupplied = Val(dr!MaterialSupplied.ToString)
                dblWorkDone = Val(dr!WorkDone.ToString)
                dblAcGTO6Per = Val(dr!AccountGTO.ToString)
                dblProf6per = Val(dr!Account6per.ToString)
                dblGTO6PerMore = Val(dr!GTO6perAbove.ToString)
            End If
            dr.Close()
        End If
        ' Nothing is printed when the 8% turnover and the 6% profit together are zero or negative.
        If dblTotalTO + dblProf6per <= 0 Then Exit Sub
        ' From "2017-18" (again a string comparison), the stored GTO6perAbove and GTO8PerAbove
        ' flags decide between a "covered" note and the full working. Because the case where both
        ' flags are positive is tested first, the two single-flag branches can never both apply.
        If strAY >= "2017-18" Then
            Select Case BookOfAccount
                Case "Maintained (Not-Audited)"
                    If dblGTO6PerMore > 0 And dblGTO8PerMore > 0 Then
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(dblAcGTO6Per, 0, , , TriState.True) & " and 8% Rs." & FormatNumber(dblProfitMore8Per, 0, , , TriState.True) & ")")
                    ElseIf dblGTO6PerMore > 0 Then
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(dblAcGTO6Per, 0, , , TriState.True) & ")")
                    ElseIf dblGTO8PerMore > 0 Then
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & ")")
                    Else
                        ' Shows the combined deemed profit. For example, a stored 6% profit of
                        ' 30,000 and an 8% profit of 16,000 give 46,000. The next line names the
                        ' two turnover bases.
                        AddRowWithData(ComputationTable, " Deemed Profit from Civil Construction/Contract as required u/s 44AD", "", (dblProfitMore8Per + dblProf6per))
                        AddRowWithData(ComputationTable, " (Being 6% Rs. " & FormatNumber(dblAcGTO6Per, 0, , , TriState.True) & " and 8% Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & " of the total turnover/gross receipt)")
                    End If
                Case "Not-Maintained"
                    If dblGTO6PerMore > 0 And dblGTO8PerMore > 0 Then
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(dblAcGTO6Per, 0, , , TriState.True) & " and 8% Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & ")")
                    ElseIf dblGTO8PerMore > 0 Then
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & ")")
                    ElseIf dblGTO6PerMore > 0 Then
                        AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 6% Rs." & FormatNumber(dblAcGTO6Per, 0, , , TriState.True) & ")")
                    Else
                        AddRowWithData(ComputationTable, "Deemed Profit from Civil Construction/Contract as required u/s 44AD")
                        ' The gross receipt line appears only when material was supplied. It is
                        ' work done minus material; for example, 900,000 - 100,000 = 800,000. The
                        ' 6% and 8% lines each appear only when their stored profit is positive.
                        AddRowWithData(ComputationTable, "Work Done Rs. ", FormatNumber(dblWorkDone, 0, , , TriState.True).ToString)
                        If dblMatSupplied > 0 Then
                            AddRowWithData(ComputationTable, " Less: Material supplied Rs. ", FormatNumber(dblMatSupplied, 0, , , TriState.True).ToString)
                            AddRowWithData(ComputationTable, "Gross Receipt Rs. ", FormatNumber(dblWorkDone - dblMatSupplied, 0, , , TriState.True).ToString)
                        End If
                        If dblProf6per > 0 Then
                            AddRowWithData(ComputationTable, "Profit on Receipt by Cheque/ DD/ RTGS etc. @6% on Rs. " & FormatNumber(dblAcGTO6Per, 0, , , TriState.True).ToString & " Rs.", FormatNumber(dblProf6per, 0, , , TriState.True).ToString)
                        End If
                        If dblProfitMore8Per > 0 Then
                            AddRowWithData(ComputationTable, "Profit on Other Receipt @8% on Rs. " & FormatNumber(dblTotalTO, 0, , , TriState.True).ToString & " Rs.", FormatNumber(dblProfitMore8Per, 0, , , TriState.True).ToString)
                        End If
                    End If
            End Select
        Else
            ' Before 2017-18 only the 8% rule is used. A book profit at least equal to the 8%
            ' deemed profit gives just a note. The note shows a blank amount when the turnover is
            ' zero.
            Select Case BookOfAccount
                Case "Maintained (Not-Audited)"
                    If BookProfit >= dblProfitMore8Per Then
                        If dblTotalTO > 0 Then
                            AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & ")")
                        Else
                            AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the gross receipts of Rs.________)")
                        End If
                    Else
                        AddRowWithData(ComputationTable, "Deemed profit from Civil Construction/Contract as required u/s 44AD", "", dblProfitMore8Per)
                        AddRowWithData(ComputationTable, "(Being 8% of the gross receipts of Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & ")")
                    End If

                Case "Not-Maintained"

                    If BookProfit >= dblProfitMore8Per Then
                        If dblTotalTO > 0 Then
                            AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the gross receipts of Rs." & FormatNumber(dblTotalTO, 0, , , TriState.True) & ")")
                        Else
                            AddRowWithData(ComputationTable, "(Covered u/s 44AD being more than 8% of the gross receipts of Rs.________)")
                        End If
                    Else
                        AddRowWithData(ComputationTable, "Deemed profit from Civil Construction/Contract as required u/s 44AD")

                        ' In the not-maintained case, the work-done breakdown is printed only when
                        ' the 8% deemed profit is positive.
                        If dblProfitMore8Per > 0 Then
                            AddRowWithData(ComputationTable, "Work Done", dblWorkDone)
                            AddRowWithData(ComputationTable, "Less: Material supplied ", dblMatSupplied)
                            AddRowWithData(ComputationTable, "Gross Receipt", dblTotalTO)
                            AddRowWithData(ComputationTable, "Deemed Profit @ 8%", dblProfitMore8Per)
                        End If
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Prints the LIC agent commission working, but only when books are "Not-Maintained" and book
    ''' profit is below the stored net income.
    ''' </summary>
    Private Shared Sub ReportDetailsForLICAgent(ByRef dtReport As DataTable, ByVal BussSrNo As Integer)
        ' SUM with no GROUP BY always returns one row. When nothing matches, its values are NULL,
        ' and Val of their ToString makes them 0.
        StrSql = "SELECT sum(TotalCommissionIncludingBonus) as TotalCommissionIncludingBonus,sum(FirstYearCommissionReceived) as FirstYearCommissionReceived,sum(RenewalCommissionReceived) as RenewalCommissionReceived,sum(BonusCommissionAndOther) as BonusCommissionAndOther,sum(Deduction) as Deduction,sum(Income) as Income FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' AND BussSrNo = " & BussSrNo.ToString
        Dim dtLIC As DataTable = GetTable(StrSql)
        Dim dblTotCom As Double
        Dim dblFirstComm As Double
        Dim dblRenewalComm As Double
        Dim dblBonusComm As Double
        Dim dblIncome As Double
        Dim dblDeduct As Double
        If dtLIC.Rows.Count > 0 Then
            dblTotCom = Val(dtLIC.Rows(0)!TotalCommissionIncludingBonus.ToString)
            dblFirstComm = Val(dtLIC.Rows(0)!FirstYearCommissionReceived.ToString)
            dblRenewalComm = Val(dtLIC.Rows(0)!RenewalCommissionReceived.ToString)
            dblBonusComm = Val(dtLIC.Rows(0)!BonusCommissionAndOther.ToString)
            dblDeduct = Val(dtLIC.Rows(0)!Deduction.ToString)
            dblIncome = Val(dtLIC.Rows(0)!Income.ToString)
        End If
        If BookOfAccount = "Not-Maintained" Then

            If BookProfit >= dblIncome Then
                If dblTotCom > 0 Then
                    AddRowWithData(ComputationTable, "   (Total commission received Rs." & FormatNumber(dblTotCom, 0, , , TriState.True) & ")")
                End If
            Else
                ' When first-year and renewal commission are both zero, the total less bonus is
                ' treated as gross and a third is deducted, using Math.Round with its default
                ' banker's rounding. For example, 90,000 total with 15,000 bonus gives a gross of
                ' 75,000, a deduction of 25,000 and 50,000 left. The remainder row is added only
                ' when there is a bonus.
                If dblFirstComm = 0 And dblRenewalComm = 0 Then
                    AddRowWithData(ComputationTable, "   Gross Commission received", dblTotCom - dblBonusComm)
                    AddRowWithData(ComputationTable, "   Less: ad hoc deduction 33.33%", Math.Round((dblTotCom - dblBonusComm) / 3), , , , , True)
                    If dblBonusComm > 0 Then AddRowWithData(ComputationTable, dblTotCom - dblBonusComm - Math.Round((dblTotCom - dblBonusComm) / 3))

                Else
                    If dblFirstComm > 0 Then
                        AddRowWithData(ComputationTable, "   First year Commission", dblFirstComm)
                        ' The deduction is half the first-year commission, capped at 20,000. For
                        ' example, 30,000 gives 15,000 (net 15,000), and 60,000 gives 20,000 (net
                        ' 40,000). The same expression is repeated on the next line to print the
                        ' net.
                        AddRowWithData(ComputationTable, "   Less: ad hoc deduction 50% (maximum Rs. 20,000)", IIf(Math.Round(dblFirstComm / 2) > 20000, 20000, Math.Round(dblFirstComm / 2)), , , , , , True)
                        AddRowWithData(ComputationTable, "", dblFirstComm - IIf(Math.Round(dblFirstComm / 2) > 20000, 20000, Math.Round(dblFirstComm / 2)), , , , , , , , , , , , True)
                    End If
                    If dblRenewalComm > 0 Then
                        AddRowWithData(ComputationTable, "   Renewal Commission", dblRenewalComm)
                        ' The deduction is 15% of renewal commission, rounded and then capped at
                        ' 20,000. For example, 100,000 gives 15,000 (net 85,000), and 200,000
                        ' gives 20,000 (net 180,000).
                        Dim dblRenewal15Percent As Double = Math.Round(dblRenewalComm * (0.15))
                        dblRenewal15Percent = IIf(dblRenewal15Percent > 20000, 20000, dblRenewal15Percent)
                        AddRowWithData(ComputationTable, "   Less: ad hoc deduction 15% (maximum Rs. 20,000)", dblRenewal15Percent, , , , , , True)
                        AddRowWithData(ComputationTable, dblRenewalComm - dblRenewal15Percent, , , , , , , , , , , , , True)

                    End If
                End If
                If dblBonusComm > 0 Then AddRowWithData(ComputationTable, "   Bonus Commission and Other Allowance", "", dblBonusComm)
                ' The net income printed is the stored Income sum. It is not worked out from the
                ' lines above it.
                AddRowWithData(ComputationTable, "   Net Income from LIC Commission", "", dblIncome, , , , , , , , , , , , True)

            End If
        End If

    End Sub
End Class
