' Event handlers for one partial form class that keep running totals and related controls in sync
' as the user edits FarPoint grids and text boxes. Several detail grids live on pop-up panels,
' which are opened by buttons in sprOL; each detail grid's column-1 total is written into one
' summary cell of sprOL, and sprOL's own Change handler then recomputes its subtotal and total
' rows. Combo selections in three grids are split on a hyphen into two adjacent cells, and a
' picture click starts an executable in the startup folder. The handlers share form fields such as
' activeSpread, LicenseType, strFY and intAssesseeNo.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports FarPoint.Win

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three Enter/Leave pairs hand the same grid to MaximiseSpread when it gains focus and to
    ''' MinimisedSprad when it loses focus.
    ''' </summary>
    Private Sub sprKeyPersons_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sprKeyPersons.Enter
        MaximiseSpread(sprKeyPersons)
    End Sub

    Private Sub sprKeyPersons_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sprKeyPersons.Leave
        Call MinimisedSprad(sprKeyPersons)
    End Sub

    Private Sub sprAdvanceTax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sprAdvanceTax.Enter
        Call MaximiseSpread(sprAdvanceTax)
    End Sub

    Private Sub sprAdvanceTax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sprAdvanceTax.Leave
        Call MinimisedSprad(sprAdvanceTax)
    End Sub

    Private Sub sprTDS16A_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sprTDS16A.Enter
        Call MaximiseSpread(sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles sprTDS16A.Leave
        Call MinimisedSprad(sprTDS16A)
    End Sub

    ''' <summary>
    ''' Only rows 7, 9 and 17 (zero-based) react. Each one opens the panel whose grid total is
    ''' written back into that same row's column-2 cell, set 0, 80 or 120 pixels below sprOL's top;
    ''' clicks on other rows do nothing.
    ''' </summary>
    Private Sub sprOL_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOL.ButtonClicked
        Select Case e.Row
            Case 7
                pnlOlSale.Visible = True
                pnlOlSale.Top = sprOL.Top
            Case 9
                pnlOLRecOth.Visible = True
                pnlOLRecOth.Top = sprOL.Top + 80
            Case 17
                pnlOLPayment.Visible = True
                pnlOLPayment.Top = sprOL.Top + 120
        End Select
    End Sub

    ''' <summary>
    ''' Recomputes every derived cell in column 2 on each edit, in dependency order: row 3 = rows
    ''' 1+2, row 10 = rows 5 to 9, row 11 = rows 3+10, row 18 = rows 13 to 17, row 22 = rows 20+21,
    ''' row 23 = rows 18+22. Rows 11 and 23 read values written earlier in this same pass, so
    ''' reordering the lines would leave them stale. Example: rows 1 and 2 hold 100 and 50, and rows
    ''' 5 to 9 sum to 200, giving row 3 = 150, row 10 = 200 and row 11 = 350. Val turns empty cells
    ''' into 0.
    ''' </summary>
    Private Sub sprOL_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOL.Change
        sprOL_Sheet1.Cells(3, 2).Value = Val(sprOL_Sheet1.Cells(1, 2).Value) + Val(sprOL_Sheet1.Cells(2, 2).Value)
        sprOL_Sheet1.Cells(10, 2).Value = Val(sprOL_Sheet1.Cells(5, 2).Value) + Val(sprOL_Sheet1.Cells(6, 2).Value) + Val(sprOL_Sheet1.Cells(7, 2).Value) + Val(sprOL_Sheet1.Cells(8, 2).Value) + Val(sprOL_Sheet1.Cells(9, 2).Value)
        sprOL_Sheet1.Cells(11, 2).Value = Val(sprOL_Sheet1.Cells(3, 2).Value) + Val(sprOL_Sheet1.Cells(10, 2).Value)
        sprOL_Sheet1.Cells(18, 2).Value = Val(sprOL_Sheet1.Cells(13, 2).Value) + Val(sprOL_Sheet1.Cells(14, 2).Value) + Val(sprOL_Sheet1.Cells(15, 2).Value) + Val(sprOL_Sheet1.Cells(16, 2).Value) + Val(sprOL_Sheet1.Cells(17, 2).Value)
        sprOL_Sheet1.Cells(22, 2).Value = Val(sprOL_Sheet1.Cells(20, 2).Value) + Val(sprOL_Sheet1.Cells(21, 2).Value)
        sprOL_Sheet1.Cells(23, 2).Value = Val(sprOL_Sheet1.Cells(18, 2).Value) + Val(sprOL_Sheet1.Cells(22, 2).Value)
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last cell, one row is added so entry can continue; the
    ''' same pattern grows sprOLRecOth, sprOlSale and sprExempt.
    ''' </summary>
    Private Sub sprOLPayment_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOLPayment.Advance
        If e.AdvanceNext = True Then
            sprOLPayment_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The target cell is zeroed first so that each change rebuilds the sum from scratch instead of
    ''' adding to the previous total. Column 1 of rows 0 through NonEmptyRowCount-1 is summed into
    ''' sprOL row 17.
    ''' </summary>
    Private Sub sprOLPayment_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOLPayment.Change
        Dim intCnt As Short
        sprOL_Sheet1.Cells(17, 2).Value = 0
        For intCnt = 0 To sprOLPayment_Sheet1.NonEmptyRowCount - 1
            sprOL_Sheet1.Cells(17, 2).Value = Val(sprOL_Sheet1.Cells(17, 2).Value) + Val(sprOLPayment_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    Private Sub sprOLRecOth_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOLRecOth.Advance
        If e.AdvanceNext = True Then
            sprOLRecOth_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild-from-zero sum as the payment grid, feeding sprOL row 9.
    ''' </summary>
    Private Sub sprOLRecOth_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOLRecOth.Change
        Dim intCnt As Short
        sprOL_Sheet1.Cells(9, 2).Value = 0
        For intCnt = 0 To sprOLRecOth_Sheet1.NonEmptyRowCount - 1
            sprOL_Sheet1.Cells(9, 2).Value = Val(sprOL_Sheet1.Cells(9, 2).Value) + Val(sprOLRecOth_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    Private Sub sprOlSale_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOlSale.Advance
        If e.AdvanceNext = True Then
            sprOlSale_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild-from-zero sum, feeding sprOL row 7.
    ''' </summary>
    Private Sub sprOlSale_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOlSale.Change
        Dim intCnt As Short
        sprOL_Sheet1.Cells(7, 2).Value = 0
        For intCnt = 0 To sprOlSale_Sheet1.NonEmptyRowCount - 1
            sprOL_Sheet1.Cells(7, 2).Value = Val(sprOL_Sheet1.Cells(7, 2).Value) + Val(sprOlSale_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Wired to both boxes, so editing either one refreshes the total. Val reads only the leading
    ''' number, so "12abc" counts as 12 and an empty box counts as 0.
    ''' </summary>
    Private Sub txtSur25_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSurcharge.TextChanged, txtSur25.TextChanged
        txtTotalSur.Text = Val(txtSur25.Text) + Val(txtSurcharge.Text)
    End Sub

    ''' <summary>
    ''' Clears the target with Text and accumulates by reading Value, where Val of the cleared cell
    ''' yields 0. The column-1 sum of rows 0 through NonEmptyRowCount-1 ends up in sprSchBP row 35,
    ''' column 5.
    ''' </summary>
    Private Sub sprBPSec_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBPSec.Change
        Dim intCnt As Short
        sprSchBP_Sheet1.Cells(35, 5).Text = ""
        For intCnt = 0 To sprBPSec_Sheet1.NonEmptyRowCount - 1
            sprSchBP_Sheet1.Cells(35, 5).Text = Val(sprSchBP_Sheet1.Cells(35, 5).Value) + Val(sprBPSec_Sheet1.Cells(intCnt, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' The close buttons only hide their panels; the grid contents and the totals already written
    ''' to sprOL stay as they are.
    ''' </summary>
    Private Sub btnOLSal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOLSal.Click
        pnlOlSale.Visible = False
    End Sub

    Private Sub btnOLRecOth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOLRecOth.Click
        pnlOLRecOth.Visible = False
    End Sub

    Private Sub btnOLPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOLPayment.Click
        pnlOLPayment.Visible = False
    End Sub
    ''' <summary>
    ''' Row 7 holds the sum of rows 1 to 6. The gross figure adds sprOSOther column 1 from row 1
    ''' through NonEmptyRowCount, then row 7 and row 0. Example: rows 1 to 6 total 600, row 0 is 100
    ''' and sprOSOther contributes 50, giving a gross of 750, a lotteries box of 100 and an OS115BBE
    ''' box of 600.
    ''' </summary>
    Private Sub sprOtherGross_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherGross.Change
        Dim incCtr As Short
        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + Val(sprOtherGross_Sheet1.Cells(5, 1).Value) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
        txtOtherGrossIncome.Text = 0
        For incCtr = 1 To sprOSOther_Sheet1.NonEmptyRowCount
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(incCtr, 1).Value)
        Next
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value) + Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtWinningFromLotteries.Text = Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    ''' <summary>
    ''' Both MouseDown handlers record the grid the user last pressed in the shared field
    ''' activeSpread.
    ''' </summary>
    Private Sub sprBankForeign_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    Private Sub sprSchICDS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    Private Sub sprExempt_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExempt.Advance
        If e.AdvanceNext = True Then
            sprExempt_Sheet1.RowCount = sprExempt_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The text box is reset to 0 and then rebuilt from column 1 of rows 0 through
    ''' NonEmptyRowCount-1.
    ''' </summary>
    Private Sub sprExempt_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExempt.Change
        Dim intcnt As Short
        txtOtherExemptIncome.Text = 0
        For intcnt = 0 To sprExempt_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Val(sprExempt_Sheet1.Cells(intcnt, 1).Value)
        Next
    End Sub
    ''' <summary>
    ''' A chosen combo entry such as "A1 - Alpha" is split on hyphens. Column 8 keeps "A1" and
    ''' column 9 receives "Alpha", both trimmed. Because Split breaks at every hyphen, any text
    ''' after a second hyphen is dropped.
    ''' </summary>
    Private Sub sprKeyPersons_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprKeyPersons.ComboCloseUp
        Dim str As String
        With sprKeyPersons_Sheet1
            If .Cells(e.Row, 8).Text.Contains("-") Then
                str = .Cells(e.Row, 8).Text
                .Cells(e.Row, 8).Text = Trim(Split(str, "-")(0))
                .Cells(e.Row, 9).Text = Trim(Split(str, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same split as the key-persons grid, using columns 7 and 8.
    ''' </summary>
    Private Sub sprShareHolder_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprShareHolder.ComboCloseUp
        Dim str As String
        With sprShareHolder_Sheet1
            If .Cells(e.Row, 7).Text.Contains("-") Then
                str = .Cells(e.Row, 7).Text
                .Cells(e.Row, 7).Text = Trim(Split(str, "-")(0))
                .Cells(e.Row, 8).Text = Trim(Split(str, "-")(1))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same split, using columns 7 and 8 of the ownership grid.
    ''' </summary>
    Private Sub sprOwnership_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOwnership.ComboCloseUp
        Dim str As String
        With sprOwnership_Sheet1
            If .Cells(e.Row, 7).Text.Contains("-") Then
                str = .Cells(e.Row, 7).Text
                .Cells(e.Row, 7).Text = Trim(Split(str, "-")(0))
                .Cells(e.Row, 8).Text = Trim(Split(str, "-")(1))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Passes four space-separated arguments: strFY, the assessee number, "Fin", and "P" when
    ''' LicenseType equals "P" or "D" for any other value. Process.Start throws if the executable is
    ''' not present in the startup folder.
    ''' </summary>
    Private Sub picFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFin.Click
        If LicenseType = "P" Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin P")
        Else
            System.Diagnostics.Process.Start(Application.StartupPath & "\Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " Fin D")
        End If

    End Sub

    ''' <summary>
    ''' Only this box's TextChanged is handled, so editing the other two boxes does not refresh the
    ''' total until this one changes.
    ''' </summary>
    Private Sub txtRelGoodsServExemptFrmGST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRelGoodsServExemptFrmGST.TextChanged
        txtTotPaymntRegEntities.Text = Val(txtRelGoodsServExemptFrmGST.Text) + Val(txtEntitiesFallUndCompScheme.Text) + Val(txtOthRegisteredEntities.Text)
    End Sub
End Class
