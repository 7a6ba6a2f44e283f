' Handles mouse, focus, button, combo and context-menu events for the form's spreadsheet grids.
' MouseDown handlers store the grid last clicked in the shared field activeSpread, and the Insert
' Row and Delete Row menu items act on whatever grid that field holds. After a deletion, the
' matching grid's Change handler is called with Nothing arguments so its totals are worked out
' again. Enter and Leave pairs call MaximiseSpread and MinimisedSprad, so a grid is expanded while
' it has focus and shrunk when focus leaves. Combo close-up handlers split a hyphenated selection
' across two cells, and the capital gains grid recalculates on edits and opens detail panels from
' its buttons.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records this grid as activeSpread so that a later Insert Row or Delete Row menu command
    ''' targets it; the other MouseDown handlers below do the same for their own grids.
    ''' </summary>
    Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub
    ''' <summary>
    ''' Any cell change in the long-term capital gains grid reruns CalculateTotalCG, so the totals
    ''' stay in step with each edit.
    ''' </summary>
    Private Sub sprLTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()

    End Sub

    ''' <summary>
    ''' Opens a detail panel for a button cell. The cell must be in column 4, and its row picks the
    ''' panel: row 11 opens pnlLTCG1, row 35 opens pnlLTCG4, row 78 opens pnlLTCG8, and so on.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked
        Dim pnl As Panel
        If e.Column = 4 Then
            ' Only these eight rows are mapped to a panel. A button in column 4 on any other row
            ' leaves pnl unassigned.
            Select Case e.Row
                Case 11
                    pnl = pnlLTCG1
                Case 21
                    pnl = pnlLTCG2
                Case 31
                    pnl = pnlLTCG31
                Case 35
                    pnl = pnlLTCG4
                Case 50
                    pnl = pnlLTCG51
                Case 72
                    pnl = pnlLTCG6
                Case 75
                    pnl = pnlLTCG7
                Case 78
                    pnl = pnlLTCG8
            End Select
            ' The panels for rows 75 and 78 are shown at a fixed spot, (10, 350), and keep their
            ' designed size. Every other panel is resized to 230 by 112 and placed near the
            ' pointer.
            If pnl.Name = "pnlLTCG7" Or pnl.Name = "pnlLTCG8" Then
                pnl.Location = New Point(10, 350)
                pnl.Visible = True
                pnl.BringToFront()
            Else
                pnl.Size = New Point(230, 112)
                ' The location comes from the pointer's screen coordinates less 150 and 120. For
                ' example, a pointer at (600, 400) puts the panel at (450, 280).
                pnl.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
                pnl.Visible = True
                pnl.BringToFront()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Passes the PAN text box value, the stored strefilingPwd and the date-of-birth mask text to
    ''' DITLogin, in that order.
    ''' </summary>
    Private Sub PicUploadReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub
    ''' <summary>
    ''' Shrinks the grid when focus leaves it. It is paired with the Enter handler, which expands
    ''' it; the same pairing repeats for each schedule and TDS grid below.
    ''' </summary>
    Private Sub sprSchITR2FAA_Leave(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)

    End Sub

    Private Sub sprSchITR2FAA_Enter(sender As Object, e As EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprITR2SchFAB_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAB_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprITR2SchFAC_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAC_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprITR2SchFAD_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAD_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprITR2SchFAF_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprITR2SchFAF_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub

    ''' <summary>
    ''' When a combo closes, column 0 is checked for a hyphen. If one is found, column 0 keeps the
    ''' text before the first hyphen and column 1 gets the next piece, both trimmed. For example,
    ''' "12 - Name" becomes "12" and "Name". With "A-B-C", column 1 gets "B" and "C" is dropped. The
    ''' check reads column 0 whichever column's combo closed.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            Dim code As String = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(code, "-")(0))

            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(code, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAG_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub

    Private Sub sprITR2SchFAG_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub
    Private Sub spr80GA_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr80GA.CellClick

    End Sub


    Private Sub sprSalary_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSalary.MouseDown
        activeSpread = sprSalary
    End Sub

    Private Sub sprHouseProperty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub


    Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprTDS16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16.MouseDown
        activeSpread = sprTDS16

    End Sub
    Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    Private Sub sprTDS26QB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub
    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprMinorIncome_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    ''' <summary>
    ''' Unlike the other grids, this one becomes activeSpread on MouseMove, so merely passing the
    ''' pointer over it retargets the insert and delete menu commands.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    ''' <summary>
    ''' Reacts only to the combo in column 10. Column 10 keeps the full selected text, and column 11
    ''' gets the trimmed piece after the first hyphen, or is cleared when there is no hyphen. For
    ''' example, "5 - Text" puts "Text" in column 11.
    ''' </summary>
    Private Sub sprITR2SchFAE_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        If e.Column = 10 Then
            Dim code As String = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
            If code.Contains("-") = True Then
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(code, "-")(1))
            Else
                sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = ""
            End If
            ' Sends a Tab keystroke to the focused control so that input moves on from the combo
            ' cell once the description is filled in.
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub sprITR2SchFAE_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub
    ''' <summary>
    ''' Inserts into the grid last recorded in activeSpread by the MouseDown or MouseMove handlers,
    ''' not necessarily the grid under the menu.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' TDS grids follow the same expand-on-enter, shrink-on-leave pattern as the schedule grids.
    ''' </summary>
    Private Sub sprTDS16_Enter(sender As Object, e As EventArgs) Handles sprTDS16.Enter
        MaximiseSpread(sprTDS16)
    End Sub

    Private Sub sprTDS16_Leave(sender As Object, e As EventArgs) Handles sprTDS16.Leave
        MinimisedSprad(sprTDS16)
    End Sub

    Private Sub sprTDS16A_Enter(sender As Object, e As EventArgs) Handles sprTDS16A.Enter
        MaximiseSpread(sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(sender As Object, e As EventArgs) Handles sprTDS16A.Leave
        MinimisedSprad(sprTDS16A)
    End Sub
    Private Sub sprTDS26QB_Enter(sender As Object, e As EventArgs) Handles sprTDS26QB.Enter
        MaximiseSpread(sprTDS26QB)
    End Sub

    Private Sub sprTDS26QB_Leave(sender As Object, e As EventArgs) Handles sprTDS26QB.Leave
        MinimisedSprad(sprTDS26QB)
    End Sub
    ''' <summary>
    ''' Deletes from the grid held in activeSpread, then calls that grid's Change handler with
    ''' Nothing for both arguments so its totals are worked out again. Those handlers must therefore
    ''' not rely on sender or e.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click

        ' Grids are matched by their Name string, so renaming a control in the designer silently
        ' drops it from these branches. The house property grid loses a column rather than a row,
        ' which suggests its entries are laid out across columns.
        If activeSpread.Name = "sprHouseProperty" Then
            Call DeleteColums(activeSpread)
            sprHouseProperty_Change(Nothing, Nothing)
        Else
            Call DeleteRows(activeSpread)
            If activeSpread.Name = "sprSalary" Then
                sprSalary_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOtherAllowanceDetails" Then
                Call sprOtherAllowanceDetails_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                Call sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDTAA" Then
                sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GA" Then
                spr80GA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOS2" Then
                Call sprOS2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GB" Then
                spr80GB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GC" Then
                spr80GC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GD" Then
                spr80GD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
                Call sprIncChargebleIT3_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAdvanceTax" Then
                Call sprAdvanceTax_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16" Then
                Call sprTDS16_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16A" Then
                Call sprTDS16A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS26QB" Then
                Call sprTDS26QB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                ' Grids with no branch here, such as sprTenantDetails or sprSchBA, lose the row
                ' without any recalculation being triggered.
                Call sprITR2SchdTR_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                Call sprOSOther_Change(Nothing, Nothing)
            End If
        End If
    End Sub

End Class
