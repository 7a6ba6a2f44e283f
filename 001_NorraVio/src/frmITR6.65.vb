' Keeps the derived figures of an income-tax return form in step as the user edits text boxes and
' spreadsheet grids. Each TextChanged handler recomputes a downstream box from its inputs and
' clamps a negative result to zero. Writing that box fires its own handler, so a change to the
' total flows through the balance after set-off into gross total income. The 115JB and
' other-provisions tax boxes share one computation that fills a grid cell and a credit box, then
' reruns that grid's Change handler. The menu handlers insert or delete rows in whichever grid
' activeSpread refers to, and after a deletion they rerun that grid's Change handler.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies column 8 of rows 1 to 5 of the set-off grid into five text boxes; Option Strict Off
    ''' lets each cell Value be assigned to Text without an explicit conversion.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value
        txtSTGCAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value
        txtLTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value
    End Sub
    Private Sub txtBalanceAftSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBalanceAftSetOff.TextChanged
        ' Example: a balance of 50000 with 70000 brought-forward losses gives -20000, so gross
        ' total income becomes 0; with 30000 losses it becomes 20000. Val reads an empty or
        ' non-numeric box as 0.
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' A zero difference takes the Else branch, which also writes 0. Assigning txtBalanceAftSetOff
    ''' fires its handler, which then recomputes gross total income.
    ''' </summary>
    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Same computation as the txtTotal handler, so a change to either input refreshes the balance.
    ''' </summary>
    Private Sub txtLossesOfCurrentYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLossesOfCurrentYear.TextChanged
        If Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text) > 0 Then
            txtBalanceAftSetOff.Text = Val(txtTotal.Text) - Val(txtLossesOfCurrentYear.Text)
        Else
            txtBalanceAftSetOff.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' Mirrors the balance handler, so a change to either operand recomputes gross total income.
    ''' </summary>
    Private Sub txtBfLossesSetOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBfLossesSetOff.TextChanged
        If Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text) < 0 Then
            txtGrossTotalIncome.Text = 0
        Else
            txtGrossTotalIncome.Text = Val(txtBalanceAftSetOff.Text) - Val(txtBfLossesSetOff.Text)
        End If
    End Sub

    ''' <summary>
    ''' The excess of 115JB tax over other-provisions tax goes to cell (10, 2) of sprMATC, and the
    ''' reverse excess goes to txtAmtOfTaxWithCred. At most one of the two is nonzero, and equal
    ''' values set both to 0. Example: 120 against 100 puts 20 in the cell and 0 in the box.
    ''' </summary>
    Private Sub txtTaxUs115JBCurrAssYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxUs115JBCurrAssYr.TextChanged
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(10, 2).Value = 0
        End If

        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
        ' Calls the grid's Change handler directly with Nothing for both arguments, so the handler
        ' must not rely on sender or e. This lets the grid's dependent figures pick up the new
        ' cell value.
        sprMATC_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Repeats the computation above, so an edit to either tax box refreshes both outputs.
    ''' </summary>
    Private Sub txtTaxOthProvCurrAssYr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxOthProvCurrAssYr.TextChanged
        If Val(txtTaxUs115JBCurrAssYr.Text) > Val(txtTaxOthProvCurrAssYr.Text) Then
            sprMATC_Sheet1.Cells(10, 2).Value = Val(txtTaxUs115JBCurrAssYr.Text) - Val(txtTaxOthProvCurrAssYr.Text)
        Else
            sprMATC_Sheet1.Cells(10, 2).Value = 0
        End If

        If Val(txtTaxOthProvCurrAssYr.Text) > Val(txtTaxUs115JBCurrAssYr.Text) Then
            txtAmtOfTaxWithCred.Text = Val(txtTaxOthProvCurrAssYr.Text) - Val(txtTaxUs115JBCurrAssYr.Text)
        Else
            txtAmtOfTaxWithCred.Text = 0
        End If
        sprMATC_Change(Nothing, Nothing)
    End Sub

    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        ' Works on whichever grid activeSpread currently refers to.
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' Row deletion is refused for the house-property grid, although insertion above is not
        ' restricted.
        If activeSpread.Name = "sprHouseProperty" Then Exit Sub
        DeleteRows(activeSpread)
        ' Reruns the matching grid's Change handler so its totals exclude the deleted rows. A grid
        ' not named here keeps its old totals until it is next edited.
        If activeSpread.Name = "sprOSOther" Then
            sprOSOther_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprOS2" Then
            sprOS2_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprDeduction" Then
            sprDeduction_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GA" Then
            spr80GA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GB" Then
            spr80GB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GC" Then
            spr80GC_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "spr80GD" Then
            spr80GD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
            sprIncChargebleIT3_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprAdvanceTax" Then
            sprAdvanceTax_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS16A" Then
            sprTDS16A_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTDS26QB" Then
            sprTDS26QB_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprTCS" Then
            sprTCS_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprITR2SchdTR" Then
            sprITR2SchdTR_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSchUD" Then
            sprSchUD_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprSch10AA" Then
            sprSch10AA_Change(Nothing, Nothing)
        ElseIf activeSpread.Name = "sprIASDetails" Then
            sprIASDetails_Change(Nothing, Nothing)
        End If
    End Sub

End Class
