' Keeps the loss set-off and deduction screens of the deduction form consistent as the user edits.
' Grid and text-box events recompute loss totals, lock or unlock grid columns, and copy set-off
' amounts from the previous-loss set-off grid into column 10 of the brought-forward losses grid.
' The two auto set-off check boxes fix the order in which the shared set-off helpers run. The
' new-regime path runs only when strAY compares at or above "2021-22" and the status is Individual
' or HUF. The computation button rebuilds the Sec = 7 rows of the report table from the Deduction,
' Investment80CCE and Donation tables on either the SQL Server or the MySQL connection, then
' previews the statement of income, and the navigation buttons call TsbNext_Click before opening
' another form and closing this one.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seeds the three carried-forward boxes with the matching current-loss boxes and resets gross
    ''' total income to 0, then adds columns 2 to 5 of grid rows 0 to 11. Val turns blank or
    ''' non-numeric cells into 0, so empty rows add nothing. Example: txtHPLoss1 = 5000 and column 2
    ''' holding 1000 and 2000 gives txtHPLossCF1 = 8000. Each running total is written back to its
    ''' text box and read again with Val on the next pass.
    ''' </summary>
    Private Sub CalculateTotalLoss_NewRegime()
        On Error GoTo ErrHandler
        'Current Losses
        txtHPLossCF1.Text = Val(txtHPLoss1.Text)
        txtBussLossCF1.Text = Val(txtBussLoss1.Text)
        txtOtherLossCF1.Text = Val(txtOtherLoss1.Text)
        txtGrossTotalIncome1.Text = 0

        Dim i As Short
        For i = 0 To 11
            txtHPLossCF1.Text = Val(txtHPLossCF1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(i, 2).Value)
            txtBussLossCF1.Text = Val(txtBussLossCF1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(i, 3).Value)
            txtOtherLossCF1.Text = Val(txtOtherLossCF1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(i, 4).Value)
            txtGrossTotalIncome1.Text = Val(txtGrossTotalIncome1.Text) + Val(sprCurrLossesNewRegime_Sheet1.Cells(i, 5).Value)
        Next

' Any error above jumps to ErrHandler, where it is logged and reported before the sub exits;
' totals already written to the boxes are left as they are.
ExitHere:
        Exit Sub
ErrHandler:
        Call ClsError.LogError("frmDeduction - CalculateTotalLoss()")
        Call ClsError.ReportErrors()
        Resume ExitHere
    End Sub
    ''' <summary>
    ''' Every cell edit in the new-regime grid recomputes all four totals from scratch, so repeated
    ''' edits never double-count.
    ''' </summary>
    Private Sub sprCurrLossesNewRegime_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrLossesNewRegime.Change
        CalculateTotalLoss_NewRegime()
    End Sub

    ''' <summary>
    ''' A zero, blank or non-numeric house-property loss locks column 2 of the current-losses grid
    ''' so no set-off can be typed against it; any non-zero value, negative included, unlocks it.
    ''' </summary>
    Private Sub txtHPLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPLoss.TextChanged
        If Val(txtHPLoss.Text) = 0 Then
            sprCurrLosses_Sheet1.Columns(2).Locked = True
        Else
            sprCurrLosses_Sheet1.Columns(2).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the house-property box, applied to column 3 for the business loss.
    ''' </summary>
    Private Sub txtBussLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBussLoss.TextChanged
        If Val(txtBussLoss.Text) = 0 Then
            sprCurrLosses_Sheet1.Columns(3).Locked = True
        Else
            sprCurrLosses_Sheet1.Columns(3).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule again, applied to column 4 for the other-source loss.
    ''' </summary>
    Private Sub txtOtherLoss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOtherLoss.TextChanged
        If Val(txtOtherLoss.Text) = 0 Then
            sprCurrLosses_Sheet1.Columns(4).Locked = True
        Else
            sprCurrLosses_Sheet1.Columns(4).Locked = False
        End If
    End Sub

    ''' <summary>
    ''' Checking runs the automatic set-off and then the totals, in that order, so the totals see
    ''' the new set-off figures.
    ''' </summary>
    Private Sub chkAutoCurrSetoff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoCurrSetoff.CheckedChanged
        If chkAutoCurrSetoff.Checked Then
            DisplayAndSetOffCurrLoss()
            CalculateTotalLoss()
        Else
            ' Clears data only in 10 rows from row 1, columns 2 to 4, then copies column 5 of
            ' current-loss rows 1 to 10 into column 1 of set-off rows 0 to 9. The source is one
            ' row lower than the target.
            sprCurrLosses_Sheet1.ClearRange(1, 2, 10, 3, True)
            For i As Integer = 1 To 10
                sprPrevLossSetOff_Sheet1.Cells(i - 1, 1).Value = sprCurrLosses_Sheet1.Cells(i, 5).Value
            Next
        End If


        ' Runs whether the box was checked or unchecked. The year is compared as a string, so
        ' "2021-22" and later years written the same way pass.
        If strAY >= "2021-22" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
            DisplayAndSetOffCurrLoss_NewRegime()
            CalculateTotalLoss_NewRegime()
        End If

    End Sub

    Private Sub chkAutoBFSetOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoBFSetOff.CheckedChanged
        AutoBFSetOff()
    End Sub

    ''' <summary>
    ''' Runs the brought-forward set-off row by row in the listed order, with 12 before 11 in both
    ''' branches. The new-regime branch for Individual or HUF skips rows 3, 4, 5 and 14.
    ''' </summary>
    Private Sub AutoBFSetOff()

        If chkAutoBFSetOff.Checked Then

            If blnNewTaxRegime And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF") Then
                SetOffBfLosses(8)
                SetOffBfLosses(9)
                SetOffBfLosses(10)
                SetOffBfLosses(12)
                SetOffBfLosses(11)
                SetOffBfLosses(13)

            Else
                SetOffBfLosses(3)
                SetOffBfLosses(4)
                SetOffBfLosses(5)
                SetOffBfLosses(8)
                SetOffBfLosses(9)
                SetOffBfLosses(10)
                SetOffBfLosses(12)
                SetOffBfLosses(11)
                SetOffBfLosses(13)
                SetOffBfLosses(14)
            End If

            ' Sums column 1 minus column 2 over the non-empty set-off rows and passes the
            ' remainder to DepreciationLossSetoff. Example: rows (1000, 400) and (500, 500) give
            ' 600 + 0 = 600.
            Dim externalTotal As Double = 0
            For i As Int16 = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
                externalTotal = externalTotal + Val(sprPrevLossSetOff_Sheet1.Cells(i, 1).Value) - Val(sprPrevLossSetOff_Sheet1.Cells(i, 2).Value)
            Next

            DepreciationLossSetoff(externalTotal)

            ' In both states of the check box, columns 2 to 4 end up unlocked.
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
    ''' Header clicks report -1 for the row or column and are ignored. An edit in column 5 copies
    ''' the row's column 2 value into column 10 of the brought-forward grid. Edits in columns 6 or 7
    ''' refresh column 2 of rows 6 and 7.
    ''' </summary>
    Private Sub sprPrevLossSetOff_Sheet1_CellChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprPrevLossSetOff_Sheet1.CellChanged
        On Error GoTo ErrHandler
        If e.Row = -1 Or e.Column = -1 Then Exit Sub
        Dim dblHPCum As Double
        Dim dblPrevHPCum As Double
        Dim dblBF As Double
        Dim dblOthThanSpecBF As Double
        Dim dblOthThanSpecCF As Double
        Dim dblSpecBFCF As Double
        Dim dblSpecBFBFCF As Double

        Select Case e.Column
            Case 5

                Select Case e.Row
                    ' Row 0 is copied to brought-forward row 3 only when that row's column 9 is
                    ' positive; otherwise the target is forced to 0.
                    Case 0
                        If Val(sprBfLosses_Sheet1.Cells(3, 9).Value) > 0 Then
                            sprBfLosses_Sheet1.Cells(3, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 2).Value)
                        Else
                            sprBfLosses_Sheet1.Cells(3, 10).Value = 0
                        End If
                    ' Row 1 goes to brought-forward row 5. If row 2's set-off exceeds
                    ' brought-forward row 4, column 9, the rounded excess is added. Example: row 1
                    ' = 100, row 2 = 750 and a limit of 500 give 100 + 250 = 350.
                    Case 1
                        sprBfLosses_Sheet1.Cells(5, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 2).Value)
                        dblHPCum = Val(sprBfLosses_Sheet1.Cells(5, 9).Value)
                        dblOthThanSpecBF = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)
                        dblOthThanSpecCF = Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value)
                        If dblOthThanSpecCF > dblOthThanSpecBF Then
                            sprBfLosses_Sheet1.Cells(5, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(1, 2).Value) + Math.Round(dblOthThanSpecCF - dblOthThanSpecBF)
                        End If

                    ' Brought-forward row 4 receives the smaller of row 2's set-off and its own
                    ' column 9. Example: 750 against 500 stores 500, and 300 against 500 stores
                    ' 300.
                    Case 2
                        dblOthThanSpecCF = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, e.Column).Value)
                        dblOthThanSpecBF = Val(sprBfLosses_Sheet1.Cells(4, 9).Value)
                        If Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value) > dblOthThanSpecBF Then

                            sprBfLosses_Sheet1.Cells(4, 10).Value = dblOthThanSpecBF
                        Else
                            sprBfLosses_Sheet1.Cells(4, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(2, 2).Value)
                        End If
                    Case 8

                        dblSpecBFCF = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, e.Column).Value)

                    ' Row 9 maps to brought-forward row 13 with no cap.
                    Case 9
                        sprBfLosses_Sheet1.Cells(13, 10).Value = Val(sprPrevLossSetOff_Sheet1.Cells(9, 2).Value)
                End Select

            ' For rows 6 and 7, column 2 becomes column 6 plus column 7. Example: 1200 and 300
            ' give 1500. Other rows ignore edits in these columns.
            Case 6, 7
                If e.Row = 6 Or e.Row = 7 Then sprPrevLossSetOff_Sheet1.Cells(e.Row, 2).Value = Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 6).Value) + Val(sprPrevLossSetOff_Sheet1.Cells(e.Row, 7).Value)
        End Select
ExitHere:
        Exit Sub

ErrHandler:
        Call ClsError.LogError("frmDeduction - sprPrevLossSetOff_Sheet1_CellChanged")
        Call ClsError.ReportErrors()
        Resume ExitHere

    End Sub

    ''' <summary>
    ''' Net business figure = carried-forward loss minus depreciation minus capital. Example: 10000
    ''' - 3000 - 2000 = 5000.
    ''' </summary>
    Private Sub txtBussLossCF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTotalBuss.Text = Val(txtBussLossCF.Text) - Val(txtDep.Text) - Val(txtCapital.Text)

    End Sub

    ''' <summary>
    ''' Applies the same net formula, then refreshes the overall loss totals so they include the new
    ''' depreciation.
    ''' </summary>
    Private Sub txtDep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTotalBuss.Text = Val(txtBussLossCF.Text) - Val(txtDep.Text) - Val(txtCapital.Text)
        Call CalculateTotalLoss()

    End Sub

    ''' <summary>
    ''' Applies the same net formula as the depreciation handler and also refreshes the totals.
    ''' </summary>
    Private Sub txtCapital_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtTotalBuss.Text = Val(txtBussLossCF.Text) - Val(txtDep.Text) - Val(txtCapital.Text)
        Call CalculateTotalLoss()

    End Sub

    ''' <summary>
    ''' The two branches differ only in the delete command and its connection; GetTable and
    ''' UpdateDataSet serve both. Deleting the old Sec = 7 rows first lets the select return an
    ''' empty table that still carries the schema. New rows are appended to it and written back.
    ''' </summary>
    Private Sub TsbComputation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbComputation.Click
        ' The investment and donation totals are declared once and accumulate over the whole loop.
        Dim dblTotalInv As Double

        Dim dblTotalDon As Double
        Dim dblInvAmt As Double
        Dim dblDonAmt As Double
        On Error GoTo ErrHandler

        If Not blnIsMySql Then
            Dim dt As New DataTable
            Dim dtSrc As New DataTable


            StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 ;"
            Dim adSqlDelete As New SqlCommand(StrSql, cnTPIT)
            adSqlDelete.ExecuteNonQuery()

            Dim strQuery As String
            strQuery = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 ;"
            dt.Clear()

            dt = GetTable(strQuery)

            StrSql = "select * from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            dtSrc = GetTable(StrSql)
            Dim rowDataSrc As DataRow

            Dim rowData As DataRow

            ' Each Deduction row for the current assessee and year becomes one or more report
            ' rows. 80CCE and 80G get a detail block, and every other section gets a single line.
            For i As Integer = 0 To dtSrc.Rows.Count - 1
                rowDataSrc = dtSrc.Rows(i)
                ' 80CCE block: a heading row, one row per Investment80CCE record, a total row when
                ' there is more than one record, then an aggregate row with DeductibleAmt in Col2.
                If rowDataSrc("Deduction") = "80CCE" Then
                    rowData = dt.NewRow
                    rowData("Sec") = 7
                    rowData("Description") = "• Investments and Deposits u/s 80C"

                    dt.Rows.Add(rowData)

                    Dim dtInv As New DataTable
                    StrSql = "select * from Investment80CCE where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtInv = GetTable(StrSql)
                    For i1 As Integer = 0 To dtInv.Rows.Count - 1
                        rowData = dt.NewRow
                        rowData("Sec") = 7
                        rowData("Description") = dtInv.Rows(i1)("InvestmentDesc")

                        rowData("Col1") = rowDataSrc("InvestmentAmt")
                        ' Only the last detail line gets the Und1 rule, and only when there are
                        ' several lines, so the rule sits directly above the total row. Example: 3
                        ' records put it on the third line, and 1 record gets no rule and no
                        ' total.
                        If dtInv.Rows.Count > 1 And i1 = dtInv.Rows.Count - 1 Then
                            rowData("Und1") = "__________________"
                        End If
                        dt.Rows.Add(rowData)
                        dblTotalInv = dblTotalInv + rowDataSrc("InvestmentAmt")


                    Next
                    If dtInv.Rows.Count > 1 Then
                        rowData = dt.NewRow
                        rowData("Sec") = 7

                        rowData("Col1") = dblTotalInv
                        dt.Rows.Add(rowData)
                    End If
                    rowData = dt.NewRow
                    rowData("Sec") = 7

                    rowData("Description") = "• u/s 80CCE - Aggregate amount of deduction"
                    rowData("Col2") = rowDataSrc("DeductibleAmt")
                    dt.Rows.Add(rowData)
                ElseIf rowDataSrc("Deduction") = "80G" Then
                    Dim dtDon As New DataTable
                    StrSql = "select * from Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtDon = GetTable(StrSql)
                    For i1 As Integer = 0 To dtDon.Rows.Count - 1
                        rowData = dt.NewRow
                        rowData("Sec") = 7

                        rowData("Description") = "u/s 80G " + dtDon.Rows(i1)("strDonation") + "(Donation Rs.)" + dtDon.Rows(i1)("DonationQulifyAmt")

                        rowData("Col1") = rowDataSrc("DonationDeductibleAmt")
                        If dtDon.Rows.Count > 1 And i1 = dtDon.Rows.Count - 1 Then
                            rowData("Und1") = "__________________"
                        End If
                        dt.Rows.Add(rowData)
                        dblTotalDon = dblTotalDon + rowDataSrc("DonationDeductibleAmt")


                    Next
                    If dtDon.Rows.Count > 1 Then
                        rowData = dt.NewRow
                        rowData("Sec") = 7

                        rowData("Col1") = dblTotalDon
                        dt.Rows.Add(rowData)
                    End If
                    rowData = dt.NewRow
                    rowData("Sec") = 7
                    rowData("Description") = "• u/s 80G - Aggregate amount of deduction"
                    rowData("Col2") = rowDataSrc("DeductibleAmt")
                    dt.Rows.Add(rowData)
                Else
                    rowData = dt.NewRow
                    rowData("Sec") = 7
                    rowData("Description") = "u/s " & dtSrc.Rows(i)("Deduction").ToString & " - " & dtSrc.Rows(i)("strDeduction").ToString
                    rowData("Col2") = rowDataSrc("DedGrossAmt")
                    rowData("Col3") = rowDataSrc("DeductibleAmt")
                    dt.Rows.Add(rowData)
                End If

            Next i
            ' Writes the appended rows back through the same select, then previews the statement,
            ' which reads the refreshed Sec = 7 rows.
            UpdateDataSet(strQuery, dt)
            clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewStatementOfIncome)
        Else
            Dim dt As New DataTable
            Dim dtSrc As New DataTable
            Dim adSqlDelete As MySqlCommand
            StrSql = "DELETE FROM " & strReportTable & " WHERE Sec = 7 ;"
            adSqlDelete = New MySqlCommand(StrSql, cnTPITMysql)
            adSqlDelete.ExecuteNonQuery()

            Dim strQuery As String
            strQuery = "SELECT * FROM " & strReportTable & " WHERE Sec = 7 ;"
            dt.Clear()

            dt = GetTable(strQuery)

            StrSql = "select * from Deduction where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
            dtSrc = GetTable(StrSql)
            Dim rowDataSrc As DataRow

            Dim rowData As DataRow

            For i As Integer = 0 To dtSrc.Rows.Count - 1
                rowDataSrc = dtSrc.Rows(i)
                If rowDataSrc("Deduction") = "80CCE" Then
                    rowData = dt.NewRow
                    rowData("Sec") = 7
                    rowData("Description") = "• Investments and Deposits u/s 80C"

                    dt.Rows.Add(rowData)

                    Dim dtInv As New DataTable
                    StrSql = "select * from Investment80CCE where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtInv = GetTable(StrSql)
                    For i1 As Integer = 0 To dtInv.Rows.Count - 1
                        rowData = dt.NewRow
                        rowData("Sec") = 7
                        rowData("Description") = dtInv.Rows(i1)("InvestmentDesc")

                        rowData("Col1") = rowDataSrc("InvestmentAmt")
                        If dtInv.Rows.Count > 1 And i1 = dtInv.Rows.Count - 1 Then
                            rowData("Und1") = "__________________"
                        End If
                        dt.Rows.Add(rowData)
                        dblTotalInv = dblTotalInv + rowDataSrc("InvestmentAmt")


                    Next
                    If dtInv.Rows.Count > 1 Then
                        rowData = dt.NewRow
                        rowData("Sec") = 7

                        rowData("Col1") = dblTotalInv
                        dt.Rows.Add(rowData)
                    End If
                    rowData = dt.NewRow
                    rowData("Sec") = 7

                    rowData("Description") = "• u/s 80CCE - Aggregate amount of deduction"
                    rowData("Col2") = rowDataSrc("DeductibleAmt")
                    dt.Rows.Add(rowData)
                ElseIf rowDataSrc("Deduction") = "80G" Then
                    Dim dtDon As New DataTable
                    StrSql = "select * from Donation where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
                    dtDon = GetTable(StrSql)
                    For i1 As Integer = 0 To dtDon.Rows.Count - 1
                        rowData = dt.NewRow
                        rowData("Sec") = 7

                        rowData("Description") = "u/s 80G " + dtDon.Rows(i1)("strDonation") + "(Donation Rs.)" + dtDon.Rows(i1)("DonationQulifyAmt")

                        rowData("Col1") = rowDataSrc("DonationDeductibleAmt")
                        If dtDon.Rows.Count > 1 And i1 = dtDon.Rows.Count - 1 Then
                            rowData("Und1") = "__________________"
                        End If
                        dt.Rows.Add(rowData)
                        dblTotalDon = dblTotalDon + rowDataSrc("DonationDeductibleAmt")


                    Next
                    If dtDon.Rows.Count > 1 Then
                        rowData = dt.NewRow
                        rowData("Sec") = 7

                        rowData("Col1") = dblTotalDon
                        dt.Rows.Add(rowData)
                    End If
                    rowData = dt.NewRow
                    rowData("Sec") = 7
                    rowData("Description") = "• u/s 80G - Aggregate amount of deduction"
                    rowData("Col2") = rowDataSrc("DeductibleAmt")
                    dt.Rows.Add(rowData)
                Else
                    rowData = dt.NewRow
                    rowData("Sec") = 7
                    rowData("Description") = "u/s " & dtSrc.Rows(i)("Deduction").ToString & " - " & dtSrc.Rows(i)("strDeduction").ToString
                    rowData("Col2") = rowDataSrc("DedGrossAmt")
                    rowData("Col3") = rowDataSrc("DeductibleAmt")
                    dt.Rows.Add(rowData)
                End If

            Next i
            UpdateDataSet(strQuery, dt)
            clsSTIncome.PreveiwStatementOfIncome(clsSTIncome.PreviewStatement.PreviewStatementOfIncome)
        End If

ExitHere:
        Exit Sub

' Errors from the queries or the row building are logged and reported. Rows already deleted from
' the report table stay deleted.
ErrHandler:
        Call ClsError.LogError("frmDeduction - TsbComputation_Click")
        Call ClsError.ReportErrors()
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Shows the TDS form, brings it to the front and restores it if it was minimized.
    ''' </summary>
    Private Sub TsbTDS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' activeSpread records which grid the two print menu items will act on.
    ''' </summary>
    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction


    End Sub


    ''' <summary>
    ''' The brought-forward grid is printed with a built header carrying the assessment year, the
    ''' assessee name and a title. Any other active grid is printed with a fixed third argument
    ''' instead.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If activeSpread.Name = "sprBfLosses" Then
            Dim stFooter As String = ""
            stFooter = "/n" & " /n" & " A.Y : " & strAY & "/n /n" & " Name  : " & strAssesseeName & "/n" & " /c " & "Unabsorbed Losses Brought Forward from Preceding Assessment Years" & "/n" & "/n" & "/n" & _
                       Space(5)
            PrintSpr(sprBfLosses, stFooter, "")
        Else
            PrintSpr(activeSpread, "", "TaxPro IT")
        End If


    End Sub

    ''' <summary>
    ''' Does the same as ToolStripMenuItem3_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click

        If activeSpread.Name = "sprBfLosses" Then
            Dim stFooter As String = ""

            stFooter = "/n" & " /n" & " A.Y : " & strAY & "/n /n" & " Name  : " & strAssesseeName & "/n" & " /c " & "Unabsorbed Losses Brought Forward from Preceding Assessment Years" & "/n" & "/n" & "/n" & _
                       Space(5)
            PrintSpr(sprBfLosses, stFooter, "")
        Else
            PrintSpr(activeSpread, "", "TaxPro IT")
        End If
    End Sub

    ''' <summary>
    ''' Each navigation button sets blnCrtl before calling TsbNext_Click, then shows the target form
    ''' and closes this one. The same order is used in every button below.
    ''' </summary>
    Private Sub btnSalary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalary.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmSalary.Show()

        frmSalary.BringToFront()

        Me.Close()
    End Sub

    Private Sub btnBusiness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusiness.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmBusiness.Show()
        frmBusiness.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHP.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmHouseProperty.Show()
        frmHouseProperty.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCG.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        ' Picks the capital-gain form by comparing the year string. "2021-22" and later open
        ' frmCapitalGain, and earlier years open frmCapitalGain19.
        If strAY >= "2021-22" Then
            frmCapitalGain.Show()
            frmCapitalGain.BringToFront()
        Else
            frmCapitalGain19.Show()
            frmCapitalGain19.BringToFront()
        End If
        Me.Close()
    End Sub

    Private Sub btnOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOS.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmOtherSource.Show()
        frmOtherSource.BringToFront()
        Me.Close()
    End Sub

    Private Sub btnTaxDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxDetails.Click
        blnCrtl = True
        TsbNext_Click(sender, e)
        frmTaxDetail.Show()
        frmTaxDetail.BringToFront()
        Me.Close()
    End Sub

End Class
