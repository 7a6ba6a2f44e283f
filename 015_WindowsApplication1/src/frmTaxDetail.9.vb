' Event handlers for the tax detail form that open and close pop-up group boxes for tax credit,
' interest, advance tax, rebate, relief and self-assessment details. Each toggle reads its open or
' closed state from the button caption (">>" closed, "<<" open) or from the group box's Visible
' flag. Opening a panel places and shows it, and in some cases sets which grid cells are editable
' or loads bank entries. Closing a panel adds its grid values back into a summary text box, then
' saves or recalculates. GroupBoxOpen, GroupBoxClose and ShowGrbStatementofIncome run around these
' toggles, and form-level fields such as strAssesseeStatus, blnNewTaxRegime and
' blnTaxDetailsItemChanged drive validation.
Imports System.Data.OleDb
Imports ElvaTec
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting Visible and calling BringToFront after Show puts frmMAT on top even when it was
    ''' already open behind this form.
    ''' </summary>
    Private Sub btnMAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMAT.Click
        frmMAT.Show()
        frmMAT.Visible = True
        frmMAT.BringToFront()
    End Sub

    Private Sub btnTaxCredit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTaxCredit.Click
        If btnTaxCredit.Text = ">>" Then
            btnTaxCredit.Text = "<<"
            grbTaxCreditDetails.BringToFront()
            ' The panel width follows Panel1, so it resizes with the host panel each time it
            ' opens.
            grbTaxCreditDetails.Location = New Point(20, 160)
            grbTaxCreditDetails.Size = New Point(Panel1.Width - 50, 321)
            sprTaxCredit115JAA.Width = Panel1.Width - 100
            grbTaxCreditDetails.Visible = True
            'Freezing Tax Credit Grid
            If chk115JAAAutoCalc.Checked = False Then
                For j As Short = 0 To sprTaxCredit115JAA_Sheet1.RowCount - 1
                    sprTaxCredit115JAA_Sheet1.Rows(j).Locked = False
                    sprTaxCredit115JAA_Sheet1.Rows(j).BackColor = Color.White
                    sprTaxCredit115JAA_Sheet1.Cells(j, 0).BackColor = Color.Transparent
                    sprTaxCredit115JAA_Sheet1.Cells(j, 0).Locked = True
                Next
            Else
                ' Only these three status strings take the row-7 branch; any other status uses the
                ' per-cell loop below.
                If BriteRexMain.strAssesseeStatus = "Public Company" Or BriteRexMain.strAssesseeStatus = "Private Company" Or BriteRexMain.strAssesseeStatus = "Foreign Company" Then
                    For Row As Short = 0 To sprTaxCredit115JAA_Sheet1.RowCount - 1
                        ' Row 7 is unlocked but keeps its current back colour, because only the
                        ' locked rows are recoloured.
                        If Row = 7 Then
                            sprTaxCredit115JAA_Sheet1.Rows(Row).Locked = False
                        Else
                            sprTaxCredit115JAA_Sheet1.Rows(Row).Locked = True
                            sprTaxCredit115JAA_Sheet1.Rows(Row).BackColor = Color.Transparent
                        End If
                    Next
                Else
                    ' Example: with 5 columns, columns 1 to 3 of rows 0 to 7 become editable and
                    ' white, while column 4 and every row from 8 down are locked and transparent.
                    For col As Short = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1
                        For Row As Short = 0 To sprTaxCredit115JAA_Sheet1.RowCount - 1
                            If Row <= 7 Then
                                If col = sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                                    sprTaxCredit115JAA_Sheet1.Cells(Row, col).Locked = True
                                    sprTaxCredit115JAA_Sheet1.Cells(Row, col).BackColor = Color.Transparent
                                Else
                                    sprTaxCredit115JAA_Sheet1.Cells(Row, col).Locked = False
                                    sprTaxCredit115JAA_Sheet1.Cells(Row, col).BackColor = Color.White
                                End If
                            Else
                                sprTaxCredit115JAA_Sheet1.Cells(Row, col).Locked = True
                                sprTaxCredit115JAA_Sheet1.Cells(Row, col).BackColor = Color.Transparent
                            End If
                        Next
                    Next

                End If
            End If
            ' This runs after every branch, so column 0 stays locked even where the row loops
            ' above unlocked whole rows.
            sprTaxCredit115JAA_Sheet1.Columns(0).Locked = True
            Exit Sub
        Else
            btnTaxCredit.Text = ">>"
            grbTaxCreditDetails.Visible = False
            ' Row 6 of the last column becomes the summary figure; Val turns an empty or
            ' non-numeric cell into 0.
            txtTaxCredit.Text = Val(sprTaxCredit115JAA_Sheet1.Cells(6, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            ' The year check is a text comparison, so it orders correctly only while the year
            ' labels share the same fixed-width format. Both operands of And are always evaluated.
            If blnNewTaxRegime And strAY >= "2025-26" Then
                If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Then
                    ' For these non-company statuses under the new regime, the credit is warned
                    ' about and forced to 0 before it is saved.
                    ShowErrorMessage("In Schedule AMTC, values at Tax Credit Allowable should not be more than zero if New Tax Regime is selected ")
                    txtTaxCredit.Text = 0
                End If
            End If

            ' Saving runs on every close, after any zeroing above, so the stored value matches
            ' txtTaxCredit.
            SaveTaxCredit115JAACreditLapsed()
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all three boxes, so the income is recomputed whenever any of them
    ''' changes. Example: receipts 100000, expenses 30000 and unabsorbed loss 10000 give 60000; a
    ''' blank box counts as 0.
    ''' </summary>
    Private Sub txtAgriReceipts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAgriReceipts.TextChanged, txtAgriExpenses.TextChanged, txtUnabAgriLoss.TextChanged
        txtAgriIncome.Text = Val(txtAgriReceipts.Text) - Val(txtAgriExpenses.Text) - Val(txtUnabAgriLoss.Text)
    End Sub

    Private Sub btn234C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234C.Click
        If btn234C.Text = ">>" Then
            ' The panel gets the same fixed placement and size whether or not the 234A panel is
            ' showing.
            If grb234A.Visible = True Then
                grbAdvance.Location = New Point(395, 250)
                grbAdvance.Size = New Point(573, 281)
                grbAdvance.Visible = True
                grbAdvance.BringToFront()
                btn234C.Text = "<<"
            Else
                grbAdvance.Location = New Point(395, 250)
                grbAdvance.Size = New Point(573, 281)
                grbAdvance.Visible = True
                grbAdvance.BringToFront()
                btn234C.Text = "<<"
            End If
        Else
            grbAdvance.Visible = False
            btn234C.Text = ">>"
        End If
    End Sub

    Private Sub btn234A_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn234A.Click
        If grb234A.Visible = True Then
            ' On close, column 5 of the filled rows is summed into txt234A. Example: rows holding
            ' 500 and 250 give 750.
            txt234A.Text = 0
            For i As Short = 0 To spr234A_Sheet1.NonEmptyRowCount - 1
                txt234A.Text = Val(txt234A.Text) + Val(spr234A_Sheet1.Cells(i, 5).Value)
            Next
            grb234A.Visible = False
            btn234A.Text = ">>"
        Else
            grb234A.Visible = True
            grb234A.BringToFront()
            btn234A.Text = "<<"
        End If
    End Sub

    Private Sub btnInterest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInterest.Click
        If grbInterest.Visible = True Then
            grbInterest.Visible = False
            ' Closing the interest panel also hides the advance-tax panel, so that panel does not
            ' stay open on its own.
            grbAdvance.Visible = False
            btnInterest.Text = ">>"
            GroupBoxClose(btnInterest)
        Else
            grbInterest.Visible = True
            grbInterest.BringToFront()
            btnInterest.Text = "<<"
            GroupBoxOpen(btnInterest)
        End If
        ' The statement-of-income panel is refreshed after both opening and closing.
        ShowGrbStatementofIncome()
    End Sub

    Private Sub btnRebate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRebate.Click
        If btnRebate.Text = ">>" Then
            grbRebate.Size = New Point(251, 93)
            grbRebate.Location = New Point(395, 146)
            btnRebate.Text = "<<"
            grbRebate.Visible = True
            grbRebate.BringToFront()
            GroupBoxOpen(btnRebate)
            sprRebate.Focus()
            ' The active cell is set at row NonEmptyRowCount, the first row after the filled rows,
            ' ready for a new entry.
            sprRebate_Sheet1.SetActiveCell(sprRebate_Sheet1.NonEmptyRowCount, 0)
        Else
            grbRebate.Visible = False
            btnRebate.Text = ">>"
            GroupBoxClose(btnRebate)
        End If
    End Sub

    Private Sub btnRelief_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRelief.Click
        If btnRelief.Text = ">>" Then
            grbRelief.Size = New Point(251, 93)
            grbRelief.Location = New Point(395, 330)
            grbRelief.Visible = True
            grbRelief.BringToFront()
            btnRelief.Text = "<<"
            GroupBoxOpen(btnRelief)
            sprReliefDetails.Focus()
            sprReliefDetails_Sheet1.SetActiveCell(sprReliefDetails_Sheet1.NonEmptyRowCount, 0)
        Else
            ' This is a warning only; the panel still closes and the entered relief is kept.
            If Val(txtRelief.Text) > Val(txtTaxPlusCess.Text) Then
                ShowWarningMessage("Tax Relief claimed Amount should not be more than Tax Amount.")
            End If
            grbRelief.Visible = False
            btnRelief.Text = ">>"
            GroupBoxClose(btnRelief)
        End If
        ShowGrbStatementofIncome()
    End Sub
    Private Sub chk234A_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk234A.CheckedChanged
        ' Each 234 checkbox marks the form as changed, enables its user-override box only while
        ' checked, and recalculates the total interest.
        blnTaxDetailsItemChanged = True
        If chk234A.Checked = True Then
            txt234AUser.Enabled = True
        Else
            txt234AUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    Private Sub chk234B_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk234B.CheckedChanged
        blnTaxDetailsItemChanged = True
        If chk234B.Checked = True Then
            txt234BUser.Enabled = True
        Else
            txt234BUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    Private Sub chk234C_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk234C.CheckedChanged
        blnTaxDetailsItemChanged = True
        If chk234C.Checked = True Then
            txt234CUser.Enabled = True
        Else
            txt234CUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    Private Sub txtTaxOrRefund_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxOrRefund.TextChanged
        If Val(txtTaxOrRefund.Text) < 0 Then
            ' A negative balance switches the label; the ampersand makes "y" the label's access
            ' key.
            lblTaxorRefund.Text = "Tax Pa&yable / Refundable"
        Else
            lblTaxorRefund.Text = "Balance Tax Payable"
        End If
    End Sub

    Private Sub btnSelfAssessment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelfAssessment.Click
        If grbSelfAS.Visible = True Then
            grbSelfAS.Visible = False
            btnSelfAssessment.Text = ">>"
            GroupBoxClose(btnSelfAssessment)
            ' The total is reset to 0 and rebuilt from column 4 of the filled rows, so interest
            ' under 234B is recalculated from the new figure.
            txtTaxPaidBeforeSA.Text = 0
            For j As Short = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                txtTaxPaidBeforeSA.Text = Val(txtTaxPaidBeforeSA.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(j, 4).Value)
            Next
            CalculateInterest234B()
        Else
            grbSelfAS.Location = New Point(395, 450)
            grbSelfAS.Size = New Point(620, 103)
            grbSelfAS.Visible = True
            grbSelfAS.BringToFront()
            btnSelfAssessment.Text = "<<"

            ' The bank list is queried and rebuilt on every open, so master changes appear without
            ' reopening the form.
            Dim cmbbank As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            StrSql = "select distinct col1,col2,col4 from Master where Description='Bank'"
            Dim oDS As DataTable = Connect.GetTable(StrSql)
            ' With no bank rows the upper bound is -1, which gives an empty array, and the loop
            ' below does not run.
            Dim strTemp(oDS.Rows.Count - 1) As String
            For i As Short = 0 To oDS.Rows.Count - 1
                ' Each combo item is three fields joined by colons.
                strTemp(i) = oDS.Rows(i)("col1").ToString & ":" & oDS.Rows(i)("col1").ToString & ":" & oDS.Rows(i)("col4").ToString
            Next
            cmbbank.Items = strTemp
            cmbbank.ListOffset = 0
            cmbbank.MaxDrop = 10
            cmbbank.ListWidth = 0
            ' Editable lets the user type a value that is not in the list.
            cmbbank.Editable = True
            sprTaxPaidBeforeSA_Sheet1.Columns(0).CellType = cmbbank
            GroupBoxOpen(btnSelfAssessment)
        End If
        ShowGrbStatementofIncome()
        ' Focus moves to the self-assessment grid and its first empty row whether the panel was
        ' just opened or closed, and then validation messages are shown.
        sprSATax.Focus()
        sprSATax_Sheet1.SetActiveCell(sprSATax_Sheet1.NonEmptyRowCount, 0)
        ShowValidationerrorMsg()
    End Sub
End Class
