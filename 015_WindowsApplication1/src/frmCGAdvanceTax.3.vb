' Loads one assessee's capital-gain installment figures for the current assessment year from
' CGInstallmentBreakup into the sprCapitalGainBreakUp grid, then reduces those figures in place.
' For each rate column, rows 1–5 lose the amount by which the row-6 figure exceeds that category's
' CurrYearIncome from BfLossesSetOff, taken from the earliest row first. When part of the basic
' exemption is left over and the year rule applies, that balance is also absorbed, column by
' column in a fixed order. Finally a fixed limit is taken from column 16 and then column 1 when
' frmTaxDetail reports LTCG112A income. The routine reads intAssesseeNo, strAY, strReCal234C,
' dblBasicExemptionLimit and frmTaxDetail's income fields, so these must hold current values
' before it is called.
Partial Public Class frmCGAdvanceTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sheet rows 1 to 6 take up to six installment records in InstallmentNo order. Row 6 serves
    ''' only as the reference amount in the set-off passes: every loop reduces rows 1 to 5 and never
    ''' changes row 6. Column 6 (TotalAmount) is loaded but no later step adjusts it.
    ''' </summary>
    Private Sub LoadCGBreakup()
        Dim dtCGInstallmentBreakup As New DataTable
        Dim incDt As DataTable
        Dim introw As Integer
        Dim dblSummaryIncomeSheet As Double
        Dim dblCGInstallementSheet As Double
        Dim SaveAmount As Double
        Dim LTCG10 As Double
        Dim LTCG20 As Double
        Dim STCG As Double
        Dim STCG15 As Double
        Dim STCG30 As Double
        Dim LTCG30 As Double
        Dim LTCG12_5 As Double
        Dim BfLtcg20 As Double
        Dim BfStcg30 As Double
        Dim BfStcg15 As Double
        Dim BfStcg20 As Double
        Dim BfLtcg10 As Double
        Dim BfLtcg125 As Double
        Dim BfLtcg12_5 As Double
        Dim BfSTCGNormal As Double
        Dim SetOffNormal As Double
        Dim rowNo As Integer
        Dim SetOffLtcg10 As Double
        Dim SetOffLtcg20 As Double
        Dim SetOffStcg15 As Double
        Dim SetOffStcg30 As Double
        Dim SetOff12_5 As Double
        Dim BfLtcg25 As Double
        Dim SetOfLtcg125 As Double
        Dim SetOfLtcg112A As Double

        Dim dblSetOffBal As Double

        ' This is the part of the basic exemption limit that regular income leaves unused. For
        ' example, a limit of 300000 and regular income of 250000 give 50000. Regular income of
        ' 320000 gives -20000, which is clamped to 0, and a balance of 0 keeps the
        ' exemption-absorbing branch below from running.
        dblSetOffBal = dblBasicExemptionLimit - frmTaxDetail.dblRegularIncome
        If dblSetOffBal < 0 Then
            dblSetOffBal = 0
        End If

        ' Ordering by InstallmentNo makes sheet row n hold the n-th installment. Single quotes in
        ' strAY are doubled so the year stays inside one SQL string literal.
        StrSql = "select * from CGInstallmentBreakup where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' order by InstallmentNo"
        dtCGInstallmentBreakup = Connect.GetTable(StrSql)

        If dtCGInstallmentBreakup.Rows.Count > 0 Then
            With dtCGInstallmentBreakup
                For introw = 0 To .Rows.Count - 1
                    ' Only the first six records (indexes 0 to 5) are placed, and any further
                    ' records are ignored. If fewer records come back, the remaining sheet rows
                    ' keep whatever they already held.
                    If Not introw > 5 Then
                        ' Each field goes through ToString and Val, so a null or non-numeric field
                        ' reads as 0. Any negative value is written as 0, so later passes start
                        ' from non-negative cells.
                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 1).Text = IIf(Val(.Rows(introw).Item("LTCG10").ToString) < 0, 0, Val(.Rows(introw).Item("LTCG10").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 2).Text = IIf(Val(.Rows(introw).Item("LTCG20").ToString) < 0, 0, Val(.Rows(introw).Item("LTCG20").ToString))
                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 3).Text = IIf(Val(.Rows(introw).Item("STCG10").ToString) < 0, 0, (Val(.Rows(introw).Item("STCG10").ToString)))
                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 4).Text = IIf(Val(.Rows(introw).Item("STCG").ToString) < 0, 0, (Val(.Rows(introw).Item("STCG").ToString)))
                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 5).Text = IIf(Val(.Rows(introw).Item("STCG30").ToString) < 0, 0, (Val(.Rows(introw).Item("STCG30").ToString)))

                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 6).Text = IIf(Val(.Rows(introw).Item("TotalAmount").ToString) < 0, 0, (Val(.Rows(introw).Item("TotalAmount").ToString)))

                        sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 15).Text = IIf(Val(.Rows(introw).Item("STCG20").ToString) < 0, 0, (Val(.Rows(introw).Item("STCG20").ToString)))
                        ' strAY is compared as a string, which orders correctly because years
                        ' share one fixed form: "2026-27" passes and "2025-26" does not. In this
                        ' branch column 16 is stored net of LTCG125234C. For example, LTCG125 of
                        ' 80000 and LTCG125234C of 30000 store 50000. Each part is floored at 0
                        ' before the subtraction.
                        If strReCal234C = "True" Or strAY >= "2026-27" Then
                            sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 16).Text = (IIf(Val(.Rows(introw).Item("LTCG125").ToString) < 0, 0, (Val(.Rows(introw).Item("LTCG125").ToString))) - IIf(Val(.Rows(introw).Item("LTCG125234C").ToString) < 0, 0, (Val(.Rows(introw).Item("LTCG125234C").ToString))))
                        Else
                            sprCapitalGainBreakUp_Sheet1.Cells(introw + 1, 16).Text = IIf(Val(.Rows(introw).Item("LTCG125").ToString) < 0, 0, (Val(.Rows(introw).Item("LTCG125").ToString)))
                        End If
                    End If
                Next
            End With
        End If

        ' Each BfLossesSetOff row carries one income category's CurrYearIncome. Below, that figure
        ' is compared with the row-6 grid amount of the matching column.
        StrSql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "'"
        incDt = Connect.GetTable(StrSql)

        If incDt.Rows.Count > 0 Then

            With incDt
                For row As Short = 0 To incDt.Rows.Count - 1
                    ' Matching is on the exact SourceOfIncome text. Rows with other texts are
                    ' ignored, and if a text repeats, the last row read wins. A category with no
                    ' row keeps 0, so its whole positive row-6 amount counts as the excess to
                    ' remove.
                    Select Case incDt.Rows(row).Item("SourceOfIncome").ToString
                        Case "STCG Taxable @ 15 %" 'BF STCG @15 %
                            BfStcg15 = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                        Case "STCG Taxable @ 30%"
                            BfStcg30 = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                        Case "STCG Taxable @ Normal Rates"
                            BfSTCGNormal = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                        Case "LTCG Taxable @10%" 'BF LTCG @10%
                            BfLtcg10 = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                        Case "LTCG Taxable @20%" 'BF LTCG @20%
                            BfLtcg20 = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                        Case "LTCG Taxable @12.5%"
                            BfLtcg12_5 = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                        Case "STCG Taxable @ 20%"
                            BfStcg20 = Val(incDt.Rows(row).Item("CurrYearIncome").ToString)
                    End Select
                Next
            End With
        End If

        ' Exemption balance is absorbed only here, when some balance is left and either the year
        ' is 2026-27 or later or strReCal234C is "True". In every other case the Else branch
        ' removes only the loss excess.
        If dblSetOffBal > 0 And (strAY >= "2026-27" Or strReCal234C = "True") Then

            Dim dblAmount As Double
            Dim dblSetData As Double
            Dim intcol As Integer
            Dim strColName As String
            Dim dblFinalSetOff As Double

            dblAmount = 0
            dblFinalSetOff = 0

            ' Row 6 of column 5 (STCG30) is the reference amount. The excess over BfStcg30 is what
            ' rows 1 to 5 must give up.
            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value

            ' The excess is removed top-down. Example: row 6 is 60000 and BfStcg30 is 20000, so
            ' 40000 must go. With rows holding 10000, 25000 and 30000, row 1 becomes 0 (30000 left
            ' to remove), row 2 becomes 0 (5000 left) and row 3 becomes 25000. If rows 1 to 5
            ' together hold less than the excess, they all end at 0 and the rest is dropped.
            If BfStcg30 < dblAmount Then
                dblFinalSetOff = dblAmount - BfStcg30

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = 0
                    End If
                    ' Within the same row, whatever the loss step left is then absorbed by the
                    ' exemption balance. Example: a balance of 30000 against 10000 zeroes the row
                    ' and leaves 20000. Against a next row of 25000 it leaves 5000 in the cell and
                    ' a balance of 0. Once the balance is 0, later cells are unchanged.
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            Else
                ' When BfStcg30 is at least the row-6 amount there is no loss excess, so the rows
                ' only absorb the exemption balance.
                introw = 1
                Do
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            ' dblSetOffBal is shared across columns and is not reset, so the order 5, 2, 15, 3,
            ' 16, 1 decides which gains use the exemption first. Column 2 gets only what column 5
            ' left over. Reordering these blocks changes which columns end up reduced.
            dblAmount = 0
            dblFinalSetOff = 0

            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value

            If BfLtcg20 < dblAmount Then
                dblFinalSetOff = dblAmount - BfLtcg20

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = 0
                    End If
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            Else
                introw = 1
                Do
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0

            ' Column 15 (STCG20) is matched against BfStcg20. It draws on the exemption only after
            ' columns 5 and 2 have taken their share.
            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 15).Value

            If BfStcg20 < dblAmount Then
                dblFinalSetOff = dblAmount - BfStcg20

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = 0
                    End If
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            Else
                introw = 1
                Do
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If


            dblAmount = 0
            dblFinalSetOff = 0

            ' Column 3, filled from the STCG10 field, is matched against the "STCG Taxable @ 15 %"
            ' figure.
            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value

            If BfStcg15 < dblAmount Then
                dblFinalSetOff = dblAmount - BfStcg15

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = 0
                    End If
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            Else
                introw = 1
                Do
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0

            ' Column 16 is matched against BfLtcg12_5. When the year rule applied at load time,
            ' these cells already exclude LTCG125234C.
            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 16).Value

            If BfLtcg12_5 < dblAmount Then
                dblFinalSetOff = dblAmount - BfLtcg12_5

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = 0
                    End If
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            Else
                introw = 1
                Do
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0

            ' Column 1 (LTCG10) is the last column that can draw on the exemption balance.
            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value

            If BfLtcg10 < dblAmount Then
                dblFinalSetOff = dblAmount - BfLtcg10

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = 0
                    End If
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            Else
                introw = 1
                Do
                    If dblSetOffBal > Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) Then
                        dblSetOffBal = dblSetOffBal - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = 0
                    Else
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) - dblSetOffBal
                        dblSetOffBal = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0

            ' Column 4 only gets the loss excess removed. No exemption step runs for it, so any
            ' dblSetOffBal still left here goes unused.
            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value

            If BfSTCGNormal < dblAmount Then
                dblFinalSetOff = dblAmount - BfSTCGNormal

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If
        Else

            ' Without the exemption pass each column is reduced only by its own excess over the
            ' matching CurrYearIncome. The columns do not interact, so the order of the blocks
            ' below does not change the result.
            Dim dblAmount As Double
            Dim dblSetData As Double
            Dim intcol As Integer
            Dim strColName As String
            Dim dblFinalSetOff As Double

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value

            ' This uses the same top-down removal as the branch above. Example: row 6 is 50000
            ' with no BF row for this category, so 50000 must go. Rows of 20000 and 40000 become 0
            ' and 10000.
            If BfLtcg10 < dblAmount Then
                dblFinalSetOff = dblAmount - BfLtcg10

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value

            If BfLtcg20 < dblAmount Then
                dblFinalSetOff = dblAmount - BfLtcg20

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 2).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5

            End If

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 15).Value

            If BfStcg20 < dblAmount Then
                dblFinalSetOff = dblAmount - BfStcg20

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 15).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5

            End If

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value

            If BfStcg15 < dblAmount Then
                dblFinalSetOff = dblAmount - BfStcg15

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 3).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5

            End If

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 16).Value

            If BfLtcg12_5 < dblAmount Then
                dblFinalSetOff = dblAmount - BfLtcg12_5

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Value = 0
                    End If

                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value

            If BfSTCGNormal < dblAmount Then
                dblFinalSetOff = dblAmount - BfSTCGNormal

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 4).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5
            End If

            dblAmount = 0
            dblFinalSetOff = 0


            dblAmount = sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value

            If BfStcg30 < dblAmount Then
                dblFinalSetOff = dblAmount - BfStcg30

                introw = 1
                Do
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) > dblFinalSetOff Then
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value) - dblFinalSetOff
                        dblFinalSetOff = 0
                    Else
                        dblFinalSetOff = dblFinalSetOff - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value)
                        sprCapitalGainBreakUp_Sheet1.Cells(introw, 5).Value = 0
                    End If
                    introw += 1
                Loop Until introw > 5

            End If
        End If

        ' The LTCG112A limit is absorbed after all set-offs, so it applies to the already reduced
        ' cells. Cells here are read and written through Text and parsed with Val.
        If (strAY >= "2026-27" Or strReCal234C = "True") Then
            Dim dblLtcgLet112A As Double
            Dim dblLTCGLimit112A As Double

            ' The limit is applied only when frmTaxDetail reports positive LTCG112A income.
            ' Otherwise the grid is left as the set-off passes left it.
            dblLtcgLet112A = frmTaxDetail.dblLTCG112AInc
            dblLTCGLimit112A = 0

            If dblLtcgLet112A > 0 Then
                ' For years 2026-27 or later this test is always true. The 100000 path is reached
                ' only when strReCal234C is "True" and the year is before "2025-26".
                If strAY >= "2025-26" Then
                    dblLTCGLimit112A = 125000
                    ' Column 16 absorbs the 125000 first, but only if its row-6 figure is
                    ' positive. Example: rows of 50000 and 100000 give row 1 0 with 75000 of the
                    ' limit left, then row 2 25000 with the limit at 0.
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 16).Text) > 0 Then
                        introw = 1
                        Do
                            If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Text) > dblLTCGLimit112A Then
                                sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Text) - dblLTCGLimit112A
                                dblLTCGLimit112A = 0
                            Else
                                dblLTCGLimit112A = dblLTCGLimit112A - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Text)
                                sprCapitalGainBreakUp_Sheet1.Cells(introw, 16).Text = 0
                            End If
                            introw += 1
                        Loop Until introw > 5
                    End If

                    ' Any limit that column 16 could not absorb carries over to column 1, which is
                    ' reduced top-down the same way.
                    If dblLTCGLimit112A > 0 Then
                        If Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Text) > 0 Then
                            introw = 1
                            Do
                                If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text) > dblLTCGLimit112A Then
                                    sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text) - dblLTCGLimit112A
                                    dblLTCGLimit112A = 0
                                Else
                                    dblLTCGLimit112A = dblLTCGLimit112A - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text)

                                    sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text = 0
                                End If
                                introw += 1
                            Loop Until introw > 5
                        End If

                    End If
                Else
                    ' For earlier years the 100000 limit is taken from column 1 only, and column
                    ' 16 is not touched.
                    dblLTCGLimit112A = 100000
                    If Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Text) > 0 Then
                        introw = 1
                        Do
                            If Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text) > dblLTCGLimit112A Then
                                sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text) - dblLTCGLimit112A
                                dblLTCGLimit112A = 0
                            Else
                                dblLTCGLimit112A = dblLTCGLimit112A - Val(sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text)

                                sprCapitalGainBreakUp_Sheet1.Cells(introw, 1).Text = 0
                            End If
                            introw += 1
                        Loop Until introw > 5
                    End If
                End If

            End If

        End If

        ' Reset clears each table's rows and schema once the grid has been filled.
        dtCGInstallmentBreakup.Reset()
        incDt.Reset()
    End Sub
End Class
