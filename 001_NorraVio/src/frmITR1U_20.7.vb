' Keeps the income tax return form's derived fields in step with what the user types, and lets the
' form's spreadsheet grids grow and shrink. TextChanged handlers chain into each other, because
' setting a TextBox's Text to a new value raises that box's own TextChanged. Tax plus cess or
' relief updates the balance, which updates tax plus interest, which sets either the payable or
' the refund amount and copies it into the ITRU fields. The grid handlers append a row when the
' user moves past the last cell, insert or delete rows from a context menu, and re-sum grid
' columns into total boxes.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Xml.XPath
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports FarPoint.Win

Partial Public Class frmITR1U_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads the leading number of each box and treats an empty box as 0, so for 250000 minus
    ''' 50000 the total is 200000. With a deduction of 300000 the result is -50000, which is clamped
    ''' to 0 without rounding. Only positive results go through RoundNumberToNearest10.
    ''' </summary>
    Private Sub txtGrossTotalIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
            GoTo line1
        Else

            txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
            '1.3 Total income chargeable to tax at normal rates
        End If
line1:
    End Sub

    ''' <summary>
    ''' Same formula as the gross-income handler, but the result is rounded before the zero clamp
    ''' and rounded again in the Else branch, so any result at or below 0 after the first rounding
    ''' ends as 0.
    ''' </summary>
    Private Sub txtTotalDeduction_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeduction.TextChanged
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        '1.3 Total income chargeable to tax at normal rates
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
            GoTo line1
        Else

            txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
            '1.3 Total income chargeable to tax at normal rates
        End If
line1:
    End Sub

    ''' <summary>
    ''' The 87A box is subtracted as typed, with no floor at zero and no rounding.
    ''' </summary>
    Private Sub txtTaxPayableIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPayableIncome.TextChanged
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPlusSCEduCess_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPlusSCEduCess.TextChanged
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub
    Private Sub txtRelief89_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRelief89.TextChanged
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub
    ''' <summary>
    ''' One handler serves all four interest boxes, so editing any of them rebuilds the full sum.
    ''' Assigning the sum fires txtTotIntrstPayable_TextChanged, which carries it into tax plus
    ''' interest.
    ''' </summary>
    Private Sub txtInterest234C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterest234C.TextChanged, txtInterest234B.TextChanged, txtInterest234A.TextChanged, txtInterest234F.TextChanged
        txtTotIntrstPayable.Text = Val(txtInterest234A.Text) + Val(txtInterest234B.Text) + Val(txtInterest234C.Text) + Val(txtInterest234F.Text)
        ' The 234F figure is also copied on its own into the ITRU section.
        txtITRU234F.Text = Val(txtInterest234F.Text)
    End Sub
    ''' <summary>
    ''' This handler and the next compute the same sum, so a change to either part refreshes tax
    ''' plus interest.
    ''' </summary>
    Private Sub txtBalanceTaxPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBalanceTaxPayable.TextChanged
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub
    Private Sub txtTotIntrstPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotIntrstPayable.TextChanged
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub
    ''' <summary>
    ''' For example, 12345 due against 10000 paid gives payable RoundNumberToNearest10(2345) and a
    ''' refund of 0. When the two are equal, the Else branch runs and sets a refund of
    ''' RoundNumberToNearest10(0) and a payable of 0. Exactly one of the two boxes is set to 0 each
    ''' time.
    ''' </summary>
    Private Sub txtTotTxplsIntrst_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotTxplsIntrst.TextChanged
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then
            txtTaxPayable.Text = RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If
        ' These copies are made after both boxes are set, so the ITRU fields always mirror the
        ' branch just taken.
        txtITRUAmtPayable.Text = txtTaxPayable.Text
        txtITRUAmtRefundable.Text = txtRefund.Text
    End Sub

    ''' <summary>
    ''' Each of the four 80G total handlers below is attached to its four A to D boxes and rebuilds
    ''' the total from all of them.
    ''' </summary>
    Private Sub txtCashDonationA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged, txtCashDonationd.TextChanged
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    Private Sub txtOthDonationA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)
    End Sub

    Private Sub txtAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtAmtDonationA.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationC.TextChanged, txtAmtDonationD.TextChanged
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtELgAmtDonationA.TextChanged, txtELgAmtDonationB.TextChanged, txtELgAmtDonationC.TextChanged, txtELgAmtDonationD.TextChanged
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub
    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell. One row is then added at
    ''' NonEmptyRowCount, just below the last row holding data, so with three filled rows the new
    ''' row goes at index 3.
    ''' </summary>
    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then spr80GA_Sheet1.AddRows(spr80GA_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub spr80GB_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub spr80GC_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then spr80GC_Sheet1.AddRows(spr80GC_Sheet1.NonEmptyRowCount, 1)
    End Sub
    Private Sub spr80GD_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then spr80GD_Sheet1.AddRows(spr80GD_Sheet1.NonEmptyRowCount, 1)
    End Sub
#Region "Contextmenu InsertrowDeleterow"
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InsertRows(activeSpread)
    End Sub
    ''' <summary>
    ''' Sets the shared sprSpreadSheet to the active sheet and inserts one row directly below the
    ''' active row. The CellRange only supplies that row index and a count of 1; its column plays no
    ''' part in AddRows. crActiveControl must be a grid control, or the implicit conversion fails.
    ''' </summary>
    Function InsertRows(ByVal crActiveControl As Control)
        Dim activeArea As FarPoint.Win.Spread.FpSpread = crActiveControl
        sprSpreadSheet = activeArea.ActiveSheet
        Dim rng As FarPoint.Win.Spread.Model.CellRange
        rng = New FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        sprSpreadSheet.AddRows(rng.Row, rng.RowCount)
    End Function
    ''' <summary>
    ''' After the row is removed, the handler that totals the named grid is called again so that its
    ''' total drops the deleted row. Those handlers receive Nothing for sender and e, so they must
    ''' not read either one. Deleting from spr80GA recomputes all four 80G grids. A grid whose name
    ''' is not listed gets no recompute.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        DeleteRows(activeSpread)
        Select Case activeSpread.Name
            Case "sprTDS16AB"
                Call sprTDS16AB_Change(Nothing, Nothing)
            Case "sprExemptIncome"
                Call sprExemptIncome_Change(Nothing, Nothing)
            Case "sprTxPayment"
                Call sprTxPayment_Change(Nothing, Nothing)
            Case "sprTDS16A"
                Call sprTDS16A_Change(Nothing, Nothing)
            Case "sprTCS"
                Call sprTCS_Change(Nothing, Nothing)
            Case "spr80GGA"
                Call spr80GGA_Change(Nothing, Nothing)
            Case "spr80GA"
                Call spr80GA_Change(Nothing, Nothing)
                Call spr80GB_Change(Nothing, Nothing)
                Call spr80GC_Change(Nothing, Nothing)
                Call spr80GD_Change(Nothing, Nothing)
            Case "sprSchDI"
                Call sprSchDI_Change(Nothing, Nothing)
        End Select
    End Sub
#End Region
    ''' <summary>
    ''' The selected tab is drawn bold in navy inside its bounds, with near horizontal alignment and
    ''' vertical centring. Other tabs are drawn in black at 6 pixels from the left edge. Their
    ''' vertical position is centred by hand: bounds top 0, height 20 and text height 14 give iY =
    ''' 3.
    ''' </summary>
    Private Sub ITRTab_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Dim tbC As System.Windows.Forms.TabControl
        tbC = CType(sender, System.Windows.Forms.TabControl)
        Dim g As Graphics
        g = e.Graphics
        Dim sTabName As String = tbC.TabPages(e.Index).Text
        Dim sizeF As SizeF
        sizeF = g.MeasureString(sTabName, tbC.Font)
        Dim iX As Integer
        iX = e.Bounds.Left + 6
        Dim iY As Integer = CInt(e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2)
        If (tbC.SelectedIndex = e.Index) Then
            Dim stringFormat1 As StringFormat = New StringFormat
            stringFormat1.Alignment = StringAlignment.Near
            stringFormat1.LineAlignment = StringAlignment.Center
            Dim selectedFont As Font = New Font(ITRTab.Font, FontStyle.Bold)
            e.Graphics.DrawString(ITRTab.TabPages(e.Index).Text, selectedFont, Brushes.Navy, e.Bounds, New StringFormat(stringFormat1))
        Else
            g.DrawString(sTabName, Font, Brushes.Black, iX, iY)
        End If
    End Sub
    ''' <summary>
    ''' Same row-append rule as the 80G grids, applied to the salary TDS, other TDS and tax payment
    ''' grids.
    ''' </summary>
    Private Sub sprTDS16AB_Advance1(sender As Object, e As AdvanceEventArgs) Handles sprTDS16AB.Advance
        If e.AdvanceNext Then sprTDS16AB_Sheet1.AddRows(sprTDS16AB_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprTDS16A_Advance1(sender As Object, e As AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprTxPayment_Advance1(sender As Object, e As AdvanceEventArgs) Handles sprTxPayment.Advance
        If e.AdvanceNext Then sprTxPayment_Sheet1.AddRows(sprTxPayment_Sheet1.NonEmptyRowCount, 1)
    End Sub

    ''' <summary>
    ''' The total is reset first and then rebuilt from column index 3 of every row up to the last
    ''' non-empty one. An empty sheet skips the loop and leaves 0.
    ''' </summary>
    Private Sub sprTDS16AB_Sheet1_CellChanged1(sender As Object, e As SheetViewEventArgs) Handles sprTDS16AB_Sheet1.CellChanged
        txtTotTaxDeductedFrmSal.Text = 0
        For iLoopc As Integer = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + sprTDS16AB_Sheet1.Cells(iLoopc, 3).Value
        Next
    End Sub

    ''' <summary>
    ''' Sums column index 4 of the tax payment grid in the same reset-then-add way, so any cell edit
    ''' yields a fresh total rather than an increment.
    ''' </summary>
    Private Sub sprTxPayment_Sheet1_CellChanged1(sender As Object, e As SheetViewEventArgs) Handles sprTxPayment_Sheet1.CellChanged
        txtTotAdvTxAmt.Text = 0
        For iLoopc As Integer = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1 Step 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + sprTxPayment_Sheet1.Cells(iLoopc, 4).Value
        Next
    End Sub
End Class
