' Fills an advance-tax installment schedule from per-assessee database tables, keyed by
' intAssesseeNo and strAY and read through GetTable. LoadDividend and LoadWinningLot split
' dividend income and race or lottery winnings into five period buckets held in form-level fields.
' LoadCGBreakup fills the capital-gain grid and then trims its installment rows down to the
' current-year income left after brought-forward loss set-off. LoadDividend also reads totals from
' frmTaxDetail, so those must already be computed when it runs.
Option Strict Off
Option Explicit On
Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Buckets each dividend row by payment date, then caps the buckets at the taxable dividend
    ''' total, filling the latest period first.
    ''' </summary>
    Private Sub LoadDividend()
        Dim rs1 As DataTable
        Dim dblDividend As Double
        Dim dtDivDate As Date
        Dim i As Short


        StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' order by RowNo"
        rs1 = GetTable(StrSql)

        dbl1605 = 0
        dbl1609 = 0
        dbl1612 = 0
        dbl1603 = 0
        dbl3103 = 0

        ' dtDivDate is not cleared between rows, so a row with an unparseable date reuses the
        ' previous row's date. A first row with no date keeps the default Date value, which is
        ' earlier than every cutoff and lands in dbl1605.
        For i = 0 To rs1.Rows.Count - 1
            If IsDate(rs1.Rows(i).Item("DividentDate").ToString) Then dtDivDate = DateValue(Format(Convert.ToDateTime(rs1.Rows(i).Item("DividentDate").ToString), "dd/MM/yyyy"))
            ' Cutoffs come from the first four characters of strFinancialYear. For "2023-24" they
            ' are 16/05/2023, 16/09/2023, 16/12/2023, 16/03/2024 and 31/03/2024. A date after
            ' 31/03/2024 matches no case and is not counted.
            Select Case dtDivDate
                Case Is < CDate("16/05/" & Left(strFinancialYear, 4))
                    dbl1605 = dbl1605 + Val(rs1.Rows(i).Item("DividentInc").ToString)
                Case Is < CDate("16/09/" & Left(strFinancialYear, 4))
                    dbl1609 = dbl1609 + Val(rs1.Rows(i).Item("DividentInc").ToString)
                Case Is < CDate("16/12/" & Left(strFinancialYear, 4))
                    dbl1612 = dbl1612 + Val(rs1.Rows(i).Item("DividentInc").ToString)
                Case Is < CDate("16/03/" & Val(CDbl(Left(strFinancialYear, 4)) + 1).ToString)
                    dbl1603 = dbl1603 + Val(rs1.Rows(i).Item("DividentInc").ToString)
                Case Is <= CDate("31/03/" & Val(CDbl(Left(strFinancialYear, 4)) + 1).ToString)
                    dbl3103 = dbl3103 + Val(rs1.Rows(i).Item("DividentInc").ToString)
            End Select
        Next
        ' This is an ordinal string comparison on the "yyyy-yy" form, which orders years correctly
        ' only because the format has a fixed width.
        If strAY >= "2021-22" Then
            dblDividend = Val(frmTaxDetail.dblDiv2021)
        Else
            dblDividend = Val(frmTaxDetail.dbl115BBDAIncome)
        End If
        ' The dividend to spread can never exceed the income shown on frmTaxDetail.
        If dblDividend > Val(frmTaxDetail.txtIncome.Text) Then dblDividend = Val(frmTaxDetail.txtIncome.Text)


        'adjust dividend with latest quaters
        If Val(dbl3103) > 0 And dblDividend > 0 Then
            ' Allocation runs from dbl3103 back to dbl1605. Each bucket keeps at most what is
            ' still unallocated, and a bucket gets 0 once nothing is left. Example: total 50000
            ' with buckets 3103=10000, 1603=30000, 1612=20000. The 3103 bucket keeps 10000 (40000
            ' left), the 1603 bucket keeps 30000 (10000 left), the 1612 bucket becomes 10000, and
            ' the earlier buckets become 0.
            If dblDividend > dbl3103 Then
                dblDividend = dblDividend - dbl3103
            Else
                dbl3103 = dblDividend
                dblDividend = 0
            End If
        Else
            dbl3103 = 0
        End If

        If Val(dbl1603) > 0 And dblDividend > 0 Then
            If dblDividend > dbl1603 Then
                dblDividend = dblDividend - dbl1603
            Else
                dbl1603 = dblDividend
                dblDividend = 0
            End If
        Else
            dbl1603 = 0
        End If

        If Val(dbl1612) > 0 And dblDividend > 0 Then
            If dblDividend > dbl1612 Then
                dblDividend = dblDividend - dbl1612
            Else
                dbl1612 = dblDividend
                dblDividend = 0
            End If
        Else
            dbl1612 = 0
        End If
        If Val(dbl1609) > 0 And dblDividend > 0 Then
            If dblDividend > dbl1609 Then
                dblDividend = dblDividend - dbl1609
            Else
                dbl1609 = dblDividend
                dblDividend = 0
            End If
        Else
            dbl1609 = 0
        End If
        ' Any dividend still left after dbl1605 is simply dropped. The buckets never total more
        ' than the figure taken from frmTaxDetail.
        If Val(dbl1605) > 0 And dblDividend > 0 Then
            If dblDividend > dbl1605 Then
                dblDividend = dblDividend - dbl1605
            Else
                dbl1605 = dblDividend
                dblDividend = 0
            End If
        Else
            dbl1605 = 0
        End If
    End Sub
    ''' <summary>
    ''' Adds winnings to the dblWin buckets according to the period label stored with each income
    ''' row. The buckets are not zeroed here, so the sums add to whatever they already hold.
    ''' </summary>
    Private Sub LoadWinningLot()
        Dim rs1 As DataTable
        Dim i As Short
        Dim strQuaterNew As String


        ' Grouping by OthIncOthInfo gives one summed row per period label across both winnings
        ' sources.
        StrSql = "select sum(OthIncTaxable) as OthIncTaxable,OthIncOthInfo from OthIncome where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and strOthIncomeSource in ('Winnings from Races including Horse Races', 'Winnings from Lotteries, Card Games, Gambling, etc.') group by OthIncOthInfo "
        rs1 = GetTable(StrSql)

        For i = 0 To rs1.Rows.Count - 1
            strQuaterNew = rs1.Rows(i).Item("OthIncOthInfo").ToString
            Select Case strQuaterNew
                Case "From 16/6 to 15/9"
                    dblWin1605 = dblWin1605 + Val(rs1.Rows(i).Item("OthIncTaxable").ToString)
                Case "From 16/9 to 15/12"
                    dblWin1609 = dblWin1609 + Val(rs1.Rows(i).Item("OthIncTaxable").ToString)
                Case "From 16/12 to 15/3"
                    dblWin1612 = dblWin1612 + Val(rs1.Rows(i).Item("OthIncTaxable").ToString)
                Case "From 16/3 to 31/3"
                    dblWin1603 = dblWin1603 + Val(rs1.Rows(i).Item("OthIncTaxable").ToString)
                ' Rows with an empty or unrecognised label all go to dblWin3103.
                Case Else
                    dblWin3103 = dblWin3103 + Val(rs1.Rows(i).Item("OthIncTaxable").ToString)
            End Select
        Next
        rs1.Dispose()
    End Sub
	''' <summary>
	''' Loads up to six installment rows of capital gains into sheet rows 1 to 6. It then reduces
	''' each gain column so that row 6 agrees with the current-year income from BfLossesSetOff.
	''' </summary>
	Private Sub LoadCGBreakup()
        Dim dbl20 As Double, dbl30 As Double, dbl10 As Double
        Dim dblNormal As Double
        Dim dbl115 As Double
        Dim rs2 As DataTable
        Dim i As Integer
        Dim dblMaxInteger As Double, dblReduce As Double

        Dim rsCG As DataTable = New DataTable

        StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by InstallmentNo"
        rsCG = GetTable(StrSql)

        If rsCG.Rows.Count > 0 Then

            For i = 0 To rsCG.Rows.Count - 1
                ' Only InstallmentNo-ordered rows 0 to 5 reach the grid; any further rows are
                ' ignored here.
                If i <= 5 Then
                    ' Negative gains are shown as 0, so each installment cell is non-negative
                    ' before the trimming below.
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 1).Text = IIf(Val(rsCG.Rows(i).Item("LTCG10").ToString) < 0, 0, Val(rsCG.Rows(i).Item("LTCG10").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 2).Text = IIf(Val(rsCG.Rows(i).Item("LTCG20").ToString) < 0, 0, Val(rsCG.Rows(i).Item("LTCG20").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 3).Text = IIf(Val(rsCG.Rows(i).Item("STCG10").ToString) < 0, 0, Val(rsCG.Rows(i).Item("STCG10").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 4).Text = IIf(Val(rsCG.Rows(i).Item("STCG").ToString) < 0, 0, Val(rsCG.Rows(i).Item("STCG").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = IIf(Val(rsCG.Rows(i).Item("STCG30").ToString) < 0, 0, Val(rsCG.Rows(i).Item("STCG30").ToString))
                    sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 6).Text = IIf(Val(rsCG.Rows(i).Item("TotalAmount").ToString) < 0, 0, Val(rsCG.Rows(i).Item("TotalAmount").ToString))
                End If
            Next
        End If

        StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rs2 = GetTable(StrSql)
        If rs2.Rows.Count > 0 Then
            For i = 0 To rs2.Rows.Count - 1

                ' A source that appears twice keeps the value of its last row. A column whose
                ' source is absent keeps 0, which means its rows are reduced to zero below.
                Select Case rs2.Rows(i).Item("SourceOfIncome").ToString
                    Case "STCG Taxable @ 15 %"
                        dbl115 = Val(rs2.Rows(i).Item("CurrYearIncome").ToString)
                    Case "STCG Taxable @ 30%"
                        dbl30 = Val(rs2.Rows(i).Item("CurrYearIncome").ToString)
                    Case "STCG Taxable @ Normal Rates"
                        dblNormal = Val(rs2.Rows(i).Item("CurrYearIncome").ToString)
                    Case "LTCG Taxable @10%"
                        dbl10 = Val(rs2.Rows(i).Item("CurrYearIncome").ToString)
                    Case "LTCG Taxable @20%"
                        dbl20 = Val(rs2.Rows(i).Item("CurrYearIncome").ToString)
                End Select
            Next
        End If

        dblMaxInteger = 0
        dblReduce = 0
        ' Row 6 is treated as the column's full figure. When the set-off income is smaller, the
        ' excess is taken out of rows 1 to 5, earliest first, and row 6 itself is left unchanged.
        dblMaxInteger = CDbl(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value)
        If dbl10 < dblMaxInteger Then

            dblReduce = dblMaxInteger - dbl10

            ' Example: row 6 is 100000 and dbl10 is 70000, so 30000 must be removed. If row 1 is
            ' 10000, it becomes 0 and 20000 is still to remove. If row 2 is 25000, it becomes 5000
            ' and the rest of the rows stay as they are.
            For i = 1 To 5
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value) > dblReduce Then
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value) - dblReduce
                    dblReduce = 0
                Else
                    dblReduce = dblReduce - Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 1).Value = 0
                End If
            Next
        End If

        dblMaxInteger = 0
        dblReduce = 0
        dblMaxInteger = CDbl(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value)
        If dbl20 < dblMaxInteger Then

            dblReduce = dblMaxInteger - dbl20

            For i = 1 To 5
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value) > dblReduce Then
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value) - dblReduce
                    dblReduce = 0
                Else
                    dblReduce = dblReduce - Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 2).Value = 0
                End If
            Next
        End If

        dblMaxInteger = 0
        dblReduce = 0
        ' Column 3 is trimmed against the "STCG Taxable @ 15 %" income, column 4 against the
        ' normal-rate income and column 5 against the 30% income.
        dblMaxInteger = CDbl(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value)
        If dbl115 < dblMaxInteger Then

            dblReduce = dblMaxInteger - dbl115

            For i = 1 To 5
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value) > dblReduce Then
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value) - dblReduce
                    dblReduce = 0
                Else
                    dblReduce = dblReduce - Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 3).Value = 0
                End If
            Next
        End If

        dblMaxInteger = 0
        dblReduce = 0
        dblMaxInteger = CDbl(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value)
        If dblNormal < dblMaxInteger Then

            dblReduce = dblMaxInteger - dblNormal

            For i = 1 To 5
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value) > dblReduce Then
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value) - dblReduce
                    dblReduce = 0
                Else
                    dblReduce = dblReduce - Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 4).Value = 0
                End If
            Next
        End If

        dblMaxInteger = 0
        dblReduce = 0
        dblMaxInteger = CDbl(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value)
        If dbl30 < dblMaxInteger Then

            dblReduce = dblMaxInteger - dbl30

            For i = 1 To 5
                If Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value) > dblReduce Then
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value) - dblReduce
                    dblReduce = 0
                Else
                    dblReduce = dblReduce - Val(sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value)
                    sprCapitalGainBreakUp_Sheet1.Cells(i, 5).Value = 0
                End If
            Next
        End If

        ' Column 5 is rewritten last with each installment's VDA figure, clamped at 0. Unlike the
        ' first fill, this loop is not limited to six rows.
        For i = 0 To rsCG.Rows.Count - 1
            sprCapitalGainBreakUp_Sheet1.Cells(i + 1, 5).Text = IIf(Val(rsCG.Rows(i).Item("VDA").ToString) < 0, 0, Val(rsCG.Rows(i).Item("VDA").ToString))
        Next
        ' Reset clears both tables' rows and schema once their values have been copied into the
        ' grid.
        rsCG.Reset()
        rs2.Reset()
    End Sub
End Class
