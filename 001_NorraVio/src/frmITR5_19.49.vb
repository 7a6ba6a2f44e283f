' Fills the AMT credit schedule and the AMT schedule of the ITR5 form from computation data.
' Credit rows for the assessee and year are read ordered by CreditAY and written into fixed sheet
' rows, one row per assessment year from row 7 onwards. Each year's set-off is spread over the
' balances of earlier years, oldest first. Deduction and surcharge figures are then copied from
' the general-info table, and the sheets' change handlers are invoked directly to recompute their
' totals.
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

#Region "Fill Attachments Schedule AMTC JF to ITR5"
    ''' <summary>
    ''' Reads the shared module-level strsql, dt1, dtTaxDetails, intAssesseeNo and strAY.
    ''' dtTaxDetails must hold at least one row, or the TaxCredit check below throws before anything
    ''' is filled.
    ''' </summary>
    Private Sub FillAMTCITR5FromComputation()
        Dim i As Integer
        Dim dtAMTC As New DataTable
        ' The credit part is skipped when TaxCredit is zero, negative or non-numeric, because Val
        ' turns text that is not a number into 0. The general-info part after End If runs in every
        ' case.
        If Val(dtTaxDetails.Rows(0)("TaxCredit").ToString) > 0 Then
            ' Doubling single quotes in strAY keeps the year a valid SQL string literal. Ordering
            ' by CreditAY makes the loop below handle the oldest year first, which the set-off
            ' spreading relies on.
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' Order by CreditAY"

            dtAMTC = Connect.GetTable(strsql)
            If dtAMTC.Select("CreditAY='2019-120'").Length > 0 Then
                'C and D
                sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dtAMTC.Select("CreditAY='2019-20'")(0)("TaxBookProfit")), 0, dtAMTC.Select("CreditAY='2019-20'")(0)("TaxBookProfit")))
                sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dtAMTC.Select("CreditAY='2019-20'")(0)("TaxTaxableIncome")), 0, dtAMTC.Select("CreditAY='2019-20'")(0)("TaxTaxableIncome")))
                'E
                If Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(0, 5).Value)
                    'O
                    sprSchAMTC_Sheet1.Cells(13, 1).Value = 0
                Else
                    'O
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC_Sheet1.Cells(13, 1).Value = Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(1, 5).Value)
                End If
            End If
            ' intDiff carries the set-off still to be placed across the k loop of one year. Each
            ' case reloads it from that row's Setoff.
            Dim intDiff As Long = 0
            Dim intBalance As Long
            For i = 0 To dtAMTC.Rows.Count - 1
                Select Case dtAMTC.Rows(i)("CreditAY").ToString
                    Case "2012-13"
                        ' Row 7 is the oldest year, so its own set-off is written directly, with
                        ' no earlier balances to draw on.
                        sprSchAMTC_Sheet1.Cells(7, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(dtAMTC.Rows(i)("Setoff").ToString)
                    Case "2013-14"
                        sprSchAMTC_Sheet1.Cells(8, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        intDiff = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        ' The balance in column 3 is read as it stands at this point, since
                        ' sprSchAMTC_Change runs only after the loop. Here the whole set-off is
                        ' added when the balance exceeds it, otherwise only the balance is added.
                        If Val(sprSchAMTC_Sheet1.Cells(7, 3).Value) > 0 Then
                            intBalance = Val(sprSchAMTC_Sheet1.Cells(7, 3).Value)
                            If intBalance > intDiff Then
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + intDiff
                            Else
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + intBalance
                            End If
                        End If
                    Case "2014-15"
                        sprSchAMTC_Sheet1.Cells(9, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        intDiff = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        ' Spreads the set-off over earlier rows with positive balances. Example:
                        ' set-off 500 with balances 300 and 400 adds 300 to row 7 (intDiff becomes
                        ' 200), then 200 to row 8 (intDiff becomes 0). An equal balance takes the
                        ' Else branch and also leaves intDiff at 0.
                        For k = 7 To 8
                            If Val(sprSchAMTC_Sheet1.Cells(k, 3).Value) > 0 Then
                                intBalance = Val(sprSchAMTC_Sheet1.Cells(k, 3).Value)
                                If intBalance > intDiff Then
                                    ' After intDiff reaches 0, later rows with a balance still
                                    ' take this branch and have 0 added, so their column 2 stays
                                    ' unchanged.
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intDiff
                                    intDiff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intBalance
                                    intDiff = intDiff - intBalance
                                End If
                            End If
                        Next
                    Case "2015-16"
                        sprSchAMTC_Sheet1.Cells(10, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        intDiff = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        ' Same oldest-first spreading, widened by one row to cover every earlier
                        ' year.
                        For k = 7 To 9
                            If Val(sprSchAMTC_Sheet1.Cells(k, 3).Value) > 0 Then
                                intBalance = Val(sprSchAMTC_Sheet1.Cells(k, 3).Value)
                                If intBalance > intDiff Then
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intDiff
                                    intDiff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intBalance
                                    intDiff = intDiff - intBalance
                                End If
                            End If
                        Next
                    Case "2016-17"
                        sprSchAMTC_Sheet1.Cells(11, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        intDiff = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        For k = 7 To 10
                            If Val(sprSchAMTC_Sheet1.Cells(k, 3).Value) > 0 Then
                                intBalance = Val(sprSchAMTC_Sheet1.Cells(k, 3).Value)
                                If intBalance > intDiff Then
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intDiff
                                    intDiff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intBalance
                                    intDiff = intDiff - intBalance
                                End If
                            End If
                        Next
                    Case "2017-18"
                        sprSchAMTC_Sheet1.Cells(12, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        intDiff = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        For k = 7 To 11
                            If Val(sprSchAMTC_Sheet1.Cells(k, 3).Value) > 0 Then
                                intBalance = Val(sprSchAMTC_Sheet1.Cells(k, 3).Value)
                                If intBalance > intDiff Then
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intDiff
                                    intDiff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intBalance
                                    intDiff = intDiff - intBalance
                                End If
                            End If
                        Next
                    Case "2018-19"
                        ' Row 13 is the cell the book-profit comparison may already have filled. A
                        ' 2018-19 row replaces that value with its AmountCredit.
                        sprSchAMTC_Sheet1.Cells(13, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        intDiff = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        For k = 7 To 12
                            If Val(sprSchAMTC_Sheet1.Cells(k, 3).Value) > 0 Then
                                intBalance = Val(sprSchAMTC_Sheet1.Cells(k, 3).Value)
                                If intBalance > intDiff Then
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intDiff
                                    intDiff = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(k, 2).Value = Val(sprSchAMTC_Sheet1.Cells(k, 2).Value) + intBalance
                                    intDiff = intDiff - intBalance
                                End If
                            End If
                        Next
                    ' The current year's set-off goes into column 4 instead of column 2, over rows
                    ' 7 to 13, with its own counter so intDiff is not touched.
                    Case "2019-20"
                        sprSchAMTC_Sheet1.Cells(14, 1).Value = Val(dtAMTC.Rows(i)("AmountCredit").ToString)
                        Dim intDifference As Long = Val(dtAMTC.Rows(i)("Setoff").ToString)
                        'C to G
                        For k = 7 To 13
                            'C
                            If Val(sprSchAMTC_Sheet1.Cells(k, 3).Value) > 0 Then
                                'M
                                intBalance = Val(sprSchAMTC_Sheet1.Cells(k, 3).Value)
                                If intBalance > intDifference Then
                                    sprSchAMTC_Sheet1.Cells(k, 4).Value = Val(sprSchAMTC_Sheet1.Cells(k, 4).Value) + intDifference
                                    intDifference = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(k, 4).Value = Val(sprSchAMTC_Sheet1.Cells(k, 4).Value) + intBalance
                                    intDifference = intDifference - intBalance
                                End If
                            End If
                        Next
                End Select
            Next
        End If
        ' Recomputes the credit sheet once the loaded figures are in place. The handler must
        ' accept Nothing for both sender and event arguments.
        sprSchAMTC_Change(Nothing, Nothing)

        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Each row overwrites the same cells, so with several rows the last one wins. With no
        ' rows, the cells and txtDeemedSurcharge keep their earlier values.
        For intM = 0 To dt1.Rows.Count - 1

            sprSCHAMT_Sheet1.Cells(2, 3).Value = Val(dt1.Rows(intM)("DeductionChapVI").ToString)
            sprSCHAMT_Sheet1.Cells(3, 3).Value = Val(dt1.Rows(intM)("Deduction10A").ToString)
            sprSCHAMT_Sheet1.Cells(4, 3).Value = Val(dt1.Rows(intM)("Deduction35AD").ToString)
            ' Val yields a number, which is converted to text for the box. A non-numeric
            ' CoSurcharge shows as 0.
            txtDeemedSurcharge.Text = Val(dt1.Rows(intM)("CoSurcharge").ToString)

        Next
        ' The AMT sheet is recalculated after its deduction cells are filled.
        sprSCHAMT_Change(Nothing, Nothing)
        ' The credit sheet is recalculated a second time, last, so it runs with the AMT sheet's
        ' figures already refreshed.
        sprSchAMTC_Change(Nothing, Nothing)

    End Sub

#End Region

End Class
