' Fills the form's MAT book-profit sheet, MAT credit sheet and three Yes/No combos from stored
' computation data for the current assessee and assessment year. Book-profit adjustment rows are
' summed into fixed rows of column 4 of sprMAT by matching their description text. When no
' adjustment rows exist, the figures come from cells of the profit and loss sheets instead. Credit
' rows are then placed by credit year into sprMATC, and each year's set-off is spread over the
' rows of earlier years in ascending order. Both sheets' change handlers are called after they are
' filled, and the class fields strsql and dt1 are overwritten along the way.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports ElvaTec
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keyed by the form fields intAssesseeNo and strAY, and writes only to form controls. It runs
    ''' three queries in turn, and each one runs even when an earlier one returned no rows.
    ''' </summary>
    Private Sub FillMATCITR6FromComputation()
        ' The assessee number is placed into the SQL as a bare number. Single quotes in strAY are
        ' doubled so the year text stays inside its quoted literal.
        strsql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "'"
        ' Connect.GetTable hands back the matching rows as a DataTable, and the code below relies
        ' on it being an object even when it has no rows.
        Dim dt As DataTable = Connect.GetTable(strsql)
        Dim i As Integer
        ' Column 4 is cleared from row 2 down to the second-to-last non-empty row before any
        ' summing starts, because the Select Case below adds to the existing cell values instead
        ' of assigning them. Row 0 is not cleared, so it keeps its earlier value unless the
        ' no-rows branch further down writes it.
        For i = 2 To sprMAT_Sheet1.NonEmptyRowCount - 1

            sprMAT_Sheet1.Cells(i, 4).Value = 0

        Next i
        Dim strPosAdj As String
        Dim strNegAdj As String
        If dt.Rows.Count > 0 Then
            ' Each adjustment row carries both a positive and a negative description with an
            ' amount for each, and both halves are booked from the same row. Several rows with the
            ' same description add up in one cell: two rows of 100 and 250 under "Dividend paid or
            ' proposed" leave 350 in row 6.
            For i = 0 To dt.Rows.Count - 1
                strPosAdj = dt.Rows(i).Item("PositiveAdjustment").ToString
                ' The labels must match exactly. A description that differs by one character or
                ' space falls through to the catch-all row 14. Val turns a blank or non-numeric
                ' amount into 0.
                Select Case strPosAdj
                    Case "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
                        sprMAT_Sheet1.Cells(2, 4).Value = Val(sprMAT_Sheet1.Cells(2, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Reserve (except reserve under section 33AC)"
                        sprMAT_Sheet1.Cells(3, 4).Value = Val(sprMAT_Sheet1.Cells(3, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Provisions for unascertained liability"
                        sprMAT_Sheet1.Cells(4, 4).Value = Val(sprMAT_Sheet1.Cells(4, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Provisions for losses of subsidiary companies"
                        sprMAT_Sheet1.Cells(5, 4).Value = Val(sprMAT_Sheet1.Cells(5, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Dividend paid or proposed"
                        sprMAT_Sheet1.Cells(6, 4).Value = Val(sprMAT_Sheet1.Cells(6, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Expenditure related to exempt income under sections 10, 11 or 12 [exempt income excludes income exempt under section 10(38)]"
                        sprMAT_Sheet1.Cells(7, 4).Value = Val(sprMAT_Sheet1.Cells(7, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Expenditure related to share in income of AOP/ BOI on which no income-tax is payable as per section 86"
                        sprMAT_Sheet1.Cells(8, 4).Value = Val(sprMAT_Sheet1.Cells(8, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Expenditure in case of foreign company referred to in clause (fb) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(9, 4).Value = Val(sprMAT_Sheet1.Cells(9, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Notional loss on transfer of certain capital assets or units referred to in clause (fc) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(10, 4).Value = Val(sprMAT_Sheet1.Cells(10, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Expenditure relatable to income by way of royalty in respect of patent chargeable to tax u/s 115BBF"
                        sprMAT_Sheet1.Cells(11, 4).Value = Val(sprMAT_Sheet1.Cells(11, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Depreciation attributable to revaluation of assets"
                        sprMAT_Sheet1.Cells(12, 4).Value = Val(sprMAT_Sheet1.Cells(12, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    Case "Gain on transfer of units referred to in clause (k) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(13, 4).Value = Val(sprMAT_Sheet1.Cells(13, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                    ' Anything not matched above also lands in row 14, including a blank
                    ' description (DBNull.ToString gives an empty string). So every row's
                    ' PositiveAmt is added to some cell.
                    Case Else
                        'No Case required, Remaining case go to Other Cases
                        sprMAT_Sheet1.Cells(14, 4).Value = Val(sprMAT_Sheet1.Cells(14, 4).Value) + Val(dt.Rows(i).Item("PositiveAmt").ToString)
                End Select

                ' The negative half fills rows 17 to 26, and unmatched or blank descriptions go to
                ' row 27. Rows 15 and 16 are never written by this method.
                strNegAdj = dt.Rows(i).Item("NegativeAdjustment").ToString
                Select Case strNegAdj
                    Case "Amount withdrawn from reserve or provisions if credited to Profit and Loss account"
                        sprMAT_Sheet1.Cells(17, 4).Value = Val(sprMAT_Sheet1.Cells(17, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Income exempt under sections 10, 11 or 12 [exempt income excludes income exempt u/s 10(38)]"
                        sprMAT_Sheet1.Cells(18, 4).Value = Val(sprMAT_Sheet1.Cells(18, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Amount withdrawn from revaluation reserve and credited to profit and loss account to the extent it does not exceed the amount of depreciation attributable to revaluation of asset"
                        sprMAT_Sheet1.Cells(19, 4).Value = Val(sprMAT_Sheet1.Cells(19, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Share in income of AOP/ BOI on which no income-tax is payable as per section 86 credited to Profit and Loss account"
                        sprMAT_Sheet1.Cells(20, 4).Value = Val(sprMAT_Sheet1.Cells(20, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Income in case of foreign company referred to in clause (iid) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(21, 4).Value = Val(sprMAT_Sheet1.Cells(21, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Notional gain on transfer of certain capital assets or units referred to in clause (iie) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(22, 4).Value = Val(sprMAT_Sheet1.Cells(22, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Loss on transfer of units referred to in clause (iif) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(23, 4).Value = Val(sprMAT_Sheet1.Cells(23, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)

                    Case "Income by way of royalty referred to in clause (iig) of explanation 1 to section 115JB"
                        sprMAT_Sheet1.Cells(24, 4).Value = Val(sprMAT_Sheet1.Cells(24, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Loss brought forward or unabsorbed depreciation whichever is less"
                        sprMAT_Sheet1.Cells(25, 4).Value = Val(sprMAT_Sheet1.Cells(25, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                    Case "Profit of sick industrial company till net worth is equal to or exceeds accumulated losses"
                        sprMAT_Sheet1.Cells(26, 4).Value = Val(sprMAT_Sheet1.Cells(26, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)

                    Case Else
                        'No Case Required Remaining case go to Other Cases
                        sprMAT_Sheet1.Cells(27, 4).Value = Val(sprMAT_Sheet1.Cells(27, 4).Value) + Val(dt.Rows(i).Item("NegativeAmt").ToString)
                End Select
            Next i
        Else
            ' With no stored adjustments, row 0 gets the sum of cell (139,5) of the P&L sheet and
            ' cell (139,6) of the individual P&L sheet. Rows 2 and 27 are then seeded from cells
            ' 137 and 138 of the P&L sheet.
            sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(139, 5).Value) + Val(sprIndPL_Sheet1.Cells(139, 6).Value)
            ' A negative value in cell 138 is moved to row 27 as a positive figure, and row 2
            ' keeps only cell 137. With 137 = 2000 and 138 = -500, row 2 becomes 2000 and row 27
            ' becomes 500. With 138 = 300, row 2 becomes 2300 and row 27 stays at the 0 written by
            ' the clearing loop.
            If Val(sprPLAccount_Sheet1.Cells(138, 5).Value) < 0 Then
                sprMAT_Sheet1.Cells(27, 4).Value = -Val(sprPLAccount_Sheet1.Cells(138, 5).Value)
                sprMAT_Sheet1.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(137, 5).Value)
            Else
                sprMAT_Sheet1.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(137, 5).Value) + Val(sprPLAccount_Sheet1.Cells(138, 5).Value)
            End If
        End If
        ' The sheet's change handler is called directly, with no sender or event arguments, so its
        ' logic runs on the column-4 values just written.
        sprMAT_Change(Nothing, Nothing)


        Dim dt2 = New DataTable()
        ' The ORDER BY matters below: the 2008-09 row assigns column 3 of row 0, while later years
        ' add to it. Ascending text order puts 2008-09 first, so its assignment cannot wipe out
        ' amounts added by later years.
        strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' Order by CreditAY"
        dt2 = Connect.GetTable(strsql)

        ' The current year's figures are looked up by filter expression. When no 2018-19 row
        ' exists, the two tax text boxes and txtAmtOfTaxWithCred keep whatever they held before.
        If dt2.Select("CreditAY='2018-19'").Length > 0 Then
            ' DBNull in either tax column is read as 0. The numbers are written into the text
            ' boxes as text and parsed back with Val in the comparison that follows.
            txtTaxUs115JBCurrAssYr.Text = Val(IIf(IsDBNull(dt2.Select("CreditAY='2018-19'")(0)("TaxBookProfit")) = True, 0, dt2.Select("CreditAY='2018-19'")(0)("TaxBookProfit")))
            txtTaxOthProvCurrAssYr.Text = Val(IIf(IsDBNull(dt2.Select("CreditAY='2018-19'")(0)("TaxTaxableIncome")) = True, 0, dt2.Select("CreditAY='2018-19'")(0)("TaxTaxableIncome")))
            ' When tax under other provisions exceeds tax under 115JB, the difference is the
            ' amount in txtAmtOfTaxWithCred and no new credit is recorded. Otherwise the excess
            ' becomes the credit in row 10. With book-profit tax 800 and other tax 1000, the
            ' result is 200 and 0. With 1000 and 700, it is 0 and 300. Equal figures take the Else
            ' branch and give 0 and 0.
            If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
                txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
                sprMATC_Sheet1.Cells(10, 2).Value = 0
            Else
                txtAmtOfTaxWithCred.Text = 0
                sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)

            End If
        End If

        ' The set-off amounts are held in Long variables, so the Double from Val is rounded to a
        ' whole number when it is stored.
        Dim k As Integer
        Dim yseturrent As Long
        Dim ysetcrcurr As Long
        yseturrent = 0
        ' Each credit year has a fixed row in sprMATC: 2008-09 is row 0, and each later year is
        ' one row further down, up to 2018-19 in row 10. A CreditAY outside that list matches no
        ' Case and is ignored.
        For i = 0 To dt2.Rows.Count - 1

            Select Case dt2.Rows(i).Item("CreditAY").ToString
                ' The oldest year has no earlier rows to absorb its set-off, so its Setoff is
                ' written straight into column 3 of its own row.
                Case "2008-09"
                    sprMATC_Sheet1.Cells(0, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    sprMATC_Sheet1.Cells(0, 3).Value = Val(dt2.Rows(i).Item("Setoff").ToString)
                ' Each later year stores its AmountCredit in column 2 of its own row. Its Setoff
                ' is then consumed against the earlier rows in order, starting at row 0. Each
                ' earlier row whose column 4 is positive absorbs the smaller of that value and
                ' what remains, adding it to column 3. Any set-off left after the last earlier row
                ' is dropped.
                Case "2009-10"
                    sprMATC_Sheet1.Cells(1, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 0
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k
                ' For example, a Setoff of 500 with 300 in row 0 column 4 and 400 in row 1 column
                ' 4 adds 300 to row 0 column 3. The remaining 200 is added to row 1 column 3. Once
                ' the remainder reaches 0, later rows still enter the loop but add 0. Column 4 is
                ' only read here, never written, so every year sees the same column-4 values.
                Case "2010-11"
                    sprMATC_Sheet1.Cells(2, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 1
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k
                Case "2011-12"
                    sprMATC_Sheet1.Cells(3, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 2
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k
                Case "2012-13"
                    sprMATC_Sheet1.Cells(4, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 3
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k
                Case "2013-14"
                    sprMATC_Sheet1.Cells(5, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 4
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k
                Case "2014-15"
                    sprMATC_Sheet1.Cells(6, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 5
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k

                Case "2015-16"

                    sprMATC_Sheet1.Cells(7, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 6
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k

                Case "2016-17"

                    sprMATC_Sheet1.Cells(8, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 7
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k

                Case "2017-18"

                    sprMATC_Sheet1.Cells(9, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    yseturrent = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 8
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrent Then
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + yseturrent
                                yseturrent = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 3).Value = Val(sprMATC_Sheet1.Cells(k, 3).Value) + ysetcrcurr
                                yseturrent = yseturrent - ysetcrcurr
                            End If
                        End If

                    Next k


                ' Column 2 of row 10 is set to the stored AmountCredit, replacing the value the
                ' current-year comparison above put there.
                Case "2018-19"

                    sprMATC_Sheet1.Cells(10, 2).Value = Val(dt2.Rows(i).Item("AmountCredit").ToString)
                    ' The current year uses its own counter and spreads its Setoff over rows 0 to
                    ' 9, with the same smallest-first rule. The amounts go into column 5 rather
                    ' than column 3, which keeps current-year utilisation apart from the
                    ' carried-forward set-offs.
                    Dim yseturrentCrCurr As Long = Val(dt2.Rows(i).Item("Setoff").ToString)
                    For k = 0 To 9
                        If Val(sprMATC_Sheet1.Cells(k, 4).Value) > 0 Then
                            ysetcrcurr = Val(sprMATC_Sheet1.Cells(k, 4).Value)
                            If ysetcrcurr > yseturrentCrCurr Then
                                sprMATC_Sheet1.Cells(k, 5).Value = Val(sprMATC_Sheet1.Cells(k, 5).Value) + yseturrentCrCurr
                                yseturrentCrCurr = 0
                            Else
                                sprMATC_Sheet1.Cells(k, 5).Value = Val(sprMATC_Sheet1.Cells(k, 5).Value) + ysetcrcurr
                                yseturrentCrCurr = yseturrentCrCurr - ysetcrcurr
                            End If
                        End If
                    Next k


            End Select


        Next i
        ' The credit sheet's change handler is run on the filled values in the same way as the MAT
        ' sheet's handler above.
        sprMATC_Change(Nothing, Nothing)
        ' This query reuses the class fields strsql and dt1, so their earlier contents are lost
        ' after this point.
        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString.Replace("'", "''") & "'"
        dt1 = New DataTable()
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then

            ' Each flag is read from the first matching row only. DBNull counts as False and shows
            ' "No", and a True value shows "Yes". When no row is found, the three combos keep
            ' their current text.
            If IIf(IsDBNull(dt1.Rows(0).Item("PLAcntPrepSchedVICompAct")) = True, False, dt1.Rows(0).Item("PLAcntPrepSchedVICompAct")) = True Then
                cboPLAcntPrepSchedVICompAct.Text = "Yes"
            Else
                cboPLAcntPrepSchedVICompAct.Text = "No"
            End If

            ' Same rule as above: a null or False flag shows "No".
            If IIf(IsDBNull(dt1.Rows(0).Item("PLAcctFlg")) = True, False, dt1.Rows(0).Item("PLAcctFlg")) = True Then
                cboPLAcctFlg.Text = "Yes"
            Else
                cboPLAcctFlg.Text = "No"
            End If

            ' Same rule for the third flag: only a stored True value shows "Yes".
            If IIf(IsDBNull(dt1.Rows(0).Item("PLAcntPrepAsperAGM")) = True, False, dt1.Rows(0).Item("PLAcntPrepAsperAGM")) = True Then
                cboPLAcntPrepAsperAGM.Text = "Yes"
            Else
                cboPLAcntPrepAsperAGM.Text = "No"
            End If

        End If


    End Sub


End Class
