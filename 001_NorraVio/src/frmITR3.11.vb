' Keeps this return-entry form's grids and totals boxes in step with what the user types. Change
' handlers recompute running totals, fixed-cell figures and per-column balances whenever a grid is
' edited. Several totals feed further TextChanged handlers, so one edit can ripple into a second
' box. Cross-sheet copying depends on the blnAutoCalculate flag and on chkAutoCalculatrDEM. Most
' Advance handlers simply grow their grid by one row, so entry never runs out of rows.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports NorraVio.clsGeneralITR2018
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Imports DITServices
Partial Public Class frmITR3
    Inherits Form

    ''' <summary>
    ''' Rebuilds every total from scratch on each edit rather than adjusting by a delta, so deleting
    ''' or changing a row can never leave a stale sum. Column 4 is added to the overall relief
    ''' total, and it is also added to one of two DTAA totals based on the code in column 5. For
    ''' example, rows (4=100, 5="90") and (4=50, 5="91") give Appl 100 and NotAppl 50. Rows with any
    ''' other code count only toward the overall total.
    ''' </summary>
    Private Sub sprITR2SchdTR_Change(sender As Object, e As ChangeEventArgs) Handles sprITR2SchdTR.Change
        ' Each of these resets fires that box's TextChanged handler, so txtRelief90 and
        ' txtRelief91 are briefly recalculated from zero before the loop refills them.
        txtTotTaxOnFSI.Text = 0
        txtTxReliefUS90A.Text = 0
        txtTotIncDTAAppl.Text = 0
        txtTotIncDTANotAppl.Text = 0
        For i = 0 To sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1
            txtTotTaxOnFSI.Text = Val(txtTotTaxOnFSI.Text) + sprITR2SchdTR_Sheet1.Cells(i, 3).Value
            txtTxReliefUS90A.Text = Val(txtTxReliefUS90A.Text) + sprITR2SchdTR_Sheet1.Cells(i, 4).Value
            ' The comparison is exact text, so "90 " or "90a" match neither branch.
            If sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90" Or sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "90A" Then
                txtTotIncDTAAppl.Text = Val(txtTotIncDTAAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            ElseIf sprITR2SchdTR_Sheet1.Cells(i, 5).Text = "91" Then
                txtTotIncDTANotAppl.Text = Val(txtTotIncDTANotAppl.Text) + Val(sprITR2SchdTR_Sheet1.Cells(i, 4).Value)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the running total into txtRelief90 but never lets it go negative: a total of -20
    ''' shows 0, while 35 shows 35. It runs on every intermediate assignment made in the loop above,
    ''' not just the final one.
    ''' </summary>
    Private Sub txtTotIncDTAAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTAAppl.TextChanged
        txtRelief90.Text = IIf(Val(txtTotIncDTAAppl.Text) < 0, 0, Val(txtTotIncDTAAppl.Text))
    End Sub

    ''' <summary>
    ''' Same clamping as the handler above, feeding txtRelief91 from the non-DTAA total.
    ''' </summary>
    Private Sub txtTotIncDTANotAppl_TextChanged(sender As Object, e As EventArgs) Handles txtTotIncDTANotAppl.TextChanged
        txtRelief91.Text = IIf(Val(txtTotIncDTANotAppl.Text) < 0, 0, Val(txtTotIncDTANotAppl.Text))
    End Sub

    ''' <summary>
    ''' Copies figures into fixed cells of the business sheet only while blnAutoCalculate is True,
    ''' so manual entries there are not overwritten when it is off. The row numbers are hard-coded
    ''' positions in the account grid, so inserting or removing rows in that layout would silently
    ''' pull the wrong amounts.
    ''' </summary>
    Private Sub sprPLAccount_Change(sender As Object, e As ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate = True Then
            ' Row 1 of the business sheet takes the sum of account rows 137 and 156, and row 26
            ' takes row 136 alone. Val turns an empty or non-numeric cell into 0.
            sprSchBP_Sheet1.Cells(1, 5).Value = Val(sprPLAccount_Sheet1.Cells(137, 6).Value) + Val(sprPLAccount_Sheet1.Cells(156, 6).Value)
            sprSchBP_Sheet1.Cells(26, 5).Value = Val(sprPLAccount_Sheet1.Cells(136, 6).Value)
        End If
    End Sub

    ''' <summary>
    ''' Adds a row when the user tabs forward past the last cell. Moving backward (AdvanceNext
    ''' False) adds nothing, so the grid grows only on demand. The handlers that follow repeat this
    ''' pattern for each entry grid.
    ''' </summary>
    Private Sub sprPLDetails1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails1.Advance
        If e.AdvanceNext = True Then sprPLDetails1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprPLDetails2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails2.Advance
        If e.AdvanceNext = True Then sprPLDetails2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprPLDetails3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails3.Advance
        If e.AdvanceNext = True Then sprPLDetails3_Sheet1.RowCount += 1
    End Sub

    Private Sub sprPLDetails4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprPLDetails4.Advance
        If e.AdvanceNext = True Then sprPLDetails4_Sheet1.RowCount += 1
    End Sub

    Private Sub sprGoodsTraded_Advance(sender As Object, e As AdvanceEventArgs) Handles sprGoodsTraded.Advance
        If e.AdvanceNext Then sprGoodsTraded_Sheet1.RowCount += 1
    End Sub

    Private Sub sprRawmaterial_Advance(sender As Object, e As AdvanceEventArgs) Handles sprRawmaterial.Advance
        If e.AdvanceNext Then sprRawmaterial_Sheet1.RowCount += 1
    End Sub

    Private Sub sprFinishedProduct_Advance(sender As Object, e As AdvanceEventArgs) Handles sprFinishedProduct.Advance
        If e.AdvanceNext Then sprFinishedProduct_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSalary_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSalary.Advance
        If e.AdvanceNext Then sprSalary_Sheet1.RowCount += 1
    End Sub

    Private Sub sprBP1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext Then sprBP1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSTCG1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG1.Advance
        If e.AdvanceNext Then sprSTCG1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSTCG2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext Then sprSTCG2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct1.Advance
        If e.AdvanceNext Then sprDeduct1_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct2.Advance
        If e.AdvanceNext Then sprDeduct2_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct31_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct31.Advance
        If e.AdvanceNext Then sprDeduct31_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct4.Advance
        If e.AdvanceNext Then sprDeduct4_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct51_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct51.Advance
        If e.AdvanceNext Then sprDeduct51_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct6_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct6.Advance
        If e.AdvanceNext Then sprDeduct6_Sheet1.RowCount += 1
    End Sub

    Private Sub sprDeduct7_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduct7.Advance
        If e.AdvanceNext Then sprDeduct7_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GA.Advance
        If e.AdvanceNext Then spr80GA_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GB_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GB.Advance
        If e.AdvanceNext Then spr80GB_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GC_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GC.Advance
        If e.AdvanceNext Then spr80GC_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GD_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80GD.Advance
        If e.AdvanceNext Then spr80GD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprAdvanceTax_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAdvanceTax.Advance
        If e.AdvanceNext Then sprAdvanceTax_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTDS16_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS16.Advance
        If e.AdvanceNext Then sprTDS16_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTDS16A_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTDS16A.Advance
        If e.AdvanceNext Then sprTDS16A_Sheet1.RowCount += 1
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then sprTCS_Sheet1.RowCount += 1
    End Sub


    Private Sub sprITR2CoOwnerProp_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2CoOwnerProp.Advance
        If e.AdvanceNext Then sprITR2CoOwnerProp_Sheet1.RowCount += 1
    End Sub


    Private Sub sprITR2SchdTR_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdTR.Advance
        If e.AdvanceNext Then sprITR2SchdTR_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext Then sprITR2SchFAB_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAC_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext Then sprITR2SchFAC_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext Then sprITR2SchFAD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprITR2SchFAE_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext Then sprITR2SchFAE_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Only column 10's dropdown is handled. Its text is split on "-" and the trimmed second piece
    ''' goes into column 11, so "ABC - 123" fills "123". With more than one dash, only the piece
    ''' between the first two is kept. Text without a dash clears column 11.
    ''' </summary>
    Private Sub sprITR2SchFAE_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        If e.Column = 10 Then
            Dim strSplit As String = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            If strSplit.Contains("-") Then
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strSplit, "-")(1))
            Else
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = ""
            End If
            ' Sends a Tab keystroke so focus leaves the combo cell once a choice is made.
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext Then sprITR2SchFAF_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSchITR2FAA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext Then sprSchITR2FAA_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSch10AA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSch10AA.Advance
        If e.AdvanceNext Then sprSch10AA_Sheet1.RowCount += 1
    End Sub

    Private Sub sprSchUD_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchUD.Advance
        If e.AdvanceNext Then sprSchUD_Sheet1.RowCount += 1
    End Sub

    Private Sub sprOSOther_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOSOther.Advance
        If e.AdvanceNext Then sprOSOther_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' ClearForm runs before FillFromDataBase, and the label is set only after both return, so the
    ''' caption reflects a completed fill.
    ''' </summary>
    Private Sub PicFillFrmComputation_Click(sender As Object, e As EventArgs) Handles PicFillFrmComputation.Click
        Me.Cursor = Cursors.WaitCursor
        Call ClearForm()
        Call FillFromDataBase()
        Me.Cursor = Cursors.Default
        lblFillFrom.Text = "Filled From Computation"
        lblFillFrom.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Both totals start as empty text. Val("") is 0, so the first row's amount becomes the
    ''' starting sum. Columns 5 and 6 are summed over all non-empty rows.
    ''' </summary>
    Private Sub sprSchIFPartenerDetail_Change(sender As Object, e As ChangeEventArgs) Handles sprSchIFPartenerDetail.Change
        txtTotalAmtOfShare.Text = ""
        txtCapitalBalance.Text = ""
        For i = 0 To sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1
            txtTotalAmtOfShare.Text = Val(txtTotalAmtOfShare.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Value)
            txtCapitalBalance.Text = Val(txtCapitalBalance.Text) + Val(sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Value)
        Next
    End Sub

    ''' <summary>
    ''' Val keeps only the leading number, so "12abc" becomes 12 and text that does not start with a
    ''' number becomes 0.
    ''' </summary>
    Private Sub txtTotalSch10A_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSch10AA.TextChanged
        txtDeduction10A.Text = Val(txtTotalSch10AA.Text)
    End Sub

    ''' <summary>
    ''' Runs only for a non-blank pick in column 0. It maps the selected description to a
    ''' whole-number percentage and writes the fraction into column 1; for example "112 (LTCG on
    ''' others)" gives 20, which is stored as 0.2.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text = "" Then Exit Sub
        If e.Column = 0 Then
            Dim D As Integer
            Select Case sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                Case "111A (STCG on shares where STT paid)"
                    D = 15
                Case "115AD (STCG for FIIs on securities where STT not paid)"
                    D = 30
                Case "112 proviso (LTCG on listed securities/ units without indexation)"
                    D = 10
                Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                    D = 10
                Case "115AC (LTCG for non-resident on bonds/GDR)"
                    D = 10
                Case "115ACA (LTCG for an employee of specified company on GDR)"
                    D = 10
                Case "115AD (LTCG for FIIs on securities)"
                    D = 10
                Case "115E(b) - Income by way of long term capital gains"
                    D = 10
                Case "112 (LTCG on others)"
                    D = 20
                Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                    D = 30
                Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                    D = 10
                ' An unlisted description leaves D at its default 0, so column 1 becomes 0 rather
                ' than keeping an earlier rate.
                Case Else

            End Select
            sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = D / 100
        End If
    End Sub

    ''' <summary>
    ''' Toggles the co-owner panel. BringToFront is called only when showing it, so the panel
    ''' appears above any controls it overlaps.
    ''' </summary>
    Private Sub cmdDetailsOfCoOwner_Click(sender As Object, e As EventArgs) Handles cmdDetailsOfCoOwner.Click
        If grpITR2CoOwnProperty.Visible = False Then
            grpITR2CoOwnProperty.Visible = True
            grpITR2CoOwnProperty.BringToFront()
        Else
            grpITR2CoOwnProperty.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes columns 2 to 7 of the grid on any edit. Row 3 is rows 0 + 1 − 2, floored at 0.
    ''' Row 6 is row 4 − row 5, further reduced by any amount by which row 2 exceeds rows 0 + 1.
    ''' Example: rows 0,1,2 = 100,20,150 give row 3 = 0 and an excess of 30; with rows 4,5 = 50,10,
    ''' row 6 = 50 − 10 − 30 = 10.
    ''' </summary>
    Private Sub sprDOA_Change(sender As Object, e As ChangeEventArgs) Handles sprDOA.Change
        For i As Int16 = 2 To 7
            sprDOA_Sheet1.Cells(3, i).Value = Val(sprDOA_Sheet1.Cells(0, i).Value) + Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(2, i).Value)
            If Val(sprDOA_Sheet1.Cells(3, i).Value) < 0 Then sprDOA_Sheet1.Cells(3, i).Value = 0
            sprDOA_Sheet1.Cells(6, i).Value = IIf((Val(sprDOA_Sheet1.Cells(2, i).Value) - Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(0, i).Value)) > 0, Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value) - (Val(sprDOA_Sheet1.Cells(2, i).Value) - Val(sprDOA_Sheet1.Cells(1, i).Value) - Val(sprDOA_Sheet1.Cells(0, i).Value)), Val(sprDOA_Sheet1.Cells(4, i).Value) - Val(sprDOA_Sheet1.Cells(5, i).Value))
            ' This sits inside the loop, so when enabled, DOACalculation runs once per column (six
            ' times per edit), always with the edited column e.Column rather than i.
            If chkAutoCalculatrDEM.Checked = True And sprDOA_Sheet1.ActiveColumnIndex > 0 Then Call DOACalculation(e.Column)
            ' Rows 9 and 11 are computed after DOACalculation in the same pass, so they use
            ' whatever rows 7, 8 and 10 hold at that point.
            sprDOA_Sheet1.Cells(9, i).Value = Val(sprDOA_Sheet1.Cells(7, i).Value) + Val(sprDOA_Sheet1.Cells(8, i).Value)
            sprDOA_Sheet1.Cells(11, i).Value = Val(sprDOA_Sheet1.Cells(9, i).Value) - Val(sprDOA_Sheet1.Cells(10, i).Value)
        Next
        ' Column 1 is outside the loop, so only its row 0 is copied down to row 15. Cal_DEP_DCG
        ' runs last, after every column total is in place.
        sprDOA_Sheet1.Cells(15, 1).Value = Val(sprDOA_Sheet1.Cells(0, 1).Value)
        Call Cal_DEP_DCG()
    End Sub

End Class
