' Fills the form's book-profit adjustment grid (sprMAT_Sheet1), its tax-credit grid
' (sprMATC_Sheet1), the related tax text boxes and three Yes/No combo boxes, for the assessee and
' year held in intAssesseeNo and strAY. Saved adjustment rows are summed into fixed rows of column
' 4 by exact label match. If no rows are saved, the values come from the profit-and-loss sheets
' instead. Credit rows are then read oldest year first: each year's set-off is spread over the
' earlier years' rows. sprMAT_Change and sprMATC_Change run only after their grids are filled, so
' they see complete data.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Private Sub FillMAT_AMT()
        Dim m As Integer
        Dim n As Integer
        strsql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "'"
        Dim myTable As DataTable = Connect.GetTable(strsql)
        ' Clears column 4 from row 2 through the last non-empty row before totals are added, so a
        ' refill does not add to old figures. Rows 0 and 1 are not reset here. If NonEmptyRowCount
        ' is 2 or less, the loop does nothing.
        For m = 2 To sprMAT_Sheet1.NonEmptyRowCount - 1
            sprMAT_Sheet1.Cells(m, 4).Value = 0
        Next
        ' Saved adjustment rows take priority. The profit-and-loss fallback in the Else branch
        ' runs only when the query returns no rows.
        If myTable.Rows.Count > 0 Then
            For m = 0 To myTable.Rows.Count - 1
                ' Labels must match the Case text exactly, character for character. Any other text
                ' goes to row 14, including the empty string that ToString gives for a DBNull
                ' label.
                Select Case myTable.Rows(m)("PositiveAdjustment").ToString()
                    Case "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
                        ' Adds to the cell rather than assigning it, so several saved rows with
                        ' the same label sum into one cell. Val turns a blank or non-numeric
                        ' amount into 0.
                        sprMAT_Sheet1.Cells(2, 4).Value = Val(sprMAT_Sheet1.Cells(2, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Reserve (except reserve under section 33AC)"
                        sprMAT_Sheet1.Cells(3, 4).Value = Val(sprMAT_Sheet1.Cells(3, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Provisions for unascertained liability"
                        sprMAT_Sheet1.Cells(4, 4).Value = Val(sprMAT_Sheet1.Cells(4, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Provisions for losses of subsidiary companies"
                        sprMAT_Sheet1.Cells(5, 4).Value = Val(sprMAT_Sheet1.Cells(5, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Dividend paid or proposed"
                        sprMAT_Sheet1.Cells(6, 4).Value = Val(sprMAT_Sheet1.Cells(6, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Expenditure related to exempt income under sections 10, 11 or 12 [exempt income excludes income exempt under section 10(38)]"
                        sprMAT_Sheet1.Cells(7, 4).Value = Val(sprMAT_Sheet1.Cells(7, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Expenditure related to share in income of AOP/ BOI on which no income-tax is payable as per section 86"
                        sprMAT_Sheet1.Cells(8, 4).Value = Val(sprMAT_Sheet1.Cells(8, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())

                    Case "Expenditure in case of foreign company referred to in clause (fb) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(9, 4).Value = Val(sprMAT_Sheet1.Cells(9, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Notional loss on transfer of certain capital assets or units referred to in clause (fc) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(10, 4).Value = Val(sprMAT_Sheet1.Cells(10, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Expenditure relatable to income by way of royalty in respect of patent chargeable to tax u/s 115BBF"
                        sprMAT_Sheet1.Cells(11, 4).Value = Val(sprMAT_Sheet1.Cells(11, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Depreciation attributable to revaluation of assets"
                        sprMAT_Sheet1.Cells(12, 4).Value = Val(sprMAT_Sheet1.Cells(12, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case "Gain on transfer of units referred to in clause (k) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(13, 4).Value = Val(sprMAT_Sheet1.Cells(13, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                    Case Else
                        sprMAT_Sheet1.Cells(14, 4).Value = Val(sprMAT_Sheet1.Cells(14, 4).Value) + Val(myTable.Rows(m)("PositiveAmt").ToString())
                End Select


                ' The same database row is checked again for its negative side, so one record can
                ' add to both a row in 2–14 and a row in 17–27. Labels that don't match fall into
                ' row 27.
                Select Case myTable.Rows(m)("NegativeAdjustment").ToString()
                    Case "Amount withdrawn from reserve or provisions if credited to Profit and Loss account"
                        sprMAT_Sheet1.Cells(17, 4).Value = Val(sprMAT_Sheet1.Cells(17, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Income exempt under sections 10, 11 or 12 [exempt income excludes income exempt u/s 10(38)]"
                        sprMAT_Sheet1.Cells(18, 4).Value = Val(sprMAT_Sheet1.Cells(18, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Amount withdrawn from revaluation reserve and credited to profit and loss account to the extent it does not exceed the amount of depreciation attributable to revaluation of asset"
                        sprMAT_Sheet1.Cells(19, 4).Value = Val(sprMAT_Sheet1.Cells(19, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Share in income of AOP/ BOI on which no income-tax is payable as per section 86 credited to Profit and Loss account"
                        sprMAT_Sheet1.Cells(20, 4).Value = Val(sprMAT_Sheet1.Cells(20, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Income in case of foreign company referred to in clause (iid) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(21, 4).Value = Val(sprMAT_Sheet1.Cells(21, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Notional gain on transfer of certain capital assets or units referred to in clause (iie) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(22, 4).Value = Val(sprMAT_Sheet1.Cells(22, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Loss on transfer of units referred to in clause (iif) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(23, 4).Value = Val(sprMAT_Sheet1.Cells(23, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Income by way of royalty referred to in clause (iig) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(24, 4).Value = Val(sprMAT_Sheet1.Cells(24, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Loss brought forward or unabsorbed depreciation whichever is less"
                        sprMAT_Sheet1.Cells(25, 4).Value = Val(sprMAT_Sheet1.Cells(25, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case "Profit of sick industrial company till net worth is equal to or exceeds accumulated losses"
                        sprMAT_Sheet1.Cells(26, 4).Value = Val(sprMAT_Sheet1.Cells(26, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                    Case Else
                        sprMAT_Sheet1.Cells(27, 4).Value = Val(sprMAT_Sheet1.Cells(27, 4).Value) + Val(myTable.Rows(m)("NegativeAmt").ToString())
                End Select
            Next
        Else
            ' Row 0 is set only when there are no saved adjustments. It adds column 6 of row 98 on
            ' the P&L sheet to column 5 of row 98 on the individual P&L sheet.
            sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(98, 6).Value) + Val(sprIndPL_Sheet1.Cells(98, 5).Value)
            ' A negative value in P&L cell (97,6) is moved, sign flipped, into row 27, and row 2
            ' gets only cell (96,6). For example, 96=1000 and 97=-300 give row 27 = 300 and row 2
            ' = 1000. With 97=300, row 2 gets 1300 and row 27 keeps its cleared value.
            If Val(sprPLAccount_Sheet1.Cells(97, 6).Value) < 0 Then
                sprMAT_Sheet1.Cells(27, 4).Value = -Val(sprPLAccount_Sheet1.Cells(97, 6).Value)
                sprMAT_Sheet1.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(96, 6).Value)
            Else
                sprMAT_Sheet1.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(96, 6).Value) + Val(sprPLAccount_Sheet1.Cells(97, 6).Value)
            End If

        End If
        ' The change handler is called directly, with Nothing for sender and event args. It runs
        ' once, after every column-4 value above has been written.
        sprMAT_Change(Nothing, Nothing)
        Dim dt As New DataTable
        ' Ordering by CreditAY matters below: the "2008-09" case assigns row 0 column 3 outright,
        ' while later years add to it. Processing the oldest year first keeps those later
        ' additions from being overwritten.
        strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' Order by CreditAY"
        dt = Connect.GetTable(strsql)

        ' DataTable.Select filters the rows already loaded; no new query runs. This block runs
        ' only when a "2019-20" credit row exists.
        If dt.Select("CreditAY='2019-20'").Length > 0 Then
            ' A DBNull TaxBookProfit becomes 0 before Val, and the number is then stored as text
            ' in the box. The same applies to TaxTaxableIncome on the next line.
            txtTaxUs115JBCurrAssYr.Text = Val(IIf(IsDBNull(dt.Select("CreditAY='2019-20'")(0)("TaxBookProfit")) = True, 0, dt.Select("CreditAY='2019-20'")(0)("TaxBookProfit")))
            txtTaxOthProvCurrAssYr.Text = Val(IIf(IsDBNull(dt.Select("CreditAY='2019-20'")(0)("TaxTaxableIncome")) = True, 0, dt.Select("CreditAY='2019-20'")(0)("TaxTaxableIncome")))
            ' Only one of the two outputs is non-zero. For example, 1200 vs 1000 puts 200 in
            ' txtAmtOfTaxWithCred and 0 in credit row 10 column 2. With 800 vs 1000, the box gets
            ' 0 and the cell gets 200. If a "2018-19" row exists, the loop below assigns that same
            ' cell again and replaces this value.
            If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
                txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
                sprMATC_Sheet1.Cells(10, 2).Value = 0
            Else
                txtAmtOfTaxWithCred.Text = 0
                sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
            End If

        End If

        ' Holds the set-off still left to spread for the year being processed. Each year's case
        ' resets it from that row's Setoff. Assigning Val's Double to this Int64 rounds it to a
        ' whole number.
        Dim Col1BalAmt As Int64 = 0
        ' An empty credit table skips the whole loop, leaving the credit grid's columns 2, 3 and 5
        ' as they were before this method ran.
        For m = 0 To dt.Rows.Count - 1
            Select Case dt.Rows(m)("CreditAY").ToString()
                ' The earliest year has no earlier rows, so its Setoff goes straight into its own
                ' row's column 3 rather than being spread.
                Case "2008-09"
                    sprMATC_Sheet1.Cells(0, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    sprMATC_Sheet1.Cells(0, 3).Value = Val(dt.Rows(m)("Setoff").ToString())

                ' Each year's credit sits at its own grid row (2009-10 at row 1). Its set-off is
                ' then spread over the rows of all earlier years, oldest first, using the amount
                ' in column 4 of each earlier row as that row's capacity.
                Case "2009-10"
                    sprMATC_Sheet1.Cells(1, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    ' With a single earlier row, the loop runs once, over row 0 only.
                    For n = 0 To 0
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            ' If an earlier row's column-4 amount exceeds what is left, that row
                            ' takes all the remaining balance and the balance becomes 0. Otherwise
                            ' it takes its full amount. Rows whose column 4 is 0 or less are
                            ' skipped. Once the balance is 0, later rows each receive 0.
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2010-11"
                    sprMATC_Sheet1.Cells(2, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    ' Same spreading as the 2009-10 case, now over rows 0 and 1.
                    For n = 0 To 1
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2011-12"
                    sprMATC_Sheet1.Cells(3, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    ' Worked example: Setoff 500, column 4 of rows 0–2 holds 200, 0, 400. Row 0
                    ' gets +200 (300 left), row 1 is skipped, and row 2 gets +300 (400 > 300),
                    ' leaving 0.
                    For n = 0 To 2
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2012-13"
                    sprMATC_Sheet1.Cells(4, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    ' Column 4 is only read in these loops, never written. So every later year
                    ' measures its spreading against the same column-4 amounts.
                    For n = 0 To 3
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2013-14"
                    sprMATC_Sheet1.Cells(5, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    For n = 0 To 4
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2014-15"
                    sprMATC_Sheet1.Cells(6, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    ' The upper bound grows by one with each later year, so the loop always ends
                    ' at the row just before the current year's row.
                    For n = 0 To 5
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2015-16"
                    sprMATC_Sheet1.Cells(7, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    For n = 0 To 6
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2016-17"
                    sprMATC_Sheet1.Cells(8, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    For n = 0 To 7
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next

                Case "2017-18"
                    sprMATC_Sheet1.Cells(9, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    ' 2017-18 sits at row 9 and spreads its set-off over rows 0 through 8.
                    For n = 0 To 8
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                Case "2018-19"
                    ' Writing row 10 column 2 here replaces the value set earlier from the 2019-20
                    ' tax comparison.
                    sprMATC_Sheet1.Cells(10, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Col1BalAmt = Val(dt.Rows(m)("Setoff").ToString())
                    For n = 0 To 9
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col1BalAmt Then
                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Col1BalAmt
                                Col1BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 3).Value = Val(sprMATC_Sheet1.Cells(n, 3).Value) + Amt
                                Col1BalAmt = Col1BalAmt - Amt
                            End If
                        End If

                    Next
                ' The 2019-20 row writes into column 5 instead of column 3. It uses its own
                ' running balance and covers rows 0 through 10 with the same largest-first-fill
                ' rule.
                Case "2019-20"
                    sprMATC_Sheet1.Cells(11, 2).Value = Val(dt.Rows(m)("AmountCredit").ToString())
                    Dim Col3BalAmt As Int64 = Val(dt.Rows(m)("Setoff").ToString())
                    For n = 0 To 10
                        If Val(sprMATC_Sheet1.Cells(n, 4).Value) > 0 Then
                            Dim Amt As Int64 = Val(sprMATC_Sheet1.Cells(n, 4).Value)
                            If Amt > Col3BalAmt Then
                                sprMATC_Sheet1.Cells(n, 5).Value = Val(sprMATC_Sheet1.Cells(n, 5).Value) + Col3BalAmt
                                Col3BalAmt = 0

                            Else

                                sprMATC_Sheet1.Cells(n, 5).Value = Val(sprMATC_Sheet1.Cells(n, 5).Value) + Amt
                                Col3BalAmt = Col3BalAmt - Amt
                            End If
                        End If

                    Next
            End Select
        Next
        ' Called after every credit row has been placed, so the handler sees the filled columns 2,
        ' 3 and 5.
        sprMATC_Change(Nothing, Nothing)
        ' Only the first returned row is used for the three flags. With no row, the combo boxes
        ' keep their current text.
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' IIf evaluates both branches before choosing, and a DBNull flag maps to False. So a
            ' missing value shows "No", and only a stored True shows "Yes".
            If IIf(IsDBNull(dt1.Rows(0)("PLAcntPrepSchedVICompAct")) = True, False, dt1.Rows(0)("PLAcntPrepSchedVICompAct")) = True Then
                cboPLAcntPrepSchedVICompAct.Text = "Yes"
            Else
                cboPLAcntPrepSchedVICompAct.Text = "No"
            End If

            ' Same DBNull-to-"No" mapping as the flag above, applied to PLAcctFlg.
            If IIf(IsDBNull(dt1.Rows(0)("PLAcctFlg")) = True, False, dt1.Rows(0)("PLAcctFlg")) = True Then
                cboPLAcctFlg.Text = "Yes"
            Else
                cboPLAcctFlg.Text = "No"
            End If

            ' Same rule for the third flag. Any non-True stored value ends up as "No".
            If IIf(IsDBNull(dt1.Rows(0)("PLAcntPrepAsperAGM")) = True, False, dt1.Rows(0)("PLAcntPrepAsperAGM")) = True Then
                cboPLAcntPrepAsperAGM.Text = "Yes"
            Else
                cboPLAcntPrepAsperAGM.Text = "No"
            End If
        End If


    End Sub


End Class
