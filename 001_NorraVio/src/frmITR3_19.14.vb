' Event handlers for a Windows Forms entry form built on FarPoint Spread grids keep totals and
' derived text boxes in step as the user edits. Grid Change handlers re-add a column over every
' non-empty row into a total text box, and TextChanged handlers on those boxes pass the figures
' on, so one edit can flow from the salary grid through gross salary and net salary to salary
' income. Three salary sub-grids, opened from buttons in the salary grid, write per-row sums into
' its columns 2, 4 and 6, after which the salary grid recomputes its row totals. Advance handlers
' add a row when the user moves forward past the end of a sheet, and a picture click clears and
' refills the whole form.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports ElvaTec
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form


    Private Sub sprTCS_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        ' Clearing to "" is enough to restart the sum because Val("") is 0, so the first pass adds
        ' the row value to zero. Assigning txtTotalTCS.Text also raises its TextChanged handler,
        ' which copies the figure into txtTCSPaid.
        txtTotalTCS.Text = ""
        For rw As Integer = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(rw, 5).Value)
        Next
    End Sub

    Private Sub txtTotalTCS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub txtTotalTDS16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalTDS16.TextChanged, txtTDS16A.TextChanged, txtSellerTDS.TextChanged
        ' One handler serves all three boxes, so a change in any of them recomputes the full sum
        ' rather than adjusting by the difference.
        txtTDSPaid.Text = Val(txtTotalTDS16.Text) + Val(txtTDS16A.Text) + Val(txtSellerTDS.Text)
    End Sub

    Private Sub sprITR2SchdTR_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprITR2SchdTR.Change
        ' All four totals are reset before the loop because each one is rebuilt from scratch on
        ' every grid change and would otherwise accumulate across edits.
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0

        For rw As Integer = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(rw, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(rw, 4).Value

            ' Column 5 sorts each row's column-4 amount into one of two buckets: "90" or "90A" go
            ' to txtTotIncDTAAppl and "91" goes to txtTotIncDTANotAppl. Any other text adds to
            ' neither bucket, though it still counts toward txtTxReliefUS90A.
            If sprITR2SchdTR_Sheet1.Cells(rw, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(rw, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(rw, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(rw, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(rw, 4).Value)
            End If
        Next
    End Sub

    Private Sub txtTotIncDTAAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTAAppl.TextChanged
        ' IIf clamps a negative total to zero, so -500 gives 0 and 1200 gives 1200. Both branches
        ' are evaluated, which is harmless here because they only read the text box.
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub


    Private Sub txtTotIncDTANotAppl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub

    ''' <summary>
    ''' When the user advances forward past the last cell, the sheet grows by one row so entry can
    ''' go on without a separate add-row command. The same pattern repeats for every grid below.
    ''' </summary>
    Private Sub sprGoodsTraded_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext = True Then
            sprGoodsTraded_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRawmaterial_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext = True Then
            sprRawmaterial_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFinishedProduct_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext = True Then
            sprFinishedProduct_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSalary_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext = True Then
            sprSalary_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each button column opens the detail panel that feeds the column just before it: column 3
    ''' opens grbSal171 for column 2, column 5 opens grbSal172 for column 4, and column 7 opens
    ''' grbSal173 for column 6. All three panels take the same position and size, and BringToFront
    ''' keeps the one just opened on top of the others.
    ''' </summary>
    Private Sub sprSalary_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSalary.ButtonClicked
        Select Case e.Column
            Case 3
                grbSal171.Visible = True
                grbSal171.Location = New System.Drawing.Point(3, 344)
                grbSal171.Size = New System.Drawing.Point(724, 181)
                grbSal171.BringToFront()
            Case 5
                grbSal172.Visible = True
                grbSal172.Location = New System.Drawing.Point(3, 344)
                grbSal172.Size = New System.Drawing.Point(724, 181)
                grbSal172.BringToFront()
            Case 7
                grbSal173.Visible = True
                grbSal173.Location = New System.Drawing.Point(3, 344)
                grbSal173.Size = New System.Drawing.Point(724, 181)
                grbSal173.BringToFront()
        End Select
    End Sub

    Private Sub sprOtherAllowanceDetails_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherAllowanceDetails.Change
        txtTotalOtherAllowance.Text = ""
        ' Unlike the other totals, this one sums column 1, and the result then drives txtNetSalary
        ' through txtTotalGrossSalary_TextChanged.
        For rw As Int16 = 0 To sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalOtherAllowance.Text = Val(txtTotalOtherAllowance.Text) + Val(sprOtherAllowanceDetails_Sheet1.Cells(rw, 1).Value)
        Next
    End Sub

    Private Sub sprSalary_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
        ' Column 8 of each filled row is recomputed as columns 2 + 4 + 6 and then added to the
        ' gross total. For example, 5000, 1000 and 0 give 6000 for that row.
        txtTotalGrossSalary.Text = 0
        For rw As Integer = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(rw, 8).Value = (Val(sprSalary_Sheet1.Cells(rw, 2).Value) + Val(sprSalary_Sheet1.Cells(rw, 4).Value) + Val(sprSalary_Sheet1.Cells(rw, 6).Value))
            txtTotalGrossSalary.Text = Val(txtTotalGrossSalary.Text) + Val(sprSalary_Sheet1.Cells(rw, 8).Value)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds salary column 2 from sub-grid sprsal171, where column 0 holds a 1-based salary row
    ''' number and column 2 holds an amount.
    ''' </summary>
    Private Sub sprsal171_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprsal171.Change


        ' Column 2 is zeroed first so the additions below start clean. Without this, pressing the
        ' button twice would double every figure.
        For rw As Int16 = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(rw, 2).Value = 0
        Next

        For rw As Int16 = 0 To sprsal171_Sheet1.NonEmptyRowCount - 1
            ' Several sub-grid rows may name the same salary row and are summed. For example, (1,
            ' 5000), (1, 2000) and (2, 3000) give 7000 in salary row 0 and 3000 in salary row 1. A
            ' blank or zero row number becomes -1 and is skipped.
            Dim sprSalRow As Int16 = Val(sprsal171_Sheet1.Cells(rw, 0).Value) - 1
            If sprSalRow >= 0 Then
                sprSalary_Sheet1.Cells(sprSalRow, 2).Value = Val(sprSalary_Sheet1.Cells(sprSalRow, 2).Value) + Val(sprsal171_Sheet1.Cells(rw, 2).Value)
            End If
        Next

        ' Called directly so column 8 and the gross salary total reflect the new column-2 values.
        sprSalary_Change(Nothing, Nothing)
    End Sub

    Private Sub sprsal172_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSal172.Change

        For rw As Int16 = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(rw, 4).Value = 0
        Next

        For rw As Int16 = 0 To sprSal172_Sheet1.NonEmptyRowCount - 1
            Dim sprSalRow As Int16
            ' Here a row number of 0, or one larger than the count of filled salary rows, sends
            ' the amount to salary row 0 instead of skipping it. With three filled salary rows, a
            ' row number of 5 adds to row 0.
            If Val(sprSal172_Sheet1.Cells(rw, 0).Value) = 0 Or Val(sprSal172_Sheet1.Cells(rw, 0).Value) > sprSalary_Sheet1.NonEmptyRowCount Then
                sprSalRow = 0
            Else
                sprSalRow = Val(sprSal172_Sheet1.Cells(rw, 0).Value) - 1
            End If
            ' Row numbers between 1 and the filled count map to index number - 1, so 2 adds to
            ' salary row 1.
            sprSalary_Sheet1.Cells(sprSalRow, 4).Value = Val(sprSalary_Sheet1.Cells(sprSalRow, 4).Value) + Val(sprSal172_Sheet1.Cells(rw, 2).Value)
        Next
        sprSalary_Change(Nothing, Nothing)
    End Sub
    Private Sub sprsal173_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSal173.Change

        For rw As Int16 = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(rw, 6).Value = 0
        Next

        For rw As Int16 = 0 To sprSal173_Sheet1.NonEmptyRowCount - 1
            Dim sprSalRow As Int16
            ' Uses the same rule as sprsal172_Change, applied to salary column 6. Out-of-range or
            ' zero row numbers fall back to salary row 0.
            If Val(sprSal173_Sheet1.Cells(rw, 0).Value) = 0 Or Val(sprSal173_Sheet1.Cells(rw, 0).Value) > sprSalary_Sheet1.NonEmptyRowCount Then
                sprSalRow = 0
            Else
                sprSalRow = Val(sprSal173_Sheet1.Cells(rw, 0).Value) - 1
            End If
            sprSalary_Sheet1.Cells(sprSalRow, 6).Value = Val(sprSalary_Sheet1.Cells(sprSalRow, 6).Value) + Val(sprSal173_Sheet1.Cells(rw, 2).Value)
        Next
        ' Recomputes row totals and gross salary after column 6 is rebuilt.
        sprSalary_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Closing hides all three panels, not only grbSal171, and then recomputes salary column 2 from
    ''' its sub-grid, so edits made in the panel reach the salary grid on close.
    ''' </summary>
    Private Sub btnSal171_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSal171.Click
        grbSal171.Visible = False
        grbSal172.Visible = False
        grbSal173.Visible = False
        sprsal171_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSal172_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSal172.Click
        grbSal171.Visible = False
        grbSal172.Visible = False
        grbSal173.Visible = False
        ' Recomputes salary column 4 from sprSal172 once the panel is closed.
        sprsal172_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSal173_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSal173.Click
        grbSal171.Visible = False
        grbSal172.Visible = False
        grbSal173.Visible = False
        ' Recomputes salary column 6 from sprSal173 once the panel is closed.
        sprsal173_Change(Nothing, Nothing)
    End Sub

    Private Sub txtNetSalary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetSalary.TextChanged, txtDeductionUS16.TextChanged
        ' Salary income is net salary minus the deductions total. This handler runs when either
        ' input changes, which includes each update cascaded from gross salary or from the three
        ' deduction boxes.
        txtSalaryIncome.Text = Val(txtNetSalary.Text) - Val(txtDeductionUS16.Text)
    End Sub

    Private Sub txtTotalGrossSalary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalGrossSalary.TextChanged, txtTotalOtherAllowance.TextChanged
        ' Net salary is gross salary minus txtTotalOtherAllowance. Setting it triggers
        ' txtNetSalary_TextChanged, which recomputes salary income.
        txtNetSalary.Text = Val(txtTotalGrossSalary.Text) - Val(txtTotalOtherAllowance.Text)
    End Sub

    Private Sub txtSal16ia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSal16ia.TextChanged, txtSal16ii.TextChanged, txtSal16iii.TextChanged
        ' Setting txtDeductionUS16 triggers txtNetSalary_TextChanged again, so any of the three
        ' deduction boxes updates salary income.
        txtDeductionUS16.Text = Val(txtSal16ia.Text) + Val(txtSal16ii.Text) + Val(txtSal16iii.Text)
    End Sub

    Private Sub spr80GA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext = True Then
            spr80GA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext = True Then
            spr80GB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext = True Then
            spr80GC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext = True Then
            spr80GD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAdvanceTax_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext = True Then
            sprAdvanceTax_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTDS16_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext = True Then
            sprTDS16_Sheet1.RowCount += 1
        End If
    End Sub



    Private Sub sprTDS16A_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext = True Then
            sprTDS16A_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTCS_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext = True Then
            sprTCS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2CoOwnerProp_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext = True Then
            sprITR2CoOwnerProp_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchdTR_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdTR_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAB_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprITR2SchFAD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAE_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Runs only for the column-10 combo. It copies the part of the chosen text after its first
    ''' hyphen, trimmed, into column 11, so "AB - CD" gives "CD". Text without a hyphen clears
    ''' column 11.
    ''' </summary>
    Private Sub sprITR2SchFAE_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        If e.Column = 10 Then
            Dim strName As String = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            If strName.Contains("-") Then
                ' Split takes element 1, which stops at a second hyphen if one is present: "A-B-C"
                ' gives "B".
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strName, "-")(1))
            Else
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = ""
            End If
            ' A Tab keystroke is queued so focus leaves the combo cell as soon as the choice is
            ' made.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchITR2FAA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext = True Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSch10AA_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext = True Then
            sprSch10AA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchUD_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext = True Then
            sprSchUD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub PicFillFrmComputation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.Click
        ' Any error jumps to L1, which logs and reports it through ClsError and then resumes at L0
        ' to leave the method. In that case the remaining steps, such as the label update, are not
        ' reached.
        On Error GoTo L1
        Cursor = Cursors.WaitCursor
        ' ClearForm runs before FillFromDataBase, so the fill starts from an empty form rather
        ' than mixing with earlier entries.
        ClearForm()
        FillFromDataBase()
        txtReceiptNo.Text = strAckNo
        ' The date is copied into the masked box only when IsDate accepts strAckDate. Otherwise
        ' mskRetDate keeps whatever value it had after the earlier steps.
        If IsDate(strAckDate) Then
            mskRetDate.Text = strAckDate
        End If
        Cursor = Cursors.Default
        ' The blue label tells the user that the current values came from this fill.
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR3 - PicFillFrmComputation_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub sprSchIFPartenerDetail_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        ' Both totals restart from "" (Val gives 0) and are rebuilt from columns 5 and 6 of every
        ' non-empty partner row.
        txtTotalAmtOfShare.Text = ""
        txtCapitalBalance.Text = ""
        For rw As Integer = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(rw, 5).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(rw, 6).Value)
        Next
    End Sub

    Private Sub txtTotalSch10A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotalSch10AA.TextChanged
        ' Val turns a blank or non-numeric total into 0 before it is copied.
        txtDeduction10A.Text = Val(txtTotalSch10AA.Text)
    End Sub

    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        ' Only a non-empty selection in column 0 is handled. Closing a combo in any other column,
        ' or leaving column 0 blank, leaves column 1 as it was.
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Dim strName As String = sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                Dim IntCess As Integer
                ' The match is against the exact display text, so a list entry with different
                ' wording or spacing matches no case. IntCess then stays 0 and column 1 becomes 0.
                Select Case strName
                    Case "111A (STCG on shares where STT paid)"
                        IntCess = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        IntCess = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        IntCess = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        IntCess = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        IntCess = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        IntCess = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        IntCess = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        IntCess = 10
                    Case "112 (LTCG on others)"
                        IntCess = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        IntCess = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        IntCess = 10
                End Select
                ' The whole-number rate is stored as a fraction. For example, "112 (LTCG on
                ' others)" gives 20, written as 0.2, and 15 is written as 0.15.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = IntCess / 100
            End If
        End If
    End Sub

    Private Sub cmdDetailsOfCoOwner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetailsOfCoOwner.Click
        ' The same button toggles the co-owner panel, showing it in front of other controls when
        ' hidden and hiding it when visible.
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub
End Class
