' Keeps the deduction form's loss grids, carry-forward text boxes and brought-forward set-off
' cells in step as the user edits them, and builds the deduction part of a report before
' previewing it. Edits to the current-loss grids and loss text boxes either recompute totals or
' lock and unlock grid columns. The two auto set-off check boxes either run the set-off routines
' or reset their results. The computation button rebuilds every Sec 7 row of strReportTable from
' the Deduction, Investment80CCE and Donation tables, through SQL Server or MySQL depending on
' blnIsMySql, and then opens the statement preview. Module-level state such as strAY,
' intAssesseeNo, strAssesseeStatus and activeSpread is read throughout.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the new-regime carry-forward boxes in two stages. Each box is first seeded from its
    ''' matching loss box, then columns 2, 3 and 4 of grid rows 0 to 13 are added to it. For
    ''' example, txtHPLoss1 = 1000 plus column 2 values summing to 300 gives txtHPLossCF1 = 1300.
    ''' The text boxes themselves serve as accumulators and are re-parsed with Val on each pass.
    ''' </summary>
    Private Sub CalculateTotalLoss_NewRegime()
        ' On any runtime error the boxes keep whatever partial sums were already written, and
        ' control goes to L1.
        On Error GoTo L1
        txtHPLossCF1.Text = Val(txtHPLoss1.Text)
        txtBussLossCF1.Text = Val(txtBussLoss1.Text)
        txtOtherLossCF1.Text = Val(txtOtherLoss1.Text)

        ' Gross total income is not seeded from a text box, so it starts at zero and comes only
        ' from column 5 of the grid.
        txtGrossTotalIncome1.Text = 0
        For intRow As Int16 = 0 To 13
            ' Val yields 0 for a blank or non-numeric cell, so such cells add nothing to the sums.
            txtHPLossCF1.Text = Val(txtHPLossCF1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(intRow, 2).Value)
            txtBussLossCF1.Text = Val(txtBussLossCF1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(intRow, 3).Value)
            txtOtherLossCF1.Text = Val(txtOtherLossCF1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(intRow, 4).Value)
            txtGrossTotalIncome1.Text = Val(txtGrossTotalIncome1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(intRow, 5).Value)
        Next
L0:     Exit Sub
' Logs and reports the error, then resumes at L0 so the sub exits normally.
L1:     ClsError.LogError("frmDeduction - CalculateTotalLoss()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Any cell edit in the new-regime grid recomputes all four totals.
    ''' </summary>
    Private Sub sprCurrLossesNewRegime_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrLossesNewRegime.Change
        CalculateTotalLoss_NewRegime()
    End Sub

    ''' <summary>
    ''' A zero, blank or non-numeric loss (Val gives 0 for all three) locks column 2 of the
    ''' current-loss grid, so nothing can be entered there. Any other value unlocks it.
    ''' </summary>
    Private Sub txtHPLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPLoss.TextChanged
        If Val(txtHPLoss.Text) = 0 Then
            sprCurrLosses_Sheet1.Columns(2).Locked = True
        Else
            sprCurrLosses_Sheet1.Columns(2).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the loss box above, applied to column 3 of the current-loss grid.
    ''' </summary>
    Private Sub txtBussLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBussLoss.TextChanged
        If Val(txtBussLoss.Text) = 0 Then
            sprCurrLosses_Sheet1.Columns(3).Locked = True
        Else
            sprCurrLosses_Sheet1.Columns(3).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule again, applied to column 4 of the current-loss grid.
    ''' </summary>
    Private Sub txtOtherLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherLoss.TextChanged
        If Val(txtOtherLoss.Text) = 0 Then
            sprCurrLosses_Sheet1.Columns(4).Locked = True
        Else
            sprCurrLosses_Sheet1.Columns(4).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' When checked, it runs the current-loss set-off and then the totals. When unchecked, it
    ''' clears the set-off block and copies column 5 back into the previous-loss sheet. The
    ''' new-regime block at the end runs in either case.
    ''' </summary>
    Private Sub chkAutoCurrSetoff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCurrSetoff.CheckedChanged
        If chkAutoCurrSetoff.Checked = True Then
            Call DisplayAndSetOffCurrLoss()
            CalculateTotalLoss()
        Else
            ' Clears values only in the block that starts at row 1, column 2 and spans ten rows by
            ' three columns (rows 1 to 10, columns 2 to 4).
            sprCurrLosses_Sheet1.ClearRange(1, 2, 10, 3, True)
            For intRow As Integer = 1 To 13
                ' The rows are offset by one: current-loss row 1 feeds previous set-off row 0, and
                ' so on up to row 13, which feeds row 12.
                sprPrevLossSetOff_Sheet1.Cells(intRow - 1, 1).Value = sprCurrLosses_Sheet1.Cells(intRow, 5).Value
            Next
        End If
        ' strAY is compared as a string, so "2022-23" passes and "2020-21" does not. Only
        ' Individual or HUF status runs the new-regime set-off.
        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
            Call DisplayAndSetOffCurrLoss_NewRegime()
            CalculateTotalLoss_NewRegime()
        End If
    End Sub

    Private Sub chkAutoBFSetOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoBFSetOff.CheckedChanged
        Call AutoBFSetOff()
    End Sub

    ''' <summary>
    ''' Runs the brought-forward set-off when the box is checked. It first zeroes the previous
    ''' results, then sets off the eligible rows, then hands the remaining balance to
    ''' DepreciationLossSetoff.
    ''' </summary>
    Private Sub AutoBFSetOff()
        Dim dblBal As Double

        If chkAutoBFSetOff.Checked = True Then
            ' Clears column 10 of rows 2 to 18 of the brought-forward grid before any row is set
            ' off again.
            For intRowNo As Integer = 2 To 18
                sprBfLosses_Sheet1.Cells(intRowNo, 10).Value = 0
            Next

            'Initialise
            For intRowNo As Integer = 0 To 12
                ' Resets columns 2, 6 and 7 of previous set-off rows 0 to 12, so that results from
                ' an earlier run are not added to.
                sprPrevLossSetOff_Sheet1.Cells(intRowNo, 2).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(intRowNo, 6).Value = 0
                sprPrevLossSetOff_Sheet1.Cells(intRowNo, 7).Value = 0
            Next

            ' Rows are visited in this fixed order, not in row order: 3, 4, 5, 11, 12, 18, 8, 9,
            ' 10, 17, 13, 14. Each row is passed to SetOffBfLosses only when its column 9 value is
            ' above zero.
            If (sprBfLosses_Sheet1.Cells(3, 9).Value > 0) Then
                Call SetOffBfLosses(3)
            End If
            If (sprBfLosses_Sheet1.Cells(4, 9).Value > 0) Then
                Call SetOffBfLosses(4)
            End If
            If (sprBfLosses_Sheet1.Cells(5, 9).Value > 0) Then
                Call SetOffBfLosses(5)
            End If
            If (sprBfLosses_Sheet1.Cells(11, 9).Value > 0) Then
                Call SetOffBfLosses(11)
            End If
            If (sprBfLosses_Sheet1.Cells(12, 9).Value > 0) Then
                Call SetOffBfLosses(12)
            End If
            If (sprBfLosses_Sheet1.Cells(18, 9).Value > 0) Then
                Call SetOffBfLosses(18)
            End If
            If (sprBfLosses_Sheet1.Cells(8, 9).Value > 0) Then
                Call SetOffBfLosses(8)
            End If
            If (sprBfLosses_Sheet1.Cells(9, 9).Value > 0) Then
                Call SetOffBfLosses(9)
            End If
            If (sprBfLosses_Sheet1.Cells(10, 9).Value > 0) Then
                Call SetOffBfLosses(10)
            End If
            If (sprBfLosses_Sheet1.Cells(17, 9).Value > 0) Then
                Call SetOffBfLosses(17)
            End If
            If (sprBfLosses_Sheet1.Cells(13, 9).Value > 0) Then
                Call SetOffBfLosses(13)
            End If
            If (sprBfLosses_Sheet1.Cells(14, 9).Value > 0) Then
                Call SetOffBfLosses(14)
            End If

            ' The balance is the sum of column 1 minus column 2 over the non-empty rows. For
            ' example, rows (5000, 2000) and (1000, 1000) give 3000.
            dblBal = 0
            For Loop1 As Short = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
                dblBal = dblBal + Val(sprPrevLossSetOff_Sheet1.Cells(Loop1, 1).Value) - Val(sprPrevLossSetOff_Sheet1.Cells(Loop1, 2).Value)
            Next
            Call DepreciationLossSetoff(dblBal)

            ' Columns 2 to 4 end up unlocked whether or not auto set-off is checked.
            sprPrevLossSetOff_Sheet1.Columns(2).Locked = False
            sprPrevLossSetOff_Sheet1.Columns(3).Locked = False
            sprPrevLossSetOff_Sheet1.Columns(4).Locked = False
        Else
            sprPrevLossSetOff_Sheet1.Columns(2).Locked = False
            sprPrevLossSetOff_Sheet1.Columns(3).Locked = False
            sprPrevLossSetOff_Sheet1.Columns(4).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Copies edits in the previous set-off sheet into column 10 of the brought-forward grid. Only
    ''' column 5 (rows 0, 1, 2 and 9) and columns 6 and 7 (rows 6 and 7) lead to any writes.
    ''' </summary>
    Private Sub sprPrevLossSetOff_Sheet1_CellChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprPrevLossSetOff_Sheet1.CellChanged
        On Error GoTo L3

        ' A row or column of -1 marks an event that is not tied to a single cell, so it is
        ' ignored.
        If e.Row = -1 Or e.Column = -1 Then
            Exit Sub
        End If
        On Error GoTo L3
        Dim decBFSTCGA As Double
        Dim decBFLTCG20 As Double
        Dim decBFOther As Double
        Dim decCurrSTCGA As Double
        Dim decCurrSTCGB As Double
        Dim decCurrLTCG20 As Double

        Select Case e.Column

            Case 5
                Select Case e.Row
                    Case 0
                        ' Row 0 is copied only when brought-forward row 3 holds a positive column
                        ' 9 value; otherwise the target cell is set to 0.
                        sprBfLosses_Sheet1.Cells(3, 10).Value = If(Val(sprBfLosses_Sheet1.Cells(3, 9).Value) > 0, Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 2).Value), 0)
                    Case 1
                        ' Row 1 starts from its own column 2 value. The check below can then raise
                        ' it.
                        sprBfLosses_Sheet1.Cells(5, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 2).Value)

                        decCurrSTCGA = Val(sprBfLosses_Sheet1.Cells(5, 9).Value)
                        decCurrSTCGB = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)
                        decBFSTCGA = Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value)
                        ' When column 2 of row 2 exceeds brought-forward row 4's column 9, the
                        ' rounded excess is added. For example, 400 + (1500 − 1000) gives 900.
                        If decBFSTCGA > decCurrSTCGB Then
                            sprBfLosses_Sheet1.Cells(5, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(1, 2).Value) + Math.Round(decBFSTCGA - decCurrSTCGB)
                        End If

                    Case 2
                        decBFLTCG20 = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, e.Column).Value)
                        decCurrLTCG20 = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)
                        ' Writes the smaller of row 2's column 2 and brought-forward row 4's
                        ' column 9. For example, 1500 against 1000 writes 1000.
                        If Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value) > decCurrLTCG20 Then
                            sprBfLosses_Sheet1.Cells(4, 10).Value = decCurrLTCG20
                        Else
                            sprBfLosses_Sheet1.Cells(4, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value)
                        End If

                    Case 8
                        decBFOther = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, e.Column).Value)

                    Case 9
                        ' Row 9's column 2 goes to brought-forward row 13.
                        sprBfLosses_Sheet1.Cells(13, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(9, 2).Value)
                End Select

            Case 6, 7
                If e.Row = 6 Or e.Row = 7 Then
                    ' For rows 6 and 7, column 2 holds the sum of columns 6 and 7. For example,
                    ' 200 and 300 give 500.
                    sprPrevLossSetOff_Sheet1.Cells(e.Row, 2).Value = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 6).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 7).Value)
                End If

        End Select
L2:     Exit Sub
L3:     ClsError.LogError("frmDeduction - sprPrevLossSetOff_Sheet1_CellChanged")
        ClsError.ReportErrors()
        Resume L2
    End Sub

    ''' <summary>
    ''' The net business figure is the carry-forward amount less depreciation and capital. For
    ''' example, 10000 − 2000 − 1000 gives 7000.
    ''' </summary>
    Private Sub txtBussLossCF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTotalBuss.Text = Val(txtBussLossCF.Text) - Val(txtDep.Text) - Val(txtCapital.Text)

    End Sub

    ''' <summary>
    ''' Same net business figure, followed by a full loss total recompute.
    ''' </summary>
    Private Sub txtDep_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtTotalBuss.Text = Val(txtBussLossCF.Text) - Val(txtDep.Text) - Val(txtCapital.Text)
        CalculateTotalLoss()
    End Sub

    ''' <summary>
    ''' Same as the depreciation handler, run when the capital amount changes.
    ''' </summary>
    Private Sub txtCapital_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtTotalBuss.Text = Val(txtBussLossCF.Text) - Val(txtDep.Text) - Val(txtCapital.Text)
        CalculateTotalLoss()
    End Sub

    ''' <summary>
    ''' Rebuilds the Sec 7 rows of the report table from the assessee's deduction rows for the
    ''' current AY, saves them, and opens the statement of income preview. The SQL Server and MySQL
    ''' branches differ only in their command type and connection, so any change must be made in
    ''' both.
    ''' </summary>
    Private Sub TsbComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbComputation.Click

        On Error GoTo L1

        If blnIsMySql = False Then

            Dim cmd As SqlCommand
            Dim objdatatblDedReport, objdatatbldeduction As New DataTable
            Dim objdrRow As DataRow
            Dim StrsqlTDSReport As String

            ' Existing Sec 7 rows are deleted first, so the rebuilt rows replace earlier output
            ' instead of adding to it.
            StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 ;"
            cmd = New SqlCommand(StrSql, cnTPIT)
            cmd.ExecuteNonQuery()

            StrsqlTDSReport = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 ;"
            objdatatblDedReport.Clear()
            ' After the delete, this select returns no rows but still supplies the column layout
            ' used for the new rows.
            objdatatblDedReport = GetTable(StrsqlTDSReport)

            StrSql = "select * from Deduction where AssesseeNo='" _
                             & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"

            objdatatbldeduction = GetTable(StrSql)

            Dim totalInv As Double

            For intRow As Integer = 0 To objdatatbldeduction.Rows.Count - 1
                ' Each deduction row adds one block of report lines: an itemised list for 80CCE, a
                ' per-donation list for 80G, and a single line for every other section.
                Select Case objdatatbldeduction.Rows(intRow)("Deduction")
                    Case "80CCE"
                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "• Investments and Deposits u/s 80C"
                        objdatatblDedReport.Rows.Add(objdrRow)

                        Dim objdatatblInv80C As New DataTable
                        StrSql = "select * from Investment80CCE where AssesseeNo='" _
                                 & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        objdatatblInv80C = GetTable(StrSql)


                        For introw1 As Integer = 0 To objdatatblInv80C.Rows.Count - 1
                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Description") = objdatatblInv80C.Rows(introw1)("InvestmentDesc")

                            ' Each detail line shows the deduction row's InvestmentAmt in Col1,
                            ' next to the investment's own description.
                            objdrRow.Item("Col1") = objdatatbldeduction.Rows(intRow)("InvestmentAmt")
                            ' The underline goes only on the last detail line, and only when there
                            ' are two or more.
                            If objdatatblInv80C.Rows.Count > 1 And introw1 = objdatatblInv80C.Rows.Count - 1 Then
                                objdrRow.Item("Und1") = "__________________"
                            End If
                            objdatatblDedReport.Rows.Add(objdrRow)
                            totalInv += objdatatbldeduction.Rows(intRow)("InvestmentAmt")
                        Next

                        ' A subtotal line is added only for two or more detail lines and carries
                        ' the running totalInv.
                        If objdatatblInv80C.Rows.Count > 1 Then
                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Col1") = totalInv
                            objdatatblDedReport.Rows.Add(objdrRow)
                        End If


                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "• u/s 80CCE - Aggregate amount of deduction"
                        ' The aggregate line puts the deduction row's DeductibleAmt in Col2, one
                        ' column right of the detail amounts.
                        objdrRow.Item("Col2") = objdatatbldeduction.Rows(intRow)("DeductibleAmt")
                        objdatatblDedReport.Rows.Add(objdrRow)

                    Case "80G"

                        Dim objdatatblDonation As New DataTable

                        StrSql = "select * from Donation where AssesseeNo='" _
                                 & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"

                        objdatatblDonation = GetTable(StrSql)

                        Dim totalInv80G As Double

                        For introw1 As Integer = 0 To objdatatblDonation.Rows.Count - 1

                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            ' The description joins the donation text with its qualifying amount;
                            ' Col1 holds the deduction row's DonationDeductibleAmt.
                            objdrRow.Item("Description") = "u/s 80G " & objdatatblDonation.Rows(introw1)("strDonation") & "(Donation Rs.)" & objdatatblDonation.Rows(introw1)("DonationQulifyAmt")
                            objdrRow.Item("Col1") = objdatatbldeduction.Rows(intRow)("DonationDeductibleAmt")
                            If objdatatblDonation.Rows.Count > 1 And introw1 = objdatatblDonation.Rows.Count - 1 Then
                                objdrRow.Item("Und1") = "__________________"
                            End If
                            objdatatblDedReport.Rows.Add(objdrRow)
                            totalInv80G += objdatatbldeduction.Rows(intRow)("DonationDeductibleAmt")
                        Next

                        ' As with 80CCE, a subtotal line appears only when there are two or more
                        ' donation lines.
                        If objdatatblDonation.Rows.Count > 1 Then
                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Col1") = totalInv80G
                            objdatatblDedReport.Rows.Add(objdrRow)
                        End If

                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "• u/s 80G - Aggregate amount of deduction"
                        objdrRow.Item("Col2") = objdatatbldeduction.Rows(intRow)("DeductibleAmt")
                        objdatatblDedReport.Rows.Add(objdrRow)

                    Case Else
                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        ' Any other section becomes one line, with the gross amount in Col2 and
                        ' the deductible amount in Col3.
                        objdrRow.Item("Description") = "u/s " & objdatatbldeduction.Rows(intRow)("Deduction").ToString & " - " & objdatatbldeduction.Rows(intRow)("strDeduction").ToString
                        objdrRow.Item("Col2") = objdatatbldeduction.Rows(intRow)("DedGrossAmt")
                        objdrRow.Item("Col3") = objdatatbldeduction.Rows(intRow)("DeductibleAmt")
                        objdatatblDedReport.Rows.Add(objdrRow)
                End Select

            Next

            ' Writes the built rows back through the same select text that loaded the layout, then
            ' opens the preview.
            Call UpdateDataSet(StrsqlTDSReport, objdatatblDedReport)
            Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewStatementOfIncome)

        Else


            ' MySQL path; it mirrors the SQL Server branch above step for step, using cnTPITMysql.
            Dim cmd As MySqlCommand
            Dim objdatatblDedReport, objdatatbldeduction As New DataTable
            Dim objdrRow As DataRow
            Dim StrsqlTDSReport As String

            ' Same delete-then-reload of Sec 7 as the SQL Server branch.
            StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 ;"
            cmd = New MySqlCommand(StrSql, cnTPITMysql)
            cmd.ExecuteNonQuery()

            StrsqlTDSReport = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 ;"
            objdatatblDedReport.Clear()
            objdatatblDedReport = GetTable(StrsqlTDSReport)

            StrSql = "select * from Deduction where AssesseeNo='" _
                             & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"

            objdatatbldeduction = GetTable(StrSql)

            Dim totalInv As Double

            For intRow As Integer = 0 To objdatatbldeduction.Rows.Count - 1
                ' Same three-way split by section as the SQL Server branch.
                Select Case objdatatbldeduction.Rows(intRow)("Deduction")
                    Case "80CCE"
                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "• Investments and Deposits u/s 80C"
                        objdatatblDedReport.Rows.Add(objdrRow)

                        Dim objdatatblInv80C As New DataTable
                        StrSql = "select * from Investment80CCE where AssesseeNo='" _
                                 & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                        objdatatblInv80C = GetTable(StrSql)


                        For introw1 As Integer = 0 To objdatatblInv80C.Rows.Count - 1
                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Description") = objdatatblInv80C.Rows(introw1)("InvestmentDesc")

                            objdrRow.Item("Col1") = objdatatbldeduction.Rows(intRow)("InvestmentAmt")
                            ' Underline only on the last of two or more investment lines.
                            If objdatatblInv80C.Rows.Count > 1 And introw1 = objdatatblInv80C.Rows.Count - 1 Then
                                objdrRow.Item("Und1") = "__________________"
                            End If
                            objdatatblDedReport.Rows.Add(objdrRow)
                            totalInv += objdatatbldeduction.Rows(intRow)("InvestmentAmt")
                        Next

                        If objdatatblInv80C.Rows.Count > 1 Then
                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Col1") = totalInv
                            objdatatblDedReport.Rows.Add(objdrRow)
                        End If


                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "• u/s 80CCE - Aggregate amount of deduction"
                        objdrRow.Item("Col2") = objdatatbldeduction.Rows(intRow)("DeductibleAmt")
                        objdatatblDedReport.Rows.Add(objdrRow)

                    Case "80G"

                        Dim objdatatblDonation As New DataTable

                        StrSql = "select * from Donation where AssesseeNo='" _
                                 & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"

                        objdatatblDonation = GetTable(StrSql)

                        Dim totalInv80G As Double

                        For introw1 As Integer = 0 To objdatatblDonation.Rows.Count - 1

                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Description") = "u/s 80G " & objdatatblDonation.Rows(introw1)("strDonation") & "(Donation Rs.)" & objdatatblDonation.Rows(introw1)("DonationQulifyAmt")
                            objdrRow.Item("Col1") = objdatatbldeduction.Rows(intRow)("DonationDeductibleAmt")
                            ' Underline only on the last of two or more donation lines.
                            If objdatatblDonation.Rows.Count > 1 And introw1 = objdatatblDonation.Rows.Count - 1 Then
                                objdrRow.Item("Und1") = "__________________"
                            End If
                            objdatatblDedReport.Rows.Add(objdrRow)
                            totalInv80G += objdatatbldeduction.Rows(intRow)("DonationDeductibleAmt")
                        Next

                        If objdatatblDonation.Rows.Count > 1 Then
                            objdrRow = objdatatblDedReport.NewRow
                            objdrRow.Item("Sec") = 7
                            objdrRow.Item("Col1") = totalInv80G
                            objdatatblDedReport.Rows.Add(objdrRow)
                        End If

                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "• u/s 80G - Aggregate amount of deduction"
                        objdrRow.Item("Col2") = objdatatbldeduction.Rows(intRow)("DeductibleAmt")
                        objdatatblDedReport.Rows.Add(objdrRow)

                    ' Single line for any other section: gross in Col2, deductible in Col3.
                    Case Else
                        objdrRow = objdatatblDedReport.NewRow
                        objdrRow.Item("Sec") = 7
                        objdrRow.Item("Description") = "u/s " & objdatatbldeduction.Rows(intRow)("Deduction").ToString & " - " & objdatatbldeduction.Rows(intRow)("strDeduction").ToString
                        objdrRow.Item("Col2") = objdatatbldeduction.Rows(intRow)("DedGrossAmt")
                        objdrRow.Item("Col3") = objdatatbldeduction.Rows(intRow)("DeductibleAmt")
                        objdatatblDedReport.Rows.Add(objdrRow)
                End Select

            Next

            ' Saves the rows and opens the same preview as the SQL Server branch.
            Call UpdateDataSet(StrsqlTDSReport, objdatatblDedReport)
            Call clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewStatementOfIncome)

        End If
L0:     Exit Sub
' Any error in either branch is logged and reported, and the sub then exits.
L1:     ClsError.LogError("frmDeduction - TsbComputation_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub


    ''' <summary>
    ''' Shows the TDS form, brings it to the front and restores it if it was minimised or maximised.
    ''' </summary>
    Private Sub TsbTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbTDS.Click

        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal

    End Sub


    ''' <summary>
    ''' Records this grid as activeSpread so the print menu items below act on it.
    ''' </summary>
    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown

        activeSpread = Me.sprDeduction

    End Sub

    ''' <summary>
    ''' The brought-forward grid is always printed with a heading holding the AY and assessee name.
    ''' Any other active grid is printed with no heading and a fixed footer text. The /n and /c
    ''' sequences are passed to PrintSpr as written.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        If activeSpread.Name = "sprBfLosses" Then
            Dim AdditionalHeading As String = ""
            AdditionalHeading = "/n /n A.Y : " & strAY & "/n /n Name  : " & strAssesseeName & "/n /c Unabsorbed Losses Brought Forward from Preceding Assessment Years/n/n/n     "
            Call PrintSpr(Me.sprBfLosses, AdditionalHeading, "")
        Else
            Call PrintSpr(activeSpread, "", "TaxPro IT")
        End If

    End Sub

    ''' <summary>
    ''' Same printing rule as the other menu item, applied to the same activeSpread.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        If activeSpread.Name = "sprBfLosses" Then
            Dim AdditionalHeading As String = ""
            AdditionalHeading = "/n /n A.Y : " & strAY & "/n /n Name  : " & strAssesseeName & "/n /c Unabsorbed Losses Brought Forward from Preceding Assessment Years/n/n/n     "
            Call PrintSpr(Me.sprBfLosses, AdditionalHeading, "")
        Else
            Call PrintSpr(activeSpread, "", "TaxPro IT")
        End If

    End Sub

    ''' <summary>
    ''' blnCrtl is set before TsbNext_Click runs. The salary form is then shown and this form is
    ''' closed.
    ''' </summary>
    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click

        blnCrtl = True
        TsbNext_Click(sender, e)

        frmSalary.Show()
        frmSalary.BringToFront()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same sequence as the salary button, but it opens the business form.
    ''' </summary>
    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click

        blnCrtl = True
        TsbNext_Click(sender, e)

        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Close()

    End Sub
End Class
