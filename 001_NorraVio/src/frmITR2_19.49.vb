' Event handlers on a multi-section entry form keep derived fields in step with what the user
' types. Each grid's Change handler re-sums its columns into textboxes, and TextChanged handlers
' combine those textboxes into further totals, so one cell edit ripples down a chain of handlers.
' Button cells in the main grids open popup group boxes or panels, and the buttons that close them
' roll the popup's detail rows back into a column of the main grid. Numbers are assigned straight
' to Text, which needs Option Strict Off, and Val reads blank or non-numeric text as 0.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form
#Region "Chapter VIA (Deductions)"
    'Section 80GC
    Private Sub spr80GC_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        ' The four totals are reset to 0 and rebuilt from every row on each change, so deleted or
        ' edited rows never leave stale amounts behind. Each assignment to txtAmtDonationC or
        ' txtELgAmtDonationC also fires the grand-total handlers further down.
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0
        Dim rowIndex As Integer
        ' NonEmptyRowCount bounds the loop, so trailing blank rows are skipped and an empty grid
        ' leaves every total at 0.
        For rowIndex = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            ' Columns 6 to 9 feed cash, other mode, total and eligible in that order. For example,
            ' rows with (cash 1000, other 500) and (cash 0, other 200) give cash 1000, other 700
            ' and total 1700, because column 8 is filled per row by the EditChange handler.
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(rowIndex, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(rowIndex, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(rowIndex, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(rowIndex, 9).Value
        Next
    End Sub

    Private Sub spr80GC_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GC.EditChange
        ' Runs while a cell is being edited and keeps column 8 equal to column 6 plus column 7 for
        ' that row, before the Change handler reads it. Val turns blank cells into 0.
        spr80GC_Sheet1.Cells(e.Row, 8).Value = Val(spr80GC_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GC_Sheet1.Cells(e.Row, 7).Value)
    End Sub
    'Section 80GD
    Private Sub spr80GD_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        ' Mirrors the spr80GC handler, but reads spr80GD and writes the D-suffixed textboxes,
        ' which feed the same grand totals.
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0
        Dim rowIndex As Integer
        For rowIndex = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(rowIndex, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(rowIndex, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(rowIndex, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(rowIndex, 9).Value
        Next
    End Sub

    Private Sub spr80GD_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GD.EditChange
        ' Same per-row rule as spr80GC: column 8 becomes column 6 plus column 7 on the edited row.
        spr80GD_Sheet1.Cells(e.Row, 8).Value = Val(spr80GD_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GD_Sheet1.Cells(e.Row, 7).Value)
    End Sub
#End Region

#Region "chapter XII A (Corporate Tax )"
    ''' <summary>
    ''' Also handles txtAMTTotAdj.TextChanged, which this method writes itself. The re-entry ends
    ''' after one pass because the second assignment sets the same text, and setting an unchanged
    ''' Text raises no further TextChanged.
    ''' </summary>
    Private Sub txtAMTTotInc_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAMTTotInc.TextChanged, txtAMTAdj.TextChanged, txtAMTTotAdj.TextChanged
        txtAMTTotAdj.Text = Val(txtAMTTotInc.Text) + Val(txtAMTAdj.Text)
        txtTI115JC.Text = Val(txtAMTTotAdj.Text)
        ' Both tests must hold: a combined amount above 2000001 and a positive adjustment. For
        ' example, an income of 3,000,000 with an adjustment of 1 gives 3,000,001 × 0.185 =
        ' 555000.185, which rounds to 555000. A zero adjustment forces 0 whatever the income.
        If Val(txtAMTTotAdj.Text) > 2000001 And Val(txtAMTAdj.Text) > 0 Then
            ' Math.Round with no mode argument rounds halves to even, so an exact .5 goes to the
            ' nearest even whole number.
            txtAMTJC.Text = Math.Round(Val(txtAMTTotAdj.Text) * 0.185)
        Else
            txtAMTJC.Text = 0
        End If
    End Sub
#End Region
#Region "chapter XII B (Tonnage Tax)"

    Private Sub txtDeemedSurcharge_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDeemedSurcharge.TextChanged, txtdeemedIncome.TextChanged
        txtdeemedEducation.Text = CInt(Val((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text))) * 0.04)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub
#End Region

#Region "Schedule AMTC"
    Private Sub sprSchAMTC16_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchAMTC.Change
        txtTaxPaid115JD.Text = Val(sprSchAMTC_Sheet1.Cells(15, 5).Value)
    End Sub
#End Region

#Region "Old Tax Regime"
    Private Sub txtGrossTaxPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossTaxPayable.TextChanged, txtTaxPaid115JD.TextChanged
        ' Floors the difference at zero. For example, gross 500 and paid 800 gives 0, not -300.
        ' The result drives txtNetTaxLiability through the next handler.
        If Val(Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)) < 0 Then
            txtTaxPayable115JD.Text = 0
        Else
            txtTaxPayable115JD.Text = Val(txtGrossTaxPayable.Text) - Val(txtTaxPaid115JD.Text)
        End If
    End Sub
    Private Sub txtTaxPayable115JD_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPayable115JD.TextChanged, txtTotalRelief.TextChanged
        ' The same zero floor applied one step later. Relief larger than the payable amount leaves
        ' net liability at 0.
        If Val(Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtTotalRelief.Text)
        End If
    End Sub


#End Region
    Private Sub spr80GGA_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        ' When the user moves forward past the last cell, one row is appended, so the grid grows
        ' as data is entered. Backward moves add nothing.
        If e.AdvanceNext = True Then spr80GGA_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GGA_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        ' Int16 is used as the row loop counter here and in the similar grids below.
        Dim sum As Int16 = 0
        txt80GGACash.Text = 0
        txt80GGADonation.Text = 0
        txt80GGAEligibleDon.Text = 0
        txt80GGAOthMode.Text = 0
        For sum = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            ' Unlike the 80GC/80GD handlers, each cell is wrapped in Val. Columns 7 to 10 hold
            ' cash, other mode, total and eligible; column 9 is kept as 7 + 8 by
            ' spr80GGA_EditChange.
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80GGA_Sheet1.Cells(sum, 7).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80GGA_Sheet1.Cells(sum, 8).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80GGA_Sheet1.Cells(sum, 9).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80GGA_Sheet1.Cells(sum, 10).Value)
        Next
    End Sub

    Private Sub sprEmtDTAA_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprEmtDTAA.Change
        Dim sum As Int16 = 0
        txtExemptDTAA.Text = 0
        For sum = 0 To sprEmtDTAA_Sheet1.NonEmptyRowCount - 1
            ' Sums column 0 only, over the non-empty rows, into a single exempt total.
            txtExemptDTAA.Text = Val(txtExemptDTAA.Text) + Val(sprEmtDTAA_Sheet1.Cells(sum, 0).Value)
        Next
    End Sub

    Private Sub sprOS2_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then sprOS2_Sheet1.RowCount += 1
    End Sub
    Private Sub txtAmtDonationA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAmtDonationA.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationC.TextChanged, txtAmtDonationD.TextChanged
        ' Recomputed whenever any of the four category totals changes. Because the grid handlers
        ' reset a category to 0 and then add row by row, this runs several times per grid edit,
        ' and the last run holds the final sum.
        txtTotalDonations.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtELgAmtDonationA.TextChanged, txtELgAmtDonationB.TextChanged, txtELgAmtDonationC.TextChanged, txtELgAmtDonationD.TextChanged
        txtTotalElgDonation.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub sprDirector_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDirector.Advance
        If e.AdvanceNext = True Then sprDirector_Sheet1.RowCount += 1
    End Sub
    Private Sub btnCGBuyer_Click(sender As System.Object, e As System.EventArgs) Handles btnCGBuyer.Click
        ' Only hides the LTCG buyer box; no totals are recomputed here.
        grbLTCGBuyer.Visible = False
    End Sub

    Private Sub txtNetSalary_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNetSalary.TextChanged, txtDeductionUS16.TextChanged
        txtSalaryIncome.Text = Val(txtNetSalary.Text) - Val(txtDeductionUS16.Text)
    End Sub

    Private Sub txtTotalGrossSalary_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalGrossSalary.TextChanged, txtTotalOtherAllowance.TextChanged
        txtNetSalary.Text = Val(txtTotalGrossSalary.Text) - Val(txtTotalOtherAllowance.Text)
    End Sub

    Private Sub txtSal16ia_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSal16ia.TextChanged, txtSal16ii.TextChanged, txtSal16iii.TextChanged
        txtDeductionUS16.Text = Val(txtSal16ia.Text) + Val(txtSal16ii.Text) + Val(txtSal16iii.Text)
    End Sub

    Private Sub sprSalary_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSalary.ButtonClicked
        ' The button column is always one to the right of the column its popup fills: button 3
        ' opens grbSal171, which totals into column 2; 5 opens 172 for column 4; 7 opens 173 for
        ' column 6. All three popups share the same location and size.
        Select Case e.Column
            Case 3
                grbSal171.Visible = True
                grbSal171.Location = New Point(3, 344)
                grbSal171.Size = New Point(724, 181)
            Case 5
                grbSal172.Visible = True
                grbSal172.Location = New Point(3, 344)
                grbSal172.Size = New Point(724, 181)
            Case 7
                grbSal173.Visible = True
                grbSal173.Location = New Point(3, 344)
                grbSal173.Size = New Point(724, 181)
        End Select
    End Sub
    Private Sub sprsal171_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprsal171.Change
        Dim Sum As Int16
        ' Clears column 2 on every salary row before re-adding, so amounts removed from the detail
        ' grid disappear from the summary.
        For Sum = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(Sum, 2).Value = 0
        Next
        For Sum = 0 To sprsal171_Sheet1.NonEmptyRowCount - 1
            ' Column 0 of a detail row holds a 1-based salary row number, and column 2 holds the
            ' amount. A blank or 0 entry makes Pointer -1, and that row is skipped.
            Dim Pointer As Int16 = Val(sprsal171_Sheet1.Cells(Sum, 0).Value) - 1
            If Pointer >= 0 Then
                sprSalary_Sheet1.Cells(Pointer, 2).Value = Val(sprSalary_Sheet1.Cells(Pointer, 2).Value) + Val(sprsal171_Sheet1.Cells(Sum, 2).Value)
            End If
        Next
        ' Called directly with Nothing for both arguments so the salary totals are recomputed
        ' after column 2 is rewritten.
        sprSalary_Change(Nothing, Nothing)
    End Sub
    Private Sub sprsal172_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSal172.Change
        Dim Sum As Int16
        For Sum = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(Sum, 4).Value = 0
        Next
        For Sum = 0 To sprSal172_Sheet1.NonEmptyRowCount - 1
            Dim Pointer As Int16
            ' Differs from sprsal171: a row number that is 0, blank or beyond the filled salary
            ' rows is charged to the first salary row instead of being skipped. For example,
            ' entries 2 and 9 with three filled rows go to row index 1 and row index 0.
            If Val(sprSal172_Sheet1.Cells(Sum, 0).Value) = 0 Or Val(sprSal172_Sheet1.Cells(Sum, 0).Value) > sprSalary_Sheet1.NonEmptyRowCount Then
                Pointer = 0
            Else
                Pointer = Val(sprSal172_Sheet1.Cells(Sum, 0).Value) - 1
            End If
            sprSalary_Sheet1.Cells(Pointer, 4).Value = Val(sprSalary_Sheet1.Cells(Pointer, 4).Value) + Val(sprSal172_Sheet1.Cells(Sum, 2).Value)
        Next
        sprSalary_Change(Nothing, Nothing)
    End Sub
    Private Sub sprsal173_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSal173.Change
        Dim Sum As Int16
        For Sum = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
            sprSalary_Sheet1.Cells(Sum, 6).Value = 0
        Next
        For Sum = 0 To sprSal173_Sheet1.NonEmptyRowCount - 1
            Dim Pointer As Int16
            ' Same fallback to the first salary row as sprsal172, applied to column 6.
            If Val(sprSal173_Sheet1.Cells(Sum, 0).Value) = 0 Or Val(sprSal173_Sheet1.Cells(Sum, 0).Value) > sprSalary_Sheet1.NonEmptyRowCount Then
                Pointer = 0
            Else
                Pointer = Val(sprSal173_Sheet1.Cells(Sum, 0).Value) - 1
            End If
            sprSalary_Sheet1.Cells(Pointer, 6).Value = Val(sprSalary_Sheet1.Cells(Pointer, 6).Value) + Val(sprSal173_Sheet1.Cells(Sum, 2).Value)
        Next
        sprSalary_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSal171_Click(sender As System.Object, e As System.EventArgs) Handles btnSal171.Click
        ' All three popups are hidden, whichever one was open, and then the matching roll-up is
        ' re-run so the salary column reflects the detail grid as it was left.
        grbSal171.Visible = False
        grbSal172.Visible = False
        grbSal173.Visible = False
        sprsal171_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSal172_Click(sender As System.Object, e As System.EventArgs) Handles btnSal172.Click
        grbSal171.Visible = False
        grbSal172.Visible = False
        grbSal173.Visible = False
        sprsal172_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSal173_Click(sender As System.Object, e As System.EventArgs) Handles btnSal173.Click
        grbSal171.Visible = False
        grbSal172.Visible = False
        grbSal173.Visible = False
        sprsal173_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSTCGLand_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCGLand.ButtonClicked
        ' Only the button cell in row 13 opens the STCG buyer popup; button cells in other rows do
        ' nothing here.
        If e.Row = 13 Then
            grbSTCGBuyer.BringToFront()
            grbSTCGBuyer.Visible = True
            grbSTCGBuyer.Location = New Point(99, 94)
            grbSTCGBuyer.Size = New Point(891, 112)
        End If
    End Sub

    Private Sub btnSTCGLand_Click(sender As System.Object, e As System.EventArgs) Handles btnSTCGLand.Click
        grbSTCGBuyer.Visible = False
    End Sub

    Private Sub sprLTCGDeduct1_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprLTCGDeduct1.Advance
        If e.AdvanceNext = True Then sprLTCGDeduct1_Sheet1.RowCount += 1
    End Sub

    Private Sub btnLTCG1_Click(sender As System.Object, e As System.EventArgs) Handles btnLTCG1.Click
        Dim Sum As Int16
        ' Column 4 onward of sprLTCGLand pairs with the deduction rows whose column 0 equals the
        ' column index minus 3. Column 4 takes entries marked 1, and column 5 takes entries marked
        ' 2.
        For Sum = 4 To sprLTCGLand_Sheet1.ColumnCount - 1
            ' A new ButtonCellType is created for each column so every row-11 cell carries its own
            ' caption.
            Dim chd As New CellType.ButtonCellType
            Dim Total As Double = 0
            For Cnt As Int16 = 0 To sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1
                ' For example, deduction rows (1, …, 5000), (1, …, 2000) and (2, …, 300) give 7000
                ' in column 4 and 300 in column 5.
                If sprLTCGDeduct1_Sheet1.Cells(Cnt, 0).Value = Sum - 3 Then Total = Total + Val(sprLTCGDeduct1_Sheet1.Cells(Cnt, 2).Value)
            Next
            ' With no matching deductions, the button reads "Details" and the value is 0.
            ' Otherwise the caption and the value both show the total, so the button doubles as a
            ' display.
            If Total = 0 Then
                chd.Text = "Details"
                sprLTCGLand_Sheet1.Cells(11, Sum).CellType = chd
                sprLTCGLand_Sheet1.Cells(11, Sum).Value = 0
            Else
                chd.Text = Total
                sprLTCGLand_Sheet1.Cells(11, Sum).CellType = chd
                sprLTCGLand_Sheet1.Cells(11, Sum).Value = Total
            End If
        Next
        pnlLTCG1.Visible = False
        ' Called directly after row 11 is rewritten so the land grid's dependent figures are
        ' recomputed.
        sprLTCGLand_Change(Nothing, Nothing)
    End Sub

    Private Sub sprLTCGLand_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCGLand.ButtonClicked
        ' Row 11 holds the deduction buttons filled by btnLTCG1_Click, and row 13 holds the
        ' buyer-details button. Each opens its own popup in front of the grid.
        If e.Row = 11 Then
            pnlLTCG1.Visible = True
            pnlLTCG1.BringToFront()
            pnlLTCG1.Location = New Point(99, 94)
            pnlLTCG1.Size = New Point(400, 100)
        ElseIf e.Row = 13 Then
            grbLTCGBuyer.Visible = True
            grbLTCGBuyer.BringToFront()
            grbLTCGBuyer.Location = New Point(99, 94)
            grbLTCGBuyer.Size = New Point(891, 112)
        End If
    End Sub

    Private Sub sprOSSI_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOSSI.Advance
        If e.AdvanceNext = True Then sprOSSI_Sheet1.RowCount += 1
    End Sub

    Private Sub sprsal171_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprsal171.MouseDown
        ' Stores the grid the user clicked in the form-level activeSpread field. The other
        ' MouseDown handlers below do the same for their own grids.
        activeSpread = sprsal171
    End Sub

    Private Sub sprsal172_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSal172.MouseDown
        activeSpread = sprSal172
    End Sub

    Private Sub sprsal173_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSal173.MouseDown
        activeSpread = sprSal173
    End Sub

    Private Sub sprsal171_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprsal171.Advance
        If e.AdvanceNext = True Then sprsal171_Sheet1.RowCount += 1
    End Sub

    Private Sub sprsal172_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSal172.Advance
        If e.AdvanceNext = True Then sprSal172_Sheet1.RowCount += 1
    End Sub

    Private Sub sprsal173_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSal173.Advance
        If e.AdvanceNext = True Then sprSal173_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GGA_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.EditChange
        ' Keeps column 9 equal to column 7 plus column 8 on the edited row, which spr80GGA_Change
        ' then sums into txt80GGADonation.
        spr80GGA_Sheet1.Cells(e.Row, 9).Value = Val(spr80GGA_Sheet1.Cells(e.Row, 7).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 8).Value)
    End Sub

    Private Sub sprUnlisted_Enter(sender As System.Object, e As System.EventArgs) Handles sprUnlisted.Enter
        ' Entering this grid calls MaximiseSpread, and leaving it calls MinimisedSprad. The
        ' sprEIagri handlers below follow the same pairing.
        MaximiseSpread(sprUnlisted)
    End Sub

    Private Sub sprUnlisted_Leave(sender As System.Object, e As System.EventArgs) Handles sprUnlisted.Leave
        MinimisedSprad(sprUnlisted)
    End Sub

    Private Sub sprEIagri_Enter(sender As System.Object, e As System.EventArgs) Handles sprEIagri.Enter
        MaximiseSpread(sprEIagri)
    End Sub

    Private Sub sprEIagri_Leave(sender As System.Object, e As System.EventArgs) Handles sprEIagri.Leave
        MinimisedSprad(sprEIagri)
    End Sub
    Private Sub sprSTCGBuyer_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSTCGBuyer.MouseDown
        activeSpread = sprSTCGBuyer
    End Sub
    Private Sub sprlTCGBuyer_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprLTCGBuyer.MouseDown
        activeSpread = sprLTCGBuyer
    End Sub
    Private Sub spr80GGA_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA
    End Sub

    Private Sub sprCGDeduction54_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54.MouseDown
        activeSpread = sprCGDeduction54
    End Sub

    Private Sub sprCGDeduction54B_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54B.MouseDown
        activeSpread = sprCGDeduction54B
    End Sub

    Private Sub sprCGDeduction54EE_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54EE.MouseDown
        activeSpread = sprCGDeduction54EE
    End Sub

    Private Sub sprCGDeduction54F_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54F.MouseDown
        activeSpread = sprCGDeduction54F
    End Sub

    Private Sub sprCGDeduction54GB_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction54GB.MouseDown
        activeSpread = sprCGDeduction54GB
    End Sub

    Private Sub sprCGDeduction115F_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduction115F.MouseDown
        activeSpread = sprCGDeduction115F
    End Sub
End Class
