' Loads saved figures from the database into FarPoint spreadsheet grids on this form for the ITR-4
' return. One routine lists the description and amount rows stored under a given header for the
' current assessee and financial year. The other fills the AMT and AMTC schedule sheets: it reads
' per-year credit rows and carries set-off amounts across the year rows, then copies deduction
' totals and calls the AMT sheet's change handler. Both routines build their SQL in the shared
' strsql field and read through Connect.GetTable.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub FillsprPL1Details(ByVal strPLDetails As String, ByVal sprSpreadSheet As FarPoint.Win.Spread.SheetView)
        Dim r As Integer
        Dim dt1Display As DataTable
        ' Wipes only the cell data of every row and column, so stale rows from a previous header
        ' do not remain when the new result has fewer rows.
        sprSpreadSheet.ClearRange(0, 0, sprSpreadSheet.RowCount, sprSpreadSheet.ColumnCount, True)

        strsql = "Select * From FinAmountDetails " & _
        "Where AssesseeNo='" & intAssesseeNo & "' AND FY='" & strFY.ToString.Replace("'", "''") & "' AND Header='" & strPLDetails.ToString.Replace("'", "''") & "'"

        dt1Display = Connect.GetTable(strsql)
        For r = 0 To dt1Display.Rows.Count - 1
            ' Grows the sheet one row at a time so there is always one spare row below the last
            ' filled row; for example, 3 rows of data in a 3-row sheet leave the sheet at 4 rows.
            If r >= sprSpreadSheet.Rows.Count - 1 Then sprSpreadSheet.Rows.Count += 1
            sprSpreadSheet.Cells(r, 0).Text = IIf(IsDBNull(dt1Display.Rows(r).Item("Discription").ToString), "", dt1Display.Rows(r).Item("Discription").ToString)
            ' A null amount becomes an empty cell, not zero.
            sprSpreadSheet.Cells(r, 1).Value = IIf(IsDBNull(dt1Display.Rows(r).Item("Amount")), "", dt1Display.Rows(r).Item("Amount"))
        Next
    End Sub

    Private Sub FillAMTCITR4FromComputation()
        ' On any runtime error, control jumps to L3, which logs it and leaves the routine without
        ' finishing the remaining steps.
        On Error GoTo L3
        Dim dt2 As New DataTable
        Dim i As Integer
        Dim intLoss As Long
        Dim intProfit As Long
        Dim intProfit2 As Long
        Dim intcell As Integer
        Dim strCreditAY As String

        ' The credit schedule is filled only when the tax-credit figure is positive; a null, zero
        ' or negative figure skips straight to the deduction section.
        If Val(IIf(IsDBNull(dtTaxDetails.Rows(0)("TaxCredit").ToString), 0, Val(dtTaxDetails.Rows(0)("TaxCredit").ToString))) > 0 Then
            strsql = "Select * FROM TaxCredit115JAACreditLapsed WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & Replace(strAY, "'", "''") & "' Order by CreditAY"
            dt2 = Connect.GetTable(strsql)
            ' When book profit exceeds taxable income, the difference goes to row 9, column 1; for
            ' example, book 100 and taxable 70 give 0 in row 2, column 5 and 30 in row 9, column
            ' 1.
            If dt2.Select("CreditAY=" & "'" & "2015-16" & "'").Length > 0 Then
                sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(IIf(IsDBNull(dt2.Select("CreditAY=" & "'" & "2015-16" & "'")(0).Item("TaxBookProfit")), 0, dt2.Select("CreditAY=" & "'" & "2015-16" & "'")(0).Item("TaxBookProfit")))
                sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(IIf(IsDBNull(dt2.Select("CreditAY=" & "'" & "2015-16" & "'")(0).Item("TaxTaxableIncome")), 0, dt2.Select("CreditAY=" & "'" & "2015-16" & "'")(0).Item("TaxTaxableIncome")))
                If Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) > Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) Then
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = Val(sprSchAMTC_Sheet1.Cells(1, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(0, 5).Value)
                    sprSchAMTC_Sheet1.Cells(9, 1).Value = 0
                Else
                    sprSchAMTC_Sheet1.Cells(2, 5).Value = 0
                    sprSchAMTC_Sheet1.Cells(9, 1).Value = Val(sprSchAMTC_Sheet1.Cells(0, 5).Value) - Val(sprSchAMTC_Sheet1.Cells(1, 5).Value)
                End If
            End If

            intProfit2 = 0
            ' Rows arrive ordered by CreditAY, so earlier years are written before later ones read
            ' their balances.
            For i = 0 To dt2.Rows.Count - 1
                strCreditAY = dt2.Rows(i).Item("CreditAY").ToString
                Select Case strCreditAY
                    Case "2013-14"
                        sprSchAMTC_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dt2.Rows(i).Item("AmountCredit")), 0, dt2.Rows(i).Item("AmountCredit")))
                        sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt2.Rows(i).Item("Setoff")), 0, dt2.Rows(i).Item("Setoff")))

                    Case "2014-15"
                        sprSchAMTC_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dt2.Rows(i).Item("AmountCredit")), 0, dt2.Rows(i).Item("AmountCredit")))
                        ' The 2014-15 set-off is applied to the 2013-14 row, adding at most that
                        ' row's column-3 balance to its column 2.
                        intProfit2 = CLng(Val(IIf(IsDBNull(dt2.Rows(i).Item("Setoff")), 0, dt2.Rows(i).Item("Setoff"))))
                        If Val(sprSchAMTC_Sheet1.Cells(7, 3).Value) > 0 Then
                            intLoss = Val(sprSchAMTC_Sheet1.Cells(7, 3).Value)
                            If intLoss > intProfit2 Then
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + intProfit2
                            Else
                                sprSchAMTC_Sheet1.Cells(7, 2).Value = Val(sprSchAMTC_Sheet1.Cells(7, 2).Value) + intLoss
                            End If
                        End If

                    Case "2015-16"
                        ' This overwrites any row 9, column 1 value set by the book-profit
                        ' comparison above.
                        sprSchAMTC_Sheet1.Cells(9, 1).Value = Val(IIf(IsDBNull(dt2.Rows(i).Item("AmountCredit")), 0, dt2.Rows(i).Item("AmountCredit")))
                        intProfit = CLng(Val(IIf(IsDBNull(dt2.Rows(i).Item("Setoff")), 0, dt2.Rows(i).Item("Setoff"))))
                        ' Spreads the 2015-16 set-off over rows 7 and then 8, capped by each row's
                        ' column-3 balance. For example, a set-off of 50 with balances of 30 and
                        ' 40 adds 30 to row 7 and 20 to row 8.
                        For intcell = 7 To 8
                            If Val(sprSchAMTC_Sheet1.Cells(intcell, 3).Value) > 0 Then
                                intLoss = Val(sprSchAMTC_Sheet1.Cells(intcell, 3).Value)
                                If intLoss > intProfit Then
                                    sprSchAMTC_Sheet1.Cells(intcell, 4).Value = Val(sprSchAMTC_Sheet1.Cells(intcell, 4).Value) + intProfit
                                    intProfit = 0
                                Else
                                    sprSchAMTC_Sheet1.Cells(intcell, 4).Value = Val(sprSchAMTC_Sheet1.Cells(intcell, 4).Value) + intLoss
                                    intProfit = intProfit - intLoss
                                End If
                            End If
                        Next
                End Select
            Next
        End If

        strsql = "SELECT * FROM AOPCoTrustGenInfo WHERE AssesseeNo = " & intAssesseeNo & " AND AY = '" & Replace(strAY, "'", "''") & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            ' Every matching row overwrites the same three cells, so the last row returned wins; a
            ' null deduction is shown as 0.
            For intM = 0 To dt1.Rows.Count - 1
                sprSCHAMT_Sheet1.Cells(2, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("DeductionChapVI")), 0, dt1.Rows(intM).Item("DeductionChapVI").ToString)
                sprSCHAMT_Sheet1.Cells(3, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction10A")), 0, dt1.Rows(intM).Item("Deduction10A").ToString)
                sprSCHAMT_Sheet1.Cells(4, 3).Value = IIf(IsDBNull(dt1.Rows(intM).Item("Deduction35AD")), 0, dt1.Rows(intM).Item("Deduction35AD").ToString)
            Next
        End If

        ' The AMT sheet's change handler is run directly, with no sender or event arguments, after
        ' its deduction cells are filled.
        sprSCHAMT_Change(Nothing, Nothing)
L2:
        Exit Sub
L3:
        ClsError.LogError("frmITR4 - FillAMTCITR4FromComputation")
        ClsError.ReportErrors()
        ' After an error is reported, execution resumes at L2 and exits.
        Resume L2
    End Sub

End Class
