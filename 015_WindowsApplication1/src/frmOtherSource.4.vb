' Works out the accrual year and the yearly accrued interest for each NSC row in the sprAINSC
' grid, toggles a common-expenses panel, and stores the grid rows in the AINSC table. Each
' calculation branches on which of three issue modes is chosen: rdobothVIIandIXissue, rdoIXIssue,
' or neither. In the first mode, the column 0 text of each row decides the year limit instead.
' CalcAINSC reads row columns 1–3, writes the rate into column 5 and returns whole-rupee interest.
' The save button copies txtNSCAccruedInt into the current sprOthIncome row, recalculates taxable
' income, and then replaces the stored AINSC rows.
Imports System.Data.Odbc
Imports BriteRex.API21
Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns how many full years have passed from the purchase date before the assessment year
    ''' starts, capped at 11 for IX rows and 7 otherwise. Example: purchase 15/06/2015 and
    ''' dtAYBeginDate 01/04/2018. At i=1 and i=2, 14/06/2016 and 14/06/2017 fall before 31/03/2018.
    ''' At i=3, 14/06/2018 passes, so the result is 2.
    ''' </summary>
    Private Function CalcYrOfAccrualOfNSC(dtNSCPurchaseDt As Date) As Byte

        ' Sets the shared dtAYBeginDate to 1 April of strAYLeft, and every year comparison below
        ' is measured against it.
        dtAYBeginDate = DateValue("01/04/" & strAYLeft)
        CalcYrOfAccrualOfNSC = 0
        Dim i As Short
        If rdobothVIIandIXissue.Checked = True Then
            ' NonEmptyRowCount - 1 gives the last filled index, so an empty grid skips the loop
            ' and the function returns 0.
            Dim intNoOfRows As Short = sprAINSC_Sheet1.NonEmptyRowCount - 1
            Dim intNoOfRow As Short
            ' Every row tests the same purchase date and only changes the limit. The first row
            ' whose loop finds a match ends the function; otherwise the last row's cap is kept.
            For intNoOfRow = 0 To intNoOfRows
                If sprAINSC_Sheet1.Cells(intNoOfRow, 0).Text = "IX Issue" Then
                    For i = 1 To 11
                        ' Both sides are shifted back one day, so an anniversary that falls
                        ' exactly on 1 April counts as reached.
                        If DateAdd("yyyy", i, DateAdd("d", -1, dtNSCPurchaseDt)) >= DateAdd("d", -1, dtAYBeginDate) Then
                            CalcYrOfAccrualOfNSC = i - 1
                            Exit Function
                        End If
                    Next i
                    CalcYrOfAccrualOfNSC = 11
                Else
                    For i = 1 To 7
                        If DateAdd("yyyy", i, DateAdd("d", -1, dtNSCPurchaseDt)) >= DateAdd("d", -1, dtAYBeginDate) Then
                            CalcYrOfAccrualOfNSC = i - 1
                            Exit Function
                        End If
                    Next i
                    CalcYrOfAccrualOfNSC = 7
                End If
            Next

        Else
            If rdoIXIssue.Checked = True Then
                For i = 1 To 11
                    If DateAdd("yyyy", i, DateAdd("d", -1, dtNSCPurchaseDt)) >= DateAdd("d", -1, dtAYBeginDate) Then
                        CalcYrOfAccrualOfNSC = i - 1
                        Exit Function
                    End If
                Next i
                CalcYrOfAccrualOfNSC = 11
            Else
                For i = 1 To 7
                    If DateAdd("yyyy", i, DateAdd("d", -1, dtNSCPurchaseDt)) >= DateAdd("d", -1, dtAYBeginDate) Then
                        CalcYrOfAccrualOfNSC = i - 1
                        Exit Function
                    End If
                Next i
                CalcYrOfAccrualOfNSC = 7

            End If
        End If
    End Function

    ''' <summary>
    ''' Returns one row's interest for its accrual year as P(1+r)^n − P(1+r)^(n−1), with P in column
    ''' 2 and n in column 3. Example: P=1000, r=8, n=2 gives 166.4 − 80 = 86.4, which CLng turns
    ''' into 86. If no branch reaches Exit Function, the default result 0 is returned.
    ''' </summary>
    Private Function CalcAINSC(Row As Long) As Long
        Dim dblAINSC, dblIntTillYr, dblIntTillPrevYr As Double

        If rdobothVIIandIXissue.Checked = True Then
            ' In combined mode, the text "VIII Issue" chooses the 5-year limit, and any other text
            ' chooses the 10-year limit.
            If sprAINSC_Sheet1.Cells(Row, 0).Text = "VIII Issue" Then
                ' A year outside 0..5 is reset to 0 in the grid, and the function returns 0
                ' without working out a rate.
                If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) > 5 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                ElseIf Val(sprAINSC_Sheet1.Cells(Row, 3).Value) < 0 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                Else
                    ' dblNSCIntRate is read right after this call, both for column 5 and for the
                    ' formula, so the call has to come first.
                    CalcAINSCIntRate(Row)
                    sprAINSC_Sheet1.Cells(Row, 5).Value = dblNSCIntRate
                    dblIntTillYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    ' For n below 2, dblIntTillPrevYr stays 0, so year 1 gives P·r/100. For
                    ' example, 1000 at 8% gives 80.
                    If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) >= 2 Then
                        dblIntTillPrevYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ (Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - 1) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    End If
                    dblAINSC = dblIntTillYr - dblIntTillPrevYr
                    ' A purchase dated before 1999 with year 6 is given a flat 22.4% of the amount
                    ' in place of the compound difference. For example, 1000 gives 224.
                    If CDate(sprAINSC_Sheet1.Cells(Row, 1).Text) < DateValue("01/01/1999") And Val(sprAINSC_Sheet1.Cells(Row, 3).Value) = 6 Then
                        dblAINSC = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) / 100 * 22.4
                    End If
                    CalcAINSC = CLng(dblAINSC)
                    Exit Function
                End If
            Else
                If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) > 10 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                ElseIf Val(sprAINSC_Sheet1.Cells(Row, 3).Value) < 0 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                ElseIf IsDate(sprAINSC_Sheet1.Cells(Row, 1).Text) Then
                    CalcAINSCIntRate(Row)
                    sprAINSC_Sheet1.Cells(Row, 5).Value = dblNSCIntRate
                    dblIntTillYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) >= 2 Then
                        dblIntTillPrevYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ (Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - 1) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    End If
                    dblAINSC = dblIntTillYr - dblIntTillPrevYr
                    If CDate(sprAINSC_Sheet1.Cells(Row, 1).Text) < DateValue("01/01/1999") And Val(sprAINSC_Sheet1.Cells(Row, 3).Value) = 6 Then
                        dblAINSC = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) / 100 * 22.4
                    End If
                    CalcAINSC = CLng(dblAINSC)
                    Exit Function
                End If
            End If
        Else
            If rdoIXIssue.Checked = True Then
                If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) > 10 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                ElseIf Val(sprAINSC_Sheet1.Cells(Row, 3).Value) < 0 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                ElseIf IsDate(sprAINSC_Sheet1.Cells(Row, 1).Text) Then
                    CalcAINSCIntRate(Row)
                    sprAINSC_Sheet1.Cells(Row, 5).Value = dblNSCIntRate
                    dblIntTillYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) >= 2 Then
                        dblIntTillPrevYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ (Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - 1) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    End If
                    dblAINSC = dblIntTillYr - dblIntTillPrevYr
                    If CDate(sprAINSC_Sheet1.Cells(Row, 1).Text) < DateValue("01/01/1999") And Val(sprAINSC_Sheet1.Cells(Row, 3).Value) = 6 Then
                        dblAINSC = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) / 100 * 22.4
                    End If
                    CalcAINSC = CLng(dblAINSC)
                    Exit Function
                End If
            Else
                If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) > 5 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                ElseIf Val(sprAINSC_Sheet1.Cells(Row, 3).Value) < 0 Then
                    sprAINSC_Sheet1.Cells(Row, 3).Value = 0
                Else
                    CalcAINSCIntRate(Row)
                    sprAINSC_Sheet1.Cells(Row, 5).Value = dblNSCIntRate
                    dblIntTillYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    If Val(sprAINSC_Sheet1.Cells(Row, 3).Value) >= 2 Then
                        dblIntTillPrevYr = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) * (1 + dblNSCIntRate / 100) ^ (Val(sprAINSC_Sheet1.Cells(Row, 3).Value) - 1) - Val(sprAINSC_Sheet1.Cells(Row, 2).Value)
                    End If
                    dblAINSC = dblIntTillYr - dblIntTillPrevYr
                    ' Here the date is checked only after the rate has already been written to
                    ' column 5, so an undated row keeps its rate but returns 0.
                    If IsDate(sprAINSC_Sheet1.Cells(Row, 1).Text) Then
                        If CDate(sprAINSC_Sheet1.Cells(Row, 1).Text) < DateValue("01/01/1999") And Val(sprAINSC_Sheet1.Cells(Row, 3).Value) = 6 Then
                            dblAINSC = Val(sprAINSC_Sheet1.Cells(Row, 2).Value) / 100 * 22.4
                        End If
                        CalcAINSC = CLng(dblAINSC)
                        Exit Function
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' The button text decides which way the toggle goes: "&gt;&gt;" opens the expenses panel and
    ''' "&lt;&lt;" closes it and totals it.
    ''' </summary>
    Private Sub btnCommonExpenses_Click(sender As Object, e As EventArgs) Handles btnCommonExpenses.Click
        If btnCommonExpenses.Text = ">>" Then
            btnCommonExpenses.Text = "<<"
            grbExpenses.Size = New System.Drawing.Point(553, 200)
            grbExpenses.Location = New System.Drawing.Point(494, 262)
            grbExpenses.Visible = True
            grbExpenses.BringToFront()
            sprOthIncomeCommonExpences.Focus()
            ' Activating the cell at index NonEmptyRowCount places the cursor on the first free
            ' row below the entries.
            sprOthIncomeCommonExpences_Sheet1.SetActiveCell(sprOthIncomeCommonExpences_Sheet1.NonEmptyRowCount, 0)
            ' This is an ordinal string comparison. It orders years correctly only because every
            ' value has the same "YYYY-YY" shape.
            If strAY >= "2019-20" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                grbExpenses.Text = "Expenses Details (Not available in ITR-1 and ITR-4)"
            End If
        Else
            btnCommonExpenses.Text = ">>"
            grbExpenses.Visible = False
            ' The textbox is reset before the loop, so the total is rebuilt from column 1 and not
            ' added onto an old value.
            txtOthIncomeCommonExpences.Text = 0
            Dim k As Integer
            For k = 0 To sprOthIncomeCommonExpences_Sheet1.NonEmptyRowCount - 1
                txtOthIncomeCommonExpences.Text = Val(txtOthIncomeCommonExpences.Text) + Val(sprOthIncomeCommonExpences_Sheet1.Cells(k, 1).Value)
            Next

            ' Taxable income is recalculated only after the new expense total is in place.
            CalcTaxableIncome()
        End If
    End Sub

    Private Sub btnAINSCSave_Click(sender As Object, e As EventArgs) Handles btnAINSCSave.Click
        grbAINSC.Visible = False
        ' The accrued interest goes into column 2 as text and into column 5 as a value of the
        ' selected sprOthIncome row. Both are set before CalcTaxableIncome reads the grid.
        sprOthIncome_Sheet1.Cells(intRowNo, 2).Text = Val(txtNSCAccruedInt.Text)
        sprOthIncome_Sheet1.Cells(intRowNo, 5).Value = Val(txtNSCAccruedInt.Text)
        CalcTaxableIncome()
        SaveAINSC()
    End Sub


    ''' <summary>
    ''' Replaces the stored set with the current grid by deleting first and then inserting. Any
    ''' runtime error jumps to Line1, is logged and reported, and then Resume Line2 leaves the sub.
    ''' </summary>
    Private Sub SaveAINSC()
        On Error GoTo Line1
        Dim DT_table As New DataTable
        Dim DR_row As DataRow

        ' The delete is filtered by intMinorNo, while the new rows get MinorNo "1" or "0" from
        ' blnMinor.
        StrSql = "Delete from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo='" & intMinorNo.ToString & "'"
        RunSql(StrSql)

        ' After the delete this query returns no rows. It gives DT_table the columns NewRow needs
        ' and is passed again to UpdateDataSet.
        StrSql = "Select * from AINSC where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'and MinorNo='" & intMinorNo.ToString & "'"
        DT_table = GetTable(StrSql)

        Dim k As Integer
        ' Each filled grid row becomes one new record. An empty grid leaves nothing stored for
        ' this assessee, AY and minor.
        For k = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            DR_row = DT_table.NewRow
            DR_row("AssesseeNo") = intAssesseeNo.ToString
            DR_row("AY") = strAY.ToString
            If blnMinor = True Then
                DR_row("MinorNo") = "1"
            Else
                DR_row("MinorNo") = "0"
            End If

            DR_row("NSCType") = sprAINSC_Sheet1.Cells(k, 0).Text
            DR_row("NSCPurchaseDate") = sprAINSC_Sheet1.Cells(k, 1).Text
            DR_row("NSCPurchaseAmt") = Val(sprAINSC_Sheet1.Cells(k, 2).Value)
            DR_row("YearOfAccrual") = Val(sprAINSC_Sheet1.Cells(k, 3).Value)
            DR_row("NSCAccruedInt") = Val(sprAINSC_Sheet1.Cells(k, 4).Value)
            DR_row("NSCRate") = Val(sprAINSC_Sheet1.Cells(k, 5).Value)

            ' NSCIssue stores the chosen mode as 98 for combined, 9 for IX and 8 otherwise.
            If rdobothVIIandIXissue.Checked = True Then
                DR_row("NSCIssue") = 98
            Else
                If rdoIXIssue.Checked = True Then
                    DR_row("NSCIssue") = 9
                Else
                    DR_row("NSCIssue") = 8
                End If

            End If
            DT_table.Rows.Add(DR_row)
        Next
        UpdateDataSet(StrSql, DT_table)
Line2:
        Exit Sub
Line1:
        ClsError.LogError("frmOtherSource - SaveAINSC()")
        ClsError.ReportErrors()
        Resume Line2

    End Sub

End Class
