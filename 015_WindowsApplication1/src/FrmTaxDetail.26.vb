' Event handlers for the tax detail form. Edits to a column of the 115JAA credit grid are
' recomputed, and unused credit is carried into the next column. Other handlers open the
' fund-utilisation form for the current assessment year, rebuild tax and interest when the AOP
' maximum-marginal-rate option changes, load self-assessment payments from challan records and
' save the notes box to the Remarks table. The shared fields intAssesseeNo and strAY key every
' query, StrSql holds each statement before it runs, and blnFormLoad stops recalculation while the
' form is loading.
Imports Syncfusion.DocIO.DLS
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS.XML
Imports Syncfusion.Pdf

Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds a credit grid in which each column after column 0 is one period, reading rows 2, 3
    ''' and 7 and filling rows 4, 5, 6, 8 and 9. Row 5 is row 4 plus the previous column's row 8, so
    ''' columns must be computed left to right.
    ''' </summary>
    Private Sub sprTaxCredit115JAA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTaxCredit115JAA.Change
        If e.Column = 0 Then Exit Sub
        Dim dblAmtOfNewEmp, dblApplSupportPerc, dblqtrEligAmt, dblTotalEligibleCreditQtrwise As Double
        Dim intCol As Integer
        ' Refreshes row 5 in every filled column from the current row 4 and row 8 values before
        ' the edited column is recalculated.
        For intCol = 1 To sprTaxCredit115JAA_Sheet1.NonEmptyColumnCount - 1
            If intCol = 1 Then
                sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value
            Else
                sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = Val(sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value) + Val(sprTaxCredit115JAA_Sheet1.Cells(8, intCol - 1).Value)
            End If
        Next

        ' An edit to row 5 is not recalculated here, because row 5 is derived.
        If e.Row <> 5 Then
            dblAmtOfNewEmp = Val(sprTaxCredit115JAA_Sheet1.Cells(2, e.Column).Value)

            dblApplSupportPerc = Val(sprTaxCredit115JAA_Sheet1.Cells(3, e.Column).Value)

            dblqtrEligAmt = Val(sprTaxCredit115JAA_Sheet1.Cells(7, e.Column).Value)

            ' Row 4 is row 2 minus row 3, floored at zero: 100 and 150 give 0, while 150 and 100
            ' give 50.
            sprTaxCredit115JAA_Sheet1.Cells(4, e.Column).Value = IIf(dblAmtOfNewEmp > dblApplSupportPerc, dblAmtOfNewEmp - dblApplSupportPerc, 0)

            If intCol = 1 Then
                sprTaxCredit115JAA_Sheet1.Cells(5, e.Column).Value = sprTaxCredit115JAA_Sheet1.Cells(4, e.Column).Value
            Else
                sprTaxCredit115JAA_Sheet1.Cells(5, e.Column).Value = Val(sprTaxCredit115JAA_Sheet1.Cells(4, e.Column).Value) + Val(sprTaxCredit115JAA_Sheet1.Cells(8, e.Column - 1).Value)
            End If

            dblTotalEligibleCreditQtrwise = Val(sprTaxCredit115JAA_Sheet1.Cells(5, e.Column).Value)
            ' When auto-calc is off and the user typed into row 6 directly, the typed value is
            ' kept. Otherwise row 6 is overwritten below.
            If e.Row = 6 And chk115JAAAutoCalc.Checked = False Then

            Else
                ' Row 6 is the smaller of row 3 minus row 2 and row 5, with the first floored at
                ' zero. For example, 150, 100 and a row 5 of 80 give 50, but a row 5 of 30 gives
                ' 30.
                sprTaxCredit115JAA_Sheet1.Cells(6, e.Column).Value = IIf((dblApplSupportPerc - dblAmtOfNewEmp < dblTotalEligibleCreditQtrwise), IIf(dblApplSupportPerc - dblAmtOfNewEmp < 0, 0, dblApplSupportPerc - dblAmtOfNewEmp), dblTotalEligibleCreditQtrwise)
            End If

            Dim dblQtrWise As Double

            dblQtrWise = Val(sprTaxCredit115JAA_Sheet1.Cells(6, e.Column).Value)

            ' Row 8, the amount carried forward, is row 5 minus row 6 minus row 7, floored at
            ' zero: 80 - 50 - 10 gives 20.
            sprTaxCredit115JAA_Sheet1.Cells(8, e.Column).Value = IIf(dblTotalEligibleCreditQtrwise - dblQtrWise - dblqtrEligAmt > 0, dblTotalEligibleCreditQtrwise - dblQtrWise - dblqtrEligAmt, 0)

            ' Row 9 is the larger of row 2 and row 3 minus row 6: 100 against 150 - 50 gives 100.
            sprTaxCredit115JAA_Sheet1.Cells(9, e.Column).Value = IIf(dblAmtOfNewEmp > (dblApplSupportPerc - dblQtrWise), dblAmtOfNewEmp, (dblApplSupportPerc - dblQtrWise))


            ' A change to any column except the last alters its row 8, so every later column is
            ' redone in order.
            If e.Column <> sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                For intCol = 1 To sprTaxCredit115JAA_Sheet1.NonEmptyColumnCount - 1
                    If intCol = 1 Then
                        sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value
                    Else
                        sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = Val(sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value) + Val(sprTaxCredit115JAA_Sheet1.Cells(8, intCol - 1).Value)
                    End If
                Next
                ' Later columns always get a computed row 6, whatever the auto-calc setting,
                ' because their row 5 has changed.
                For intCol = e.Column + 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
                    dblAmtOfNewEmp = Val(sprTaxCredit115JAA_Sheet1.Cells(2, intCol).Value)

                    dblApplSupportPerc = Val(sprTaxCredit115JAA_Sheet1.Cells(3, intCol).Value)

                    dblqtrEligAmt = Val(sprTaxCredit115JAA_Sheet1.Cells(7, intCol).Value)

                    sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value = IIf(dblAmtOfNewEmp > dblApplSupportPerc, dblAmtOfNewEmp - dblApplSupportPerc, 0)

                    If intCol = 1 Then
                        sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value
                    Else
                        sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value = Val(sprTaxCredit115JAA_Sheet1.Cells(4, intCol).Value) + Val(sprTaxCredit115JAA_Sheet1.Cells(8, intCol - 1).Value)
                    End If

                    dblTotalEligibleCreditQtrwise = Val(sprTaxCredit115JAA_Sheet1.Cells(5, intCol).Value)

                    sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value = IIf((dblApplSupportPerc - dblAmtOfNewEmp < dblTotalEligibleCreditQtrwise), IIf(dblApplSupportPerc - dblAmtOfNewEmp < 0, 0, dblApplSupportPerc - dblAmtOfNewEmp), dblTotalEligibleCreditQtrwise)

                    dblQtrWise = Val(sprTaxCredit115JAA_Sheet1.Cells(6, intCol).Value)

                    sprTaxCredit115JAA_Sheet1.Cells(8, intCol).Value = IIf(dblTotalEligibleCreditQtrwise - dblQtrWise - dblqtrEligAmt > 0, dblTotalEligibleCreditQtrwise - dblQtrWise - dblqtrEligAmt, 0)

                    sprTaxCredit115JAA_Sheet1.Cells(9, intCol).Value = IIf(dblAmtOfNewEmp > (dblApplSupportPerc - dblQtrWise), dblAmtOfNewEmp, (dblApplSupportPerc - dblQtrWise))


                Next
            End If
        End If
    End Sub


    Private Sub sprTaxCredit115JAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTaxCredit115JAA.MouseDown

        ' Records this grid in the form-level activeSpread field, so code that reads that field
        ' works on this grid.
        activeSpread = sprTaxCredit115JAA
    End Sub

    Private Sub txtTaxCredit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxCredit.TextChanged
        ' In a single-line If, both colon-separated calls belong to the Then branch, so neither
        ' runs while the form is loading.
        If blnFormLoad = False Then ReCalculateTaxDetails() : CalculateTaxPayable()

    End Sub

    Private Sub btnUtilisationFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilisationFund.Click

        ' Assessment years are fixed "YYYY-YY" strings, so string comparison follows year order.
        ' Cases are tested from the newest down and the first match wins: "2021-22" falls to the
        ' 2020-21 form, and anything before "2020-21" goes to the base form.
        Select Case strAY
            Case Is >= "2026-27"
                frmUtilizationOfFund26.Show()
                frmUtilizationOfFund26.BringToFront()
            Case Is >= "2025-26"
                frmUtilizationOfFund25.Show()
                frmUtilizationOfFund25.BringToFront()
            Case Is >= "2024-25"
                frmUtilizationOfFund24.Show()
                frmUtilizationOfFund24.BringToFront()
            Case Is >= "2023-24"
                frmUtilizationOfFund23.Show()
                frmUtilizationOfFund23.BringToFront()
            Case Is >= "2022-23"
                frmUtilizationOfFund22.Show()
                frmUtilizationOfFund22.BringToFront()

            Case Is >= "2020-21"
                frmUtilizationOfFund20.Show()
                frmUtilizationOfFund20.BringToFront()

            Case Else
                frmUtilizationOfFund.Show()
                frmUtilizationOfFund.BringToFront()
        End Select

    End Sub

    Private Sub chkAOPMaxMarginalRate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAOPMaxMarginalRate.CheckedChanged
        ' The surcharge is cleared before the load check, so this happens even when the box is set
        ' during form load.
        dblSC = 0
        txtSC.Text = CStr(0)

        If blnFormLoad = True Then Exit Sub
        If chkAOPMaxMarginalRate.Checked Then
            ' When checked, the whole income is treated as maximum-marginal income, rounded for
            ' display but kept unrounded in dblMaxMarginalIncome.
            txtMaxMarginalIncome.Text = Math.Round(dblIncome)
            dblMaxMarginalIncome = dblIncome
        Else
            txtMaxMarginalIncome.Text = ""
            dblMaxMarginalIncome = 0
            dblMaxMarginalTax = 0
        End If

        ' Setting RowCount to 0 and then 2 drops every 234B row and leaves two blank ones, and the
        ' 234B total goes back to zero to match.
        spr234BDetails_Sheet1.RowCount = 0
        spr234BDetails_Sheet1.RowCount = 2
        txt234B.Text = CStr(0)

        ' Zeroes columns 1, 5 and 6 of every filled advance-tax row so the interest routines below
        ' rebuild them.
        For sheetViewRow As Short = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            sprAdvanceTax_Sheet1.Cells(sheetViewRow, 1).Value = 0
            sprAdvanceTax_Sheet1.Cells(sheetViewRow, 5).Value = 0
            sprAdvanceTax_Sheet1.Cells(sheetViewRow, 6).Value = 0

        Next

        ' Runs twice in a row, so the second pass starts from the figures the first pass produced.
        ' The interest routines then run after it in this fixed sequence.
        ReCalculateTaxDetails()
        ReCalculateTaxDetails()

        CalculateInterest234C()
        CalculateAdvTaxSheetTotal()
        CalculateInterest234B()
        CalculateInterest234A()
        CalculateInterest234F()


    End Sub
    Private Sub picSI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSI.Click

        frmEncloser.Show()
        frmEncloser.BringToFront()
    End Sub

    Private Sub btnSAFrillFromChallan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSAFillFromChallan.Click
        Dim Rs As DataTable
        Dim intLoopCounter As Short

        ' Clears the self-assessment grid and total first, so repeated clicks replace the rows
        ' instead of appending to them.
        sprSATax_Sheet1.RowCount = 0
        sprSATax_Sheet1.RowCount = 2
        txtSAPaid.Text = CStr(0)
        StrSql = "select DateOfPayment,Total,BankName,BSRCode,ChallanSrNo" & _
                 " from Challan where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & _
                 "' and ChallanNo='280'and TypeOfPayment='300'"

        Rs = Connect.GetTable(StrSql)
        For intLoopCounter = 0 To Rs.Rows.Count - 1
            ' Adds a row once the index reaches the last row, which keeps one blank row at the
            ' end. With RowCount 2, index 1 grows the grid to 3.
            If intLoopCounter >= sprSATax_Sheet1.RowCount - 1 Then sprSATax_Sheet1.RowCount += 1
            sprSATax_Sheet1.Cells(intLoopCounter, 0).Text = Rs.Rows(intLoopCounter).Item("BankName").ToString
            sprSATax_Sheet1.Cells(intLoopCounter, 1).Text = Rs.Rows(intLoopCounter).Item("BSRCode").ToString
            ' The payment date is written only when the stored value parses as a date, so the cell
            ' is otherwise left empty.
            If IsDate(Rs.Rows(intLoopCounter).Item("DateOfPayment").ToString) = True Then sprSATax_Sheet1.Cells(intLoopCounter, 2).Text = Rs.Rows(intLoopCounter).Item("DateOfPayment").ToString
            sprSATax_Sheet1.Cells(intLoopCounter, 3).Text = Rs.Rows(intLoopCounter).Item("ChallanSrNo").ToString
            sprSATax_Sheet1.Cells(intLoopCounter, 4).Text = Val(Rs.Rows(intLoopCounter).Item("Total").ToString)

            ' Keeps a running total of the amounts in column 4; non-numeric text counts as 0
            ' through Val.
            txtSAPaid.Text = Val(txtSAPaid.Text) + Val(sprSATax_Sheet1.Cells(intLoopCounter, 4).Value)


        Next
        Rs.Dispose()
        ' Flags the tax details as changed after the grid has been refilled.
        blnTaxDetailsItemChanged = True
    End Sub

    Private Sub txtNotes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.GotFocus
        ' Enlarges the notes box while it has focus, and LostFocus shrinks it back to one line.
        txtNotes.Size = New System.Drawing.Point(556, 56)

    End Sub

    Private Sub txtNotes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.Leave
        Dim Res As Short
        ' Single quotes are doubled so the notes can sit inside the SQL string literals below.
        Dim strNotes As String = Replace(txtNotes.Text, "'", "''")
        StrSql = "Select count(*) from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Res = Val(Connect.GetSqlvalue(StrSql, Nothing).ToString)
        ' An update is used only when exactly one Remarks row exists. With none or with
        ' duplicates, the rows are deleted and a single new row is inserted, leaving one row per
        ' assessee and year.
        If Res = 1 Then
            StrSql = "Update Remarks set Notes='" & strNotes & "' where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
        Else
            StrSql = "Delete from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Connect.RunSql(StrSql)
            StrSql = "Insert into Remarks (AssesseeNo,AY,Notes)" & _
                                  "values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & strNotes & "')"
            Connect.RunSql(StrSql)
        End If

    End Sub

    Private Sub txtNotes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.LostFocus
        txtNotes.Size = New System.Drawing.Point(556, 21)

    End Sub
End Class
