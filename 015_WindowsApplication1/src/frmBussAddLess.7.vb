' Keeps the business add/less form's totals in step with user edits and writes its visible
' sections to the database before passing results back to the parent business form. Edits in the
' firm-income grid, and in the salary, interest, commission and profit-share boxes, each trigger a
' recalculation of a total. A mouse-down on a grid stores that grid in the shared activeSpread
' field and switches which context-menu items show; later Delete keys, the delete menu and
' printing all act on that field. Save clears this business's firm, book-account and
' goods-carriage records, saves only the groups currently visible, and then runs the close
' handler, which pushes profit figures into the parent grid and recalculates it.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each filled row, column 6 is set to column 4 plus column 5, and the total box holds the
    ''' running sum of column 6; rows of 1000+200 and 500+0 give 1200 and 500, so the total is 1700.
    ''' The box is emptied first because each step adds to Val of its current text, and Val("") is
    ''' 0. Val also turns blank or non-numeric cells into 0.
    ''' </summary>
    Private Sub TotalFirmIncome()
        txtTotalFirmIncome.Text = ""
        For i As Integer = 0 To sprBussIncomeFromFirm_Sheet1.NonEmptyRowCount - 1
            sprBussIncomeFromFirm_Sheet1.Cells(i, 6).Value = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 4).Value) + Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 5).Value)
            txtTotalFirmIncome.Text = Val(txtTotalFirmIncome.Text) + Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the row totals and the firm total on every edit change in the grid.
    ''' </summary>
    Private Sub sprBussIncomeFromFirm_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBussIncomeFromFirm.EditChange
        TotalFirmIncome()
    End Sub
    ''' <summary>
    ''' The four amount boxes and the profit-share check box all route to TotalAOPIncome, so the
    ''' total follows whichever value changed last.
    ''' </summary>
    Private Sub txtSalary_TextChanged(sender As Object, e As EventArgs) Handles txtSalary.TextChanged
        TotalAOPIncome()
    End Sub

    Private Sub txtInterest_TextChanged(sender As Object, e As EventArgs) Handles txtInterest.TextChanged
        TotalAOPIncome()
    End Sub

    Private Sub txtCommission_TextChanged(sender As Object, e As EventArgs) Handles txtCommission.TextChanged
        TotalAOPIncome()
    End Sub

    Private Sub txtProfitShare_TextChanged(sender As Object, e As EventArgs) Handles txtProfitShare.TextChanged
        TotalAOPIncome()
    End Sub

    ''' <summary>
    ''' Profit share counts only while the check box is ticked: salary 10000, interest 2000,
    ''' commission 0 and profit share 5000 give 17000 when ticked and 12000 when not.
    ''' </summary>
    Private Sub TotalAOPIncome()
        txtTotalAOPIncome.Text = ""
        If chkProfitShare.Checked = True Then
            txtTotalAOPIncome.Text = Val(txtSalary.Text) + Val(txtInterest.Text) + Val(txtCommission.Text) + Val(txtProfitShare.Text)
        Else
            txtTotalAOPIncome.Text = Val(txtSalary.Text) + Val(txtInterest.Text) + Val(txtCommission.Text)
        End If
    End Sub

    Private Sub chkProfitShare_CheckedChanged(sender As Object, e As EventArgs) Handles chkProfitShare.CheckedChanged
        TotalAOPIncome()
    End Sub

    ''' <summary>
    ''' Clicking a grid records it in activeSpread, which the Delete keys, the delete menu and
    ''' printing act on later. The firm and agent grids show the generic delete item and hide the
    ''' two add/less-only items.
    ''' </summary>
    Private Sub sprBussIncomeFromFirm_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBussIncomeFromFirm.MouseDown
        ToolStripMenuItem2.Visible = False
        DeleteDeductionRowToolStripMenuItem.Visible = False
        mnuDeleteRow.Visible = True
        activeSpread = sprBussIncomeFromFirm
    End Sub

    Private Sub sprLICAgent_MouseDown(sender As Object, e As MouseEventArgs) Handles sprLICAgent.MouseDown
        mnuDeleteRow.Visible = True
        ToolStripMenuItem2.Visible = False
        DeleteDeductionRowToolStripMenuItem.Visible = False
        activeSpread = sprLICAgent
    End Sub

    ''' <summary>
    ''' The add/less grid shows the reverse set of menu items: its own two items are visible and the
    ''' generic delete item is hidden.
    ''' </summary>
    Private Sub sprAddLess_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAddLess.MouseDown
        ToolStripMenuItem2.Visible = True
        DeleteDeductionRowToolStripMenuItem.Visible = True
        mnuDeleteRow.Visible = False
        activeSpread = sprAddLess
    End Sub
    ''' <summary>
    ''' Delete acts on activeSpread, the grid last clicked, not necessarily the grid that has
    ''' keyboard focus. Enter on a row whose column 2 or column 5 holds a button cell calls the
    ''' button handler with the active row and column, so Enter behaves like clicking that button.
    ''' </summary>
    Private Sub sprAddLess_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAddLess.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        ElseIf e.KeyValue = Keys.Enter Then
            If TypeOf sprAddLess.ActiveSheet.Cells(sprAddLess_Sheet1.ActiveRowIndex, 2).CellType Is ButtonCellType Or TypeOf sprAddLess.ActiveSheet.Cells(sprAddLess_Sheet1.ActiveRowIndex, 5).CellType Is ButtonCellType Then
                sprAddLess_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprAddLess), sprAddLess.EditingControl, sprAddLess_Sheet1.ActiveRowIndex, sprAddLess_Sheet1.ActiveColumnIndex))
                Exit Sub
            End If

        End If
    End Sub
    Private Sub sprBussIncomeFromFirm_KeyDown(sender As Object, e As KeyEventArgs) Handles sprBussIncomeFromFirm.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke, so focus moves to the next cell.
    ''' </summary>
    Private Sub sprLICAgent_KeyDown(sender As Object, e As KeyEventArgs) Handles sprLICAgent.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)

        ElseIf e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Both print menu items print whichever grid was last clicked.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    ''' <summary>
    ''' Rows with the listed descriptions get their amount from a separate details breakdown. If
    ''' such a row's column 4 amount is above zero, the delete is refused and its column 5 button
    ''' turns pink until the details are cleared. Any other row has its section's details deleted,
    ''' columns 3 to 5 cleared, and the add/less totals recomputed.
    ''' </summary>
    Private Sub DeleteDeductionRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteDeductionRowToolStripMenuItem.Click
        Select Case sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 3).Text
            Case "Deduction u/s 35 in excess of amount debited to P & L A/c", "Decrease in Profit or Increase in Loss on account of ICDS adjustments", "Amt disallowable u/s 43B in any preceding PY but allowable during PY", "Deduction allowable u/s 35AC", "Deduction u/s 10AA", "Deduction u/s 10A", "Deduction u/s 10B", "Deduction u/s 10BA", "Exempt Income included  in P & L A/c", "Income credited to P&L A/c consider under other heads of income"
                If sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 4).Value > 0 Then
                    ShowMessage("Dear User, Before deleting the selected row, please click on the details button and delete the amount from the respective description.")
                    sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 5).BackColor = Color.LightPink
                    Exit Sub
                End If
        End Select
        DeleteAddLessDetails(GetSection(sprAddLess_Sheet1.Cells(sprAddLess_Sheet1.ActiveRowIndex, 3).Text), intBussSrNo)
        sprAddLess_Sheet1.ClearRange(sprAddLess_Sheet1.ActiveRowIndex, 3, 1, 3, False)
        TotalAddLessAmount()
    End Sub

    ''' <summary>
    ''' At or below 60000 the income is half the commission, rounded to a whole number with .NET's
    ''' default to-even rounding: 45000 gives 22500, and 45003 gives 22501.5, which rounds to 22502.
    ''' Above 60000 the income box is hidden and the message label shown. Empty text gives Val 0, so
    ''' the lower branch still runs and writes 0 into the box just cleared.
    ''' </summary>
    Private Sub txtGovtComission_TextChanged(sender As Object, e As EventArgs) Handles txtGovtComission.TextChanged
        If txtGovtComission.Text = "" Then
            txtGovtIncome.Text = ""
        End If
        If Val(txtGovtComission.Text) <= 60000 Then
            txtGovtIncome.Visible = True
            lblGovtMessage.Visible = False
            txtGovtIncome.Text = Math.Round(Val(txtGovtComission.Text) / 2, 0)
        Else
            txtGovtIncome.Text = ""
            txtGovtIncome.Visible = False
            lblGovtMessage.Visible = True
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' These three deletes, keyed by assessee, assessment year and business serial, run on
        ' every save whatever groups are visible.
        StrSql = "DELETE FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        RunSql(StrSql)
        StrSql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        RunSql(StrSql)
        StrSql = "DELETE FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        RunSql(StrSql)

        ' intBussSrNo - 1 maps the 1-based business serial to the parent grid's 0-based row. The
        ' column 5 Tag stores turnover: for 44AD it is the sum of the total turnover, 6% GTO and
        ' 44ADA gross receipt boxes.
        If grp44AD.Visible = True Or grp44ADA.Visible = True Or grpBooksNotMaintained.Visible = True Then
            SaveBookAccountDetails()
            If grp44AD.Visible = True Then
                My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(intBussSrNo - 1, 5).Tag = Val(txtTotalTurnOver.Text) + Val(txt6perGTO.Text) + Val(txtGrossReceipt44ADA.Text)
            ElseIf grp44ADA.Visible = True Then
                My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(intBussSrNo - 1, 5).Tag = Val(txtGrossReceipt44ADA.Text)
            End If
        End If

        If grbGoodsCarriage.Visible = True Then
            Save44AE()
        End If

        If grpAddLess.Visible = True Then
            SaveAddLessDetails()
        End If

        ' The business row's column 2 "Audited" maps to Yes, anything else to No. FirmAudit
        ' becomes Yes once any firm row has Yes in column 2 or 3 and stays Yes. The check sits
        ' inside the loop, so it compares against the flag as built so far after each row. The
        ' error message does not stop the save.
        If grpIncomeFromFirm.Visible = True Then
            SaveInComeFromFirmDetails()
            Dim Audit As String = My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(intBussSrNo - 1, 2).Text
            If Audit = "Audited" Then
                Audit = "Yes"
            Else
                Audit = "No"
            End If
            Dim FirmAudit As String = "No"
            For i As Int16 = 0 To sprBussIncomeFromFirm_Sheet1.NonEmptyRowCount - 1
                If sprBussIncomeFromFirm_Sheet1.Cells(i, 2).Text = "Yes" Then
                    FirmAudit = "Yes"
                ElseIf sprBussIncomeFromFirm_Sheet1.Cells(i, 3).Text = "Yes" Then
                    FirmAudit = "Yes"
                End If
                If Audit <> FirmAudit Then ShowErrorMessage("Audited Status in Business Details Should be as Income from Firm Details.")
            Next
        End If
        ' SaveBookAccountDetails can run more than once in one save when several of these groups
        ' are visible together.
        If grpInterestAndSalary.Visible = True Then
            SaveBookAccountDetails()
        End If

        If grpLIC.Visible = True Then
            SaveLICDetails()
        End If

        If grbCivilConstruction.Visible = True Then
            SaveBookAccountDetails()
        End If

        ' The delete also removes this assessee's ICDS rows whose BussSrNo is null. The select
        ' that follows runs after that delete, so it returns the table's columns with this
        ' business's rows already gone. New rows are appended to it and written back with the same
        ' query.
        If grpICDS.Visible = True Then
            StrSql = "Delete from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" & "And (BussSrNo = " & intBussSrNo.ToString & " or BussSrNo is Null)"
            RunSql(StrSql)
            If sprSchICDS_Sheet1.NonEmptyRowCount > 0 Then
                StrSql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'" & "And BussSrNo = " & intBussSrNo.ToString & ""
                Dim dr As DataTable = Connect.GetTable(StrSql)
                For i As Int16 = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
                    Dim drw As DataRow = dr.NewRow
                    drw("AssesseeNo") = intAssesseeNo.ToString
                    drw("AY") = strAY
                    drw("BussSrNo") = intBussSrNo.ToString
                    drw("ICDSDesc") = sprSchICDS_Sheet1.Cells(i, 0).Text
                    drw("ICDSAmount") = Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
                    drw("ICDSAmtInc") = Val(sprSchICDS_Sheet1.Cells(i, 2).Value)
                    drw("ICDSAmtDec") = Val(sprSchICDS_Sheet1.Cells(i, 3).Value)
                    drw("ICDSNetEffect") = Val(sprSchICDS_Sheet1.Cells(i, 4).Value)
                    dr.Rows.Add(drw)
                Next
                UpdateDataSet(StrSql, dr)
            End If
        End If

        ' These are warnings only and the save goes on. Assessment years compare as strings, which
        ' orders correctly for the "YYYY-YY" form, so "2020-21" falls in the 2 crore bracket
        ' (above 20000000). The 44ADA check against 5000001 has no year condition.
        If Me.grp44AD.Visible = True Then
            If Val(txtTotalTurnOver.Text) > 30000000 And strAY >= "2024-25" Then
                ShowMessage("It is Obligatory to get Accounts Audited u/s 44AB if Turnover / Gross Receipt exceeds Rs. 3 Crore(if Receipt in Cash is less than or equal to 5% of Turnover).")
            ElseIf Val(txtTotalTurnOver.Text) > 20000000 And strAY >= "2017-18" And strAY < "2024-25" Then
                ShowMessage("It is Obligatory to get Accounts Audited u/s 44AB if Turnover / Gross Receipt exceeds Rs. 2 Crore.")
            ElseIf Val(txtTotalTurnOver.Text) > 10000000 And strAY <= "2016-17" Then
                ShowMessage("It is Obligatory to get Accounts Audited u/s 44AB if Turnover / Gross Receipt exceeds Rs. 1 Crore.")
            End If
        ElseIf Me.grp44ADA.Visible = True Then
            If Val(txtGrossReceipt44ADA.Text) > 7500000 And strAY >= "2024-25" Then
                ShowMessage("It is Obligatory to get Accounts Audited u/s 44AB if Total Gross Receipts from Profession exceed Rs. 75 lakhs(if Receipt in Cash is less than or equal to 5% of Turnover).")
            ElseIf Val(txtGrossReceipt44ADA.Text) > 5000001 Then
                ShowMessage("It is Obligatory to get Accounts Audited u/s 44AB if Total Gross Receipts from Profession exceed Rs. 50 lakhs.")
            End If
        End If

        ' Changes are reset before closing, and closing goes through btnClose_Click, so a save
        ' also pushes its figures to the parent form.
        ResetChanges(Me.FormChangedComponent1)
        btnClose_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Profits are written to column 4 of the parent grid's active row, not to row intBussSrNo - 1
    ''' as Save does. If several groups are visible, a later block overwrites an earlier one.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        If grbGoodsCarriage.Visible = True Then
            ' Goods carriage writes the larger of the total and the allowable amount: 120000
            ' against 90000 writes 120000.
            If Val(txtGoodsCarriageTotal.Text) > Val(txtGoodsCarriageTotalAllowable.Text) Then
                My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(My.Forms.frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 4).Value = Val(txtGoodsCarriageTotal.Text)
            Else
                My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(My.Forms.frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 4).Value = Val(txtGoodsCarriageTotalAllowable.Text)
            End If
        End If
        If grp44ADA.Visible = True Then
            My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(My.Forms.frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 4).Value = Val(txtNetProfit44ADA.Text)
        End If
        ' 44ADA always writes its net profit, but 44AD writes only a profit above zero and
        ' otherwise leaves the earlier value.
        If Me.grp44AD.Visible = True Then
            If Val(txtNetProfit44AD.Text) > 0 Then
                My.Forms.frmBusiness.sprBusiness_Sheet1.Cells(My.Forms.frmBusiness.sprBusiness_Sheet1.ActiveRowIndex, 4).Value = Val(txtNetProfit44AD.Text)
            End If
        End If
        My.Forms.frmBusiness.CalculateBussIncome(-1, -1)

        ' Serial 0 is the common add/less entry. Its button caption shows additions minus
        ' deductions plus positive ICDS minus negative ICDS, e.g. 5000 - 2000 + 300 - 100 = 3200.
        ' A zero result restores the default caption.
        If intBussSrNo = 0 Then
            Dim total As Double
            total = Val(txtTotalAdditionAmt.Text) - Val(txtTotalDeductionAmt.Text) + Val(txtSchICDSTotalP.Text) - Val(txtSchICDSTotalN.Text)

            If total = 0 Then
                My.Forms.frmBusiness.btnCommonAddLess.Text = "Common &Add / Less"
            Else
                My.Forms.frmBusiness.btnCommonAddLess.Text = total.ToString
            End If
        End If
        ' The parent reloads row intBussSrNo - 1, which is -1 for the common entry, and
        ' recalculates again after the reload.
        My.Forms.frmBusiness.LoadBusinessDetailOfSelectedBusiness(intBussSrNo - 1)
        My.Forms.frmBusiness.CalculateBussIncome(-1, -1)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Column 0 combo items read "name | PAN". Both trimmed parts go into columns 0 and 1, e.g.
    ''' "Firm A | P1" becomes "Firm A" and "P1", and two Tabs move past the PAN column. Any other
    ''' column's combo closes with a single Tab.
    ''' </summary>
    Private Sub sprBussIncomeFromFirm_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBussIncomeFromFirm.ComboCloseUp
        If e.Column = 0 Then
            Dim FirmDet As String = sprBussIncomeFromFirm_Sheet1.Cells(e.Row, 0).Text
            If FirmDet.Contains("|") Then
                sprBussIncomeFromFirm_Sheet1.Cells(e.Row, 0).Text = Trim(Split(FirmDet, "|")(0))
                sprBussIncomeFromFirm_Sheet1.Cells(e.Row, 1).Text = Trim(Split(FirmDet, "|")(1))
                SendKeys.Send("{Tab}")
                SendKeys.Send("{Tab}")
            End If
        Else
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' Each button's hover and leave handlers pass the other button to the shared hover and leave
    ''' routines.
    ''' </summary>
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(btnSave)
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(btnSave)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(btnClose)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(btnClose)
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        DeleteRows(activeSpread)
    End Sub

    ''' <summary>
    ''' The button toggles the group. Showing brings it to the front, places it at 3,8 with size 936
    ''' by 800, then loads the details. Hiding saves the details first.
    ''' </summary>
    Private Sub btnBookNotMaintained_Click(sender As Object, e As EventArgs) Handles btnBookNotMaintained.Click
        If grpBooksNotMaintained.Visible = False Then
            grpBooksNotMaintained.BringToFront()
            grpBooksNotMaintained.Visible = True
            grpBooksNotMaintained.Location = New Point(3, 8)
            grpBooksNotMaintained.Size = New Point(936, 800)
            LoadBookAccountDetails()
        Else
            SaveBookAccountDetails()
            grpBooksNotMaintained.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Declining the prompt leaves the sheet untouched. Accepting clears all cell data, keeping
    ''' formatting because dataOnly is True.
    ''' </summary>
    Private Sub btnFillFromPartner_Click(sender As Object, e As EventArgs) Handles btnFillFromPartner.Click
        If MsgBox("This will clear all the data in sheet. Do you want to continue?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        sprBussIncomeFromFirm_Sheet1.ClearRange(0, 0, sprBussIncomeFromFirm_Sheet1.RowCount, sprBussIncomeFromFirm_Sheet1.ColumnCount, True)

        Dim dt As New DataTable
        ' Finds every firm record listing this assessee's PAN as a partner for the year.
        ' Backslashes and single quotes are doubled before the PAN goes into the query text.
        StrSql = "SELECT * FROM BussPartner WHERE AY = '" & strAY & "' And PartnerPAN = '" & frmAssesseeIndex.txtPAN.Text.Trim.Replace("\", "\\").Replace("'", "''") & "'"
        dt = GetTable(StrSql)

        If dt.Rows.Count > 0 Then
            ' The sheet grows one row at a time when there are more firm records than rows.
            For intRow As Integer = 0 To dt.Rows.Count - 1
                If intRow >= sprBussIncomeFromFirm_Sheet1.RowCount Then
                    sprBussIncomeFromFirm_Sheet1.RowCount += 1
                End If

                Dim dt1 As New DataTable
                Dim strAssesseeNo As String = dt.Rows(intRow).Item("AssesseeNo").ToString
                Dim strBussSrNo As String = dt.Rows(intRow).Item("BussSrNo").ToString

                ' Name and PAN come from the firm's own assessee record, and column 2 is Yes only
                ' when that firm's business row is marked "Audited".
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 0).Text = GetSqlvalue("SELECT AssesseeName FROM AssesseeInfo WHERE AssesseeNo = " & strAssesseeNo, Nothing)
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 1).Text = GetSqlvalue("SELECT PAN FROM AssesseeInfo WHERE AssesseeNo = " & strAssesseeNo, Nothing)

                Dim strAudit As String = GetSqlvalue("SELECT BookOfAccount FROM BusinessProfessionDetails WHERE AssesseeNo = " & strAssesseeNo & " And AY = '" & strAY & "' And SrNo = " & strBussSrNo, Nothing)

                If strAudit = "Audited" Then
                    sprBussIncomeFromFirm_Sheet1.Cells(intRow, 2).Text = "Yes"
                Else
                    sprBussIncomeFromFirm_Sheet1.Cells(intRow, 2).Text = "No"
                End If

                ' Null database fields become 0. Column 3 is left blank, columns 10 and 11 are set
                ' to 0, and column 6 is filled by the TotalFirmIncome call after the loop.
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 4).Value = IIf(IsDBNull(dt.Rows(intRow).Item("PartnerSal")) = True, 0, dt.Rows(intRow).Item("PartnerSal"))
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 5).Value = IIf(IsDBNull(dt.Rows(intRow).Item("PartnerInt")) = True, 0, dt.Rows(intRow).Item("PartnerInt"))
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 7).Value = IIf(IsDBNull(dt.Rows(intRow).Item("ProfitShare")) = True, 0, dt.Rows(intRow).Item("ProfitShare"))
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 8).Value = IIf(IsDBNull(dt.Rows(intRow).Item("ProfitRatio")) = True, 0, Val(dt.Rows(intRow).Item("ProfitRatio")))
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 9).Value = IIf(IsDBNull(dt.Rows(intRow).Item("CapitalBalance")) = True, 0, dt.Rows(intRow).Item("CapitalBalance"))
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 10).Value = 0
                sprBussIncomeFromFirm_Sheet1.Cells(intRow, 11).Value = 0
            Next
        End If
        TotalFirmIncome()
    End Sub

End Class
