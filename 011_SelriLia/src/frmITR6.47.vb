' Loads stored computation data for the current assessee and assessment year into this form's
' grids and combo boxes. Book-profit adjustment rows are summed into adjustment cells of
' SheetView7. When none are stored, the figures are copied from the profit-and-loss sheet instead.
' Credit rows from TaxCredit115JAACreditLapsed then fill sprMATC_Sheet1 year by year, and each
' later year's set-off is spread over the rows of earlier years. Three Yes/No boxes come from the
' general-info record. Each grid block ends by calling that grid's change handler directly, and
' the query text, assessee number, year and dt1 are class-level, shared with the rest of the form.
Imports System.Data.OleDb


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub FillMATCITR6FromComputation()
        ' Any runtime error jumps to L41, which logs under this method's name and resumes at L40
        ' to exit. A failure part way therefore keeps the cells written so far and skips every
        ' later step.
        On Error GoTo L41
        Dim dt As New DataTable
        Dim MATAdjustment As String
        Dim AmtAvailable As Long
        Dim k As Integer
        ' The year is embedded as a quoted SQL literal, so each apostrophe in it is doubled to
        ' keep the literal closed. The assessee number is numeric and goes in unquoted.
        strsql = "SELECT * FROM BookProfitAdjustment WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "'"
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' These sums are reset only when stored adjustments exist, because the loop below adds
            ' into them. Cells not listed here, such as rows 0, 1, 10 and 11 of column 4, keep
            ' their values.
            SheetView7.Cells(2, 4).Value = 0
            SheetView7.Cells(3, 4).Value = 0
            SheetView7.Cells(4, 4).Value = 0
            SheetView7.Cells(5, 4).Value = 0
            SheetView7.Cells(6, 4).Value = 0
            SheetView7.Cells(7, 4).Value = 0
            SheetView7.Cells(8, 4).Value = 0
            SheetView7.Cells(9, 4).Value = 0
            SheetView7.Cells(12, 4).Value = 0
            SheetView7.Cells(13, 4).Value = 0
            SheetView7.Cells(14, 4).Value = 0
            SheetView7.Cells(15, 4).Value = 0
            SheetView7.Cells(16, 4).Value = 0
            SheetView7.Cells(17, 4).Value = 0
            ' Each stored row carries one positive and one negative pair, and both are posted. The
            ' positive text picks a cell in rows 2 to 9 and the negative text one in rows 12 to
            ' 17. Val turns the amount text into a number, so rows with the same text add up:
            ' amounts 500 and 250 for "Reserve (except reserve under section 33AC)" leave 750 in
            ' row 3.
            For k = 0 To dt.Rows.Count - 1
                MATAdjustment = dt.Rows(k)("PositiveAdjustment").ToString
                Select Case MATAdjustment
                    Case "Income-tax paid or payable or its provision including the amount of deferred tax and the provision thereof"
                        SheetView7.Cells(2, 4).Value = Val(SheetView7.Cells(2, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    Case "Reserve (except reserve under section 33AC)"
                        SheetView7.Cells(3, 4).Value = Val(SheetView7.Cells(3, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    Case "Provisions for unascertained liability"
                        SheetView7.Cells(4, 4).Value = Val(SheetView7.Cells(4, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    Case "Provisions for losses of subsidiary companies"
                        SheetView7.Cells(5, 4).Value = Val(SheetView7.Cells(5, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    Case "Dividend paid or proposed"
                        SheetView7.Cells(6, 4).Value = Val(SheetView7.Cells(6, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    Case "Expenditure related to exempt income under sections 10, 11 or 12 [exempt income excludes income exempt under section 10(38)]"
                        SheetView7.Cells(7, 4).Value = Val(SheetView7.Cells(7, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    Case "Depreciation attributable to revaluation of assets"
                        SheetView7.Cells(8, 4).Value = Val(SheetView7.Cells(8, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                    ' Text matching none of the cases above, even when it differs by one
                    ' character, lands in row 9. The labels must therefore match the stored text
                    ' exactly to reach their own cell.
                    Case Else
                        SheetView7.Cells(9, 4).Value = Val(SheetView7.Cells(9, 4).Value) + Val(dt.Rows(k)("PositiveAmt").ToString)
                End Select

                MATAdjustment = dt.Rows(k)("NegativeAdjustment").ToString
                Select Case MATAdjustment
                    Case "Amount withdrawn from reserve or provisions if credited to Profit and Loss account"
                        SheetView7.Cells(12, 4).Value = Val(SheetView7.Cells(12, 4).Value) + Val(dt.Rows(k)("NegativeAmt").ToString)
                    Case "Income exempt under sections 10, 11 or 12 [exempt income excludes income exempt u/s 10(38)]"
                        SheetView7.Cells(13, 4).Value = Val(SheetView7.Cells(13, 4).Value) + Val(dt.Rows(k)("NegativeAmt").ToString)
                    Case "Amount withdrawn from revaluation reserve and credited to profit and loss account to the extent it does not exceed the amount of depreciation attributable to revaluation of asset"
                        SheetView7.Cells(14, 4).Value = Val(SheetView7.Cells(14, 4).Value) + Val(dt.Rows(k)("NegativeAmt").ToString)
                    Case "Loss brought forward or unabsorbed depreciation whichever is less"
                        SheetView7.Cells(15, 4).Value = Val(SheetView7.Cells(15, 4).Value) + Val(dt.Rows(k)("NegativeAmt").ToString)
                    Case "Profit of sick industrial company till net worth is equal to or exceeds accumulated losses"
                        SheetView7.Cells(16, 4).Value = Val(SheetView7.Cells(16, 4).Value) + Val(dt.Rows(k)("NegativeAmt").ToString)
                    ' The negative side follows the same catch-all rule, with unmatched text
                    ' accumulating in row 17.
                    Case Else
                        SheetView7.Cells(17, 4).Value = Val(SheetView7.Cells(17, 4).Value) + Val(dt.Rows(k)("NegativeAmt").ToString)
                End Select
            Next
        Else
            ' With no stored adjustments, values come from column 5 of the profit-and-loss sheet.
            ' Row 127 goes to row 0. A negative row 126 is moved, sign flipped, into row 17 while
            ' row 125 alone goes to row 2; otherwise rows 125 and 126 are added into row 2. For
            ' example, 1000 and -200 give row 2 = 1000 and row 17 = 200, while 1000 and 300 give
            ' row 2 = 1300. This branch does not reset the other adjustment cells.
            SheetView7.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(127, 5).Value)
            If Val(sprPLAccount_Sheet1.Cells(126, 5).Value) < 0 Then
                SheetView7.Cells(17, 4).Value = -Val(sprPLAccount_Sheet1.Cells(126, 5).Value)
                SheetView7.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(125, 5).Value)
            Else
                SheetView7.Cells(2, 4).Value = Val(sprPLAccount_Sheet1.Cells(125, 5).Value) + Val(sprPLAccount_Sheet1.Cells(126, 5).Value)
            End If
        End If
        ' Called directly with Nothing for sender and arguments once every adjustment cell is
        ' written, so it must stay after both branches above.
        sprMAT_Change(Nothing, Nothing)

        'MATC Calculation
        Dim dt2 As New DataTable
        Dim AmtRem As Long
        ' Rows are sorted by CreditAY. For these "yyyy-yy" labels text order is year order, so the
        ' loop below reaches earlier years first.
        strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' Order by CreditAY"
        dt2 = GetTable(strsql)

        ' When a 2015-16 row exists, its two tax figures go to the text boxes and their difference
        ' decides which side holds the excess. For example, TaxTaxableIncome 120 and TaxBookProfit
        ' 100 give 20 in txtAmtOfTaxWithCred and 0 in row 9 column 2; 100 and 130 give 0 and 30;
        ' equal figures give 0 on both. The loop below also writes row 9 column 2 when it reaches
        ' this same 2015-16 row.
        If dt2.Select("CreditAY='2015-16'").Length > 0 Then
            ' IsDBNull turns a null field into 0 before Val. DataTable.Select is re-run for each
            ' lookup, and only its first match is used.
            txtTaxUs115JBCurrAssYr.Text = Val(IIf(IsDBNull(dt2.Select("CreditAY='2015-16'")(0)("TaxBookProfit")), 0, dt2.Select("CreditAY='2015-16'")(0)("TaxBookProfit")))
            txtTaxOthProvCurrAssYr.Text = Val(IIf(IsDBNull(dt2.Select("CreditAY='2015-16'")(0)("TaxTaxableIncome")), 0, dt2.Select("CreditAY='2015-16'")(0)("TaxTaxableIncome")))

            If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
                txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
                sprMATC_Sheet1.Cells(9, 2).Value = 0
            Else
                txtAmtOfTaxWithCred.Text = 0
                sprMATC_Sheet1.Cells(9, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
            End If
        End If


        Dim Row As Integer
        ' Only AmtAvailable lives outside the loop. The remaining set-off is reloaded from each
        ' row's own Setoff field before it is spread.
        AmtAvailable = 0
        For Row = 0 To dt2.Rows.Count - 1
            Dim strCreditAY As String
            Dim k1 As Integer


            Dim a1 As Long
            strCreditAY = dt2.Rows(Row)("CreditAY").ToString
            ' Each credit year owns one row of sprMATC_Sheet1, from 2006-07 at row 0 up to 2015-16
            ' at row 9, and its AmountCredit goes to column 2 of that row. A CreditAY not listed
            ' here is passed over without writing anything.
            Select Case strCreditAY
                Case "2006-07"
                    sprMATC_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                    ' The first year has no earlier rows, so its Setoff is written straight into
                    ' its own column 3.
                    sprMATC_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                Case "2007-08"
                    sprMATC_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                    AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                    ' For each later year the Setoff is spread over the rows of the years before
                    ' it, in row order. Each row whose column 4 is positive takes up to that
                    ' amount, added to its column 3, until nothing remains. Column 4 is only read
                    ' here.
                    For k1 = 0 To 0
                        If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                            AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                            If AmtAvailable > AmtRem Then
                                sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                AmtRem = 0
                            Else
                                sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                AmtRem = AmtRem - AmtAvailable
                            End If
                        End If

                    Next
                Case "2008-09"
                    sprMATC_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                    AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                    For k1 = 0 To 1
                        If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                            AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                            If AmtAvailable > AmtRem Then
                                sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                AmtRem = 0
                            Else
                                sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                AmtRem = AmtRem - AmtAvailable
                            End If
                        End If
                    Next
                    Case "2009-10"
                        sprMATC_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        ' For example, a Setoff of 500 with column 4 at 300, 0 and 400 in rows 0
                        ' to 2 works out as follows. Row 0 takes 300, leaving 200; row 1 is
                        ' skipped; row 2 takes the remaining 200. Once the remainder is 0, later
                        ' rows still pass the check but add 0. When the amounts are equal, the
                        ' else branch also leaves 0.
                        For k1 = 0 To 2
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > AmtRem Then
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                    AmtRem = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                    AmtRem = AmtRem - AmtAvailable
                                End If
                            End If
                        Next
                    Case "2010-11"
                        sprMATC_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        For k1 = 0 To 3
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > AmtRem Then
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                    AmtRem = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                    AmtRem = AmtRem - AmtAvailable
                                End If
                            End If
                        Next
                    Case "2011-12"
                        sprMATC_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        For k1 = 0 To 4
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > AmtRem Then
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                    AmtRem = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                    AmtRem = AmtRem - AmtAvailable
                                End If
                            End If
                        Next
                    Case "2012-13"
                        sprMATC_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        For k1 = 0 To 5
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > AmtRem Then
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                    AmtRem = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                    AmtRem = AmtRem - AmtAvailable
                                End If
                            End If
                        Next
                    Case "2013-14"
                        sprMATC_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        For k1 = 0 To 6
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > AmtRem Then
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                    AmtRem = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                    AmtRem = AmtRem - AmtAvailable
                                End If
                            End If
                        Next
                    Case "2014-15"
                        sprMATC_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        AmtRem = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        For k1 = 0 To 7
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > AmtRem Then
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtRem
                                    AmtRem = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 3).Value = Val(sprMATC_Sheet1.Cells(k1, 3).Value) + AmtAvailable
                                    AmtRem = AmtRem - AmtAvailable
                                End If
                            End If
                        Next
                    ' The 2015-16 set-off is spread over rows 0 to 8 the same way, but with its
                    ' own counter a1 and into column 5. This keeps it apart from the column 3
                    ' totals built for the earlier years.
                    Case "2015-16"
                        sprMATC_Sheet1.Cells(9, 2).Value = Val(IIf(IsDBNull(dt2.Rows(Row)("AmountCredit")), 0, dt2.Rows(Row)("AmountCredit")))
                        a1 = Val(IIf(IsDBNull(dt2.Rows(Row)("Setoff")), 0, dt2.Rows(Row)("Setoff")))
                        For k1 = 0 To 8
                            If Val(sprMATC_Sheet1.Cells(k1, 4).Value) > 0 Then
                                AmtAvailable = Val(sprMATC_Sheet1.Cells(k1, 4).Value)
                                If AmtAvailable > a1 Then
                                    sprMATC_Sheet1.Cells(k1, 5).Value = Val(sprMATC_Sheet1.Cells(k1, 5).Value) + a1
                                    a1 = 0
                                Else
                                    sprMATC_Sheet1.Cells(k1, 5).Value = Val(sprMATC_Sheet1.Cells(k1, 5).Value) + AmtAvailable
                                    a1 = a1 - AmtAvailable
                                End If
                            End If
                        Next
            End Select
        Next
        ' Run only after every credit row is placed, again with Nothing for both arguments.
        sprMATC_Change(Nothing, Nothing)

        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.ToString.Replace("'", "''") & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        ' Only the first general-info row is read. With no row, the three boxes keep their current
        ' text.
        If dt1.Rows.Count > 0 Then
            'Profit and Loss A/c has been prepared in schedule VI to the Companies Act, 1956*
            If IIf(IsDBNull(dt1.Rows(0)("PLAcntPrepSchedVICompAct")), "", dt1.Rows(0)("PLAcntPrepSchedVICompAct")) = True Then
                cboPLAcntPrepSchedVICompAct.Text = "Yes"
            Else
                cboPLAcntPrepSchedVICompAct.Text = "No"
            End If
            'Profit and Loss A/c has been prepared in accordance with Part II of Schedule III of
            'the Companies Act, 2013*
            If IIf(IsDBNull(dt1.Rows(0)("PLAcctFlg")), "", dt1.Rows(0)("PLAcctFlg")) = True Then
                cboPLAcctFlg.Text = "Yes"
            Else
                cboPLAcctFlg.Text = "No"
            End If
            'Profit and Loss A/c prepared as per Accounting Standard AS 26**
            If IIf(IsDBNull(dt1.Rows(0)("PLAcntPrepAsperAGM")), "", dt1.Rows(0)("PLAcntPrepAsperAGM")) = True Then
                cboPLAcntPrepAsperAGM.Text = "Yes"
            Else
                cboPLAcntPrepAsperAGM.Text = "No"
            End If
        End If

' This is the normal exit point and also the label the error handler resumes to.
L40:
        Exit Sub
L41:
        ' The label passed here names the form and method in the log, and ReportErrors follows
        ' before control resumes at L40.
        ClsError.LogError("frmITR6 - FillMATCITR6FromComputation")
        ClsError.ReportErrors()
        Resume L40
    End Sub

End Class
