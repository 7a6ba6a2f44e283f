' Builds the rows of sprIncChargebleIT3_Sheet1, a grid of income taxed at special rates, from two
' database tables plus amounts already shown on sprLTCG_Sheet1, sprSetoffBfLosses_Sheet1 and the
' form's controls. Each row holds a label or code, a rate, an income, a tax and a fifth amount.
' The 10% long-term gain rows come first, then an optional 20% row, then one row per qualifying
' TaxDetailsOther record. A single row counter is shared by all three stages, so the order of the
' stages fixes the row order. The other grids are read as they stand when the method runs, and the
' grid's change handler is invoked at the end.
Imports System.math
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FillScheduleSI is one method and does all of the work. Any runtime error jumps to
    ''' err_Renamed, so rows written before the failure stay on the grid.
    ''' </summary>
    Private Sub FillScheduleSI()
        On Error GoTo err_Renamed
        ' The counter starts at 0 by default. If the first 10% block is skipped, the "112 proviso"
        ' row lands on row 0.
        Dim introw As Short
        Dim LTCG10 As Double
        Dim LTCG20 As Double
        Dim LTCG112A As Double
        ' The AY text has backslashes and single quotes doubled before it goes into the string
        ' literal. AssesseeNo is left unquoted here but is quoted in the second query.
        TPITRMod1.strsql = "select Desctiption,LTCG from TaxLTCGDetails where AssesseeNo=" & TPITRMod1.intAssesseeNo.ToString & " and AY='" + TPITRMod1.strAY.Replace("\", "\\").Replace("'", "''") + "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(TPITRMod1.strsql)
        ' Only descriptions that exactly match one of the three keys are used. If a key appears
        ' twice, the later row wins. If a key is missing, its amount stays 0, and 0 suppresses the
        ' matching tax cells below.
        For intM = 0 To dt1.Rows.Count - 1
            If dt1.Rows(intM)("Desctiption").ToString = "LTCG10" Then
                LTCG10 = Val(dt1.Rows(intM)("LTCG").ToString)
            ElseIf dt1.Rows(intM)("Desctiption").ToString = "LTCG20" Then
                LTCG20 = Val(dt1.Rows(intM)("LTCG").ToString)
            ElseIf dt1.Rows(intM)("Desctiption").ToString = "LTCG112A" Then
                LTCG112A = Val(dt1.Rows(intM)("LTCG").ToString)
            End If
        Next intM
        Dim TotalTaxableLTCG As Double = Val(sprLTCG_Sheet1.Cells(19, 4).Value) + Val(sprLTCG_Sheet1.Cells(53, 4).Value) + Val(sprLTCG_Sheet1.Cells(72, 4).Value) + Val(sprLTCG_Sheet1.Cells(96, 4).Value)
        ' The 10% total is the sum of two fixed cells on the LTCG grid. Val turns blank or
        ' non-numeric cells into 0.
        Dim TotalLTCGAt10 As Double = Val(sprLTCG_Sheet1.Cells(34, 4).Value) + Val(sprLTCG_Sheet1.Cells(68, 4).Value)
        ' This row is added only when there are both 10% gains and a positive set-off balance in
        ' row 6, column 3.
        If TotalLTCGAt10 > 0 And Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) > 0 Then
            introw = 0
            ' The grid grows one row at a time, just before a row is written. This is enough
            ' because the counter moves by at most one between checks.
            If introw >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            If cboResStatus.Text = "Non-Resident" Then
                sprIncChargebleIT3_Sheet1.Cells(introw, 0).Value = "5ADiiiP"
            Else
                sprIncChargebleIT3_Sheet1.Cells(introw, 0).Value = "2A"
            End If
            sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.1
            ' The income is the smaller of the two amounts. For example, a set-off balance of
            ' 50,000 against 80,000 of 10% gains gives 50,000.
            If TotalLTCGAt10 >= Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) Then
                sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value)
            Else
                sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = TotalLTCGAt10
            End If

            ' A positive LTCG112A figure supplies the tax as 10% of itself. Otherwise the fifth
            ' column copies the income only when the balance total income is above 250,000.
            If LTCG112A > 0 Then
                sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(LTCG112A * 0.1)
                sprIncChargebleIT3_Sheet1.Cells(introw, 4).Text = LTCG112A
            Else
                If Val(txtBalanceTotalIncome.Text) > 250000 Then
                    sprIncChargebleIT3_Sheet1.Cells(introw, 4).Text = Val(sprIncChargebleIT3_Sheet1.Cells(introw, 2).Value)
                End If
            End If
            introw = introw + 1
        End If
        If introw >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
        If cboResStatus.Text = "Non-Resident" Then
            sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "112(1)(c)(iii)(Long term capital gains on transfer of unlisted securities in the case of non-residents)"
        Else
            sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "112 proviso Long term capital gains (without indexing)"
        End If
        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.1
        ' If there are no 10% gains, this row takes the full set-off balance. If the balance does
        ' not exceed the gains, it gets 0; otherwise it gets the full balance. With 50,000 against
        ' 80,000, the value here is 0, because the first row already took 50,000.
        If TotalLTCGAt10 <= 0 Then
            sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value)
        Else
            sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = IIf(Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) - TotalLTCGAt10 <= 0, 0, Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value))
        End If
        ' A negative set-off balance would flow through the lines above, so it is clamped to 0
        ' here.
        If Val(sprIncChargebleIT3_Sheet1.Cells(introw, 2).Value) < 0 Then sprIncChargebleIT3_Sheet1.Cells(introw, 2).Value = 0
        If LTCG10 > 0 Then
            ' Math.Round uses banker's rounding by default, so a result ending in exactly .5
            ' rounds to the even whole number.
            sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(LTCG10 * 0.1)
            sprIncChargebleIT3_Sheet1.Cells(introw, 4).Text = LTCG10
        End If
        introw = introw + 1

        ' The 20% indexed row appears only when row 7 of the set-off grid is positive.
        If Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) > 0 Then
            If introw >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "112 Long term capital gains (with indexing)"
            sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value)
            If LTCG20 > 0 Then
                sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(LTCG20 * 0.2)
                sprIncChargebleIT3_Sheet1.Cells(introw, 4).Text = LTCG20
            End If
            introw = introw + 1
        End If

        TPITRMod1.strsql = "select Description,Income,Tax from TaxDetailsOther where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString + "' and AY='" & TPITRMod1.strAY.Replace("\", "\\").Replace("'", "''") & "'"
        dt1 = New DataTable
        ' dt1 is reused, so the long-term gain rows read above are no longer available from here
        ' on.
        dt1 = Connect.GetTable(TPITRMod1.strsql)
        For intM = 0 To dt1.Rows.Count - 1
            ' This check keeps the grid one row ahead of the counter, unlike the earlier checks,
            ' which compare against RowCount itself.
            If introw >= sprIncChargebleIT3_Sheet1.RowCount - 1 Then sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
            ' Descriptions must match exactly. Any other description adds no row and does not move
            ' the counter.
            Select Case dt1.Rows(intM)("Description").ToString
                Case "u/s 115A(1)(b)(A)"
                    ' Most cases write a row only when the stored Tax is positive, and they
                    ' compute the tax as the stored Income times the rate. For example, 12,345 at
                    ' 10% gives 1,234.5, which rounds to 1,234.
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Value = "5A1bA"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.1
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                        introw = introw + 1
                    End If
                ' This case always writes a row. Its income comes from row 2 of the set-off grid,
                ' while its tax is based on the database Income. For example, 12,345 at 15% gives
                ' 1,851.75, which rounds to 1,852.
                Case "STCG Taxable@15%"
                    sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "111A (STCG on shares where STT paid)"
                    sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.15
                    sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value)
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.15)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 4).Text = Val(dt1.Rows(intM)("Income").ToString)
                    End If
                    introw = introw + 1
                Case "Winning Receipts"
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.3
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.3)
                        introw = introw + 1
                    End If
                Case "Dividend u/s 115BBDA"
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "115BBDA (Dividend income from domestic company exceeding Rs.10lakh)"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.1
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                        introw = introw + 1
                    End If
                Case "Deemed Income u/s 115BBE"
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.6
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.6)
                        introw = introw + 1
                    End If
                Case "Income u/s 115BBF"
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "115BBF -Tax on income from patent"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.1
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                        introw = introw + 1
                    End If
                Case "Carbon Credits u/s 115BBG"
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "115BBG -Tax on income from transfer of carbon credits"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.1
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.1)
                        introw = introw + 1
                    End If
                Case "Investment Income u/s 115E(a)"
                    If Val(dt1.Rows(intM)("Tax").ToString) > 0.0 Then
                        sprIncChargebleIT3_Sheet1.Cells(introw, 0).Text = "115E(a) - Investment income"
                        sprIncChargebleIT3_Sheet1.Cells(introw, 1).Text = 0.2
                        sprIncChargebleIT3_Sheet1.Cells(introw, 2).Text = Val(dt1.Rows(intM)("Income").ToString)
                        sprIncChargebleIT3_Sheet1.Cells(introw, 3).Text = Math.Round(Val(dt1.Rows(intM)("Income").ToString) * 0.2)
                        introw = introw + 1
                    End If
            End Select
        Next intM
        ' The grid's change handler is called directly, with no sender or event data, once all
        ' rows are filled.
        sprIncChargebleIT3_Change(Nothing, Nothing)
exit_Renamed:
        Exit Sub
err_Renamed:
        ' The logged name says frmITR3, although the form class here is frmITR2_19.
        ClsError.LogError("frmITR3 - FillScheduleSI")
        ClsError.ReportErrors()
        ' Resuming at exit_Renamed clears the error and leaves the method without re-raising it.
        Resume exit_Renamed
    End Sub

End Class
