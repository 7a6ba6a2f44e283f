' Toggle buttons open and close the form's detail group boxes for tax credit, interest,
' self-assessment tax, rebate and relief, tracking open or closed state by the button caption
' (">>" closed, "<<" open) or by the box's visibility. On closing, the credit, 234A and
' self-assessment handlers fold the box's grid back into a summary text box: a column total or one
' credit cell, followed by a save or an interest recalculation. Most handlers pass their button to
' GroupBoxOpen or GroupBoxClose, and several call ShowGrbStatementofIncome afterwards. The
' 234A/B/C check boxes flag blnTaxDetailsItemChanged, enable the matching user-entry box and
' recompute total interest.
Partial Public Class frmTaxDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opening sizes the credit box to Panel1's current width and decides which grid cells are
    ''' editable; closing copies one result cell into txtTaxCredit and saves the grid.
    ''' </summary>
    Private Sub btnTaxCredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaxCredit.Click

        If btnTaxCredit.Text = ">>" Then
            btnTaxCredit.Text = "<<"
            grbTaxCreditDetails.BringToFront()
            grbTaxCreditDetails.Location = New Point(20, 160)
            grbTaxCreditDetails.Size = New Point(Panel1.Width - 50, 321)
            sprTaxCredit115JAA.Width = Panel1.Width - 100
            grbTaxCreditDetails.Visible = True
            Dim sngRow As Short
            ' With auto-calculation off, every row becomes editable and white, while column 0 of
            ' each row stays locked with a transparent background.
            If chk115JAAAutoCalc.Checked = False Then
                sngRow = 0
                For sngRow = 0 To sprTaxCredit115JAA_Sheet1.RowCount - 1
                    sprTaxCredit115JAA_Sheet1.Rows(sngRow).Locked = False
                    sprTaxCredit115JAA_Sheet1.Rows(sngRow).BackColor = Color.White
                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, 0).BackColor = Color.Transparent
                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, 0).Locked = True
                Next
            Else
                ' With auto-calculation on, company statuses may edit only row index 7; every
                ' other status may edit rows 0 to 7 in every column except column 0 and the last
                ' one.
                Select Case strAssesseeStatus
                    Case "Public Company", "Private Company", "Foreign Company"
                        For i As Short = 0 To sprTaxCredit115JAA_Sheet1.RowCount - 1
                            ' Row 7 is unlocked but keeps whatever background colour it already
                            ' had.
                            If i = 7 Then
                                sprTaxCredit115JAA_Sheet1.Rows(i).Locked = False
                            Else
                                sprTaxCredit115JAA_Sheet1.Rows(i).Locked = True
                                sprTaxCredit115JAA_Sheet1.Rows(i).BackColor = Color.Transparent
                            End If
                        Next
                    Case Else
                        Dim sngCol As Short
                        ' For example, with 4 columns, columns 1 and 2 of rows 0 to 7 become white
                        ' editable cells, while column 3 and all rows past 7 are locked and
                        ' transparent.
                        For sngCol = 1 To sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Step 1
                            sngRow = 0
                            For sngRow = 0 To sprTaxCredit115JAA_Sheet1.RowCount - 1 Step 1
                                If sngRow > 7 Then
                                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, sngCol).Locked = True
                                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, sngCol).BackColor = Color.Transparent
                                    Continue For
                                End If
                                If sngCol = sprTaxCredit115JAA_Sheet1.ColumnCount - 1 Then
                                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, sngCol).Locked = True
                                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, sngCol).BackColor = Color.Transparent
                                Else
                                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, sngCol).Locked = False
                                    sprTaxCredit115JAA_Sheet1.Cells(sngRow, sngCol).BackColor = Color.White
                                End If
                            Next
                        Next
                End Select
            End If
            ' Column 0 is relocked after whichever branch ran, so it is never left editable.
            sprTaxCredit115JAA_Sheet1.Columns(0).Locked = True
        Else
            btnTaxCredit.Text = ">>"
            grbTaxCreditDetails.Visible = False
            ' Val turns a blank or non-numeric cell into 0, so the box shows 0 rather than failing
            ' when row 6 of the last column is empty.
            txtTaxCredit.Text = Val(sprTaxCredit115JAA_Sheet1.Cells(6, sprTaxCredit115JAA_Sheet1.ColumnCount - 1).Value)
            SaveTaxCredit115JAACreditLapsed()
        End If

    End Sub

    ''' <summary>
    ''' All three boxes share this handler, so income is recomputed on any edit, with the unabsorbed
    ''' loss also subtracted; blanks count as 0, e.g. 5000 - 1200 - 300 gives 3500.
    ''' </summary>
    Private Sub txtAgriReceipts_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAgriReceipts.TextChanged, txtAgriExpenses.TextChanged, txtUnabAgriLoss.TextChanged

        '** Receipts minus Expenses
        txtAgriIncome.Text = Val(txtAgriReceipts.Text) - Val(txtAgriExpenses.Text) - Val(txtUnabAgriLoss.Text)

    End Sub

    Private Sub btn234C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn234C.Click

        If btn234C.Text = ">>" Then
            ' Both branches place and show grbAdvance identically, so the result does not depend
            ' on whether grb234A is visible.
            If grb234A.Visible = True Then
                grbAdvance.Location = New Point(395, 250)
                grbAdvance.Size = New Point(573, 180)
                grbAdvance.Visible = True
                grbAdvance.BringToFront()
                btn234C.Text = "<<"
            Else
                grbAdvance.Location = New Point(395, 250)
                grbAdvance.Size = New Point(573, 180)
                grbAdvance.Visible = True
                grbAdvance.BringToFront()
                btn234C.Text = "<<"
            End If
        Else
            grbAdvance.Visible = False
            btn234C.Text = ">>"
        End If
    End Sub

    ''' <summary>
    ''' grb234A's visibility is the open/closed state; closing totals column 5 of the grid into
    ''' txt234A.
    ''' </summary>
    Private Sub btn234A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn234A.Click
        Dim sngRow As Short
        If grb234A.Visible = True Then
            ' Resetting to 0 first keeps repeated closes from adding onto the previous total; rows
            ' 120 and 80 give 200.
            txt234A.Text = 0

            For sngRow = 0 To spr234A_Sheet1.NonEmptyRowCount - 1
                txt234A.Text = Val(txt234A.Text) + Val(spr234A_Sheet1.Cells(sngRow, 5).Value)
            Next
            grb234A.Visible = False
            btn234A.Text = ">>"
        Else
            grb234A.Visible = True
            grb234A.BringToFront()
            btn234A.Text = "<<"
        End If
    End Sub


    Private Sub btnInterest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInterest.Click
        ' Closing the interest box also hides grbAdvance, which btn234C may have opened on top of
        ' it.
        If grbInterest.Visible = True Then
            grbInterest.Visible = False
            grbAdvance.Visible = False
            btnInterest.Text = ">>"
            GroupBoxClose(btnInterest)
        Else
            grbInterest.Visible = True
            grbInterest.BringToFront()
            btnInterest.Text = "<<"
            GroupBoxOpen(btnInterest)
        End If
        ShowGrbStatementofIncome()
    End Sub

    Private Sub btnSelfAssessment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelfAssessment.Click
        If grbSelfAS.Visible Then
            grbSelfAS.Visible = False
            btnSelfAssessment.Text = ">>"
            GroupBoxClose(btnSelfAssessment)

            ' Column 4 is summed afresh on each close, with blank rows counting as 0, and
            ' CalculateInterest234B runs only after the total is refreshed.
            txtTaxPaidBeforeSA.Text = 0
            For sngRow As Short = 0 To sprTaxPaidBeforeSA_Sheet1.NonEmptyRowCount - 1
                txtTaxPaidBeforeSA.Text = Val(txtTaxPaidBeforeSA.Text) + Val(sprTaxPaidBeforeSA_Sheet1.Cells(sngRow, 4).Value)
            Next
            CalculateInterest234B()
        Else
            grbSelfAS.Location = New Point(395, 450)
            grbSelfAS.Size = New Point(620, 103)
            grbSelfAS.Visible = True
            grbSelfAS.BringToFront()
            btnSelfAssessment.Text = "<<"

            Dim ctlCellType As New FarPoint.Win.Spread.CellType.ComboBoxCellType

            ' The bank list is re-queried on every open and replaces column 0's cell type, so new
            ' Master rows appear without reopening the form.
            StrSql = "select distinct col1,col2,col4 from Master where Description='Bank'"
            Dim dtb As DataTable = GetTable(StrSql)
            ' An empty result gives a zero-length array and an empty drop-down rather than an
            ' error.
            Dim str(dtb.Rows.Count - 1) As String

            For i As Short = 0 To dtb.Rows.Count - 1
                ' Each item joins row fields with colons into one display string.
                str(i) = dtb.Rows(i).Item("col1").ToString & ":" & dtb.Rows(i).Item("col1").ToString & ":" & dtb.Rows(i).Item("col4").ToString
            Next

            ctlCellType.Items = str
            ctlCellType.ListOffset = 0
            ctlCellType.MaxDrop = 10
            ctlCellType.ListWidth = 0
            ctlCellType.Editable = True
            sprTaxPaidBeforeSA_Sheet1.Columns(0).CellType = ctlCellType
            GroupBoxOpen(btnSelfAssessment)

        End If
        ShowGrbStatementofIncome()
        sprSATax.Focus()
        ' Runs on both open and close; the active cell is the first row after the last filled one,
        ' ready for a new entry.
        sprSATax_Sheet1.SetActiveCell(sprSATax_Sheet1.NonEmptyRowCount, 0)
    End Sub

    ''' <summary>
    ''' The caption is the state; opening moves focus to the first empty rebate row.
    ''' </summary>
    Private Sub btnRebate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRebate.Click
        If btnRebate.Text = ">>" Then
            grbRebate.Size = New Point(251, 93)
            grbRebate.Location = New Point(395, 146)
            btnRebate.Text = "<<"
            grbRebate.Visible = True
            grbRebate.BringToFront()
            GroupBoxOpen(btnRebate)
            sprRebate.Focus()
            sprRebate_Sheet1.SetActiveCell(sprRebate_Sheet1.NonEmptyRowCount, 0)
        Else
            grbRebate.Visible = False
            btnRebate.Text = ">>"
            GroupBoxClose(btnRebate)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as rebate, but this handler also refreshes the statement-of-income box after
    ''' opening or closing.
    ''' </summary>
    Private Sub btnRelief_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelief.Click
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
            grbRelief.Visible = False
            btnRelief.Text = ">>"
            GroupBoxClose(btnRelief)
        End If
        ShowGrbStatementofIncome()
    End Sub


    ''' <summary>
    ''' Any toggle marks the tax details as changed, allows a user value only while checked, and
    ''' recomputes total interest.
    ''' </summary>
    Private Sub chk234A_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk234A.CheckedChanged
        blnTaxDetailsItemChanged = True
        If chk234A.Checked Then
            txt234AUser.Enabled = True
        Else
            txt234AUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    ''' <summary>
    ''' Same rule as 234A, applied to the 234B user value.
    ''' </summary>
    Private Sub chk234B_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk234B.CheckedChanged
        blnTaxDetailsItemChanged = True
        If chk234B.Checked Then
            txt234BUser.Enabled = True
        Else
            txt234BUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    ''' <summary>
    ''' Same rule as 234A, applied to the 234C user value.
    ''' </summary>
    Private Sub chk234C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk234C.CheckedChanged
        blnTaxDetailsItemChanged = True
        If chk234C.Checked Then
            txt234CUser.Enabled = True
        Else
            txt234CUser.Enabled = False
        End If
        CalculateTotalInterest()
    End Sub

    Private Sub txtTaxOrRefund_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxOrRefund.TextChanged
        ' Only a negative amount switches the caption; zero, a positive amount or non-numeric text
        ' (Val gives 0) shows "Balance Tax Payable". The ampersand makes Y the label's access key.
        If Val(txtTaxOrRefund.Text) < 0.0 Then
            lblTaxorRefund.Text = "Tax Pa&yable / Refundable"
        Else
            lblTaxorRefund.Text = "Balance Tax Payable"
        End If
    End Sub
End Class
