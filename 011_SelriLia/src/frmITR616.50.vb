' Loads a minimum alternate tax computation into two spreadsheet grids and three yes/no combo
' boxes, using the assessee and assessment year held by the form. FillMATCITR6FromComputation
' first fills column 4 of sprMAT. It totals stored book-profit adjustments by description, or,
' when none exist, takes three cells of the P&L sheet, and then fires sprMAT_Change. Next it reads
' per-year credit rows, places each year's credit in sprMATC and spreads that year's set-off
' across the rows of earlier years, oldest first, then fires sprMATC_Change. The list of years is
' chosen by comparing strAY with "2017-18". Every step shares the class-level strsql,
' intAssesseeNo, strAY and dt1, and any runtime error ends the method at the logging handler,
' leaving whatever was already written in place.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The fallback branch reads rows 125 to 127 of sprPLAccount, so those cells should hold their
    ''' computed figures before this runs. Each DataTable except dt1 is local and is refilled from
    ''' Connect.GetTable on every call.
    ''' </summary>
    Private Sub FillMATCITR6FromComputation()
        ' A runtime error anywhere below jumps to ErrHandler, which logs and reports it and leaves
        ' through ExitHere. Values already written to grids or text boxes stay as they are, so a
        ' failure partway can leave sprMAT updated while sprMATC is not.
        On Error GoTo ErrHandler
        Dim dt6 As New DataTable
        Dim dtCreditAY As New DataTable
        Dim intCnt As Integer
        Dim intCnt1 As Integer
        ' Holds the amount still to be spread over earlier rows for most years, and the row cap in
        ' the current-year case, where the two Long variables swap roles. Assigning Val's Double
        ' to a Long rounds fractional amounts to whole numbers.
        Dim lngTotAmtTobeSetoff As Long
        Dim lngTotAmtTobeSetoff1 As Long

        'Find the Previous MAT Credit from computation if Any

        strsql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("\", "\\").Replace("'", "''") & "'"
        ' The query matches AssesseeNo as a number and AY as a quoted literal, with single quotes
        ' and backslashes doubled so the year text stays inside the literal. Each returned row
        ' carries a positive and a negative description, each with its own amount, and both are
        ' used below.
        dt6 = Connect.GetTable(strsql)
        ' With adjustment rows present, every target cell of column 4 is reset first. The loop
        ' adds onto the current cell value, so without this reset a second load would double every
        ' total. Rows 0, 1 and 16 of column 4 are not touched in this branch.
        If dt6.Rows.Count > 0 Then
            sprMAT_Sheet1.Cells(2, 4).Value = 0
            sprMAT_Sheet1.Cells(3, 4).Value = 0
            sprMAT_Sheet1.Cells(4, 4).Value = 0
            sprMAT_Sheet1.Cells(5, 4).Value = 0
            sprMAT_Sheet1.Cells(6, 4).Value = 0
            sprMAT_Sheet1.Cells(7, 4).Value = 0
            sprMAT_Sheet1.Cells(8, 4).Value = 0
            sprMAT_Sheet1.Cells(9, 4).Value = 0
            sprMAT_Sheet1.Cells(10, 4).Value = 0
            sprMAT_Sheet1.Cells(11, 4).Value = 0
            sprMAT_Sheet1.Cells(12, 4).Value = 0
            sprMAT_Sheet1.Cells(13, 4).Value = 0
            sprMAT_Sheet1.Cells(14, 4).Value = 0
            sprMAT_Sheet1.Cells(15, 4).Value = 0
            ' Row 16 is skipped, so the positive rows 2 to 15 and the negative rows 17 to 28 are
            ' reset as two separate blocks.
            sprMAT_Sheet1.Cells(17, 4).Value = 0
            sprMAT_Sheet1.Cells(18, 4).Value = 0
            sprMAT_Sheet1.Cells(19, 4).Value = 0
            sprMAT_Sheet1.Cells(20, 4).Value = 0
            sprMAT_Sheet1.Cells(21, 4).Value = 0
            sprMAT_Sheet1.Cells(22, 4).Value = 0
            sprMAT_Sheet1.Cells(23, 4).Value = 0
            sprMAT_Sheet1.Cells(24, 4).Value = 0
            sprMAT_Sheet1.Cells(25, 4).Value = 0
            sprMAT_Sheet1.Cells(26, 4).Value = 0
            sprMAT_Sheet1.Cells(27, 4).Value = 0
            sprMAT_Sheet1.Cells(28, 4).Value = 0

            ' Each record feeds both Select blocks, so one row can add to a positive line and a
            ' negative line at once. Matching is on exact description text. Val turns the stored
            ' amount into a number and yields 0 for text that does not begin with one, so such a
            ' row adds nothing.
            For intCnt = 0 To dt6.Rows.Count - 1
                ' Positive descriptions map to rows 2 to 13 by position in this list. Equal
                ' descriptions accumulate: two records reading "Dividend paid or proposed" with
                ' 150 and 250 leave 400 in row 6.
                Select Case dt6.Rows(intCnt).Item("PositiveAdjustment").ToString
                    Case "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
                        sprMAT_Sheet1.Cells(2, 4).Value = Val(sprMAT_Sheet1.Cells(2, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Reserve (except reserve under section 33AC)"
                        sprMAT_Sheet1.Cells(3, 4).Value = Val(sprMAT_Sheet1.Cells(3, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Provisions for unascertained liability"
                        sprMAT_Sheet1.Cells(4, 4).Value = Val(sprMAT_Sheet1.Cells(4, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Provisions for losses of subsidiary companies"
                        sprMAT_Sheet1.Cells(5, 4).Value = Val(sprMAT_Sheet1.Cells(5, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Dividend paid or proposed"
                        sprMAT_Sheet1.Cells(6, 4).Value = Val(sprMAT_Sheet1.Cells(6, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Expenditure related to exempt income under sections 10, 11 or 12 [exempt income excludes income exempt under section 10(38)]"
                        sprMAT_Sheet1.Cells(7, 4).Value = Val(sprMAT_Sheet1.Cells(7, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Expenditure related to share in income of AOP/ BOI on which no income-tax is payable as per section 86"
                        sprMAT_Sheet1.Cells(8, 4).Value = Val(sprMAT_Sheet1.Cells(8, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Expenditure in case of foreign company referred to in clause (fb) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(9, 4).Value = Val(sprMAT_Sheet1.Cells(9, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Notional loss on transfer of certain capital assets or units referred to in clause (fc) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(10, 4).Value = Val(sprMAT_Sheet1.Cells(10, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Expenditure relatable to income by way of royalty in respect of patent chargeable to tax u/s 115BBF"
                        sprMAT_Sheet1.Cells(11, 4).Value = Val(sprMAT_Sheet1.Cells(11, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Depreciation attributable to revaluation of assets"
                        sprMAT_Sheet1.Cells(12, 4).Value = Val(sprMAT_Sheet1.Cells(12, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    Case "Gain on transfer of units referred to in clause (k) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(13, 4).Value = Val(sprMAT_Sheet1.Cells(13, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                    ' Any positive description that is not exactly one of the strings above is
                    ' pooled into row 14. This includes wording that differs only slightly, so
                    ' such amounts are still counted, but on the other-items line.
                    Case Else
                        sprMAT_Sheet1.Cells(14, 4).Value = Val(sprMAT_Sheet1.Cells(14, 4).Value) + Val(dt6.Rows(intCnt).Item("PositiveAmt").ToString)
                End Select
                ' Negative descriptions are routed the same way into rows 17 to 26, using the
                ' NegativeAmt column of the same record.
                Select Case dt6.Rows(intCnt).Item("NegativeAdjustment").ToString
                    Case "Amount withdrawn from reserve or provisions if credited to Profit and Loss account"
                        sprMAT_Sheet1.Cells(17, 4).Value = Val(sprMAT_Sheet1.Cells(17, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Income exempt under sections 10, 11 or 12 [exempt income excludes income exempt u/s 10(38)]"
                        sprMAT_Sheet1.Cells(18, 4).Value = Val(sprMAT_Sheet1.Cells(18, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Amount withdrawn from revaluation reserve and credited to profit and loss account to the extent it does not exceed the amount of depreciation attributable to revaluation of asset"
                        sprMAT_Sheet1.Cells(19, 4).Value = Val(sprMAT_Sheet1.Cells(19, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Share in income of AOP/ BOI on which no income-tax is payable as per section 86 credited to Profit and Loss account"
                        sprMAT_Sheet1.Cells(20, 4).Value = Val(sprMAT_Sheet1.Cells(20, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Income in case of foreign company referred to in clause (iid) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(21, 4).Value = Val(sprMAT_Sheet1.Cells(21, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Notional gain on transfer of certain capital assets or units referred to in clause (iie) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(22, 4).Value = Val(sprMAT_Sheet1.Cells(22, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Loss on transfer of units referred to in clause (iif) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(23, 4).Value = Val(sprMAT_Sheet1.Cells(23, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Income by way of royalty referred to in clause (iig) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(24, 4).Value = Val(sprMAT_Sheet1.Cells(24, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Loss brought forward or unabsorbed depreciation whichever is less"
                        sprMAT_Sheet1.Cells(25, 4).Value = Val(sprMAT_Sheet1.Cells(25, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    Case "Profit of sick industrial company till net worth is equal to or exceeds accumulated losses"
                        sprMAT_Sheet1.Cells(26, 4).Value = Val(sprMAT_Sheet1.Cells(26, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                    ' Unlisted negative descriptions collect in row 27, which is also the row the
                    ' fallback branch uses for a negative P&L figure.
                    Case Else
                        sprMAT_Sheet1.Cells(27, 4).Value = Val(sprMAT_Sheet1.Cells(27, 4).Value) + Val(dt6.Rows(intCnt).Item("NegativeAmt").ToString)
                End Select
            Next
        Else
            ' This branch runs when no adjustment rows exist, and column 4 is seeded from the P&L
            ' sheet instead. The rows reset in the other branch are not cleared here, so any
            ' values they already hold remain. Row 0 takes P&L row 127 directly.
            sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(127, 5).Value)
            ' A negative P&L row 126 becomes a positive amount in row 27, and row 2 gets row 125
            ' alone. Otherwise row 126 is added into row 2. Example: row 125 = 1000 and row 126 =
            ' -300 give row 27 = 300 and row 2 = 1000. Row 126 = 200 instead gives row 2 = 1200
            ' and leaves row 27 as it was.
            If Val(sprPLAccount_Sheet1.Cells(126, 5).Value) < 0 Then
                sprMAT_Sheet1.Cells(27, 4).Value = -Val(sprPLAccount_Sheet1.Cells(126, 5).Value)
                sprMAT_Sheet1.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(125, 5).Value)
            Else
                sprMAT_Sheet1.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(125, 5).Value) + Val(sprPLAccount_Sheet1.Cells(126, 5).Value)
            End If
        End If
        ' Calls the sheet's change handler directly so that whatever it derives from column 4 is
        ' brought up to date before the credit schedule is built. Both arguments are Nothing, so
        ' that handler must work without a sender or event data.
        Call sprMAT_Change(Nothing, Nothing)

        'fill the MAT Credit Utilistion Schedule
        dtCreditAY = New DataTable
        ' strAY is compared as a string. With the fixed "YYYY-YY" form, the character order
        ' matches the calendar, so "2018-19" takes the first branch and "2016-17" takes Case Else.
        ' The first branch places 2007-08 at row 0 with 2017-18 as the current year. Case Else
        ' places 2006-07 at row 0 with 2016-17 as the current year.
        Select Case strAY
            Case Is >= "2017-18"
                ' Ordering by CreditAY makes the loop visit older years first. This matters
                ' because the oldest year assigns column 3 of row 0 outright, while every later
                ' year adds into column 3. The assignment must run before those additions, or it
                ' would wipe them out.
                strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("\", "\\").Replace("'", "''") & "' Order by CreditAY"
                dtCreditAY = Connect.GetTable(strsql)
                'Fill the MatCredit Computation Details
                If dtCreditAY.Select("CreditAY='2017-18'").Length > 0 Then
                    ' DataTable.Select runs the filter again on each use, and only its first match
                    ' is read. Any further records for the same CreditAY do not affect these text
                    ' boxes, though the loop below still processes every one of them.
                    txtTaxUs115JBCurrAssYr.Text = Val(dtCreditAY.Select("CreditAY='2017-18'")(0).Item("TaxBookProfit").ToString)
                    txtTaxOthProvCurrAssYr.Text = Val(IIf(IsDBNull(dtCreditAY.Select("CreditAY='2017-18'")(0).Item("TaxTaxableIncome")), 0, dtCreditAY.Select("CreditAY='2017-18'")(0).Item("TaxTaxableIncome")))

                    ' The larger tax decides where the difference goes. If txtTaxOthProvCurrAssYr
                    ' exceeds txtTaxUs115JBCurrAssYr, the excess goes to txtAmtOfTaxWithCred and
                    ' cell (10, 2) is 0. Otherwise the reverse excess goes to the cell. Example:
                    ' 800 and 1000 give 200 in the text box and 0 in the cell. 1200 and 1000 give
                    ' 0 in the text box and 200 in the cell.
                    If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
                        txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
                        sprMATC_Sheet1.Cells(10, 2).Value = 0
                    Else
                        txtAmtOfTaxWithCred.Text = 0
                        sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
                    End If
                End If

                ' Every matched year below reloads its own working amount from its Setoff column,
                ' so nothing carries from one year to the next.
                lngTotAmtTobeSetoff = 0
                ' Each CreditAY has a fixed row in sprMATC. Column 2 takes its credit and column 3
                ' collects set-off charged to it. Column 4 is only read here, as the most that can
                ' be charged to that row, and column 5 receives the current year's use. A CreditAY
                ' that matches no case is ignored.
                For intCnt = 0 To dtCreditAY.Rows.Count - 1
                    Select Case dtCreditAY.Rows(intCnt).Item("CreditAY").ToString
                        ' The oldest year has no earlier rows to charge, so its stored Setoff is
                        ' written straight into its own column 3 instead of being spread. DBNull
                        ' values in either column are read as 0.
                        Case "2007-08"
                            sprMATC_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            sprMATC_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                        ' From here on, each year's Setoff is spread over the rows before its own,
                        ' in row order. The loop's upper bound is always one less than the year's
                        ' own row, so 2008-09 at row 1 can only charge row 0.
                        Case "2008-09"
                            sprMATC_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 0
                                ' Rows with no positive figure in column 4 are skipped. Once the
                                ' remainder reaches 0, later rows still pass this test but add 0
                                ' to column 3.
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    ' If the row's column-4 cap exceeds what is left, the whole
                                    ' remainder is charged to that row and the remainder becomes
                                    ' 0. Otherwise only the cap is charged, and the rest moves on
                                    ' to the next row. Any amount still left after the last
                                    ' earlier row is not written anywhere.
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        ' 2009-10 sits at row 2 and spreads its set-off over rows 0 and 1.
                        Case "2009-10"
                            sprMATC_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 1
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        ' Worked example for row 3: a Setoff of 500 with column 4 of rows 0 to 2
                        ' at 200, 0 and 400. Row 0 takes 200, leaving 300. Row 1 is skipped. Row
                        ' 2's cap of 400 exceeds 300, so it takes 300 and nothing remains.
                        Case "2010-11"
                            sprMATC_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 2
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        ' Row 4; spreads over rows 0 to 3 with the same capping rule.
                        Case "2011-12"
                            sprMATC_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 3
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        Case "2012-13"
                            sprMATC_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 4
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        ' Row 6; the loop covers rows 0 to 5.
                        Case "2013-14"
                            sprMATC_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 5
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        Case "2014-15"
                            sprMATC_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 6
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        Case "2015-16"
                            sprMATC_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 7
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        ' 2016-17 is the last year before the current one. It sits at row 9 and
                        ' can charge any of rows 0 to 8.
                        Case "2016-17"
                            sprMATC_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 8
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        ' For the current year, the variable roles swap. lngTotAmtTobeSetoff1
                        ' holds the amount to spread and lngTotAmtTobeSetoff holds each row's cap.
                        ' Amounts go to column 5, not column 3, across rows 0 to 9. This record's
                        ' AmountCredit also replaces the value that the tax comparison above
                        ' placed in cell (10, 2).
                        Case "2017-18"
                            sprMATC_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff1 = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 9
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    ' Same capping rule with columns swapped. Example: 700 to
                                    ' spread with caps 300 and 500 in rows 0 and 1. Row 0's column
                                    ' 5 gains 300, leaving 400. Row 1's cap of 500 exceeds 400, so
                                    ' it gains 400 and the remainder is 0.
                                    If lngTotAmtTobeSetoff > lngTotAmtTobeSetoff1 Then
                                        sprMATC_Sheet1.Cells(intCnt1, 5).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 5).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff1 = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 5).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 5).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff1 = lngTotAmtTobeSetoff1 - lngTotAmtTobeSetoff
                                    End If
                                End If
                            Next
                    End Select
                Next

            ' Years before 2017-18 follow the same steps, with every credit year one row later in
            ' the list. 2006-07 fills row 0, and 2016-17 is the current year at row 10.
            Case Else
                strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("\", "\\").Replace("'", "''") & "' Order by CreditAY"
                dtCreditAY = Connect.GetTable(strsql)
                'Fill the MatCredit Computation Details
                If dtCreditAY.Select("CreditAY='2016-17'").Length > 0 Then
                    txtTaxUs115JBCurrAssYr.Text = Val(IIf(IsDBNull(dtCreditAY.Select("CreditAY='2016-17'")(0).Item("TaxBookProfit")), 0, dtCreditAY.Select("CreditAY='2016-17'")(0).Item("TaxBookProfit")))
                    txtTaxOthProvCurrAssYr.Text = Val(IIf(IsDBNull(dtCreditAY.Select("CreditAY='2016-17'")(0).Item("TaxTaxableIncome")), 0, dtCreditAY.Select("CreditAY='2016-17'")(0).Item("TaxTaxableIncome")))

                    ' Same rule as in the first branch: only the larger of the two taxes produces
                    ' a non-zero difference, in either txtAmtOfTaxWithCred or cell (10, 2).
                    If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
                        txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
                        sprMATC_Sheet1.Cells(10, 2).Value = 0
                    Else
                        txtAmtOfTaxWithCred.Text = 0
                        sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
                    End If
                End If
                lngTotAmtTobeSetoff = 0
                For intCnt = 0 To dtCreditAY.Rows.Count - 1
                    Select Case dtCreditAY.Rows(intCnt).Item("CreditAY").ToString
                        ' Oldest year of this list, at row 0. Its Setoff is assigned directly,
                        ' which the CreditAY ordering keeps ahead of the additions that later
                        ' years make to row 0.
                        Case "2006-07"
                            sprMATC_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            sprMATC_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                        ' 2007-08 now sits at row 1 and charges only row 0. Every case from here
                        ' to 2015-16 repeats the capped spreading over all earlier rows.
                        Case "2007-08"
                            sprMATC_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 0
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        Case "2008-09"
                            sprMATC_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 1
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        ' Row 3 here; it spreads over rows 0 to 2, as 2010-11 does in the first
                        ' branch.
                        Case "2009-10"
                            sprMATC_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 2
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        Case "2010-11"
                            sprMATC_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 3
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        Case "2011-12"
                            sprMATC_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 4
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1

                                    End If
                                End If
                            Next
                        Case "2012-13"
                            sprMATC_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 5
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        Case "2013-14"
                            sprMATC_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 6
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        Case "2014-15"
                            sprMATC_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 7
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        ' 2015-16 is the last earlier year in this list. At row 9 it may charge
                        ' rows 0 to 8.
                        Case "2015-16"
                            sprMATC_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 8
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff1 = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff1 > lngTotAmtTobeSetoff Then
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 3).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 3).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff = lngTotAmtTobeSetoff - lngTotAmtTobeSetoff1
                                    End If
                                End If
                            Next
                        ' The current year for this list uses the swapped roles and writes its use
                        ' into column 5 of rows 0 to 9. Its AmountCredit overwrites cell (10, 2)
                        ' when a record for it exists.
                        Case "2016-17"
                            sprMATC_Sheet1.Cells(10, 2).Value = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("AmountCredit")), 0, dtCreditAY.Rows(intCnt).Item("AmountCredit")))
                            lngTotAmtTobeSetoff1 = Val(IIf(IsDBNull(dtCreditAY.Rows(intCnt).Item("Setoff")), 0, dtCreditAY.Rows(intCnt).Item("Setoff")))
                            For intCnt1 = 0 To 9
                                If Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value) > 0 Then
                                    lngTotAmtTobeSetoff = Val(sprMATC_Sheet1.Cells(intCnt1, 4).Value)
                                    If lngTotAmtTobeSetoff > lngTotAmtTobeSetoff1 Then
                                        sprMATC_Sheet1.Cells(intCnt1, 5).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 5).Value) + lngTotAmtTobeSetoff1
                                        lngTotAmtTobeSetoff1 = 0
                                    Else
                                        sprMATC_Sheet1.Cells(intCnt1, 5).Value = Val(sprMATC_Sheet1.Cells(intCnt1, 5).Value) + lngTotAmtTobeSetoff
                                        lngTotAmtTobeSetoff1 = lngTotAmtTobeSetoff1 - lngTotAmtTobeSetoff
                                    End If
                                End If
                            Next
                    End Select
                Next
        End Select

        ' Refreshes whatever sprMATC derives after every credit row has been written. As with the
        ' first sheet, it is called with Nothing for both arguments, so it runs once per load
        ' rather than once per cell.
        Call sprMATC_Change(Nothing, Nothing)

        ' The general-info query uses the same assessee and year filter. dt1 is not declared in
        ' this method, so it belongs to the class, and its previous table is replaced here and
        ' stays visible to other members afterwards.
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
        ' This new table is immediately replaced by the one GetTable returns on the next line.
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' When no general-info row exists, the three combo boxes keep their current text.
        ' Otherwise only the first row is read.
        If dt1.Rows.Count > 0 Then
            ' Each stored flag shows "Yes" only when it compares equal to True. A DBNull is
            ' treated as False and shows "No". The IIf result is an Object, so the comparison is
            ' made at run time.
            If IIf(IsDBNull(dt1.Rows(0).Item("PLAcntPrepSchedVICompAct")), False, dt1.Rows(0).Item("PLAcntPrepSchedVICompAct")) = True Then
                cboPLAcntPrepSchedVICompAct.Text = "Yes"
            Else
                cboPLAcntPrepSchedVICompAct.Text = "No"
            End If
            ' Same mapping for PLAcctFlg.
            If IIf(IsDBNull(dt1.Rows(0).Item("PLAcctFlg")), False, dt1.Rows(0).Item("PLAcctFlg")) = True Then
                cboPLAcctFlg.Text = "Yes"
            Else
                cboPLAcctFlg.Text = "No"
            End If
            ' Same mapping for PLAcntPrepAsperAGM.
            If IIf(IsDBNull(dt1.Rows(0).Item("PLAcntPrepAsperAGM")), False, dt1.Rows(0).Item("PLAcntPrepAsperAGM")) = True Then
                cboPLAcntPrepAsperAGM.Text = "Yes"
            Else
                cboPLAcntPrepAsperAGM.Text = "No"
            End If
        End If
' This is the single exit, reached both after normal completion and through Resume from the
' handler.
ExitHere:
        Exit Sub
ErrHandler:
        ' The text passed to LogError names the form and method, so a logged failure can be traced
        ' back to this load routine. Resume ExitHere then clears the error state and leaves the
        ' Sub without retrying.
        Call ClsError.LogError("frmITR616 - FillMATCITR6FromComputation")
        Call ClsError.ReportErrors()
        Resume ExitHere
    End Sub

End Class
