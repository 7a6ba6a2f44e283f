' Manages the tab strip and the FarPoint spread grids of a form whose grids sit on four tab pages.
' A tab click fits the grids on the chosen page to that page's width, and the owner-drawn tabs
' show the selected caption in bold navy. Each grid adds one row when the user advances forward
' past its last cell. On mouse down a grid records itself in activeSpread, so the insert and
' delete row menu items act on the grid last clicked. Each grid triples its height on Enter and
' divides it by three on Leave, so the two handlers must stay paired for the original height to
' come back.
Imports FarPoint.Win.Spread
Partial Public Class frmSchSH_AL
    Inherits System.Windows.Forms.Form

#Region "Tab Control & Spread Events"

    ''' <summary>
    ''' Fitting happens only in response to a click on the tab strip, using the index selected after
    ''' the click. Grids on pages that are not chosen keep whatever width they last had.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        SetSpreadWidth(TabControl1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Maps a tab index to its page and sets every grid on that page to the page width minus a
    ''' fixed margin. The margin is 150 pixels for indices 0 and 1 and 50 pixels for indices 2 and
    ''' 3. Indices do not follow page names: 0 uses TabPage5, 1 uses TabPage2, 2 uses TabPage1 and 3
    ''' uses TabPage3. Any other index matches no Case and changes nothing. Only Width is set here,
    ''' so heights changed by MaximiseSpread and MinimisedSprad are left alone.
    ''' </summary>
    Private Sub SetSpreadWidth(ByVal intSheetNo As Int16)
        'This procedure sets spread width based on tab selection

        Select Case intSheetNo
            ' Index 0 covers the three grids on TabPage5. For example, with TabPage5 900 pixels
            ' wide, each grid becomes 750 pixels wide.
            Case 0
                With Me
                    .sprDtlsSHEndPreviousYearUC.Width = .TabPage5.Width - 150
                    .sprDtlsEquityShareEndPrvYr.Width = .TabPage5.Width - 150
                    .sprSHDtlsAnyTimePrevYearUC.Width = .TabPage5.Width - 150

                End With
            ' Index 1 covers the three grids on TabPage2, with the same 150 pixel margin as index
            ' 0.
            Case 1
                With Me
                    .sprDtlsSHEndPreviousYearSU.Width = .TabPage2.Width - 150
                    .sprDtlsShareAppMoneyAlltEndPrvYr.Width = .TabPage2.Width - 150
                    .sprSHDtlsAnyTimePrevYearSU.Width = .TabPage2.Width - 150
                End With
            ' Index 2 covers the ten grids on TabPage1 with a 50 pixel margin. A 900 pixel page
            ' gives grids 850 pixels wide.
            Case 2
                With Me
                    .sprDtlsBldLandResHouseUC.Width = .TabPage1.Width - 50
                    .sprDtlsBldLandNotResHouseUC.Width = .TabPage1.Width - 50
                    .sprDtlsListedEquitySharesUC.Width = .TabPage1.Width - 50
                    .sprDtlsUnListedEquitySharesUC.Width = .TabPage1.Width - 50
                    .sprDtlsOtherSecuritiesUC.Width = .TabPage1.Width - 50
                    .sprDtlsCapitalContributionOthEntityUC.Width = .TabPage1.Width - 50
                    .sprDtlsLoansAdvancesUC.Width = .TabPage1.Width - 50
                    .sprDtlsVehiclestransportUC.Width = .TabPage1.Width - 50
                    .sprDtlsJewelleryArchCollectionsUC.Width = .TabPage1.Width - 50
                    .sprDtlsLiabilitiesUC.Width = .TabPage1.Width - 50
                End With
            ' Index 3 covers the nine grids on TabPage3, again with a 50 pixel margin. A grid
            ' added to a page must also be listed under its index, or it will not be resized.
            Case 3
                With Me
                    .sprDtlsBldLandResHouseSU.Width = .TabPage3.Width - 50
                    .sprDtlsBldLandNotResHouseSU.Width = .TabPage3.Width - 50
                    .sprDtlsLoansAdvancesSU.Width = .TabPage3.Width - 50
                    .sprDtlsCapitalContributionSU.Width = .TabPage3.Width - 50
                    .sprDtlsAcqustSharesSecuritiesSU.Width = .TabPage3.Width - 50
                    .sprDtlsVehiclestransportSU.Width = .TabPage3.Width - 50
                    .sprDtlsJewelleryAcquiredSU.Width = .TabPage3.Width - 50
                    .sprDtlsArchaeologicalCollctSU.Width = .TabPage3.Width - 50
                    .sprDtlsLiabilitiesSU.Width = .TabPage3.Width - 50
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Owner-drawn tab header painter, called once per tab with that tab's index and bounds.
    ''' WinForms raises DrawItem only when the tab control's DrawMode is set to owner drawing. The
    ''' caption is measured first so the unselected text can be centred vertically by hand.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As TabControl = sender
        Dim g As Graphics = e.Graphics
        Dim s As String = tc.TabPages(e.Index).Text
        Dim sz As SizeF = g.MeasureString(s, tc.Font)

        ' Unselected captions start 6 pixels inside the left edge of the tab bounds.
        Dim x As Integer = e.Bounds.Left + 6
        ' Vertical centring for the unselected caption. With bounds Top 2, Height 20 and a
        ' measured text height of 13, y = 2 + 7 / 2 = 5.5, which VB rounds to 6 when assigning to
        ' Integer.
        Dim y As Integer = e.Bounds.Top + (e.Bounds.Height - sz.Height) / 2
        ' The selected tab takes a different path that positions its text with a StringFormat
        ' instead of the x and y computed above.
        If tc.SelectedIndex = e.Index Then
            ' Near alignment puts the text at the left edge of the bounds without the 6 pixel
            ' inset. Center line alignment centres it vertically, so the selected caption needs no
            ' manual y.
            Dim sf As New System.Drawing.StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            ' The bold font is built from TabControl1's own font. The measured size above was for
            ' the regular font, so it is not used for this branch.
            Dim f As New Font(Me.TabControl1.Font, FontStyle.Bold)
            ' Draws the selected caption in navy inside the whole tab rectangle, through a copy of
            ' the StringFormat built above.
            e.Graphics.DrawString(Me.TabControl1.TabPages(e.Index).Text, f, Brushes.Navy, e.Bounds, New StringFormat(sf))
        Else
            ' Unselected captions are drawn in black at the computed point, using the form's Font
            ' rather than the tab control's.
            g.DrawString(s, Me.Font, Brushes.Black, x, y)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Closes the form. Any FormClosing or FormClosed handlers the form has run as part of Close.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the grid last clicked to InsertRows. activeSpread changes only in the MouseDown
    ''' handlers below, so entering a grid with the keyboard does not change which grid this acts
    ''' on.
    ''' </summary>
    Private Sub mnuInsertRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Runs DeleteRows on the grid last clicked, following the same activeSpread rule as row
    ''' insertion.
    ''' </summary>
    Private Sub mnuDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        DeleteRows(activeSpread)
    End Sub

#Region "Advance Events"

    ''' <summary>
    ''' Advance pattern, repeated for every grid below: the grid raises Advance when navigation
    ''' would leave the edge of its sheet. Only forward moves (AdvanceNext) add a row, so typing
    ''' forward past the last cell opens a new blank row, while moving backward off the first cell
    ''' adds nothing.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsSHEndPreviousYearUC.Advance
        If e.AdvanceNext Then
            ' Grows this grid's single sheet by one row. For example, a RowCount of 5 becomes 6,
            ' and the new last row is index 5.
            sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same forward-only growth for the second TabPage5 grid, acting on its own Sheet1.
    ''' </summary>
    Private Sub sprDtlsEquityShareEndPrvYr_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsEquityShareEndPrvYr.Advance
        If e.AdvanceNext Then
            sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSHDtlsAnyTimePrevYearUC.Advance
        If e.AdvanceNext Then
            sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The TabPage2 grids follow the same rule. Each handler must name its own grid's sheet, or a
    ''' different grid would grow.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsSHEndPreviousYearSU.Advance
        If e.AdvanceNext Then
            sprDtlsSHEndPreviousYearSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.Advance
        If e.AdvanceNext Then
            sprDtlsShareAppMoneyAlltEndPrvYr_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSHDtlsAnyTimePrevYearSU.Advance
        If e.AdvanceNext Then
            sprSHDtlsAnyTimePrevYearSU_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' From here the TabPage1 grids use the same one-row growth on their own sheets.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandResHouseUC.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandResHouseUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandNotResHouseUC.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandNotResHouseUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsListedEquitySharesUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsListedEquitySharesUC.Advance
        If e.AdvanceNext Then
            sprDtlsListedEquitySharesUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same forward growth for the unlisted equity grid on TabPage1.
    ''' </summary>
    Private Sub sprDtlsUnListedEquitySharesUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsUnListedEquitySharesUC.Advance
        If e.AdvanceNext Then
            sprDtlsUnListedEquitySharesUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsOtherSecuritiesUC.Advance
        If e.AdvanceNext Then
            sprDtlsOtherSecuritiesUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsCapitalContributionOthEntityUC.Advance
        If e.AdvanceNext Then
            sprDtlsCapitalContributionOthEntityUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsLoansAdvancesUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLoansAdvancesUC.Advance
        If e.AdvanceNext Then
            sprDtlsLoansAdvancesUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsVehiclestransportUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsVehiclestransportUC.Advance
        If e.AdvanceNext Then
            sprDtlsVehiclestransportUC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsJewelleryArchCollectionsUC.Advance
        If e.AdvanceNext Then
            sprDtlsJewelleryArchCollectionsUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Last of the TabPage1 handlers, for the liabilities grid.
    ''' </summary>
    Private Sub sprDtlsLiabilitiesUC_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLiabilitiesUC.Advance
        If e.AdvanceNext Then
            sprDtlsLiabilitiesUC_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' The TabPage3 grids use the same pattern. Their handlers are not in the order SetSpreadWidth
    ''' lists them, but each is bound by its Handles clause, not its position.
    ''' </summary>
    Private Sub sprDtlsBldLandNotResHouseSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandNotResHouseSU.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandNotResHouseSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsLoansAdvancesSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLoansAdvancesSU.Advance
        If e.AdvanceNext Then
            sprDtlsLoansAdvancesSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsCapitalContributionSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsCapitalContributionSU.Advance
        If e.AdvanceNext Then
            sprDtlsCapitalContributionSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsBldLandResHouseSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsBldLandResHouseSU.Advance
        If e.AdvanceNext Then
            sprDtlsBldLandResHouseSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsVehiclestransportSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsVehiclestransportSU.Advance
        If e.AdvanceNext Then
            sprDtlsVehiclestransportSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsJewelleryAcquiredSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsJewelleryAcquiredSU.Advance
        If e.AdvanceNext Then
            sprDtlsJewelleryAcquiredSU_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same forward growth for the liabilities grid on TabPage3.
    ''' </summary>
    Private Sub sprDtlsLiabilitiesSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsLiabilitiesSU.Advance
        If e.AdvanceNext Then
            sprDtlsLiabilitiesSU_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprDtlsAcqustSharesSecuritiesSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.Advance
        If e.AdvanceNext Then
            sprDtlsAcqustSharesSecuritiesSU_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Last Advance handler, for the archaeological collection grid on TabPage3.
    ''' </summary>
    Private Sub sprDtlsArchaeologicalCollctSU_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDtlsArchaeologicalCollctSU.Advance
        If e.AdvanceNext Then
            sprDtlsArchaeologicalCollctSU_Sheet1.RowCount += 1
        End If
    End Sub

#End Region

#Region "MouseDown Event"

    ''' <summary>
    ''' MouseDown pattern, repeated for every grid: a mouse press on a grid makes it the target for
    ''' the insert and delete row menu items. Any mouse button counts, so a right click that opens a
    ''' context menu also selects that grid first.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsSHEndPreviousYearUC.MouseDown
        activeSpread = sprDtlsSHEndPreviousYearUC
    End Sub

    Private Sub sprDtlsEquityShareEndPrvYr_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsEquityShareEndPrvYr.MouseDown
        activeSpread = sprDtlsEquityShareEndPrvYr
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSHDtlsAnyTimePrevYearUC.MouseDown
        activeSpread = sprSHDtlsAnyTimePrevYearUC
    End Sub

    ''' <summary>
    ''' The TabPage2 grids register themselves the same way.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsSHEndPreviousYearSU.MouseDown
        activeSpread = sprDtlsSHEndPreviousYearSU
    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.MouseDown
        activeSpread = sprDtlsShareAppMoneyAlltEndPrvYr
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSHDtlsAnyTimePrevYearSU.MouseDown
        activeSpread = sprSHDtlsAnyTimePrevYearSU
    End Sub

    ''' <summary>
    ''' TabPage1 grids record themselves as the active grid on mouse down.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandResHouseUC.MouseDown
        activeSpread = sprDtlsBldLandResHouseUC
    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandNotResHouseUC.MouseDown
        activeSpread = sprDtlsBldLandNotResHouseUC
    End Sub

    Private Sub sprDtlsListedEquitySharesUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsListedEquitySharesUC.MouseDown
        activeSpread = sprDtlsListedEquitySharesUC
    End Sub

    Private Sub sprDtlsUnListedEquitySharesUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsUnListedEquitySharesUC.MouseDown
        activeSpread = sprDtlsUnListedEquitySharesUC
    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsOtherSecuritiesUC.MouseDown
        activeSpread = sprDtlsOtherSecuritiesUC
    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsCapitalContributionOthEntityUC.MouseDown
        activeSpread = sprDtlsCapitalContributionOthEntityUC
    End Sub

    Private Sub sprDtlsLoansAdvancesUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLoansAdvancesUC.MouseDown
        activeSpread = sprDtlsLoansAdvancesUC
    End Sub

    Private Sub sprDtlsVehiclestransportUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsVehiclestransportUC.MouseDown
        activeSpread = sprDtlsVehiclestransportUC
    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsJewelleryArchCollectionsUC.MouseDown
        activeSpread = sprDtlsJewelleryArchCollectionsUC
    End Sub

    Private Sub sprDtlsLiabilitiesUC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLiabilitiesUC.MouseDown
        activeSpread = sprDtlsLiabilitiesUC
    End Sub

    ''' <summary>
    ''' TabPage3 grids record themselves as the active grid on mouse down.
    ''' </summary>
    Private Sub sprDtlsBldLandNotResHouseSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandNotResHouseSU.MouseDown
        activeSpread = sprDtlsBldLandNotResHouseSU
    End Sub

    Private Sub sprDtlsLoansAdvancesSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLoansAdvancesSU.MouseDown
        activeSpread = sprDtlsLoansAdvancesSU
    End Sub

    Private Sub sprDtlsCapitalContributionSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsCapitalContributionSU.MouseDown
        activeSpread = sprDtlsCapitalContributionSU
    End Sub

    Private Sub sprDtlsBldLandResHouseSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsBldLandResHouseSU.MouseDown
        activeSpread = sprDtlsBldLandResHouseSU
    End Sub

    Private Sub sprDtlsVehiclestransportSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsVehiclestransportSU.MouseDown
        activeSpread = sprDtlsVehiclestransportSU
    End Sub

    Private Sub sprDtlsJewelleryAcquiredSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsJewelleryAcquiredSU.MouseDown
        activeSpread = sprDtlsJewelleryAcquiredSU
    End Sub

    Private Sub sprDtlsLiabilitiesSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsLiabilitiesSU.MouseDown
        activeSpread = sprDtlsLiabilitiesSU
    End Sub

    Private Sub sprDtlsAcqustSharesSecuritiesSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.MouseDown
        activeSpread = sprDtlsAcqustSharesSecuritiesSU
    End Sub

    ''' <summary>
    ''' Last MouseDown handler. A grid left out of this group could never become the target of the
    ''' row menu items.
    ''' </summary>
    Private Sub sprDtlsArchaeologicalCollctSU_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDtlsArchaeologicalCollctSU.MouseDown
        activeSpread = sprDtlsArchaeologicalCollctSU
    End Sub

#End Region

#Region "EnterPrvYear"

    ''' <summary>
    ''' Leave and Enter pattern, repeated for every grid: losing focus divides the grid's height by
    ''' three, undoing the tripling done when focus arrived. The original height is restored only if
    ''' each Enter is followed by exactly one Leave. A Leave without a prior Enter, for example,
    ''' would shrink a 100 pixel grid to 33.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearUC.Leave
        MinimisedSprad(sprDtlsSHEndPreviousYearUC)
    End Sub

    ''' <summary>
    ''' Gaining focus enlarges the grid so more rows are visible while editing, and raises it above
    ''' the controls next to it.
    ''' </summary>
    Private Sub sprDtlsSHEndPreviousYearUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearUC.Enter
        MaximiseSpread(sprDtlsSHEndPreviousYearUC)
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearUC.Leave
        MinimisedSprad(sprSHDtlsAnyTimePrevYearUC)
    End Sub

    ''' <summary>
    ''' Same Enter enlargement for the any-time grid on TabPage5.
    ''' </summary>
    Private Sub sprSHDtlsAnyTimePrevYearUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearUC.Enter
        MaximiseSpread(sprSHDtlsAnyTimePrevYearUC)
    End Sub

    Private Sub sprDtlsSHEndPreviousYearSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearSU.Leave
        MinimisedSprad(sprDtlsSHEndPreviousYearSU)
    End Sub

    Private Sub sprDtlsSHEndPreviousYearSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsSHEndPreviousYearSU.Enter
        MaximiseSpread(sprDtlsSHEndPreviousYearSU)
    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.Leave
        MinimisedSprad(sprDtlsShareAppMoneyAlltEndPrvYr)
    End Sub

    Private Sub sprDtlsShareAppMoneyAlltEndPrvYr_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsShareAppMoneyAlltEndPrvYr.Enter
        MaximiseSpread(sprDtlsShareAppMoneyAlltEndPrvYr)
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearSU.Leave
        MinimisedSprad(sprSHDtlsAnyTimePrevYearSU)
    End Sub

    Private Sub sprSHDtlsAnyTimePrevYearSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprSHDtlsAnyTimePrevYearSU.Enter
        MaximiseSpread(sprSHDtlsAnyTimePrevYearSU)
    End Sub

    ''' <summary>
    ''' The TabPage1 grids shrink on Leave just like the TabPage5 and TabPage2 grids above.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseUC.Leave
        MinimisedSprad(sprDtlsBldLandResHouseUC)
    End Sub

    Private Sub sprDtlsBldLandResHouseUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseUC.Enter
        MaximiseSpread(sprDtlsBldLandResHouseUC)
    End Sub


    Private Sub sprDtlsBldLandNotResHouseUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseUC.Leave
        MinimisedSprad(sprDtlsBldLandNotResHouseUC)
    End Sub

    Private Sub sprDtlsBldLandNotResHouseUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseUC.Enter
        MaximiseSpread(sprDtlsBldLandNotResHouseUC)
    End Sub


    Private Sub sprDtlsListedEquitySharesUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsListedEquitySharesUC.Leave
        MinimisedSprad(sprDtlsListedEquitySharesUC)
    End Sub

    Private Sub sprDtlsListedEquitySharesUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsListedEquitySharesUC.Enter
        MaximiseSpread(sprDtlsListedEquitySharesUC)
    End Sub

    ''' <summary>
    ''' The method name does not match the grid it serves. The Handles clause binds it to the
    ''' unlisted equity shares grid.
    ''' </summary>
    Private Sub sprUnlisted_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsUnListedEquitySharesUC.Leave
        MinimisedSprad(sprDtlsUnListedEquitySharesUC)
    End Sub

    ''' <summary>
    ''' Enlarges the unlisted equity shares grid on focus, bound through its Handles clause despite
    ''' the shorter method name.
    ''' </summary>
    Private Sub sprUnlisted_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsUnListedEquitySharesUC.Enter
        MaximiseSpread(sprDtlsUnListedEquitySharesUC)
    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsOtherSecuritiesUC.Leave
        MinimisedSprad(sprDtlsOtherSecuritiesUC)
    End Sub

    Private Sub sprDtlsOtherSecuritiesUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsOtherSecuritiesUC.Enter
        MaximiseSpread(sprDtlsOtherSecuritiesUC)
    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionOthEntityUC.Leave
        MinimisedSprad(sprDtlsCapitalContributionOthEntityUC)
    End Sub

    Private Sub sprDtlsCapitalContributionOthEntityUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionOthEntityUC.Enter
        MaximiseSpread(sprDtlsCapitalContributionOthEntityUC)
    End Sub

    Private Sub sprDtlsLoansAdvancesUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesUC.Leave
        MinimisedSprad(sprDtlsLoansAdvancesUC)
    End Sub

    Private Sub sprDtlsLoansAdvancesUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesUC.Enter
        MaximiseSpread(sprDtlsLoansAdvancesUC)
    End Sub

    Private Sub sprDtlsVehiclestransportUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportUC.Leave
        MinimisedSprad(sprDtlsVehiclestransportUC)
    End Sub

    Private Sub sprDtlsVehiclestransportUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportUC.Enter
        MaximiseSpread(sprDtlsVehiclestransportUC)
    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryArchCollectionsUC.Leave
        MinimisedSprad(sprDtlsJewelleryArchCollectionsUC)
    End Sub

    Private Sub sprDtlsJewelleryArchCollectionsUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryArchCollectionsUC.Enter
        MaximiseSpread(sprDtlsJewelleryArchCollectionsUC)
    End Sub

    Private Sub sprDtlsLiabilitiesUC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesUC.Leave
        MinimisedSprad(sprDtlsLiabilitiesUC)
    End Sub

    Private Sub sprDtlsLiabilitiesUC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesUC.Enter
        MaximiseSpread(sprDtlsLiabilitiesUC)
    End Sub

    ''' <summary>
    ''' The TabPage3 grids use the same Leave and Enter pairing as the other pages.
    ''' </summary>
    Private Sub sprDtlsBldLandResHouseSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseSU.Leave
        MinimisedSprad(sprDtlsBldLandResHouseSU)
    End Sub

    Private Sub sprDtlsBldLandResHouseSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandResHouseSU.Enter
        MaximiseSpread(sprDtlsBldLandResHouseSU)
    End Sub


    Private Sub sprDtlsBldLandNotResHouseSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseSU.Leave
        MinimisedSprad(sprDtlsBldLandNotResHouseSU)
    End Sub

    Private Sub sprDtlsBldLandNotResHouseSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsBldLandNotResHouseSU.Enter
        MaximiseSpread(sprDtlsBldLandNotResHouseSU)
    End Sub


    Private Sub sprDtlsLoansAdvancesSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesSU.Leave
        MinimisedSprad(sprDtlsLoansAdvancesSU)
    End Sub

    Private Sub sprDtlsLoansAdvancesSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLoansAdvancesSU.Enter
        MaximiseSpread(sprDtlsLoansAdvancesSU)
    End Sub

    Private Sub sprDtlsCapitalContributionSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionSU.Leave
        MinimisedSprad(sprDtlsCapitalContributionSU)
    End Sub

    Private Sub sprDtlsCapitalContributionSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsCapitalContributionSU.Enter
        MaximiseSpread(sprDtlsCapitalContributionSU)
    End Sub

    Private Sub sprDtlsAcqustSharesSecuritiesSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.Leave
        MinimisedSprad(sprDtlsAcqustSharesSecuritiesSU)
    End Sub

    Private Sub sprDtlsAcqustSharesSecuritiesSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsAcqustSharesSecuritiesSU.Enter
        MaximiseSpread(sprDtlsAcqustSharesSecuritiesSU)
    End Sub


    Private Sub sprDtlsVehiclestransportSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportSU.Leave
        MinimisedSprad(sprDtlsVehiclestransportSU)
    End Sub

    Private Sub sprDtlsVehiclestransportSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsVehiclestransportSU.Enter
        MaximiseSpread(sprDtlsVehiclestransportSU)
    End Sub

    Private Sub sprDtlsJewelleryAcquiredSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryAcquiredSU.Leave
        MinimisedSprad(sprDtlsJewelleryAcquiredSU)
    End Sub

    Private Sub sprDtlsJewelleryAcquiredSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsJewelleryAcquiredSU.Enter
        MaximiseSpread(sprDtlsJewelleryAcquiredSU)
    End Sub

    ''' <summary>
    ''' Shrinks the archaeological collection grid when it loses focus, paired with the Enter
    ''' handler that follows.
    ''' </summary>
    Private Sub sprDtlsArchaeologicalCollctSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsArchaeologicalCollctSU.Leave
        MinimisedSprad(sprDtlsArchaeologicalCollctSU)
    End Sub

    ''' <summary>
    ''' Despite its generic name, this handler is bound by Handles to the archaeological collection
    ''' grid and is that grid's Enter half.
    ''' </summary>
    Private Sub FpSpread30_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsArchaeologicalCollctSU.Enter
        MaximiseSpread(sprDtlsArchaeologicalCollctSU)
    End Sub

    Private Sub sprDtlsLiabilitiesSU_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesSU.Leave
        MinimisedSprad(sprDtlsLiabilitiesSU)
    End Sub

    Private Sub sprDtlsLiabilitiesSU_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsLiabilitiesSU.Enter
        MaximiseSpread(sprDtlsLiabilitiesSU)
    End Sub


    ''' <summary>
    ''' The second TabPage5 grid is paired here, away from its page group. Order within the file
    ''' does not matter because each handler is bound by its Handles clause.
    ''' </summary>
    Private Sub sprDtlsEquityShareEndPrvYr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsEquityShareEndPrvYr.Leave
        MinimisedSprad(sprDtlsEquityShareEndPrvYr)
    End Sub

    Private Sub sprDtlsEquityShareEndPrvYr_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sprDtlsEquityShareEndPrvYr.Enter
        MaximiseSpread(sprDtlsEquityShareEndPrvYr)
    End Sub

#End Region

    ''' <summary>
    ''' Shared by every Enter handler. It sets the height to three times the current value, so it
    ''' depends on the current height being the normal one. A second call before the matching Leave
    ''' would make the grid nine times taller.
    ''' </summary>
    Private Sub MaximiseSpread(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        ' Val turns the Integer height into a Double through its text form. For example, 100
        ' becomes 100.0, is tripled to 300.0, and is stored back as 300.
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 3
        ' Raising the grid in the z-order lets its taller area cover the grids below it on the
        ' same page instead of being drawn beneath them.
        sprActiveCintrol.BringToFront()
    End Sub

    ''' <summary>
    ''' Shared by every Leave handler. It divides the current height by three and relies on
    ''' MaximiseSpread having tripled it just before.
    ''' </summary>
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        ' Division gives a Double that is rounded when stored as the Integer Height. After a
        ' tripling the division is exact (300 becomes 100), but a height that is not a multiple of
        ' three rounds, for example 100 / 3 = 33.3 becomes 33.
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 3
    End Sub

End Class
