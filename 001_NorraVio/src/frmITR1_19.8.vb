' Keeps the totals on a tax-return form in step as the user types, using TextChanged handlers that
' read other text boxes with Val, so blank or non-numeric text counts as 0. The computed boxes
' feed further handlers in a chain. Tax and relief give the balance, the balance plus interest
' gives the total due, and that total compared with tax paid gives either payable or refund.
' Several FarPoint spreads gain a row when the user advances past their last filled row, and their
' cell edits are summed into text boxes. A context menu inserts or deletes rows in the active
' spread, and a delete makes the named spread recompute. It also owner-draws the tab headers and
' checks the format of a PAN string.
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports FarPoint.Win.Spread


Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    Private Sub txtGrossTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTotalIncome.TextChanged
        ' The difference is written raw first and then either clamped to 0 or rounded. For
        ' example, gross 250000 with deduction 300000 gives -50000, which becomes 0.
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
        Else
            txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))

        End If
    End Sub

    Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged
        ' Mirrors the gross-income handler so that editing either operand recomputes the same
        ' total.
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtTotalDeduction.Text)
        txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        If Val(txtTotalIncome.Text) <= 0 Then
            txtTotalIncome.Text = 0
        Else
            txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        End If
    End Sub


    Private Sub txtTaxPayableIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableIncome.TextChanged
        ' The result is not clamped, so a txt87A value larger than the tax leaves a negative
        ' amount.
        txtTaxPayableAfterRebate.Text = Val(txtTaxPayableIncome.Text) - Val(txt87A.Text)
    End Sub

    Private Sub txtTaxPlusSCEduCess_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPlusSCEduCess.TextChanged
        ' Writing txtBalanceTaxPayable fires its own handler, which carries the change on into
        ' txtTotTxplsIntrst.
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub

    Private Sub txtRelief89_TextChanged(sender As Object, e As EventArgs) Handles txtRelief89.TextChanged
        txtBalanceTaxPayable.Text = Val(txtTaxPlusSCEduCess.Text) - Val(txtRelief89.Text)
    End Sub

    Private Sub txtInterest234C_TextChanged(sender As Object, e As EventArgs) Handles txtInterest234C.TextChanged, txtInterest234B.TextChanged, txtInterest234A.TextChanged, txtInterest234F.TextChanged
        ' One handler serves all four interest boxes, so editing any of them re-sums the set. The
        ' new total then flows into txtTotTxplsIntrst through txtTotIntrstPayable_TextChanged.
        txtTotIntrstPayable.Text = Val(txtInterest234A.Text) + Val(txtInterest234B.Text) + Val(txtInterest234C.Text) + Val(txtInterest234F.Text)
    End Sub

    Private Sub txtBalanceTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceTaxPayable.TextChanged
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub

    Private Sub txtTotIntrstPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTotIntrstPayable.TextChanged
        txtTotTxplsIntrst.Text = Val(txtBalanceTaxPayable.Text) + Val(txtTotIntrstPayable.Text)
    End Sub

    Private Sub txtTotTxplsIntrst_TextChanged(sender As Object, e As EventArgs) Handles txtTotTxplsIntrst.TextChanged
        ' Exactly one of payable and refund is non-zero after this runs. For example, a total of
        ' 5000 with 3000 paid gives a payable of 2000 passed through RoundNumberToNearest10, and a
        ' refund of 0. Equal amounts take the Else branch and set txtTaxPayable to 0.
        If Val(txtTotTxplsIntrst.Text) > Val(txtTotalTaxPaid.Text) Then
            txtTaxPayable.Text = RoundNumberToNearest10(Val(txtTotTxplsIntrst.Text) - Val(txtTotalTaxPaid.Text))
            txtRefund.Text = 0
        Else
            txtRefund.Text = RoundNumberToNearest10(Val(txtTotalTaxPaid.Text) - Val(txtTotTxplsIntrst.Text))
            txtTaxPayable.Text = 0
        End If
    End Sub

    Private Sub txtCashDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged, txtCashDonationd.TextChanged
        ' Each donation group below uses the same pattern: one handler bound to boxes A to D
        ' re-sums all four into its total box.
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    Private Sub txtOthDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)
    End Sub

    Private Sub txtAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtAmtDonationC.TextChanged, txtAmtDonationB.TextChanged, txtAmtDonationA.TextChanged, txtAmtDonationD.TextChanged
        txtTotalDonat80G.Text = Val(txtAmtDonationA.Text) + Val(txtAmtDonationB.Text) + Val(txtAmtDonationC.Text) + Val(txtAmtDonationD.Text)
    End Sub

    Private Sub txtELgAmtDonationA_TextChanged(sender As Object, e As EventArgs) Handles txtELgAmtDonationB.TextChanged, txtELgAmtDonationA.TextChanged, txtELgAmtDonationD.TextChanged, txtELgAmtDonationC.TextChanged
        txtTotEligibleDonat80G.Text = Val(txtELgAmtDonationA.Text) + Val(txtELgAmtDonationB.Text) + Val(txtELgAmtDonationC.Text) + Val(txtELgAmtDonationD.Text)
    End Sub

    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        ' AdvanceNext is true when the user moves forward past the sheet's end. The new row goes
        ' at index NonEmptyRowCount, so with 3 filled rows it is added at index 3, just after the
        ' last non-empty row.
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

    Private Sub mnuInsertRow_Click(sender As Object, e As EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Inserts one row directly below the active cell's row. An active row of 3 puts the new row at
    ''' index 4, and the rows below shift down. It also sets the form-level sprSpreadSheet to this
    ''' spread's active sheet.
    ''' </summary>
    Function InsertRows(crActiveControl As Control)
        ' The passed control must be an FpSpread, or this conversion fails.
        Dim sprActiveSpreadControl As FarPoint.Win.Spread.FpSpread = crActiveControl
        sprSpreadSheet = sprActiveSpreadControl.ActiveSheet
        Dim crCurrentRow As New FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex + 1, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        sprSpreadSheet.AddRows(crCurrentRow.Row, crCurrentRow.RowCount)
    End Function

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        DeleteRows(activeSpread)
        ' After the delete, the matching Change handler is called with Nothing arguments so that
        ' its totals are recomputed without the deleted row. The spr80GA case refreshes all four
        ' 80G sheets. Other spread names trigger no recomputation.
        Select Case activeSpread.Name
            Case "sprTDS16AB"
                sprTDS16AB_Change(Nothing, Nothing)
                Return
            Case "sprExemptIncome"
                sprExemptIncome_Change(Nothing, Nothing)
                Return
            Case "sprTxPayment"
                sprTxPayment_Change(Nothing, Nothing)
                Return
            Case "sprTDS16A"
                sprTDS16A_Change(Nothing, Nothing)
                Return
            Case "sprTCS"
                sprTCS_Change(Nothing, Nothing)
                Return
            Case "spr80GGA"
                spr80GGA_Change(Nothing, Nothing)
                Return
            Case "spr80GA"
                spr80GA_Change(Nothing, Nothing)
                spr80GB_Change(Nothing, Nothing)
                spr80GC_Change(Nothing, Nothing)
                spr80GD_Change(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Accepts a string whose characters 1 to 5 and 10 are letters A to Z in either case, whose
    ''' characters 6 to 9 pass IsNumeric, and whose 4th character is one of the listed letters. For
    ''' example, "ABCPE1234F" returns True. Strings shorter than 10 characters fail, and only the
    ''' first 10 characters of longer strings are checked.
    ''' </summary>
    Function ValidatePAN(ByVal strPAN As String) As Boolean
        Dim i As Integer
        Dim iStr As Integer
        ValidatePAN = True

        If strPAN = "" Then Return False

        If Len(strPAN) < 10 Then
            ValidatePAN = False
        Else
            For i = 1 To 10
                iStr = i
                Select Case iStr
                    Case 1 To 5, 10
                        ' Asc of the upper-cased character must fall in 65 to 90, the ASCII range
                        ' of A to Z.
                        If (Asc(UCase(Mid(strPAN, i, 1))) >= 65 And Asc(UCase(Mid(strPAN, i, 1))) <= 90) = False Then
                            ValidatePAN = False
                            Exit For
                        End If
                    Case 6 To 9
                        If IsNumeric(Mid(strPAN, i, 1)) = False Then
                            ValidatePAN = False
                            Exit For
                        End If
                End Select
            Next
        End If

        ' This check runs even after an earlier failure, but it can only set the result to False,
        ' never back to True.
        Select Case UCase(Mid(strPAN, 4, 1))
            Case "P", "H", "C", "F", "A", "T", "B", "L", "J"
            Case Else
                ValidatePAN = False
        End Select
    End Function

    Private Sub ITRTab_DrawItem(sender As Object, e As DrawItemEventArgs) Handles ITRTab.DrawItem
        Dim tcMain As TabControl
        Dim g As Graphics
        Dim sTab As String
        Dim xPos, yPos As Integer
        Dim sSize As SizeF

        ' Needs the tab control's DrawMode set for owner drawing; this handler then paints every
        ' header.
        tcMain = CType(sender, TabControl)
        g = e.Graphics
        sTab = tcMain.TabPages(e.Index).Text

        sSize = g.MeasureString(sTab, tcMain.Font)

        xPos = e.Bounds.Left + 6
        ' Centres the text vertically by hand. With bounds 24 high and text 14 high, the text
        ' starts 5 pixels below the top.
        yPos = e.Bounds.Top + (e.Bounds.Height - sSize.Height) / 2

        ' The selected tab is drawn bold and navy and is centred vertically by StringFormat within
        ' the full bounds. Other tabs are drawn black in the form font, 6 pixels from the left
        ' edge.
        If tcMain.SelectedIndex = e.Index Then
            Dim seFormat As New StringFormat()
            seFormat.Alignment = StringAlignment.Near
            seFormat.LineAlignment = StringAlignment.Center
            Dim Tabfont As New Font(ITRTab.Font, FontStyle.Bold)
            e.Graphics.DrawString(ITRTab.TabPages(e.Index).Text, Tabfont, Brushes.Navy, e.Bounds, New StringFormat(seFormat))
        Else
            g.DrawString(sTab, Me.Font, Brushes.Black, xPos, yPos)
        End If
    End Sub


    Private Sub sprTDS16AB_Advance1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16AB.Advance
        If e.AdvanceNext Then sprTDS16AB_Sheet1.AddRows(sprTDS16AB_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprTDS16A_Advance1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then sprTDS16A_Sheet1.AddRows(sprTDS16A_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprTxPayment_Advance1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTxPayment.Advance
        If e.AdvanceNext Then sprTxPayment_Sheet1.AddRows(sprTxPayment_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprTDS16AB_Sheet1_CellChanged1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprTDS16AB_Sheet1.CellChanged
        Dim lRow As Integer
        ' The total is reset before summing, so each cell change rebuilds it from column index 3,
        ' the fourth column, of every row up to the last non-empty one.
        txtTotTaxDeductedFrmSal.Text = 0
        For lRow = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
            txtTotTaxDeductedFrmSal.Text = Val(txtTotTaxDeductedFrmSal.Text) + sprTDS16AB_Sheet1.Cells(lRow, 3).Value
        Next
    End Sub

    Private Sub sprTxPayment_Sheet1_CellChanged1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprTxPayment_Sheet1.CellChanged
        Dim lRow As Integer
        ' Uses the same rebuild pattern, summing column index 4, the fifth column, into the
        ' advance-tax total.
        txtTotAdvTxAmt.Text = 0
        For lRow = 0 To sprTxPayment_Sheet1.NonEmptyRowCount - 1
            txtTotAdvTxAmt.Text = Val(txtTotAdvTxAmt.Text) + sprTxPayment_Sheet1.Cells(lRow, 4).Value
        Next
    End Sub

End Class
