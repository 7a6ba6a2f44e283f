' Drives the set-off and deductions form: deleting grid rows, keyboard shortcuts, the return to
' the assessee index on close, and the load sequence. Load fills the grids and sets off current
' losses. It caps brought-forward business depreciation at the carried-forward loss. It attaches
' text-change handlers only once the starting values are in place, then adjusts the 80TTA/80TTB
' rows. The flags blnNext, blnBack and blnCrtl decide whether closing reopens the index form.
' blnFormLoad stays True throughout the load and is cleared on both the normal and the error exit.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the active row of whichever grid has focus. For the deduction grid, the stored
    ''' detail records for the current assessee and year behind the 80G, 80CCE or 80D rows are
    ''' deleted first, matched by the exact text in column 0.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If BriteRexMain.activeSpread.Name = "sprInvestment" Then
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)

        ElseIf BriteRexMain.activeSpread.Name = "sprDeduction" Then
            If sprDeduction_Sheet1.Cells(sprDeduction_Sheet1.ActiveRowIndex, 0).Text = "80G - Donations to Certain Funds, Charitable Institutions" Then
                BriteRexMain.StrSql = "Delete from Donation where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY.ToString & "'"
                RunSql(BriteRexMain.StrSql)
            ElseIf sprDeduction_Sheet1.Cells(sprDeduction_Sheet1.ActiveRowIndex, 0).Text = "80CCE - Investments and Deposits" Then
                BriteRexMain.StrSql = "Delete from Investment80CCE where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY.ToString & "'"
                RunSql(BriteRexMain.StrSql)
            ElseIf sprDeduction_Sheet1.Cells(sprDeduction_Sheet1.ActiveRowIndex, 0).Text = "80D - Mediclaim Insurance Premium" Then
                BriteRexMain.StrSql = "Delete from Deduction80D where AssesseeNo=" & BriteRexMain.intAssesseeNo.ToString & " and AY='" & BriteRexMain.strAY.ToString & "'"
                RunSql(BriteRexMain.StrSql)
            End If

            ' After the row goes, the total is rebuilt from zero by summing column 3 over the
            ' non-empty rows, so remaining amounts of 5000 and 1500 give 6500.
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
            Dim intI As Integer

            txtDeductibleAmtTotal.Text = CStr(0)
            For intI = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
                txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells(intI, 3).Value)
            Next
        Else
            BriteRexMain.DeleteRows(BriteRexMain.activeSpread)
        End If
    End Sub

    Private Sub frmDeduction_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a plain close reopens the index. Closing as part of Next, Back or the Ctrl panel
        ' leaves it hidden. When strFormStatus is "True" it is restored centred at normal size;
        ' otherwise it is maximized.
        If blnNext = False And blnBack = False And blnCrtl = False Then
            frmAssesseeIndex.Visible = True
            If strFormStatus = "True" Then
                frmAssesseeIndex.WindowState = FormWindowState.Normal
                frmAssesseeIndex.StartPosition = FormStartPosition.CenterScreen
            Else
                frmAssesseeIndex.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub frmDeduction_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl toggles the control panel, and hiding it also clears blnCrtl. Because these tests
        ' come first, Ctrl held with a function key toggles the panel instead of running that
        ' shortcut.
        If e.Control = True And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(930, 42)

        ElseIf e.Control = True And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCrtl = False
        ElseIf e.KeyCode = Keys.F5 Then
            TsbHome_Click(sender, e)
        ElseIf e.KeyCode = Keys.F6 Then
            btnSalary_Click(sender, e)
        ElseIf e.KeyCode = Keys.F7 Then
            btnHP_Click(sender, e)
        ElseIf e.KeyCode = Keys.F8 Then
            btnBusiness_Click(sender, e)
        ElseIf e.KeyCode = Keys.F9 Then
            btnCG_Click(sender, e)
        ElseIf e.KeyCode = Keys.F10 Then
            btnOS_Click(sender, e)
        ElseIf e.KeyCode = Keys.F12 Then
            btnTaxDetails_Click(sender, e)
        ElseIf e.KeyCode = Keys.Right AndAlso e.Modifiers = Keys.Alt Then
            TsbNext_Click(sender, e)
        ElseIf e.KeyCode = Keys.Left AndAlso e.Modifiers = Keys.Alt Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    Private Sub frmDeduction_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub

    Private Sub frmDeduction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_handler
        blnFormLoad = True
        blnNoteChange = False
        ' Makes column 15 of the brought-forward grid active and scrolls it into the top-left of
        ' the view.
        sprBfLosses_Sheet1.SetActiveCell(0, 15)
        sprBfLosses.ShowCell(0, 0, 0, 15, FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        pnlDeduction.Dock = DockStyle.Fill
        pnlDeduction.Visible = True
        pnlDeduction.BringToFront()
        pnlSetoff.Visible = False
        If blnNewTaxRegime = True Then
            Me.Text = "TaxPro IT - Set off/Deductions - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Me.Text = "TaxPro IT - Set off/Deductions - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        End If

        Application.DoEvents()
        ' These fill the grids that the set-off step below reads, so they must run before it.
        DefaultSetting()

        DeprecationYear()
        PopulateAYInBFLosses()
        LoadDeductions()

        Application.DoEvents()

        ' Without auto set-off, column 5 of current-loss rows 1 to 11 is copied into column 1 of
        ' set-off rows 0 to 10, one row higher, so current row 1 lands in row 0.
        If chkAutoCurrSetoff.Checked = True Then
            ReSetOffLosses()
        Else
            Dim intI As Integer
            For intI = 1 To 11
                sprPrevLossSetOff_Sheet1.Cells(intI - 1, 1).Value = sprCurrLosses_Sheet1.Cells(intI, 5).Value
            Next
        End If

        sprDeduction.Focus()
        sprDeduction_Sheet1.SetActiveCell(sprDeduction_Sheet1.NonEmptyRowCount, 0)
        ' blnFormLoad is cleared before the checkbox is switched off and on again. This raises
        ' CheckedChanged twice, ends checked, and reruns brought-forward set-off outside load
        ' mode.
        blnFormLoad = False
        If chkAutoBFSetOff.Checked = True Then
            chkAutoBFSetOff.Checked = False
            chkAutoBFSetOff.Checked = True
        End If
        Application.DoEvents()

        Dim ar As Int16, ac As Int16

        ' Zero amounts in rows 3 to 14, columns 1 to 8 are shown as blank cells.
        For ar = 3 To 14
            For ac = 1 To 8
                If Val(sprBfLosses_Sheet1.Cells(ar, ac).Value) = 0.0 Then
                    sprBfLosses_Sheet1.Cells(ar, ac).Text = ""
                End If
            Next
        Next

        ' The year test compares text in the YYYY-YY form. Depreciation is the sum of the two
        ' depreciation descriptions among this year's 'Less' business entries.
        If strAY >= "2019-20" Then
            StrSql = "select sum(AddLessAmt) from BussAddLess where AssesseeNo=" & intAssesseeNo.ToString & " and AY ='" & strAY & "' and AddLessType='Less' " &
                    "and AddLessDesc in('Depreciation allowable as per Income Tax act','Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)') "

            dblDepreciation = Val(GetSqlvalue(StrSql, Nothing).ToString())

            ' The carried-forward loss is held as a negative number, and the depreciation part is
            ' capped at it. With a loss of -50000 and depreciation of 20000, txtDep is -20000.
            ' With a loss of -10000, txtDep is -10000. Equal values take the first branch, and
            ' zero depreciation gives 0.
            If dblDepreciation > 0 And -Val(txtBussLossCF.Text) >= dblDepreciation Then
                txtDep.Text = -dblDepreciation
            ElseIf dblDepreciation > 0 And -Val(txtBussLossCF.Text) <= dblDepreciation Then
                txtDep.Text = Val(txtBussLossCF.Text)
            Else
                txtDep.Text = CStr(0)
            End If
        End If

        ' The handlers are attached only after the values above are set, so those assignments do
        ' not fire them; txtDep_TextChanged is then run once by hand.
        AddHandler txtBussLossCF.TextChanged, AddressOf txtBussLossCF_TextChanged
        AddHandler txtDep.TextChanged, AddressOf txtDep_TextChanged
        AddHandler txtCapital.TextChanged, AddressOf txtCapital_TextChanged
        AddHandler sprBfLosses.ButtonClicked, AddressOf sprBfLosses_ButtonClicked

        txtDep_TextChanged(Nothing, Nothing)

        Dim intAY As Int16, intRownum As Int16

        ' For each year heading in row 0, the first return-details row of that year that has a
        ' column 1 value and type "Original" supplies row 2 of the column.
        For intAY = 1 To sprBfLosses_Sheet1.ColumnCount - 1
            For intRownum = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
                If Trim(sprBfLosses_Sheet1.Cells(0, intAY).Text) = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intRownum, 0).Text) And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intRownum, 1).Text) <> "" And Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intRownum, 3).Text) = "Original" Then
                    sprBfLosses_Sheet1.Cells(2, intAY).Text = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intRownum, 1).Text)
                    Exit For
                End If
            Next
        Next

        Dim intRowCnt As Int16
        ' Only the first 80TTA or 80TTB row is handled. 80TTA is zeroed when set-off cell (8,5) is
        ' zero. From 2022-23, 80TTB takes that cell's value as its claim when the value does not
        ' exceed column 3, and the total is then recalculated.
        For intRowCnt = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            If sprDeduction_Sheet1.Cells(intRowCnt, 0).Text.StartsWith("80TTA") Then
                If Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) = 0 Then
                    sprDeduction_Sheet1.Cells(intRowCnt, 2).Text = 0
                    CalTotalDeduction(intRowCnt, 2)
                End If
                Exit For

            ElseIf sprDeduction_Sheet1.Cells(intRowCnt, 0).Text.StartsWith("80TTB") And strAY >= "2022-23" Then
                If Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value) <= Val(sprDeduction_Sheet1.Cells(intRowCnt, 3).Value) Then
                    sprDeduction_Sheet1.Cells(intRowCnt, 2).Text = Val(sprPrevLossSetOff_Sheet1.Cells(8, 5).Value)
                    CalTotalDeduction(intRowCnt, 2)
                End If
                Exit For

            End If
        Next

        If strAY >= "2021-22" Then
            Dim objNewRegimeInc As New clsNewRegimeInc
            objNewRegimeInc.VisibleNewRegimeText("Deduction")
            ' Compares the deduction total with the new-regime figure in txtNewTaxRegime.
            objNewRegimeInc.MatchIncome(Val(txtDeductibleAmtTotal.Text), Val(txtNewTaxRegime.Text))
        End If

' Both paths end here, so blnFormLoad is cleared even after an error has been logged and reported.
exit_handler:
        blnFormLoad = False
        Exit Sub
err_handler:
        ClsError.LogError("frmDeduction - frmDeduction_Load")
        ClsError.ReportErrors()
        Resume exit_handler

    End Sub

    ''' <summary>
    ''' Attached in Load, so brought-forward losses are retotalled on every grid button click after
    ''' loading.
    ''' </summary>
    Private Sub sprBfLosses_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        CalculateTotalLoss()
    End Sub

End Class
