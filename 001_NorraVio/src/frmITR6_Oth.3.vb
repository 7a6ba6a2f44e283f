' Drives the grid behaviour of the form: it resizes FarPoint spread grids when a tab is clicked,
' owner-draws the tab captions, adds a row to a grid on a forward advance, and expands or shrinks
' a grid as it gains or loses focus. Each grid that SetSpreadWidth resizes has its own Advance,
' MouseDown, Enter and Leave handler, each bound by a Handles clause, so a new grid needs a
' matching set of four. MouseDown handlers store the clicked grid in the shared activeSpread
' field. The insert and delete menu handlers pass that field to InsertRows and DeleteRows, so a
' grid must be clicked before those menu items act on it.
Partial Class frmITR6_Oth
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the selected tab index straight through as the sheet number, so the order of pages in
    ''' TabControl1 must match the Case numbers in SetSpreadWidth.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        SetSpreadWidth(TabControl1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Maps a tab index to the group of grids on that page and sets each grid to the page width
    ''' minus a fixed margin. Any index other than 0 to 3, including -1 when no tab is selected,
    ''' matches no Case and leaves every width unchanged. Each Case reads the width of a named page
    ''' object rather than the page at that index, so reordering pages means updating both the Case
    ''' numbers and the page names.
    ''' </summary>
    Private Sub SetSpreadWidth(ByVal intSheetNo As Int16)

        Select Case intSheetNo
            Case 0

                ' The first two pages keep a 150-pixel margin. For example, if TabPage5 is 900
                ' wide, all three grids become 750 wide. A page narrower than 150 would give a
                ' negative width.
                sprDtlsSHEndPreviousYearUC.Width = TabPage5.Width - 150
                sprDtlsEquityShareEndPrvYr.Width = TabPage5.Width - 150
                sprSHDtlsAnyTimePrevYearUC.Width = TabPage5.Width - 150

            Case 1
                ' Same 150-pixel rule as Case 0, measured against TabPage2.
                sprDtlsSHEndPreviousYearSU.Width = TabPage2.Width - 150
                sprDtlsShareAppMoneyAlltEndPrvYr.Width = TabPage2.Width - 150
                sprSHDtlsAnyTimePrevYearSU.Width = TabPage2.Width - 150
            Case 2

                ' Pages with many grids use a smaller 50-pixel margin. For example, a TabPage1 of
                ' 900 gives each of these ten grids a width of 850. Every grid here gets the same
                ' width, so they line up in one column.
                sprDtlsBldLandResHouseUC.Width = TabPage1.Width - 50
                sprDtlsBldLandNotResHouseUC.Width = TabPage1.Width - 50
                sprDtlsListedEquitySharesUC.Width = TabPage1.Width - 50
                sprDtlsUnListedEquitySharesUC.Width = TabPage1.Width - 50
                sprDtlsOtherSecuritiesUC.Width = TabPage1.Width - 50
                sprDtlsCapitalContributionOthEntityUC.Width = TabPage1.Width - 50
                sprDtlsLoansAdvancesUC.Width = TabPage1.Width - 50
                sprDtlsVehiclestransportUC.Width = TabPage1.Width - 50
                sprDtlsJewelleryArchCollectionsUC.Width = TabPage1.Width - 50
                sprDtlsLiabilitiesUC.Width = TabPage1.Width - 50
            Case 3
                ' Nine grids sized from TabPage3 with the same 50-pixel margin. A grid added to
                ' this page must also be added here, or it keeps its designer width.
                sprDtlsBldLandResHouseSU.Width = TabPage3.Width - 50
                sprDtlsBldLandNotResHouseSU.Width = TabPage3.Width - 50
                sprDtlsLoansAdvancesSU.Width = TabPage3.Width - 50
                sprDtlsCapitalContributionSU.Width = TabPage3.Width - 50
                sprDtlsAcqustSharesSecuritiesSU.Width = TabPage3.Width - 50
                sprDtlsVehiclestransportSU.Width = TabPage3.Width - 50
                sprDtlsJewelleryAcquiredSU.Width = TabPage3.Width - 50
                sprDtlsArchaeologicalCollctSU.Width = TabPage3.Width - 50
                sprDtlsLiabilitiesSU.Width = TabPage3.Width - 50
        End Select
    End Sub

    ''' <summary>
    ''' Paints each tab caption by hand. WinForms raises DrawItem only when the tab control's
    ''' DrawMode is OwnerDrawFixed, so this handler does nothing under the default mode. The sender
    ''' is cast to a TabControl, so it must stay wired only to tab controls.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As System.Windows.Forms.TabControl = sender
        Dim g As System.Drawing.Graphics = e.Graphics
        Dim s As String = tc.TabPages(e.Index).Text

        ' The measured text height is used to centre unselected captions vertically by hand, with
        ' 6 pixels of left padding. For example, bounds with Top 2 and Height 20 and a text height
        ' of 13 give Top = 2 + 3.5 = 5.5. VB rounds this to 6 when it converts to Int32.
        Dim sizeF As SizeF = g.MeasureString(s, tc.Font)
        Dim Left As Int32 = e.Bounds.Left + 6
        Dim Top As Int32 = e.Bounds.Top + (e.Bounds.Height - sizeF.Height) / 2

        ' The selected tab is drawn in bold navy inside the full bounds. A StringFormat with near
        ' horizontal and centred vertical alignment handles placement, so the Left and Top
        ' computed above apply only to the unselected branch.
        If (tc.SelectedIndex = e.Index) Then
            Dim st As New System.Drawing.StringFormat

            st.Alignment = StringAlignment.Near
            st.LineAlignment = StringAlignment.Center
            ' The bold font is built from TabControl1.Font, while unselected captions use the
            ' form's own Font. If the two fonts differ, selected and unselected captions can
            ' differ in size as well as weight.
            Dim font As New Font(TabControl1.Font, FontStyle.Bold)

            ' Reads the caption through Me.TabControl1 rather than the sender. This gives the same
            ' text as s only while the handler is attached to TabControl1 alone.
            e.Graphics.DrawString(Me.TabControl1.TabPages(e.Index).Text, font, Brushes.Navy, e.Bounds, New StringFormat(st))
        Else
            ' Unselected captions are drawn in black at the manually computed point, not within a
            ' layout rectangle, so long captions are not clipped to the tab bounds.
            g.DrawString(s, Me.Font, System.Drawing.Brushes.Black, Left, Top)
        End If
    End Sub

    ''' <summary>
    ''' Closing goes through the normal Form.Close path, so any FormClosing handling on the form
    ''' still runs.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Inserts into whichever grid a MouseDown handler last stored in activeSpread. This method has
    ''' no Handles clause, so it runs only if attached with AddHandler.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Deletes from the grid last recorded in activeSpread, which is not necessarily the grid that
    ''' currently has keyboard focus.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click

        DeleteRows(activeSpread)

    End Sub

    ''' <summary>
    ''' Each Advance handler grows its own sheet by one row only when the advance is forward
    ''' (AdvanceNext true). The user can then keep entering data past the last row without an
    ''' explicit insert. A backward advance is ignored and never removes rows.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsSHEndPreviousYearUC.Advance
        If e.AdvanceNext Then
            sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Same forward-advance rule, bound to this grid's own Sheet1. The handlers share no code, so a
    ''' change to the rule must be repeated in every copy.
    ''' </summary>
    Private Sub sprDtlsEquityShareEndPrvYr_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsEquityShareEndPrvYr.Advance
        If e.AdvanceNext Then
            sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Appends one row to this grid's sheet on a forward advance only.
    ''' </summary>
    Private Sub sprSHDtlsAnyTimePrevYearUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSHDtlsAnyTimePrevYearUC.Advance
        If e.AdvanceNext Then
            sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Start of the second page's group. The handlers follow the same pattern, each touching only
    ''' its own sheet object.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsSHEndPreviousYearSU.Advance
        If e.AdvanceNext Then
            sprDtlsSHEndPreviousYearSU_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Forward advance adds a row. Each sheet name must match the grid in the Handles clause, or
    ''' rows would be added to the wrong grid.
    ''' </summary>
    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.Advance
        If e.AdvanceNext Then
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSHDtlsAnyTimePrevYearSU.Advance
        If e.AdvanceNext Then
            sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' First of the ten handlers for the grids sized in Case 2. The RowCount increment is
    ''' unbounded, so repeated advances keep adding rows.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandResHouseUC.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandResHouseUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandNotResHouseUC.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandNotResHouseUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Forward advance appends one empty row to this grid's sheet.
    ''' </summary>
    Private Sub sprDtlsListedEquitySharesUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsListedEquitySharesUC.Advance
        If e.AdvanceNext Then
            sprDtlsListedEquitySharesUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsUnListedEquitySharesUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsUnListedEquitySharesUC.Advance
        If e.AdvanceNext Then
            sprDtlsUnListedEquitySharesUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same one-row growth, limited to this grid's own sheet.
    ''' </summary>
    Private Sub sprDtlsOtherSecuritiesUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsOtherSecuritiesUC.Advance
        If e.AdvanceNext Then
            sprDtlsOtherSecuritiesUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsCapitalContributionOthEntityUC.Advance
        If e.AdvanceNext Then
            sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsLoansAdvancesUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLoansAdvancesUC.Advance
        If e.AdvanceNext Then
            sprDtlsLoansAdvancesUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Appends a row on forward advance for this grid only.
    ''' </summary>
    Private Sub sprDtlsVehiclestransportUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsVehiclestransportUC.Advance
        If e.AdvanceNext Then
            sprDtlsVehiclestransportUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsJewelleryArchCollectionsUC.Advance
        If e.AdvanceNext Then
            sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Last handler of the Case 2 group, following the same forward-only rule.
    ''' </summary>
    Private Sub sprDtlsLiabilitiesUC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLiabilitiesUC.Advance
        If e.AdvanceNext Then
            sprDtlsLiabilitiesUC_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Handlers for the Case 3 grids appear in a different order from SetSpreadWidth. Binding comes
    ''' from each Handles clause, so their position in the file has no effect.
    ''' </summary>
    Private Sub sprDtlsBldLandNotResHouseSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandNotResHouseSU.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandNotResHouseSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsLoansAdvancesSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLoansAdvancesSU.Advance
        If e.AdvanceNext Then
            sprDtlsLoansAdvancesSU_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Forward advance adds one row to this grid's sheet.
    ''' </summary>
    Private Sub sprDtlsCapitalContributionSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsCapitalContributionSU.Advance
        If e.AdvanceNext Then
            sprDtlsCapitalContributionSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsBldLandResHouseSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandResHouseSU.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandResHouseSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsVehiclestransportSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsVehiclestransportSU.Advance
        If e.AdvanceNext Then
            sprDtlsVehiclestransportSU_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Same rule. Rows added this way stay in the grid until removed through DeleteRows.
    ''' </summary>
    Private Sub sprDtlsJewelleryAcquiredSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsJewelleryAcquiredSU.Advance
        If e.AdvanceNext Then
            sprDtlsJewelleryAcquiredSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsLiabilitiesSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLiabilitiesSU.Advance
        If e.AdvanceNext Then
            sprDtlsLiabilitiesSU_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' Forward advance grows this grid's sheet by one row.
    ''' </summary>
    Private Sub sprDtlsAcqustSharesSecuritiesSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.Advance
        If e.AdvanceNext Then
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Last Advance handler, bound to the final grid of the Case 3 group.
    ''' </summary>
    Private Sub sprDtlsArchaeologicalCollctSU_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsArchaeologicalCollctSU.Advance
        If e.AdvanceNext Then
            sprDtlsArchaeologicalCollctSU_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' The MouseDown handlers are where activeSpread is set in this code. Moving into a grid with
    ''' the keyboard does not change it, so the row menu still targets the last grid clicked.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsSHEndPreviousYearUC.MouseDown
        activeSpread = sprDtlsSHEndPreviousYearUC

    End Sub

    ''' <summary>
    ''' Records this grid as the target for the row insert and delete menu items.
    ''' </summary>
    Private Sub sprDtlsEquityShareEndPrvYr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsEquityShareEndPrvYr.MouseDown
        activeSpread = sprDtlsEquityShareEndPrvYr
    End Sub


    Private Sub sprSHDtlsAnyTimePrevYearUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSHDtlsAnyTimePrevYearUC.MouseDown
        activeSpread = sprSHDtlsAnyTimePrevYearUC
    End Sub

    ''' <summary>
    ''' Start of the MouseDown handlers for the second page's grids. Each assigns its own grid,
    ''' never the sender.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsSHEndPreviousYearSU.MouseDown
        activeSpread = sprDtlsSHEndPreviousYearSU
    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.MouseDown
        activeSpread = sprDtlsShareAppMoneyAlltEndPrvYr
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSHDtlsAnyTimePrevYearSU.MouseDown
        activeSpread = sprSHDtlsAnyTimePrevYearSU
    End Sub
    ''' <summary>
    ''' MouseDown handlers for the Case 2 grids. Each one replaces the previous activeSpread, so
    ''' only the most recent click counts.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandResHouseUC.MouseDown
        activeSpread = sprDtlsBldLandResHouseUC
    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandNotResHouseUC.MouseDown
        activeSpread = sprDtlsBldLandNotResHouseUC
    End Sub

    Private Sub sprDtlsListedEquitySharesUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsListedEquitySharesUC.MouseDown
        activeSpread = sprDtlsListedEquitySharesUC
    End Sub

    Private Sub sprDtlsUnListedEquitySharesUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsUnListedEquitySharesUC.MouseDown
        activeSpread = sprDtlsUnListedEquitySharesUC
    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsOtherSecuritiesUC.MouseDown
        activeSpread = sprDtlsOtherSecuritiesUC
    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsCapitalContributionOthEntityUC.MouseDown
        activeSpread = sprDtlsCapitalContributionOthEntityUC
    End Sub

    ''' <summary>
    ''' Records this grid so that InsertRows and DeleteRows act on it.
    ''' </summary>
    Private Sub sprDtlsLoansAdvancesUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLoansAdvancesUC.MouseDown
        activeSpread = sprDtlsLoansAdvancesUC
    End Sub

    Private Sub sprDtlsVehiclestransportUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsVehiclestransportUC.MouseDown
        activeSpread = sprDtlsVehiclestransportUC
    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsJewelleryArchCollectionsUC.MouseDown
        activeSpread = sprDtlsJewelleryArchCollectionsUC
    End Sub

    Private Sub sprDtlsLiabilitiesUC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLiabilitiesUC.MouseDown
        activeSpread = sprDtlsLiabilitiesUC
    End Sub


    ''' <summary>
    ''' MouseDown handlers for the Case 3 grids, listed in their own order. Each assigns the grid
    ''' named in its Handles clause.
    ''' </summary>
    Private Sub sprDtlsBldLandNotResHouseSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandNotResHouseSU.MouseDown
        activeSpread = sprDtlsBldLandNotResHouseSU
    End Sub

    Private Sub sprDtlsLoansAdvancesSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLoansAdvancesSU.MouseDown
        activeSpread = sprDtlsLoansAdvancesSU
    End Sub


    Private Sub sprDtlsCapitalContributionSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsCapitalContributionSU.MouseDown
        activeSpread = sprDtlsCapitalContributionSU
    End Sub


    Private Sub sprDtlsBldLandResHouseSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandResHouseSU.MouseDown
        activeSpread = sprDtlsBldLandResHouseSU
    End Sub


    ''' <summary>
    ''' Marks this grid as the menu's target grid.
    ''' </summary>
    Private Sub sprDtlsVehiclestransportSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsVehiclestransportSU.MouseDown
        activeSpread = sprDtlsVehiclestransportSU
    End Sub


    Private Sub sprDtlsJewelleryAcquiredSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsJewelleryAcquiredSU.MouseDown
        activeSpread = sprDtlsJewelleryAcquiredSU
    End Sub


    Private Sub sprDtlsLiabilitiesSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLiabilitiesSU.MouseDown
        activeSpread = sprDtlsLiabilitiesSU
    End Sub


    Private Sub sprDtlsAcqustSharesSecuritiesSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.MouseDown
        activeSpread = sprDtlsAcqustSharesSecuritiesSU
    End Sub


    ''' <summary>
    ''' Last MouseDown handler. Any grid without one can never become the row menu's target.
    ''' </summary>
    Private Sub sprDtlsArchaeologicalCollctSU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsArchaeologicalCollctSU.MouseDown
        activeSpread = sprDtlsArchaeologicalCollctSU
    End Sub


    ''' <summary>
    ''' The Leave and Enter handlers come in pairs. Leave calls MinimisedSprad and Enter calls
    ''' MaximiseSpread, each on the grid named here rather than on the sender, so each pair must
    ''' name the same grid in both halves.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearUC.Leave
        MinimisedSprad(sprDtlsSHEndPreviousYearUC)

    End Sub

    ''' <summary>
    ''' Expands this grid when it gains focus. The matching Leave handler shrinks it again, so a
    ''' grid is expanded only while it holds focus.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearUC.Enter

        MaximiseSpread(sprDtlsSHEndPreviousYearUC)

    End Sub

    ''' <summary>
    ''' Shrinks this grid when focus moves elsewhere.
    ''' </summary>
    Private Sub sprDtlsEquityShareEndPrvYr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsEquityShareEndPrvYr.Leave
        MinimisedSprad(sprDtlsEquityShareEndPrvYr)

    End Sub

    Private Sub sprDtlsEquityShareEndPrvYr_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsEquityShareEndPrvYr.Enter

        MaximiseSpread(sprDtlsEquityShareEndPrvYr)

    End Sub


    Private Sub sprSHDtlsAnyTimePrevYearUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearUC.Leave
        MinimisedSprad(sprSHDtlsAnyTimePrevYearUC)

    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearUC.Enter

        MaximiseSpread(sprSHDtlsAnyTimePrevYearUC)

    End Sub

    ''' <summary>
    ''' Start of the focus pairs for the second page's grids.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearSU.Leave
        MinimisedSprad(sprDtlsSHEndPreviousYearSU)

    End Sub

    Private Sub sprDtlsSHEndPreviousYearSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearSU.Enter

        MaximiseSpread(sprDtlsSHEndPreviousYearSU)

    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.Leave
        MinimisedSprad(sprDtlsShareAppMoneyAlltEndPrvYr)

    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.Enter

        MaximiseSpread(sprDtlsShareAppMoneyAlltEndPrvYr)

    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearSU.Leave
        MinimisedSprad(sprSHDtlsAnyTimePrevYearSU)

    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearSU.Enter

        MaximiseSpread(sprSHDtlsAnyTimePrevYearSU)

    End Sub
    ''' <summary>
    ''' Focus pairs for the Case 2 grids. Their expanded size comes from MaximiseSpread, independent
    ''' of the width set in SetSpreadWidth.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseUC.Leave
        MinimisedSprad(sprDtlsBldLandResHouseUC)

    End Sub

    Private Sub sprDtlsBldLandResHouseUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseUC.Enter

        MaximiseSpread(sprDtlsBldLandResHouseUC)

    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseUC.Leave
        MinimisedSprad(sprDtlsBldLandNotResHouseUC)

    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseUC.Enter

        MaximiseSpread(sprDtlsBldLandNotResHouseUC)

    End Sub

    Private Sub sprDtlsListedEquitySharesUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsListedEquitySharesUC.Leave
        MinimisedSprad(sprDtlsListedEquitySharesUC)

    End Sub

    Private Sub sprDtlsListedEquitySharesUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsListedEquitySharesUC.Enter

        MaximiseSpread(sprDtlsListedEquitySharesUC)

    End Sub

    ''' <summary>
    ''' The handler name differs from the grid name, but the Handles clause binds it to
    ''' sprDtlsUnListedEquitySharesUC, and that is what takes effect.
    ''' </summary>
    Private Sub sprUnlisted_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsUnListedEquitySharesUC.Leave
        MinimisedSprad(sprDtlsUnListedEquitySharesUC)

    End Sub

    ''' <summary>
    ''' Expands sprDtlsUnListedEquitySharesUC on focus, despite the handler's name.
    ''' </summary>
    Private Sub sprUnlisted_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsUnListedEquitySharesUC.Enter

        MaximiseSpread(sprDtlsUnListedEquitySharesUC)

    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsOtherSecuritiesUC.Leave
        MinimisedSprad(sprDtlsOtherSecuritiesUC)

    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsOtherSecuritiesUC.Enter

        MaximiseSpread(sprDtlsOtherSecuritiesUC)

    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionOthEntityUC.Leave
        MinimisedSprad(sprDtlsCapitalContributionOthEntityUC)

    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionOthEntityUC.Enter

        MaximiseSpread(sprDtlsCapitalContributionOthEntityUC)

    End Sub

    ''' <summary>
    ''' Shrinks this grid on losing focus.
    ''' </summary>
    Private Sub sprDtlsLoansAdvancesUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesUC.Leave
        MinimisedSprad(sprDtlsLoansAdvancesUC)

    End Sub

    Private Sub sprDtlsLoansAdvancesUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesUC.Enter

        MaximiseSpread(sprDtlsLoansAdvancesUC)

    End Sub
    Private Sub sprDtlsVehiclestransportUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportUC.Leave
        MinimisedSprad(sprDtlsVehiclestransportUC)

    End Sub

    Private Sub sprDtlsVehiclestransportUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportUC.Enter

        MaximiseSpread(sprDtlsVehiclestransportUC)

    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryArchCollectionsUC.Leave
        MinimisedSprad(sprDtlsJewelleryArchCollectionsUC)

    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryArchCollectionsUC.Enter

        MaximiseSpread(sprDtlsJewelleryArchCollectionsUC)

    End Sub

    ''' <summary>
    ''' Last focus pair for the Case 2 grids.
    ''' </summary>
    Private Sub sprDtlsLiabilitiesUC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesUC.Leave
        MinimisedSprad(sprDtlsLiabilitiesUC)

    End Sub

    Private Sub sprDtlsLiabilitiesUC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesUC.Enter

        MaximiseSpread(sprDtlsLiabilitiesUC)

    End Sub
    ''' <summary>
    ''' Focus pairs for the Case 3 grids, in a different order from their Advance and MouseDown
    ''' handlers.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseSU.Leave
        MinimisedSprad(sprDtlsBldLandResHouseSU)

    End Sub

    Private Sub sprDtlsBldLandResHouseSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseSU.Enter

        MaximiseSpread(sprDtlsBldLandResHouseSU)

    End Sub

    Private Sub sprDtlsBldLandNotResHouseSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseSU.Leave
        MinimisedSprad(sprDtlsBldLandNotResHouseSU)

    End Sub

    Private Sub sprDtlsBldLandNotResHouseSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseSU.Enter

        MaximiseSpread(sprDtlsBldLandNotResHouseSU)

    End Sub

    Private Sub sprDtlsLoansAdvancesSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesSU.Leave
        MinimisedSprad(sprDtlsLoansAdvancesSU)

    End Sub

    Private Sub sprDtlsLoansAdvancesSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesSU.Enter

        MaximiseSpread(sprDtlsLoansAdvancesSU)

    End Sub
    ''' <summary>
    ''' Shrinks this grid when focus leaves it.
    ''' </summary>
    Private Sub sprDtlsCapitalContributionSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionSU.Leave
        MinimisedSprad(sprDtlsCapitalContributionSU)

    End Sub

    Private Sub sprDtlsCapitalContributionSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionSU.Enter

        MaximiseSpread(sprDtlsCapitalContributionSU)

    End Sub
    Private Sub sprDtlsAcqustSharesSecuritiesSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.Leave
        MinimisedSprad(sprDtlsAcqustSharesSecuritiesSU)

    End Sub

    Private Sub sprDtlsAcqustSharesSecuritiesSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.Enter

        MaximiseSpread(sprDtlsAcqustSharesSecuritiesSU)

    End Sub
    ''' <summary>
    ''' Shrinks this grid when focus leaves it.
    ''' </summary>
    Private Sub sprDtlsVehiclestransportSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportSU.Leave
        MinimisedSprad(sprDtlsVehiclestransportSU)

    End Sub

    Private Sub sprDtlsVehiclestransportSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportSU.Enter

        MaximiseSpread(sprDtlsVehiclestransportSU)

    End Sub
    Private Sub sprDtlsJewelleryAcquiredSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryAcquiredSU.Leave
        MinimisedSprad(sprDtlsJewelleryAcquiredSU)

    End Sub

    Private Sub sprDtlsJewelleryAcquiredSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryAcquiredSU.Enter

        MaximiseSpread(sprDtlsJewelleryAcquiredSU)

    End Sub
    ''' <summary>
    ''' Shrinks this grid when focus leaves it.
    ''' </summary>
    Private Sub sprDtlsArchaeologicalCollctSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsArchaeologicalCollctSU.Leave
        MinimisedSprad(sprDtlsArchaeologicalCollctSU)

    End Sub

    ''' <summary>
    ''' The Handles clause binds this handler to sprDtlsArchaeologicalCollctSU.Enter, so it expands
    ''' that grid whatever the handler's name suggests.
    ''' </summary>
    Private Sub FpSpread30_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsArchaeologicalCollctSU.Enter

        MaximiseSpread(sprDtlsArchaeologicalCollctSU)

    End Sub
    ''' <summary>
    ''' Final focus pair, for the last grid of the Case 3 group.
    ''' </summary>
    Private Sub sprDtlsLiabilitiesSU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesSU.Leave
        MinimisedSprad(sprDtlsLiabilitiesSU)

    End Sub

    ''' <summary>
    ''' Expands this grid when it gains focus, completing the Enter and Leave pairs for every grid
    ''' resized in SetSpreadWidth.
    ''' </summary>
    Private Sub sprDtlsLiabilitiesSU_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesSU.Enter

        MaximiseSpread(sprDtlsLiabilitiesSU)

    End Sub

End Class
