' Calculates two income figures on a form. The first step works on one row of the sprKVP grid: it
' works out the time held up to 31 March of strAYLeft and picks a percentage for column 7 by
' purchase date. It then compounds the column 3 amount once per six-month period into columns 9
' and 8, and totals column 8 into txtKVP. The second step sorts each sprOthIncome row by the label
' in its first column, fills shared totals that other code reads, and writes them to the summary
' text boxes. Each step resets its totals before summing.
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes row intRow and then the grid-wide total. Only a row whose column 2 text parses as
    ''' a date is computed; otherwise it exits with txtKVP left at 0.
    ''' </summary>
    Private Sub CalcKVP(intRow As Integer, intCol As Integer)
        txtKVP.Text = 0
        If IsDate(sprKVP_Sheet1.Cells(intRow, 2).Text) = False Then Exit Sub
        Dim dblAmount As Double = Val(sprKVP_Sheet1.Cells(intRow, 3).Value)
        Dim dt1, dt As Date
        dt1 = DateValue(sprKVP_Sheet1.Cells(intRow, 2).Text)
        ' The end date is built in day/month/year order from strAYLeft, so the date literals below
        ' must parse the same way. If the purchase date falls after it, dtDiff is negative and the
        ' periods below become negative too.
        dt = DateValue("31/03/" & strAYLeft)
        Dim dtDiff As Integer = DateDiff(DateInterval.Month, dt1, dt)
        ' Columns 4 and 5 split the month count into years and leftover months. For example, 40
        ' months gives 3 and 4, and intQtr becomes 6.
        sprKVP_Sheet1.Cells(intRow, 4).Text = Math.Floor(dtDiff / 12)
        sprKVP_Sheet1.Cells(intRow, 5).Text = dtDiff Mod 12
        Dim intQtr As Int16
        ' intQtr counts whole six-month periods, not quarters: 40 months gives Floor(40 / 6) = 6.
        ' A negative dtDiff gives a negative count, so both compounding loops run zero times.
        intQtr = Math.Floor(dtDiff / 6)
        ' When the caller passes column 7, the value already in that column is used as it stands
        ' and no lookup is done.
        If Not intCol = 7 Then
            ' Select Case takes the first matching branch, so the cut-off dates must stay in
            ' ascending order. A date after the last cut-off falls to Case Else.
            Select Case CDate(sprKVP_Sheet1.Cells(intRow, 2).Text)
                ' In this first date band the value depends on the number of periods held. It is
                ' 13 or more, 10 to 12, 7 to 9, or fewer than 7.
                Case Is <= DateValue("30/11/2011")
                    If intQtr >= 13 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Value = 7.85
                    ElseIf intQtr >= 10 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Value = 7.36
                    ElseIf intQtr >= 7 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Value = 6.88
                    Else
                        sprKVP_Sheet1.Cells(intRow, 7).Value = 6.4
                    End If

                ' A base value is set first, and the period count can then override it. Counts of
                ' 6 and 8 or more give the same result.
                Case Is <= DateValue("31/03/2016")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.46
                    If intQtr >= 8 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 7.47
                    ElseIf intQtr >= 7 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 7.48
                    ElseIf intQtr >= 6 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 7.47
                    End If

                Case Is <= DateValue("30/09/2016")
                    ' A count of 6, 7 or 11 overrides the base value set first.
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.73
                    If intQtr = 11 Or intQtr = 6 Or intQtr = 7 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 6.74
                    End If

                Case Is <= DateValue("31/03/2017")
                    ' The next two date bands apply the same values under the same period test.
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.59
                    If intQtr = 6 Or intQtr = 7 Or intQtr = 11 Or intQtr = 12 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 6.6
                    End If
                Case Is <= DateValue("11/12/2019")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.59
                    If intQtr = 6 Or intQtr = 7 Or intQtr = 11 Or intQtr = 12 Then
                        sprKVP_Sheet1.Cells(intRow, 7).Text = 6.6
                    End If

                ' From here the value depends only on the date band, not on the period count.
                Case Is <= DateValue("30/06/2020")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.9
                Case Is <= DateValue("30/06/2022")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.9
                Case Is <= DateValue("30/09/2022")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 6.9
                Case Is <= DateValue("31/12/2022")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.0
                Case Is <= DateValue("31/03/2023")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.2
                Case Is <= DateValue("30/06/2023")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.5
                Case Is <= DateValue("30/09/2023")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.5
                Case Is <= DateValue("31/12/2023")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.5
                Case Is <= DateValue("31/03/2024")
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.5
                Case Else
                    sprKVP_Sheet1.Cells(intRow, 7).Text = 7.5
            End Select
        End If

        ' Each period multiplies the amount by 1 plus half the column 7 percentage. Starting from
        ' 1000 at 7.46, each step is 1.0373, and six steps reach about 1245.74, so column 9 shows
        ' 1246.
        For dr As Int16 = 1 To intQtr
            dblAmount *= (1 + Val(sprKVP_Sheet1.Cells(intRow, 7).Value) / 2 / 100) ^ 1
        Next
        sprKVP_Sheet1.Cells(intRow, 9).Text = Math.Round(dblAmount)
        Dim dblFaceValue As Double
        ' Starts again from the column 3 amount but compounds two fewer periods. With more than
        ' two periods the loop runs intQtr - 2 times; with two or fewer the face amount stays
        ' uncompounded.
        dblFaceValue = Val(sprKVP_Sheet1.Cells(intRow, 3).Value)
        If intQtr > 2 Then
            For intHalf As Int16 = 1 To intQtr - 2
                dblFaceValue *= (1 + Val(sprKVP_Sheet1.Cells(intRow, 7).Value) / 2 / 100) ^ 1
            Next
        End If
        ' Column 8 is the gap between the two compounded amounts. Continuing the example, four
        ' steps give about 1157.76, so column 8 is Round(1245.74 - 1157.76) = 88.
        sprKVP_Sheet1.Cells(intRow, 8).Text = Math.Round(dblAmount - dblFaceValue)
        ' intRow is reused here as the loop counter; it is passed ByVal, so the caller's value
        ' does not change. Every non-empty row's column 8 is summed, not only the row just
        ' recomputed.
        For intRow = 0 To sprKVP_Sheet1.NonEmptyRowCount - 1
            txtKVP.Text = Val(txtKVP.Text) + Val(sprKVP_Sheet1.Cells(intRow, 8).Value)
        Next

    End Sub

    ''' <summary>
    ''' On Error is used so that any failure is logged and reported. The routine then returns with
    ''' whatever totals were already written.
    ''' </summary>
    Private Sub CalcTaxableIncome()
        On Error GoTo PROC_ERR
        Dim i As Integer, strInc As String
        ' dblTotalBBF is assigned, not added, in the loop. Only the last matching Family Pension
        ' row's difference remains.
        Dim dblTotalBBC, dblTotalBBE, dblTotalBBF As Double
        ' These fields are shared with other code and are zeroed on every run, so repeated calls
        ' do not add up.
        dblCasualIncome = 0
        dblRaceHorsesProfit = 0
        dblTotalOthIncome = 0
        dblDividendIncome = 0
        dblTax115BBE = 0
        dblTax115BBF = 0
        dbl115A1bA = 0
        dbl115EAIncome = 0
        dblTax115BBG = 0
        dblIncDTAA = 0
        dblDividendIncomeNonRes = 0
        txtIncOS.Text = 0
        txtRaceHorsesProfit.Text = 0
        txtWinningLot.Text = 0
        dbl115BBD = 0
        dblDividendIncome115A1AA = 0
        dblDividendIncome115AC1B = 0
        dblDividendIncome115ACA1A = 0
        dblDividendIncome115AD1I = 0
        dblInterestIncome115A1A2 = 0
        dblInterestIncome115A1A2A = 0
        dblInterestIncome194LC = 0
        dblInterestIncome194LD = 0
        ' Column 0 holds the income label, column 2 the gross amount, column 3 expenses and column
        ' 5 the net amount sorted below.
        For i = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
            strInc = sprOthIncome_Sheet1.Cells(i, 0).Text
            ' When column 2 holds a button cell, its amount comes from the button's caption text
            ' rather than the cell value.
            If TypeOf sprOthIncome.ActiveSheet.Cells(i, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                Dim cellType As FarPoint.Win.Spread.CellType.ButtonCellType = DirectCast(sprOthIncome.ActiveSheet.Cells(i, 2).CellType, FarPoint.Win.Spread.CellType.ButtonCellType)
                Dim dblTmp As Double = Val(cellType.Text)
                dblTotalBBC += dblTmp
            Else
                dblTotalBBC += Val(sprOthIncome_Sheet1.Cells(i, 2).Value)
            End If
            ' The race horse row's expenses are left out of the expense total.
            If Not strInc = "Income from owning Race Horses" Then
                dblTotalBBE += Val(sprOthIncome_Sheet1.Cells(i, 3).Value)
            End If
            ' The labels must match exactly; any label not listed here goes to Case Else and
            ' counts as ordinary other income.
            Select Case strInc
                ' Winnings and race horse income are kept apart and never added to
                ' dblTotalOthIncome.
                Case "Winnings from Races including Horse Races", "Winnings from Lotteries, Card Games, Gambling, etc.",
                     "Winnings from Online games taxable u/s 115BBJ"
                    dblCasualIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from owning Race Horses"
                    dblRaceHorsesProfit += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Dividends in case of non-residents u/s 115A(1)(a)(i)"
                    dblDividendIncomeNonRes += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    ' strAY is compared as a string, which orders correctly only while every value
                    ' keeps the same "yyyy-yy" form. From 2021-22 on, this field is zeroed, but
                    ' the amount still counts toward the total.
                    If strAY < "2021-22" Then
                        dblDividendIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    Else
                        dblDividendIncome = 0
                    End If
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Deemed Income u/s 115BBE"
                    dblTax115BBE += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]", "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]"
                    dbl115A1bA += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Dividend in the case of non-resident received from a unit in an International Financial Services Centre u/s 115A(1)(a)(A)"
                    dblDividendIncome115A1AA += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income (being dividend) received by an FII in respect of securities (other than units referred to in section 115AB) u/s 115AD(1)(i)"
                    dblDividendIncome115AD1I += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income by way of Dividend on GDRs purchased in foreign currency - non-resident u/s 115AC(1)(b)"
                    dblDividendIncome115AC1B += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Dividend Income from GDR purchased in foreign currency-resident u/s 115ACA(1)(a)"
                    dblDividendIncome115ACA1A += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Interest received from Government or Indian concern on foreign currency debts chargeable u/s 115A(1)(a)(ii)"
                    dblInterestIncome115A1A2 += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Interest received from Infrastructure Debt Fund chargeable u/s 115A(1)(a)(iia)"
                    dblInterestIncome115A1A2A += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Interest referred to in section 194LC (1)-chargeable u/s 115A(1)(a)(iiaa)"
                    dblInterestIncome194LC += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Interest referred to in section 194LD-chargeable u/s 115A(1)(a)(iiab)"
                    dblInterestIncome194LD += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from Patent u/s 115BBF"
                    dblTax115BBF += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Investment Income u/s 115E(a)"
                    dbl115EAIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income from Transfer of Carbon Credits u/s 115BBG"
                    dblTax115BBG += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Income Chargeable to special rates in India as per DTAA"
                    dblIncDTAA += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case "Tax on Dividend of an Indian Company from specified foreign Company-115BBD"
                    dbl115BBD += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                Case Else
                    dblTotalOthIncome += Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
            End Select
            ' The gross-minus-net difference of a Family Pension row is kept only for years from
            ' 2021-22 up to, but not including, 2024-25.
            If strAY < "2024-25" Then
                If strAY >= "2021-22" And strInc = "Family Pension" Then
                    dblTotalBBF = Val(sprOthIncome_Sheet1.Cells(i, 2).Value) - Val(sprOthIncome_Sheet1.Cells(i, 5).Value)
                End If
            End If
        Next
        txtIncOS.Text = dblTotalOthIncome
        txtRaceHorsesProfit.Text = dblRaceHorsesProfit
        txtWinningLot.Text = dblCasualIncome
        txtTotalIncome.Text = dblTotalBBC
        txtExpenses.Text = dblTotalBBE
        ' Common expenses typed into their own box are taken off the total, and Val turns an empty
        ' or non-numeric entry into 0.
        txtOthIncTotalTaxableIncome.Text = dblTotalOthIncome - Val(txtOthIncomeCommonExpences.Text)
        ' From 2024-25 the new-regime figure equals taxable income. From 2021-22 to 2023-24 the
        ' Family Pension difference is added back. Before 2021-22 the box is left unchanged.
        If strAY >= "2024-25" Then
            txtNewTaxRegime.Text = Val(txtOthIncTotalTaxableIncome.Text)
        Else
            If strAY >= "2021-22" Then
                txtNewTaxRegime.Text = Val(txtOthIncTotalTaxableIncome.Text) + dblTotalBBF
            End If
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmOtherSource - CalcTaxableIncome()")
        ClsError.ReportErrors()
        ' Execution continues at PROC_EXIT after the error is reported, so fields already reset or
        ' partly summed keep those values.
        Resume PROC_EXIT
    End Sub
End Class
