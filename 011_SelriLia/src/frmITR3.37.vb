' Event handlers for the ITR-3 form. A button click in the long-term capital gains grid picks a
' pop-up panel by row and column and places it either near the cursor or at a fixed spot. Several
' schedule grids grow to three times their height while they have focus and shrink back when focus
' leaves. Pressing the mouse on a grid records it in activeSpread. The context menu's insert and
' delete commands act on that grid, and after a delete the grid's matching Change handler runs
' again to recompute its totals.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is needed so the Handles clauses below can bind the MouseDown handlers of these
    ''' two grids.
    ''' </summary>
    Friend WithEvents sprSalary As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOSOther As FarPoint.Win.Spread.FpSpread

    ''' <summary>
    ''' Passed to DITLogin as the second argument, between the PAN text and the date-of-birth text,
    ''' when the upload picture is clicked.
    ''' </summary>
    Dim strefilingPwd As String

    ''' <summary>
    ''' The row of the clicked button chooses which panel opens. Rows 31 and 46 hold two buttons
    ''' each, so for those rows the column chooses between the two panels: column 4 opens the first
    ''' and column 5 the second.
    ''' </summary>
    Private Sub sprLTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprLTCG.ButtonClicked

        Dim pnlActivePanel As Panel
        ' Columns 0 to 3 hold no panel buttons, so clicks there are ignored.
        If e.Column < 4 Then Exit Sub
        Select Case e.Row
            Case 11  'GROSS
                pnlActivePanel = pnlLTCG1
            Case 21  'card2
                pnlActivePanel = pnlLTCG2
            Case 31  'card3
                Select Case e.Column
                    Case 4 : pnlActivePanel = pnlLTCG31
                    Case 5 : pnlActivePanel = pnlLTCG32
                End Select

            Case 36  'card4
                pnlActivePanel = pnlLTCG4
            Case 46  'Card 5
                Select Case e.Column
                    Case 4 : pnlActivePanel = pnlLTCG51
                    Case 5 : pnlActivePanel = pnlLTCG52
                End Select
            Case 64  'card 6
                pnlActivePanel = pnlLTCG6
            Case 67  'card 7
                pnlActivePanel = pnlLTCG7
            Case 70  'card 8
                pnlActivePanel = pnlLTCG8
        End Select
        ' Panels 7 and 8 are shown as wide strips at a fixed place on the form instead of
        ' following the mouse.
        If pnlActivePanel.Name = "pnlLTCG7" Or pnlActivePanel.Name = "pnlLTCG8" Then
            pnlActivePanel.Size = New Point(749, 90)
            pnlActivePanel.Location = New Point(175, 389)
            pnlActivePanel.Visible = True
            pnlActivePanel.BringToFront()
            Exit Sub
        End If

        ' The other panels are small and open up and to the left of the pointer. For example, with
        ' the pointer at (600, 400) the panel's corner goes to (450, 280).
        pnlActivePanel.Size = New Point(230, 112)
        pnlActivePanel.Location = New Point(MousePosition.X - 150, MousePosition.Y - 120)
        pnlActivePanel.Visible = True
        pnlActivePanel.BringToFront()

    End Sub
    ''' <summary>
    ''' Passes the PAN text box, the stored strefilingPwd field and the masked date of birth to
    ''' DITLogin.
    ''' </summary>
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub
    ''' <summary>
    ''' Each FA schedule grid pairs an Enter handler with a Leave handler. Enter triples the grid's
    ''' height and Leave divides it by three, so the two must stay paired or the grid keeps its
    ''' enlarged or shrunken size.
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

    Private Sub sprITR2SchFAG_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub
    Private Sub sprITR2SchFAG_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub
    ''' <summary>
    ''' Divides the height by three and assigns the result back as an integer. For example, a height
    ''' of 360 becomes 120.
    ''' </summary>
    Private Sub MinimisedSprad(sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = (Val(sprActiveCintrol.Height) / 3)
    End Sub
    ''' <summary>
    ''' Triples the height, so 120 becomes 360. BringToFront keeps the enlarged grid from being
    ''' hidden behind the controls it now overlaps.
    ''' </summary>
    Private Sub MaximiseSpread(sprActiveCintrol As System.Windows.Forms.Control)
        sprActiveCintrol.Height = (Val(sprActiveCintrol.Height) * 3)
        sprActiveCintrol.BringToFront()
    End Sub

    Private Sub spr80GA_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr80GA.CellClick

    End Sub

    ''' <summary>
    ''' Each MouseDown handler records its grid in activeSpread, which the Insert Row and Delete Row
    ''' menu items later act on. This means the grid under the last mouse press is the one those
    ''' commands change.
    ''' </summary>
    Private Sub sprSalary_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSalary.MouseDown
        activeSpread = sprSalary
    End Sub

    Private Sub sprHouseProperty_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
        activeSpread = sprHouseProperty
    End Sub

    Private Sub sprCGDeduct_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprCGDeduct.MouseDown
        activeSpread = sprCGDeduct
    End Sub

    Private Sub sprOSOther_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
        activeSpread = sprOSOther
    End Sub

    Private Sub sprDeduction_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        ' Column 0 holds the deduction section chosen in the combo. When "80D" is picked, the row
        ' and sheet are handed to Set80DCellTypeText.
        If sprDeduction_Sheet1.Cells(e.Row, 0).Text = "80D" Then
            Set80DCellTypeText(e.Row, sprDeduction_Sheet1)
        End If
    End Sub

    Private Sub sprDeduction_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub spr80GA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    Private Sub spr80GB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprIncChargebleIT3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
        activeSpread = sprIncChargebleIT3
    End Sub

    Private Sub sprAdvanceTax_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprTDS16_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16.MouseDown
        activeSpread = sprTDS16
    End Sub

    Private Sub sprTDS16A_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprITR2SchdTR_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
        activeSpread = sprITR2SchdTR
    End Sub

    Private Sub sprTDS26QB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
        activeSpread = sprTDS26QB
    End Sub

    Private Sub sprSchBA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprMinorIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
        activeSpread = sprMinorIncome
    End Sub

    ''' <summary>
    ''' For this grid, activeSpread is set whenever the mouse moves over it, not only when a button
    ''' is pressed.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    Private Sub sprSchITR2FAA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
        activeSpread = sprSchITR2FAA
    End Sub

    Private Sub sprITR2SchFAB_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
        activeSpread = sprITR2SchFAB
    End Sub

    Private Sub sprITR2SchFAC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
        activeSpread = sprITR2SchFAC
    End Sub

    Private Sub sprITR2SchFAD_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
        activeSpread = sprITR2SchFAD
    End Sub

    ''' <summary>
    ''' Only the combo in column 10 is handled. Whatever follows the first hyphen of the chosen text
    ''' is trimmed and copied into column 11. For example, "A - B" fills column 11 with "B", and
    ''' "A-B-C" also gives "B". Text without a hyphen clears column 11.
    ''' </summary>
    Private Sub sprITR2SchFAE_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAE.ComboCloseUp
        Dim strDetails As String
        If e.Column <> 10 Then Exit Sub

        strDetails = sprITR2SchFAE_Sheet1.Cells(e.Row, 10).Text
        If strDetails.Contains("-") Then
            sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = Trim(Split(strDetails, "-")(1))

        Else
            sprITR2SchFAE_Sheet1.Cells(e.Row, 11).Text = ""
        End If
        ' Sends a Tab keystroke so that focus moves off the combo cell once the value has been
        ' copied.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprITR2SchFAE_Enter(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_Leave(sender As Object, e As EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprITR2SchFAE_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
        activeSpread = sprITR2SchFAE
    End Sub

    Private Sub sprITR2SchFAF_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
        activeSpread = sprITR2SchFAF
    End Sub

    Private Sub sprITR2SchFAG_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
        activeSpread = sprITR2SchFAG
    End Sub

    ''' <summary>
    ''' Inserts rows into whichever grid activeSpread currently points to. Unlike delete, no Change
    ''' handler is rerun afterwards.
    ''' </summary>
    Private Sub mnuInsertRow_Click(sender As Object, e As System.EventArgs) Handles mnuInsertRow.Click
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As System.EventArgs) Handles mnuDeleteRow.Click
        ' The house property grid removes columns rather than rows. After that its Change handler
        ' runs with Nothing arguments to recompute it. The early exit keeps the row-deletion
        ' branch below from also running on this grid.
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            sprHouseProperty_Change(Nothing, Nothing)
            Exit Sub
        End If

        ' After the rows are deleted, the grid's control name selects the Change handler to rerun
        ' so that its totals reflect the removed rows. sprDTAA is routed to spros2_Change. Grids
        ' whose names are not listed here, such as the FA schedules, get no recalculation.
        DeleteRows(activeSpread)
        If activeSpread.Name = "sprSalary" Then : sprSalary_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprCGDeduct" Then : sprCGDeduct_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOSOther" Then : sprOSOther_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDTAA" Then : spros2_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDeduction" Then : sprDeduction_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GA" Then : spr80GA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GB" Then : spr80GB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GC" Then : spr80GC_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GD" Then : spr80GD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprIncChargebleIT3" Then : sprIncChargebleIT3_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprAdvanceTax" Then : sprAdvanceTax_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS16" Then : sprTDS16_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS16A" Then : sprTDS16A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS26QB" Then : sprTDS26QB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprITR2SchdTR" Then : sprITR2SchdTR_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOSOther" Then : sprOSOther_Change(Nothing, Nothing)
        End If
    End Sub
End Class
