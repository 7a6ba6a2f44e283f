' Keeps the income-tax return form's derived fields up to date as the user types. It reads the
' text boxes with Val and writes results back into other boxes, and each write raises that box's
' TextChanged handler, so one edit runs on down a chain: the balance feeds the tax-plus-interest
' total, and that total splits into tax payable or refund. It also adds a row to a grid when the
' user moves forward in it, and it inserts and deletes rows from a context menu. After a delete,
' it reruns the matching grid's change handler so its totals are summed again. It also checks PAN
' and PIN entries and owner-draws the tab headers.
Imports System.Math
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    Private Sub txtGrossTotalIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossTotalIncome.TextChanged
        ' Val turns empty or non-numeric text into 0. Writing to txtTotalIncome raises its own
        ' TextChanged, so any handler on it runs before the clamp below.
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        ' A negative or zero difference shows 0. Any other value is passed through
        ' RoundNumberToNearest10 and then Round.
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
        Else
            txtTotalIncome.Text = Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        End If
    End Sub

    Private Sub txtTotalDeduction_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalDeduction.TextChanged
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        ' Here the result is rounded before the sign check and again in the Else branch, whereas
        ' the gross-income handler only rounds once.
        txtTotalIncome.Text = Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
        Else
            txtTotalIncome.Text = Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        End If
    End Sub

    Private Sub txtTaxPayableIncome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPayableIncome.TextChanged
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPlusSCEduCess_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPlusSCEduCess.TextChanged
        ' Writing txtBalanceTaxPayable raises its TextChanged, which updates txtTotTxplsIntrst,
        ' which in turn recomputes the payable/refund split.
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub
    Private Sub txtRelief89_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRelief89.TextChanged
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub
    ''' <summary>
    ''' One handler serves all four interest boxes, so an edit to any of them sums all four again.
    ''' </summary>
    Private Sub txtInterest234C_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInterest234C.TextChanged, txtInterest234B.TextChanged, txtInterest234A.TextChanged, txtInterest234F.TextChanged
        txtTotIntrstPayable.Text = Val(txtInterest234A.Text) + Val(txtInterest234B.Text) + Val(txtInterest234C.Text) + Val(txtInterest234F.Text)
    End Sub
    Private Sub txtBalanceTaxPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBalanceTaxPayable.TextChanged
        ' This handler and the next give the same result, so the total stays right whichever of
        ' its two inputs changed last.
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub

    Private Sub txtTotIntrstPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotIntrstPayable.TextChanged
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub

    Private Sub txtTotTxplsIntrst_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotTxplsIntrst.TextChanged
        ' A tie falls to the refund branch, so both boxes end up as 0 apart from what
        ' RoundNumberToNearest10 gives for 0. For example, a total of 12,500 with 10,000 paid puts
        ' RoundNumberToNearest10(2500) into payable and 0 into refund.
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then
            txtTaxPayable.Text = RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If
    End Sub

    Private Sub txtAmtDonationA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAmtDonationA.TextChanged
        ' The four donation-amount handlers each add up all four boxes, so the total is the same
        ' whichever box was edited.
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtAmtDonationB_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAmtDonationB.TextChanged
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtAmtDonationC_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAmtDonationC.TextChanged
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub
    Private Sub txtAmtDonationD_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAmtDonationD.TextChanged
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtELgAmtDonationA.TextChanged
        ' Same pattern as the donation totals, but for the eligible amounts.
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationB_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtELgAmtDonationB.TextChanged
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationC_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtELgAmtDonationC.TextChanged
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationD_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtELgAmtDonationD.TextChanged
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub spr80GA_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GA.Advance
        ' Only forward movement adds a row. The new row goes at NonEmptyRowCount, which is just
        ' past the last row that holds data, not at the cursor.
        If e.AdvanceNext Then
            spr80GA_Sheet1.AddRows(spr80GA_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub spr80GB_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then
            spr80GB_Sheet1.AddRows(spr80GB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub spr80GC_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then
            spr80GC_Sheet1.AddRows(spr80GC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub spr80GD_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then
            spr80GD_Sheet1.AddRows(spr80GD_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub mnuInsertRow_Click(sender As System.Object, e As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub
    ''' <summary>
    ''' The control must be an FpSpread, or the assignment fails the cast. The shared sprSpreadSheet
    ''' field is left pointing at its active sheet. One blank row is added directly below the active
    ''' row; with active row 3, the new row is index 4. The function has no return value of its own.
    ''' </summary>
    Public Function InsertRows(ByVal crActiveControl As System.Windows.Forms.Control)
        Dim sprSheet As FarPoint.Win.Spread.FpSpread
        sprSheet = crActiveControl
        sprSpreadSheet = sprSheet.ActiveSheet
        Dim rng As New FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        sprSpreadSheet.AddRows(rng.Row, rng.RowCount)
    End Function
    Private Sub mnuDeleteRow_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteRow.Click
        ' Deleting rows does not raise the grids' change events, so the handler for the affected
        ' grid is called here with Nothing arguments to recompute its totals. The names are
        ' matched exactly, and a grid that is not listed gets no recomputation.
        DeleteRows(activeSpread)
        If activeSpread.Name = "sprTDS16AB" Then
            sprTDS16AB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprExemptIncome" Then
            sprExemptIncome_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTxPayment" Then
            sprTxPayment_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS16A" Then
            sprTDS16A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTCS" Then
            sprTCS_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GA" Then
            ' A delete in spr80GA reruns all four 80G grid handlers. Deletes in the B, C and D
            ' grids match none of the branches.
            spr80GA_Change(Nothing, Nothing)
            spr80GB_Change(Nothing, Nothing)
            spr80GC_Change(Nothing, Nothing)
            spr80GD_Change(Nothing, Nothing)
        End If
    End Sub

    Public Function ValidatePAN(strPAN As String) As Boolean
        Dim pFlag As Boolean = True

        ' Empty input is rejected before any Mid calls run.
        If strPAN = "" Then
            Return False
        End If
        ' Only the first ten characters are checked, so longer text can still pass. Characters 1
        ' to 5 and 10 must be letters A to Z after UCase, and characters 6 to 9 must be numeric;
        ' the first failure stops the loop.
        If Len(strPAN) < 10 Then
            pFlag = False
        Else
            For cnt = 1 To 10
                Select Case cnt
                    Case 1 To 5, 10
                        If Not (Asc(UCase(Mid(strPAN, cnt, 1))) >= 65 And Asc(UCase(Mid(strPAN, cnt, 1))) <= 90) Then
                            pFlag = False
                            Exit For
                        End If
                    Case 6 To 9
                        If Not IsNumeric(Mid(strPAN, cnt, 1)) Then
                            pFlag = False
                            Exit For
                        End If
                End Select
            Next
        End If
        ' This check runs even after a length failure. Text shorter than four characters gives an
        ' empty Mid, which falls to Case Else. For example, "ABCPE1234F" passes every check, with
        ' P as its fourth character.
        Select Case UCase(Mid(strPAN, 4, 1))
            Case "P", "H", "L", "J", "A", "T", "B", "C", "F"
            Case Else
                pFlag = False
        End Select
        Return pFlag
    End Function

    Private Sub txtPIN_Leave(sender As System.Object, e As System.EventArgs) Handles txtPIN.Leave
        ' Empty text fails IsNumeric and brings up the message. Any text that IsNumeric accepts
        ' passes, because length is not checked. Focus goes back to the box so the user must
        ' correct it.
        If IsNumeric(txtPIN.Text) Then
        Else
            MessageBox.Show("Enter Correct PIN")
            txtPIN.Focus()
        End If
    End Sub

    Private Sub ITRTab_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ITRTab.DrawItem
        Dim tc As TabControl = sender
        Dim g As Graphics = e.Graphics
        Dim strHeader As String = tc.TabPages(e.Index).Text
        Dim size As SizeF = g.MeasureString(strHeader, tc.Font)
        Dim left As Int32 = e.Bounds.Left + 6
        ' The text is centred vertically by hand using its measured height, and it starts 6 pixels
        ' in from the tab's left edge.
        Dim top As Int32 = e.Bounds.Top + (e.Bounds.Height - size.Height) / 2
        ' The selected tab is drawn in bold navy from ITRTab's font, centred vertically by
        ' StringFormat. Other tabs use the form's font in black at the computed point.
        If tc.SelectedIndex = e.Index Then
            Dim sf As New StringFormat()
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            Dim font As New Font(ITRTab.Font, FontStyle.Bold)
            e.Graphics.DrawString(ITRTab.TabPages(e.Index).Text, font, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            g.DrawString(strHeader, Me.Font, Brushes.Black, left, top)
        End If
    End Sub

    Private Sub sprTDS16AB_Advance1(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16AB.Advance
        If e.AdvanceNext Then
            sprTDS16AB_Sheet1.AddRows(sprTDS16AB_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTDS16A_Advance1(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then
            sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub sprTxPayment_Advance1(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTxPayment.Advance
        If e.AdvanceNext Then
            sprTxPayment_Sheet1.AddRows(sprTxPayment_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTDS16AB_Sheet1_CellChanged1(sender As Object, e As SheetViewEventArgs) Handles sprTDS16AB_Sheet1.CellChanged
        ' The total starts at 0 and is built by adding column index 3 of every row up to
        ' NonEmptyRowCount; rows beyond that are left out. mnuDeleteRow_Click reruns the change
        ' handlers, not this one.
        txtTotTaxDeductedFrmSal.Text = 0
        For i = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + sprTDS16AB_Sheet1.Cells(i, 3).Value
        Next
    End Sub

    Private Sub sprTxPayment_Sheet1_CellChanged1(sender As Object, e As SheetViewEventArgs) Handles sprTxPayment_Sheet1.CellChanged
        ' Same running-sum pattern as the salary TDS total, but it reads column index 4 of the
        ' tax-payment grid.
        txtTotAdvTxAmt.Text = 0
        For i = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + sprTxPayment_Sheet1.Cells(i, 4).Value
        Next
    End Sub
End Class
