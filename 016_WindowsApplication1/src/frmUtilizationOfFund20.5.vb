' Backs a data-entry form whose grids and text boxes hold a trust's fund-utilisation schedules,
' keeping derived totals current as the user types. Grid edits roll up into text-box totals, and
' text-box change handlers combine those totals into txt7Total, which Cancel copies into
' frmTaxDetail before asking it to recalculate. The mouse-down handlers share one context menu and
' record the clicked grid in activeSpread. Two helper functions scan the registration grid's first
' column to decide whether voluntary contributions and corpus amounts count toward the totals.
Partial Public Class frmUtilizationOfFund20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Delegates entirely to SaveOrUpdate; the form stays open after saving.
    ''' </summary>
    Public Sub btnSave_Click(sender As Object, e As EventArgs)
        SaveOrUpdate()
    End Sub

    ''' <summary>
    ''' Closes the form without saving, but first hands the computed figure to the tax-detail form
    ''' if it is on screen, so its totals and interest reflect this schedule.
    ''' </summary>
    Public Sub btnCancel_Click(sender As Object, e As EventArgs)

        If frmTaxDetail.Visible = True Then
            ' The adjustment is txt7Total plus the business trust income; e.g. 220000 and 30000
            ' give 250000.
            frmTaxDetail.txtAOPTrustTotalAdjustment.Text = Val(txt7Total.Text) + Val(txtBusinessTrustIncome.Text)
            ' Recalculation runs after the adjustment is written so that it sees the new figure,
            ' and interest is computed last because it follows the recalculated tax.
            frmTaxDetail.ReCalculateTaxDetails()
            frmTaxDetail.CalculateInterest234C()
        End If
        Me.Close()
    End Sub

    Private Sub txtIncomeHeldUnderTrust_TextChanged(sender As Object, e As EventArgs)
        ' A zero or non-numeric amount leaves the accumulated total untouched rather than clearing
        ' it.
        If Val(txtIncomeHeldUnderTrust.Text) <> 0 Then
            ' The accumulated total is 15 percent of the income held, rounded to a whole number;
            ' e.g. 1005 gives 150.75, shown as 151.
            txtAmtAccumulatedAmtTotal.Text = Math.Round(Val(Val(txtIncomeHeldUnderTrust.Text) * 15) / 100)
        End If

    End Sub

    Private Sub sprPartA_MouseDown(sender As Object, e As MouseEventArgs)
        ' A right click opens the shared context menu at the click point within this grid, and any
        ' other button hides it.
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        ' The clicked grid is recorded whatever the button, so activeSpread always names the grid
        ' last clicked.
        activeSpread = sprPartA
    End Sub

    Private Sub sprPartB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartB
    End Sub

    Private Sub sprPartC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartC
    End Sub

    Private Sub sprOtherDetails1_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        ' When the user advances forward past the last cell, a new row is appended so entry can
        ' continue without a separate add-row step.
        If e.AdvanceNext Then
            Me.sprOtherDetails1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOtherDetails1_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Sends Tab after a dropdown choice so the cursor moves on to the next cell at once.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprPartD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprSchK_PointA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprSchK_PointB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprSchK_PointC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchK_PointD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprSchK_PointD_Sheet1.RowCount += 1
        End If
    End Sub


    Private Sub sprSchK_PointA_Enter(ByVal sender As Object, ByVal e As EventArgs)
        ' Each Point grid is expanded while it has focus and shrunk again on Leave by the paired
        ' handler below.
        Call MaximiseSpread(sprSchK_PointA)
    End Sub

    Private Sub sprSchK_PointA_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Call MinimisedSprad(sprSchK_PointA)
    End Sub

    Private Sub sprSchK_PointB_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Call MaximiseSpread(sprSchK_PointB)
    End Sub

    Private Sub sprSchK_PointB_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Call MinimisedSprad(sprSchK_PointB)
    End Sub

    Private Sub sprSchK_PointC_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Call MaximiseSpread(sprSchK_PointC)
    End Sub

    Private Sub sprSchK_PointC_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Call MinimisedSprad(sprSchK_PointC)
    End Sub

    Private Sub sprSchK_PointD_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Call MaximiseSpread(sprSchK_PointD)
    End Sub

    Private Sub sprSchK_PointD_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Call MinimisedSprad(sprSchK_PointD)
    End Sub

    Private Sub sprSchK_PointA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointA, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointA
    End Sub

    Private Sub sprSchK_PointB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointB, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointB
    End Sub

    Private Sub sprSchK_PointC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointC, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointC
    End Sub

    Private Sub sprSchK_PointD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprSchK_PointD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprSchK_PointD
    End Sub

    Private Sub sprIncUS10_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprIncUS10_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprIncUS10_Leave(sender As Object, e As EventArgs)
        ' Shrinks the grid back to its compact 56-pixel height once focus leaves.
        sprIncUS10.Height = 56
    End Sub

    Private Sub sprIncUS10_GotFocus(sender As Object, e As EventArgs)
        ' Grows the grid to 175 pixels while focused, and brings it to the front so it draws over
        ' the neighbouring controls it now overlaps.
        sprIncUS10.Height = 175
        sprIncUS10.BringToFront()
    End Sub

    Private Sub sprProjectDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            Me.sprProjectDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprVC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        ' Recomputes the whole voluntary-contribution column (column 4) on any cell change: row 7
        ' is the sum of rows 3 to 6, row 8 adds row 1 to row 7, row 12 sums rows 10 and 11, and
        ' row 13 adds rows 8 and 12. The assignments run in this order because each one reads the
        ' row set just before it.
        sprVC_Sheet1.Cells(7, 4).Value = Val(sprVC_Sheet1.Cells(3, 4).Value) + Val(sprVC_Sheet1.Cells(4, 4).Value) + Val(sprVC_Sheet1.Cells(5, 4).Value) + Val(sprVC_Sheet1.Cells(6, 4).Value)
        '-->8
        sprVC_Sheet1.Cells(8, 4).Value = Val(sprVC_Sheet1.Cells(7, 4).Value) + Val(sprVC_Sheet1.Cells(1, 4).Value)
        '-->12
        sprVC_Sheet1.Cells(12, 4).Value = Val(sprVC_Sheet1.Cells(10, 4).Value) + Val(sprVC_Sheet1.Cells(11, 4).Value)
        '-->13
        sprVC_Sheet1.Cells(13, 4).Value = Val(sprVC_Sheet1.Cells(8, 4).Value) + Val(sprVC_Sheet1.Cells(12, 4).Value)
        '-->16
        If (Val(sprVC_Sheet1.Cells(15, 4).Value) > 0) Then
            ' Row 16 is 5 percent of row 13, rounded, with a floor of 100000, but only when row 15
            ' is positive; e.g. row 13 = 3000000 gives 150000, while 1000000 gives 50000, which is
            ' raised to 100000.
            If (Math.Round(Val(sprVC_Sheet1.Cells(13, 4).Value) * 0.05)) < 100000 Then
                sprVC_Sheet1.Cells(16, 4).Value = 100000.0
            Else
                sprVC_Sheet1.Cells(16, 4).Value = Math.Round(Val(sprVC_Sheet1.Cells(13, 4).Value) * 0.05)
            End If
        Else
            sprVC_Sheet1.Cells(16, 4).Value = 0
        End If

        '-->17
        If Val(sprVC_Sheet1.Cells(15, 4).Value) - Val(sprVC_Sheet1.Cells(16, 4).Value) > 0 Then
            ' Row 17 is 30 percent of the amount by which row 15 exceeds row 16; e.g. 200000 minus
            ' 150000 gives 15000, and no excess gives 0.
            sprVC_Sheet1.Cells(17, 4).Value = (Val(sprVC_Sheet1.Cells(15, 4).Value) - Val(sprVC_Sheet1.Cells(16, 4).Value)) * 0.3
        Else
            sprVC_Sheet1.Cells(17, 4).Value = 0
        End If


        ' When the edited row is 15, row 16 is set again without rounding and without the check on
        ' row 15. Row 17 above has already been computed from the earlier row 16 value.
        If e.Row = 15 Then
            If (Val(sprVC_Sheet1.Cells(13, 4).Value) * 5 / 100) > 100000 Then
                sprVC_Sheet1.Cells(16, 4).Value = (Val(sprVC_Sheet1.Cells(13, 4).Value) * 5 / 100)
            Else
                sprVC_Sheet1.Cells(16, 4).Value = 100000
            End If
        End If
        ' Without a qualifying registration row, both voluntary figures are forced to zero.
        ' Otherwise contribution is rows 7 + 11 and corpus is rows 1 + 10.
        If ScheduleVCExemption() = False Then
            txtVolContribution.Text = 0
            txtVoluntryCorpus.Text = 0
        Else
            txtVolContribution.Text = Val(sprVC_Sheet1.Cells(7, 4).Value) + Val(sprVC_Sheet1.Cells(11, 4).Value)
            txtVoluntryCorpus.Text = Val(sprVC_Sheet1.Cells(1, 4).Value) + Val(sprVC_Sheet1.Cells(10, 4).Value)
        End If

    End Sub

    ''' <summary>
    ''' Returns True as soon as at least one non-empty registration row has a first-column code
    ''' other than the two listed, and False for an empty grid or one holding only those codes.
    ''' </summary>
    Private Function ScheduleVCExemption() As Boolean
        Dim ScheduleVCExe As Boolean = False
        Dim ViewCount As Int16
        For ViewCount = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            ' The empty Then branch means rows with either listed code are skipped, and no row can
            ' set the result back to False.
            If sprRegApprUnderITADtls_Sheet1.Cells(ViewCount, 0).Text = "10(23AAA)" Or sprRegApprUnderITADtls_Sheet1.Cells(ViewCount, 0).Text = "13B" Then
            Else
                ScheduleVCExe = True
            End If
        Next
        ScheduleVCExemption = ScheduleVCExe
    End Function

    Private Sub sprPartD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Control.MouseButtons = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprPartD, e.X, e.Y)
        Else
            ContextMenuStrip1.Visible = False
        End If
        activeSpread = sprPartD
    End Sub
    ''' <summary>
    ''' Rebuilds six text-box totals from the accumulated-income grid after any cell change. Each
    ''' total is cleared first so that the loop's running sums start from zero rather than adding to
    ''' stale values.
    ''' </summary>
    Private Sub sprAccumulated_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs)
        Dim j As Integer
        txtAmtAccumulated.Text = 0
        txtAmtChrUptoBegOfPrevYr.Text = 0
        txtAmtDepositedSec115.Text = 0
        txtAmtChrDuringPrevYr.Text = 0
        txtAmtforApplication.Text = 0
        txtAmtDeemedSec113.Text = 0
        ' Column 2 is not summed. Columns 1 and 3 to 7 each feed one text box, and Val makes blank
        ' or non-numeric cells count as 0.
        For j = 0 To sprAccumulated_Sheet1.NonEmptyRowCount - 1
            txtAmtAccumulated.Text = Val(txtAmtAccumulated.Text) + Val(sprAccumulated_Sheet1.Cells(j, 1).Value)
            txtAmtChrUptoBegOfPrevYr.Text = Val(txtAmtChrUptoBegOfPrevYr.Text) + Val(sprAccumulated_Sheet1.Cells(j, 3).Value)
            txtAmtDepositedSec115.Text = Val(txtAmtDepositedSec115.Text) + Val(sprAccumulated_Sheet1.Cells(j, 4).Value)
            txtAmtChrDuringPrevYr.Text = Val(txtAmtChrDuringPrevYr.Text) + Val(sprAccumulated_Sheet1.Cells(j, 5).Value)
            txtAmtforApplication.Text = Val(txtAmtforApplication.Text) + Val(sprAccumulated_Sheet1.Cells(j, 6).Value)
            txtAmtDeemedSec113.Text = Val(txtAmtDeemedSec113.Text) + Val(sprAccumulated_Sheet1.Cells(j, 7).Value)
        Next
    End Sub
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs)
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs)
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnCancel_MouseHover(sender As Object, e As EventArgs)
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnCancel_MouseLeave(sender As Object, e As EventArgs)
        MouseLeaveEvent(sender)
    End Sub

    Private Sub txtAmtApplied_TextChanged(sender As Object, e As EventArgs)
        ' The applied total is the plain sum of seven amount boxes, with blank boxes counted as 0
        ' by Val. Assigning to txtTotal.Text raises that box's own TextChanged event.
        txtTotal.Text = Val(txtAmtApplied.Text) + Val(txtAmtApplied111A.Text) + Val(txtAmtAppliedRepayment.Text) + Val(txtAmtDeemedToBeApplied.Text) + Val(txtAmtAccumulated112.Text) + Val(txtAmtExemption11C.Text) + Val(txtAmtAccumulatedAmtTotal.Text)
    End Sub

    Private Sub txtIncomeChargeable11B_TextChanged(sender As Object, e As EventArgs)
        ' Adds the seven income boxes into the total-addition figure, which is one of the inputs
        ' to txt7Total.
        txtTotalAddition.Text = Val(txtIncomeChargeable11B.Text) + Val(txtIncomeChargeable113.Text) + Val(txtIncomeExemptionUs11.Text) + Val(txtOtherIncomeExemptionUs11.Text) + Val(txtIncomeChargeableUs12.Text) + Val(txtAmtDsllwblUs111RWS40AIA.Text) + Val(txtAmtExemption11D2017.Text)
    End Sub

    Private Sub txtTotal_TextChanged(sender As Object, e As EventArgs)
        ' When corpus is exempt, the voluntary corpus is left out. Otherwise it is added too; e.g.
        ' 500000 contribution + 0 prior + 20000 additions − 300000 applied gives 220000 before
        ' corpus.
        If CorpusFundExempt() = True Then
            txt7Total.Text = Val(txtVolContribution.Text) + Val(txtPreYrAggrIncome.Text) - Val(txtTotal.Text) + Val(txtTotalAddition.Text) + Val(txtBusinessTrustIncome.Text)
        Else
            txt7Total.Text = Val(txtVoluntryCorpus.Text) + Val(txtVolContribution.Text) + Val(txtPreYrAggrIncome.Text) - Val(txtTotal.Text) + Val(txtTotalAddition.Text) + Val(txtBusinessTrustIncome.Text)
        End If
        ' A negative result is clamped to 0, so applications exceeding income never carry a
        ' negative figure forward.
        If Val(txt7Total.Text) < 0 Then
            txt7Total.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' True when any registration row reads the listed code and the return or exemption combo
    ''' matches. Since the combo test does not vary by row, this amounts to "some row has the code
    ''' and a combo matches"; an empty grid gives False.
    ''' </summary>
    Private Function CorpusFundExempt() As Boolean
        Dim CorpusExt As Boolean = False
        Dim ViewCount As Int16
        For ViewCount = 0 To sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1
            If sprRegApprUnderITADtls_Sheet1.Cells(ViewCount, 0).Text = "12A/12AA" And (cboReturnFurnished.Text = "139-4A" Or cboSecExemptionClaimed.Text.StartsWith("23C")) Then
                CorpusExt = True
            End If
        Next
        CorpusFundExempt = CorpusExt
    End Function

    Private Sub sprAccumulated_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartD_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartC_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprPartA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        SendKeys.Send("{Tab}")
    End Sub

    ''' <summary>
    ''' Choosing a category in column 1 rebuilds the column 2 dropdown with the sub-objects for that
    ''' category.
    ''' </summary>
    Private Sub sprProjectDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Dim strItems() As String = Nothing
        If e.Column = 1 Then
            ' Column 2 is cleared first so a sub-object picked for a previous category cannot
            ' remain alongside the new one.
            Me.sprProjectDetails_Sheet1.Cells(e.Row, 2).Text = ""
            Dim ct As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
            ct.ListWidth = 0
            ' Up to 15 entries show without scrolling, and Editable lets the user type a value
            ' that is not in the list.
            ct.MaxDrop = 15
            ct.Editable = True
            Select Case Me.sprProjectDetails_Sheet1.Cells(e.Row, 1).Text
                Case "CHARITABLE"
                    strItems = {"Relief of the poor-iA", "Education-iB", "Medical Relief-iC", "Preservation of environment including watersheds, forests and  wildlife-iD", "Preservation of monuments or places or objects of artistic or historic interest-iE", "Object of general public utility-iF", "Development of khadi or village industries-iG"}
                Case "CHARITABLERELIGIOUS"
                    strItems = {"Relief of the poor-iA", "Education-iB", "Medical Relief-iC", "Preservation of environment including watersheds, forests and  wildlife-iD", "Preservation of monuments or places or objects of artistic or historic interest-iE", "Object of general public utility-iF", "YOGA-Yoga", "Religious-RELIGIOUS"}
                Case "RELIGIOUS"
                    strItems = {"Religious-RELIGIOUS"}
                Case "RESEARCH"
                    strItems = {"Scientific Research-iiiA", "Social Research-iiiB", "Statistical research-iiiC", "Any other research-iiiD"}
                Case "NEWSAGENCY"
                    strItems = {"News Agency-NEWSAGENCY"}
                Case "PROFESSIONALBODIES"
                    strItems = {"Law-vA", "Medicine-vB", "Accountancy-vC", "Engineering-vD", "Architecture-vE", "Company secretaries-vF", "Chemistry-vG", "Materials management-vH", "Town planning-vI", "Any other profession-vJ"}
                Case "TRADEUNION"
                    strItems = {"Trade union-TRADEUNION"}
                Case "POLITICAL"
                    strItems = {"Political party-POLITICAL_PARTY"}
                Case "ELECTORALTRUST"
                    strItems = {"Electoral trust-ELECTORALTRUST"}
                Case "OTHERS"
                    strItems = {"Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA", "Infrastructure Debt fund u/s 1047-ixB", "Any other-ixC"}
            End Select
            ' A category not matched above leaves strItems as Nothing, so the column 2 dropdown is
            ' given no items.
            ct.Items = strItems
            Me.sprProjectDetails_Sheet1.Cells(e.Row, 2).CellType = ct
        End If
    End Sub
End Class
