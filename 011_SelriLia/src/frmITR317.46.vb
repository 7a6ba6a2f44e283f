' Recalculates the totals of a tax-return entry form. Button cells in several grids open detail
' panels positioned over the grid, and each panel's OK button sums column 1 of its detail sheet
' and writes the total back into a fixed row and column of the parent grid. Most of the file is a
' cascade of TextChanged handlers in which writing one summary box raises the handler of the next.
' Income heads feed the total, then set-offs, gross total income, deductions, rounded total income
' and the aggregate. The tax side runs through rebate, surcharge, cess, reliefs and interest to
' the aggregate liability.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR317
    Inherits Form

    ''' <summary>
    ''' Lays out the drop-down grid that opens from column 0 of the business activity sheet; other
    ''' columns are left as the control builds them. Any error raised while configuring it sends
    ''' control to ErrPart, which resumes at ExitPart, so the handler just returns.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorOpening(sender As Object, e As SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        On Error GoTo ErrPart
        If e.Column <> 0 Then Exit Sub
        Dim itemTypeGResp As FpSpread
        itemTypeGResp = e.SubEditor
        itemTypeGResp.BorderStyle = BorderStyle.FixedSingle
        itemTypeGResp.Width = 545
        itemTypeGResp.Height = 0
        ' Column 0 of the drop-down is hidden, so only the Sector, SubSector and Code columns (1
        ' to 3) show.
        itemTypeGResp.ActiveSheet.Columns(0).Visible = False
        itemTypeGResp.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
        itemTypeGResp.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
        itemTypeGResp.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy

        itemTypeGResp.ActiveSheet.Columns(1).Label = "Sector"
        itemTypeGResp.ActiveSheet.Columns(2).Label = "SubSector"
        itemTypeGResp.ActiveSheet.Columns(3).Label = "Code"
        itemTypeGResp.ActiveSheet.Columns(1).Width = 150
        itemTypeGResp.ActiveSheet.Columns(2).Width = 250
        itemTypeGResp.ActiveSheet.Columns(3).Width = 50
        ' Adjacent rows with the same sector text are merged into one cell, so a sector spanning
        ' several subsectors appears once.
        itemTypeGResp.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always

        ' Clearing the active row and column means no entry is shown as selected when the list
        ' opens.
        itemTypeGResp.ActiveSheet.ActiveRowIndex = -1
        itemTypeGResp.ActiveSheet.ActiveColumnIndex = -1
ExitPart:
        Exit Sub
ErrPart:
        Resume ExitPart
    End Sub


    ''' <summary>
    ''' Only the button at row 13, column 3 opens the BP1 panel, while a button anywhere in row 37
    ''' toggles the grbBPSec group each time it is clicked.
    ''' </summary>
    Private Sub sprSchBP_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSchBP.ButtonClicked
        If e.Column = 3 And e.Row = 13 Then
            pnlBP1.Visible = True
            pnlBP1.BringToFront()
        ElseIf e.Row = 37 Then
            If grbBPSec.Visible = True Then
                grbBPSec.Visible = False
            Else
                grbBPSec.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sums column 1 of the BP1 detail sheet into row 13, column 5 of the schedule. For example,
    ''' rows holding 1200, blank and 800 give 2000, since Val of an empty cell is 0.
    ''' </summary>
    Private Sub btnBP1_Click(sender As Object, e As EventArgs) Handles btnBP1.Click
        Dim tAmt As Double

        For i = 0 To sprBP1_Sheet1.NonEmptyRowCount - 1
            tAmt = tAmt + Val(sprBP1_Sheet1.Cells(i, 1).Value)
        Next
        sprSchBP_Sheet1.Cells(13, 5).Value = tAmt
        ' The schedule's Change handler is called directly after the value is set in code, and it
        ' receives Nothing for both sender and e.
        Call sprSchBP_Change(Nothing, Nothing)
        pnlBP1.Visible = False
    End Sub
    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click
        Call TotalSTCGDetails(sprSTCG1_Sheet1, 11, 4)
        pnlSTCG1.Visible = False
    End Sub

    ''' <summary>
    ''' Shared by both STCG detail panels. It totals column 1 of the given detail sheet, rewrites
    ''' the button cell at DetailRow, DetailCol of the STCG sheet, then recalculates capital gains
    ''' through CalculateTotalCG.
    ''' </summary>
    Private Sub TotalSTCGDetails(Spread As SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim TotDetailAmt As Double = 0
        Dim BtnDetail As New ButtonCellType

        ' The loop runs up to NonEmptyRowCount - 1. Blank or non-numeric cells add 0 through Val.
        For i = 0 To Spread.NonEmptyRowCount - 1
            TotDetailAmt = TotDetailAmt + Val(Spread.Cells(i, 1).Value)
        Next
        ' A zero total puts back the "Details" caption with value 0. Otherwise the button shows
        ' the amount itself, e.g. 2500.5 is captioned "2500.5" and stored as 2500.5.
        If TotDetailAmt = 0 Then
            BtnDetail.Text = "Details"
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = BtnDetail
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            BtnDetail.Text = CStr(TotDetailAmt)
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = BtnDetail
            sprSTCG_Sheet1.Cells(DetailRow, DetailCol).Value = TotDetailAmt
        End If
        CalculateTotalCG()
    End Sub
    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        Call TotalSTCGDetails(sprSTCG2_Sheet1, 51, 4)
        pnlSTCG2.Visible = False
    End Sub
    ''' <summary>
    ''' Maps the clicked LTCG row, and the column for rows 37 and 52, to its detail panel. Each
    ''' panel's OK button later writes back to the same row and column, e.g. row 37 column 5 opens
    ''' pnlLTCG32, whose button totals into (37, 5).
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim pnlLTCG As Panel = Nothing
        Select Case e.Row
            Case 11
                pnlLTCG = pnlLTCG1
            Case 17
                pnlLTCG = pnlLTCG2
            Case 27
                pnlLTCG = pnlLTCG6
            Case 37
                If e.Column = 4 Then
                    pnlLTCG = pnlLTCG31
                ElseIf e.Column = 5 Then
                    pnlLTCG = pnlLTCG32
                End If
            Case 42
                pnlLTCG = pnlLTCG4
            Case 52
                If e.Column = 4 Then
                    pnlLTCG = pnlLTCG51
                ElseIf e.Column = 5 Then
                    pnlLTCG = pnlLTCG52
                End If
            Case 70
                pnlLTCG = pnlLTCG7
            Case 73
                pnlLTCG = pnlLTCG8
            Case 76
                pnlLTCG = pnlLTCG9

        End Select

        ' Panels 8 and 9 open at a fixed wide size and location. Every other panel is 300 by 92
        ' and placed 150 pixels left of and 120 above the screen mouse position.
        If pnlLTCG.Name = "pnlLTCG8" Or pnlLTCG.Name = "pnlLTCG9" Then
            pnlLTCG.Size = New Point(749, 90)
            pnlLTCG.Location = New Point(175, 389)
            pnlLTCG.Visible = True
            pnlLTCG.BringToFront()
        Else
            pnlLTCG.Size = New Point(300, 92)
            pnlLTCG.Location = New Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 120)
            pnlLTCG.Visible = True
            pnlLTCG.BringToFront()
        End If

    End Sub
    ''' <summary>
    ''' Does the same work as TotalSTCGDetails but writes to the LTCG sheet. A zero total restores
    ''' the "Details" caption, and either way CalculateTotalCG runs afterwards.
    ''' </summary>
    Private Sub TotalLTCGDetails(Spread As SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim TotDetailAmt As Double = 0
        Dim BtnDetail As New ButtonCellType

        For i = 0 To Spread.NonEmptyRowCount - 1
            TotDetailAmt = TotDetailAmt + Val(Spread.Cells(i, 1).Value)
        Next
        If TotDetailAmt = 0 Then
            BtnDetail.Text = "Details"
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = BtnDetail
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = 0
        Else
            BtnDetail.Text = CStr(TotDetailAmt)
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).CellType = BtnDetail
            sprLTCG_Sheet1.Cells(DetailRow, DetailCol).Value = TotDetailAmt
        End If
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Each LTCG OK button pairs one detail sheet with the row and column that opened its panel,
    ''' then hides that panel.
    ''' </summary>
    Private Sub btnLTCG1_Click(sender As Object, e As EventArgs) Handles btnLTCG1.Click
        Call TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub
    Private Sub btnLTCG2_Click(sender As Object, e As EventArgs) Handles btnLTCG2.Click
        Call TotalLTCGDetails(sprDeduct2_Sheet1, 17, 4)
        pnlLTCG2.Visible = False
    End Sub
    Private Sub btnLTCG31_Click(sender As Object, e As EventArgs) Handles btnLTCG31.Click
        Call TotalLTCGDetails(sprDeduct31_Sheet1, 37, 4)
        pnlLTCG31.Visible = False
    End Sub
    Private Sub btnLTCG32_Click(sender As Object, e As EventArgs) Handles btnLTCG32.Click
        Call TotalLTCGDetails(sprDeduct32_Sheet1, 37, 5)
        pnlLTCG32.Visible = False
    End Sub
    Private Sub btnLTCG4_Click(sender As Object, e As EventArgs) Handles btnLTCG4.Click
        Call TotalLTCGDetails(sprDeduct4_Sheet1, 42, 4)
        pnlLTCG4.Visible = False
    End Sub
    Private Sub btnLTCG51_Click(sender As Object, e As EventArgs) Handles btnLTCG51.Click
        Call TotalLTCGDetails(sprDeduct51_Sheet1, 52, 4)
        pnlLTCG51.Visible = False
    End Sub
    Private Sub btnLTCG52_Click(sender As Object, e As EventArgs) Handles btnLTCG52.Click
        Call TotalLTCGDetails(sprDeduct52_Sheet1, 52, 5)
        pnlLTCG52.Visible = False
    End Sub
    Private Sub btnLTCG6_Click(sender As Object, e As EventArgs) Handles btnLTCG6.Click
        Call TotalLTCGDetails(sprDeduct6_Sheet1, 27, 4)
        pnlLTCG6.Visible = False
    End Sub
    Private Sub btnLTCG7_Click(sender As Object, e As EventArgs) Handles btnLTCG7.Click
        Call TotalLTCGDetails(sprDeduct7_Sheet1, 70, 4)
        pnlLTCG7.Visible = False
    End Sub

    ''' <summary>
    ''' Rows 5, 25, 111 and 113 of the profit and loss sheet open detail panels 1 to 4, sized 304 by
    ''' 150 and offset 150 left of and 100 above the mouse position.
    ''' </summary>
    Private Sub sprPLAccount_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprPLAccount.ButtonClicked
        Dim pnlPLDetail As Panel = Nothing
        Select Case e.Row
            Case 5
                pnlPLDetail = pnlPLDetails1
            Case 25
                pnlPLDetail = pnlPLDetails2
            Case 111
                pnlPLDetail = pnlPLDetails3
            Case 113
                pnlPLDetail = pnlPLDetails4
        End Select
        pnlPLDetail.Size = New Point(304, 150)
        pnlPLDetail.Location = New Point(Control.MousePosition.X - 150, Control.MousePosition.Y - 100)
        pnlPLDetail.Visible = True
        pnlPLDetail.BringToFront()
    End Sub
    ''' <summary>
    ''' Unlike the capital gains versions, this only stores the column 1 total in the P&amp;L cell.
    ''' It changes no cell type or caption and triggers no further calculation.
    ''' </summary>
    Private Sub TotalPLDetails(Spread As SheetView, DetailRow As Integer, DetailCol As Integer)
        Dim TotDetailAmt As Double = 0

        For i = 0 To Spread.NonEmptyRowCount - 1
            TotDetailAmt = TotDetailAmt + Val(Spread.Cells(i, 1).Value)
        Next
        sprPLAccount_Sheet1.Cells(DetailRow, DetailCol).Value = TotDetailAmt
    End Sub
    ''' <summary>
    ''' Each P&amp;L OK button writes its total into column 6 of the row whose button opened the
    ''' panel.
    ''' </summary>
    Private Sub btnPLDetails1_Click(sender As Object, e As EventArgs) Handles btnPLDetails1.Click
        Call TotalPLDetails(sprPLDetails1_Sheet1, 5, 6)
        pnlPLDetails1.Visible = False
    End Sub
    Private Sub btnPLDetails2_Click(sender As Object, e As EventArgs) Handles btnPLDetails2.Click
        Call TotalPLDetails(sprPLDetails2_Sheet1, 25, 6)
        pnlPLDetails2.Visible = False
    End Sub
    Private Sub btnPLDetails3_Click(sender As Object, e As EventArgs) Handles btnPLDetails3.Click
        Call TotalPLDetails(sprPLDetails3_Sheet1, 111, 6)
        pnlPLDetails3.Visible = False
    End Sub
    Private Sub btnPLDetails4_Click(sender As Object, e As EventArgs) Handles btnPLDetails4.Click
        Call TotalPLDetails(sprPLDetails4_Sheet1, 113, 6)
        pnlPLDetails4.Visible = False
    End Sub


    ''' <summary>
    ''' Each time a column 0 cell is entered it gets the mcbBusinessCode cell type. That is the
    ''' column whose sub-editor is laid out in the SubEditorOpening handler.
    ''' </summary>
    Private Sub sprBusinessActivity_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprBusinessActivity.EnterCell
        If e.Column = 0 Then sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
    End Sub

    ''' <summary>
    ''' Rebuilds the salary total from scratch on every change. Column 15 of each row is columns 6 +
    ''' 11 + 12 + 13 - 14. For example, 500000 + 20000 + 0 + 5000 - 2500 gives 522500, which is then
    ''' added to txtSalaryIncome.
    ''' </summary>
    Private Sub sprSalary_Change(sender As Object, e As ChangeEventArgs) Handles sprSalary.Change
        txtSalaryIncome.Text = 0
        For i = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(i, 15).Value = Val(sprSalary_Sheet1.Cells(i, 6).Value) + Val(sprSalary_Sheet1.Cells(i, 11).Value) + Val(sprSalary_Sheet1.Cells(i, 12).Value) + Val(sprSalary_Sheet1.Cells(i, 13).Value) - Val(sprSalary_Sheet1.Cells(i, 14).Value)
            txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(i, 15).Value
        Next
    End Sub

    ''' <summary>
    ''' Any of the four business boxes changing recomputes business income as their plain sum, with
    ''' blank boxes counting as 0.
    ''' </summary>
    Private Sub txtPGFromBusiness_TextChanged(sender As Object, e As EventArgs) Handles txtPGFromBusiness.TextChanged, txtPFFromSpecifiedBusiness.TextChanged, txtPFFromSpeculativeBusiness.TextChanged, txtBP115BBF.TextChanged
        txtBusinessIncome.Text = Val(txtPGFromBusiness.Text) + Val(txtPFFromSpeculativeBusiness.Text) + Val(txtPFFromSpecifiedBusiness.Text) + Val(txtBP115BBF.Text)
    End Sub

    Private Sub txtSurcharge25per_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge25per.TextChanged, txtSurcharge.TextChanged
        txtTotSurcharge.Text = Val(txtSurcharge25per.Text) + Val(txtSurcharge.Text)
    End Sub

    ''' <summary>
    ''' Capital gains income is short-term plus long-term. Writing it raises the total income
    ''' handler below.
    ''' </summary>
    Private Sub txtTotalSTCG_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSTCG.TextChanged, txtLTCG.TextChanged
        txtCGIncome.Text = Val(txtTotalSTCG.Text) + Val(txtLTCG.Text)
    End Sub


    Private Sub txtOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncome.TextChanged, txtIncSplRate.TextChanged, txtRaceHorseIncome.TextChanged
        txtTotalOtherSourceIncome.Text = Val(txtOtherIncome.Text) + Val(txtIncSplRate.Text) + Val(txtRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Before summing the five income heads, each head except salary is clamped to 0 when negative.
    ''' Rewriting a clamped box re-raises this handler, and the second pass sees 0 and produces the
    ''' same total.
    ''' </summary>
    Private Sub txtSalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSalIncome.TextChanged, txtBusinessIncome.TextChanged, txtHPIncome.TextChanged, txtTotalOtherSourceIncome.TextChanged, txtCGIncome.TextChanged
        txtTotalOtherSourceIncome.Text = IIf(Val(txtTotalOtherSourceIncome.Text) < 0, 0, Val(txtTotalOtherSourceIncome.Text))
        txtHPIncome.Text = IIf(Val(txtHPIncome.Text) < 0, 0, Val(txtHPIncome.Text))
        txtBusinessIncome.Text = IIf(Val(txtBusinessIncome.Text) < 0, 0, Val(txtBusinessIncome.Text))
        txtCGIncome.Text = IIf(Val(txtCGIncome.Text) < 0, 0, Val(txtCGIncome.Text))

        txtTotal.Text = Val(txtSalIncome.Text) + Val(txtHPIncome.Text) + Val(txtBusinessIncome.Text) + Val(txtCGIncome.Text) + Val(txtTotalOtherSourceIncome.Text)
    End Sub

    ''' <summary>
    ''' The balance after current-year losses is floored at 0, e.g. a total of 100000 with losses of
    ''' 130000 gives 0, not -30000.
    ''' </summary>
    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs) Handles txtTotal.TextChanged, txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) < 0 Then
            txtBalanceAftSetOff.Text = 0
        Else
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        End If
    End Sub

    ''' <summary>
    ''' Brought-forward losses are taken off the same way, and gross total income never drops below
    ''' 0.
    ''' </summary>
    Private Sub txtBalanceAftSetOff_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceAftSetOff.TextChanged, txtBfLossesSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub
    Private Sub txtDeductVIAI_TextChanged(sender As Object, e As EventArgs) Handles txtDeductVIAI.TextChanged, txtDeductVIAII.TextChanged
        txtDeductionChapVIA.Text = Val(txtDeductVIAI.Text) + Val(txtDeductVIAII.Text)
    End Sub


    ''' <summary>
    ''' Total income is gross total income minus 10A and Chapter VIA deductions, floored at 0.
    ''' Writing txtBalanceTotalIncome raises the rounding handler below.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged, txtDeduction10A.TextChanged, txtDeductionChapVIA.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub
    ''' <summary>
    ''' Also handles changes to txtBalanceTotalIncome itself. It rounds that box through
    ''' RoundNumberToNearest10 and writes it back, which re-enters this handler until the rounded
    ''' text no longer changes.
    ''' </summary>
    Private Sub txtDeductionChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged, txtSchSITotalIncome.TextChanged, txtBalanceTotalIncome.TextChanged
        txtBalanceTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text)))


        ' A negative total of balance minus SI plus agricultural income gives 0. Otherwise
        ' agricultural income is added only when balance minus SI exceeds 250001. For example,
        ' 400000 - 50000 = 350000 qualifies, giving 350000 + 20000 = 370000, while 300000 - 60000
        ' = 240000 gives 0.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text) < 0 Then
            txtAggregateIncome.Text = 0
        Else
            If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 250001 Then
                txtAggregateIncome.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) + Val(txtAgriIncome.Text)
            Else
                txtAggregateIncome.Text = 0
            End If
        End If
        ' The rounded total income is copied to row 0, column 3 of the SCHAMT sheet. That sheet's
        ' Change handler is then called directly with Nothing arguments.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtBalanceTotalIncome.Text)
        Call sprSCHAMT_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Short-term gains total the 15%, 30% and applicable-rate boxes. Only the 15% and
    ''' applicable-rate boxes raise this handler.
    ''' </summary>
    Private Sub txtSTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtSTCG15Per.TextChanged, txtSTCGAppRate.TextChanged
        txtTotalSTCG.Text = Val(txtSTCG15Per.Text) + Val(txtSTCG30Per.Text) + Val(txtSTCGAppRate.Text)
    End Sub
    Private Sub txtLTCG15Per_TextChanged(sender As Object, e As EventArgs) Handles txtLTCG20Per.TextChanged, txtLTCG10Per.TextChanged
        txtLTCG.Text = Val(txtLTCG10Per.Text) + Val(txtLTCG20Per.Text)
    End Sub

    ''' <summary>
    ''' Surcharge applies only above 10000100. For example, 20000000 gives a surcharge of 2400000,
    ''' education of CInt(22400000 * 0.03) = 672000, and tax of 23072000.
    ''' </summary>
    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedIncome.TextChanged
        If Val(txtdeemedIncome.Text) > 10000100 Then
            txtDeemedSurcharge.Text = Math.Round(Val(txtdeemedIncome.Text) * 0.12) 'Surcharge is 12% of Tax
        Else
            txtDeemedSurcharge.Text = 0
        End If
        ' Writing the surcharge above has already raised its own handler, which computes these
        ' same two values. These lines give the same result again.
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtDeemedSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged
        txtdeemedEducation.Text = CInt(Val(Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtdeemedEducation_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedEducation.TextChanged
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    ''' <summary>
    ''' Tax payable is normal-rate plus special-rate tax minus the rebate, or 0 when that is zero or
    ''' less.
    ''' </summary>
    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged, txtSplRateTax.TextChanged, txtRebate.TextChanged
        If Val(Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)) > 0 Then
            txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text) - Val(txtRebate.Text)
        Else
            txtTaxPayableOnTotalIncome.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' This and the Rebate87A handler compute the same difference, so a change to either input
    ''' refreshes it.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    Private Sub txtRebate87A_TextChanged(sender As Object, e As EventArgs) Handles txtRebate87A.TextChanged
        txtTaxPybleOnRebate.Text = Val(txtTaxPayableOnTotalIncome.Text) - Val(txtRebate87A.Text)
    End Sub

    ''' <summary>
    ''' The 10% surcharge above 10000100 is recomputed only while the deemed surcharge is positive,
    ''' e.g. 15000000 gives 1500000. Writing txtSurcharge updates txtTotSurcharge through the
    ''' surcharge handler, which then recomputes cess and gross liability.
    ''' </summary>
    Private Sub txtTaxPybleOnRebate_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPybleOnRebate.TextChanged
        If Val(txtDeemedSurcharge.Text) > 0 Then
            If Val(txtTaxPybleOnRebate.Text) > 10000100 Then
                txtSurcharge.Text = Math.Round(Val(txtTaxPybleOnRebate.Text) * 0.1)
            Else
                txtSurcharge.Text = 0
            End If
        End If
        ' Cess is 3% of tax plus total surcharge, rounded. For example, (15000000 + 1500000) *
        ' 0.03 = 495000, giving a gross liability of 16995000 when the 25% surcharge box is empty.
        txtEduCess.Text = Math.Round((Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtTotSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtTotSurcharge.TextChanged
        txtEduCess.Text = Math.Round(Val(Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    Private Sub txtEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtEduCess.TextChanged
        txtGrossTaxLiability.Text = Val(txtTaxPybleOnRebate.Text) + Val(txtTotSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Tax still payable is the gross tax minus tax paid under 115JD, never below 0.
    ''' </summary>
    Private Sub txtGrossTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub

    Private Sub txtRelief89_TextChanged(sender As Object, e As EventArgs) Handles txtRelief89.TextChanged, txtRelief90.TextChanged, txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    ''' <summary>
    ''' Net liability takes the summed 89, 90 and 91 reliefs off the payable tax, floored at 0.
    ''' Interest under 234A, B and C is then added to give the aggregate liability.
    ''' </summary>
    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub

    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged, txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub
End Class
