' Runs the data-entry behaviour of a form whose many FarPoint Spread grids collect business
' details, plus toolbar buttons that step through the tabs of TabControl1. The grids share one
' field, activeSpread: each grid's MouseDown handler stores that grid in it, and the context-menu
' Insert, Delete and Print commands and the Delete key then act on it. So a grid must be clicked
' before those commands reach it. On most grids, advancing past the last cell appends a row,
' recolours the rows and scrolls. Enter either opens a column's drop-down with F4 or moves on with
' Tab, and closing a combo also sends Tab. Editing the first column of the BBS details grid
' rebuilds the row-number combo of its payment grid.
Partial Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides every child control of pnlDetails, leaving the panel empty so a caller can then show
    ''' just the group it wants.
    ''' </summary>
    Private Sub showMainGroup(ByVal aa As String)
        For Each c As Control In pnlDetails.Controls
            c.Hide()
        Next


    End Sub

    ''' <summary>
    ''' Fires when the user moves forward off the last cell. AdvanceNext is True for a forward move
    ''' (Tab or Enter) and False for a backward one, so only forward moves append a blank row. The
    ''' row is added to this grid's own sheet. The recolour and scroll go through activeSpread, the
    ''' grid last clicked, because the MouseDown handler points activeSpread at this grid.
    ''' </summary>
    Private Sub sprTrading_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTrading.Advance
        If e.AdvanceNext = True Then
            sprTrading_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            ' Scrolls the first viewport so the new last row is at the top. For example, a 5-row
            ' sheet grows to 6, so row index 5 becomes the top visible row.
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append, recolour and scroll pattern as the trading grid, applied to the raw-material
    ''' manufacturing sheet.
    ''' </summary>
    Private Sub sprRawManufacturing_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawManufacturing.Advance
        If e.AdvanceNext = True Then
            sprRawManufacturing_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the finished-goods manufacturing sheet.
    ''' </summary>
    Private Sub sprFinishedManufacturing_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedManufacturing.Advance
        If e.AdvanceNext = True Then
            sprFinishedManufacturing_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the holding sheet.
    ''' </summary>
    Private Sub sprHolding_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHolding.Advance
        If e.AdvanceNext = True Then
            sprHolding_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the subsidiary sheet.
    ''' </summary>
    Private Sub sprSubsidiary_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSubsidiary.Advance
        If e.AdvanceNext = True Then
            sprSubsidiary_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the key-persons sheet.
    ''' </summary>
    Private Sub sprKeyPersons_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprKeyPersons.Advance
        If e.AdvanceNext = True Then
            sprKeyPersons_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the shareholder sheet.
    ''' </summary>
    Private Sub sprShareholderInfo_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprShareholderInfo.Advance
        If e.AdvanceNext = True Then
            sprShareholderInfo_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the DDT details sheet. It has no Handles clause, so it
    ''' runs only if attached to the grid with AddHandler.
    ''' </summary>
    Private Sub sprDDTDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprDDTDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same append-on-advance pattern for the DDT payment sheet, and like the DDT details handler
    ''' it carries no Handles clause.
    ''' </summary>
    Private Sub sprDDTPaymentDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprDDTPaymentDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub


    ''' <summary>
    ''' Moves to the next tab unless the last tab is already selected. For example, with 4 tabs and
    ''' index 3 selected, nothing happens.
    ''' </summary>
    Private Sub TsbNext_Click(sender As Object, e As EventArgs) Handles TsbNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
            ' SelectTab does not raise the Click event, so the tab's Click handler is called
            ' directly, with no sender or args, to run the same logic as a user click.
            TabControl1_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Moves to the previous tab unless the first tab (index 0) is selected, then runs the tab
    ''' Click logic the same way as the Next button.
    ''' </summary>
    Private Sub TsbBack_Click(sender As Object, e As EventArgs) Handles TsbBack.Click
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
            TabControl1_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Each grid's MouseDown handler records its grid as activeSpread, the target for the shared
    ''' menu commands, the Delete key and the Advance recolouring.
    ''' </summary>
    Private Sub sprOwnership_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOwnership.MouseDown
        activeSpread = Me.sprOwnership
    End Sub
    Private Sub sprFrnCompImmediatePrntCompDtls_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFrnCompImmediatePrntCompDtls.MouseDown
        activeSpread = Me.sprFrnCompImmediatePrntCompDtls
    End Sub
    Private Sub sprFrnCompUltimatePrntCompDtls_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFrnCompUltimatePrntCompDtls.MouseDown
        activeSpread = Me.sprFrnCompUltimatePrntCompDtls
    End Sub

    Private Sub sprDDTDetails_MouseDown(sender As Object, e As MouseEventArgs)
        activeSpread = Me.sprDDTDetails
    End Sub
    Private Sub sprDDTPaymentDetails_MouseDown(sender As Object, e As MouseEventArgs)
        activeSpread = Me.sprDDTPaymentDetails
    End Sub
    Private Sub sprShareholderInfo_MouseDown(sender As Object, e As MouseEventArgs) Handles sprShareholderInfo.MouseDown
        activeSpread = Me.sprShareholderInfo
    End Sub
    Private Sub sprKeyPersons_MouseDown(sender As Object, e As MouseEventArgs) Handles sprKeyPersons.MouseDown
        activeSpread = Me.sprKeyPersons
    End Sub
    ''' <summary>
    ''' Once a combo list closes, sending Tab commits the choice and moves to the next cell, so the
    ''' user need not press a key.
    ''' </summary>
    Private Sub sprAmalgamatedCpy_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAmalgamatedCpy.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprAmalgamatedCpy_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAmalgamatedCpy.MouseDown
        activeSpread = Me.sprAmalgamatedCpy
    End Sub
    Private Sub sprAmalgamatingDetails_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAmalgamatingDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprAmalgamatingDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAmalgamatingDetails.MouseDown
        activeSpread = Me.sprAmalgamatingDetails
    End Sub
    Private Sub sprDemergedCpy_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDemergedCpy.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprDemergedCpy_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDemergedCpy.MouseDown
        activeSpread = Me.sprDemergedCpy
    End Sub

    ''' <summary>
    ''' Inserts rows into whichever grid was last clicked. If no grid has been clicked yet,
    ''' activeSpread still holds whatever value it started with.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Deletes rows from the grid last clicked, the same path the Delete key takes.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub

    ''' <summary>
    ''' Moves on with Tab after a combo choice in the resulting-company grid.
    ''' </summary>
    Private Sub sprResultingCpy_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprResultingCpy.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprResultingCpy_MouseDown(sender As Object, e As MouseEventArgs) Handles sprResultingCpy.MouseDown
        activeSpread = Me.sprResultingCpy
    End Sub
    Private Sub sprHolding_MouseDown(sender As Object, e As MouseEventArgs) Handles sprHolding.MouseDown
        activeSpread = Me.sprHolding
    End Sub
    Private Sub sprSubsidiary_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSubsidiary.MouseDown
        activeSpread = Me.sprSubsidiary
    End Sub
    Private Sub sprTrading_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTrading.MouseDown
        activeSpread = Me.sprTrading
    End Sub
    Private Sub sprRawManufacturing_MouseDown(sender As Object, e As MouseEventArgs) Handles sprRawManufacturing.MouseDown
        activeSpread = Me.sprRawManufacturing
    End Sub


    ''' <summary>
    ''' Delete removes rows through activeSpread, not through this grid directly. Enter on column 1
    ''' sends F4, the usual key that drops down a combo editor, so the list opens. Enter on any
    ''' other column sends Tab, which moves one cell to the right.
    ''' </summary>
    Private Sub sprTrading_KeyDown(sender As Object, e As KeyEventArgs) Handles sprTrading.KeyDown

        ' KeyValue is compared with the Keys enumeration, which works because for Delete the key
        ' value equals the key code.
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprTrading_Sheet1.ActiveColumnIndex
                Case 1
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Same key handling as the trading grid: F4 on column 1, Tab elsewhere.
    ''' </summary>
    Private Sub sprRawManufacturing_KeyDown(sender As Object, e As KeyEventArgs) Handles sprRawManufacturing.KeyDown

        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprRawManufacturing_Sheet1.ActiveColumnIndex
                Case 1
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' In the holding grid the drop-down column is index 4, so Enter there opens its list.
    ''' </summary>
    Private Sub sprHolding_KeyDown(sender As Object, e As KeyEventArgs) Handles sprHolding.KeyDown

        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprHolding_Sheet1.ActiveColumnIndex
                Case 4
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Subsidiary grid: the drop-down is on column 4, and every other column tabs on.
    ''' </summary>
    Private Sub sprSubsidiary_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSubsidiary.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprSubsidiary_Sheet1.ActiveColumnIndex
                Case 4
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Amalgamated-company grid: Enter opens the list on column 4 and tabs on elsewhere, and Delete
    ''' removes rows via activeSpread.
    ''' </summary>
    Private Sub sprAmalgamatedCpy_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAmalgamatedCpy.KeyDown

        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprAmalgamatedCpy_Sheet1.ActiveColumnIndex
                Case 4
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Amalgamating-details grid: the same column-4 drop-down rule.
    ''' </summary>
    Private Sub sprAmalgamatingDetails_KeyDown(sender As Object, e As KeyEventArgs) Handles sprAmalgamatingDetails.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprAmalgamatingDetails_Sheet1.ActiveColumnIndex
                Case 4
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Demerged-company grid: the same column-4 drop-down rule.
    ''' </summary>
    Private Sub sprDemergedCpy_KeyDown(sender As Object, e As KeyEventArgs) Handles sprDemergedCpy.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprDemergedCpy_Sheet1.ActiveColumnIndex
                Case 4
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Resulting-company grid: the same column-4 drop-down rule.
    ''' </summary>
    Private Sub sprResultingCpy_KeyDown(sender As Object, e As KeyEventArgs) Handles sprResultingCpy.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprResultingCpy_Sheet1.ActiveColumnIndex
                Case 4
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The key-persons grid has two drop-down columns, 2 and 6. For example, Enter on column 6
    ''' sends F4, while on column 5 it sends Tab.
    ''' </summary>
    Private Sub sprKeyPersons_KeyDown(sender As Object, e As KeyEventArgs) Handles sprKeyPersons.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprKeyPersons_Sheet1.ActiveColumnIndex
                Case 2, 6
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Shareholder grid: the drop-down is on column 3.
    ''' </summary>
    Private Sub sprShareholderInfo_KeyDown(sender As Object, e As KeyEventArgs) Handles sprShareholderInfo.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprShareholderInfo_Sheet1.ActiveColumnIndex
                Case 3
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The DDT details grid has no drop-down column, so Enter always sends Tab.
    ''' </summary>
    Private Sub sprDDTDetails_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' DDT payment grid: column 0 holds the row-number combo built by LoadPaymentSRNo, so Enter
    ''' there opens it.
    ''' </summary>
    Private Sub sprDDTPaymentDetails_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            Select Case sprDDTPaymentDetails_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Prints the grid last clicked through PrintSpr, passing an empty second argument and a fixed
    ''' third string.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    ''' <summary>
    ''' A second menu item with exactly the same print action as the first.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    ''' <summary>
    ''' Append-on-advance for the amalgamated-company sheet, with the recolour and scroll applied
    ''' through activeSpread.
    ''' </summary>
    Private Sub sprAmalgamatedCpy_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAmalgamatedCpy.Advance
        If e.AdvanceNext = True Then
            sprAmalgamatedCpy_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Append-on-advance for the amalgamating-details sheet.
    ''' </summary>
    Private Sub sprAmalgamatingDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAmalgamatingDetails.Advance
        If e.AdvanceNext = True Then
            sprAmalgamatingDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Append-on-advance for the demerged-company sheet.
    ''' </summary>
    Private Sub sprDemergedCpy_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDemergedCpy.Advance
        If e.AdvanceNext = True Then
            sprDemergedCpy_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Append-on-advance for the resulting-company sheet.
    ''' </summary>
    Private Sub sprResultingCpy_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprResultingCpy.Advance
        If e.AdvanceNext = True Then
            sprResultingCpy_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Append-on-advance for the BBS details sheet. Each new row stays empty until its first cell
    ''' is filled, so it adds no payment row number yet.
    ''' </summary>
    Private Sub sprBBSDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBBSDetails.Advance
        If e.AdvanceNext = True Then
            sprBBSDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Append-on-advance for the BBS payment sheet.
    ''' </summary>
    Private Sub sprBBSPaymentDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBBSPaymentDetails.Advance
        If e.AdvanceNext = True Then
            sprBBSPaymentDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(activeSpread.ActiveSheet)
            activeSpread.SetViewportTopRow(0, 0, activeSpread.ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Makes the finished-manufacturing grid the target of the shared menu commands.
    ''' </summary>
    Private Sub sprFinishedManufacturing_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFinishedManufacturing.MouseDown
        activeSpread = Me.sprFinishedManufacturing
    End Sub
    ''' <summary>
    ''' Tabs on after a choice in the BBS payment combo column.
    ''' </summary>
    Private Sub sprBBSPaymentDetails_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBBSPaymentDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprBBSPaymentDetails_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBBSPaymentDetails.EnterCell

    End Sub

    ''' <summary>
    ''' Handles only Enter: F4 on column 0 opens the row-number combo, and Tab elsewhere. Unlike the
    ''' other grids, this handler does not route the Delete key to DeleteRows.
    ''' </summary>
    Private Sub sprBBSPaymentDetails_KeyDown(sender As Object, e As KeyEventArgs) Handles sprBBSPaymentDetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprBBSPaymentDetails_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    Private Sub sprBBSPaymentDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBBSPaymentDetails.MouseDown
        activeSpread = Me.sprBBSPaymentDetails
    End Sub
    Private Sub sprBBSDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBBSDetails.MouseDown
        activeSpread = Me.sprBBSDetails
    End Sub

    Private Sub sprDDTDetails_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)

    End Sub

    ''' <summary>
    ''' The ownership grid only gains a row on advance. Unlike the other grids, it does no
    ''' recolouring or scrolling.
    ''' </summary>
    Private Sub sprOwnership_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOwnership.Advance
        If e.AdvanceNext = True Then
            sprOwnership_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Adds a row on advance for the immediate-parent grid, with no recolour or scroll.
    ''' </summary>
    Private Sub sprFrnCompImmediatePrntCompDtls_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFrnCompImmediatePrntCompDtls.Advance
        If e.AdvanceNext = True Then
            sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Adds a row on advance for the ultimate-parent grid, with no recolour or scroll.
    ''' </summary>
    Private Sub sprFrnCompUltimatePrntCompDtls_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFrnCompUltimatePrntCompDtls.Advance
        If e.AdvanceNext = True Then
            sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the payment row-number list only when the changed row has text in column 0. An edit
    ''' that leaves column 0 blank keeps the old list, even if a row was cleared.
    ''' </summary>
    Private Sub sprBBSDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBBSDetails.Change
        If sprBBSDetails_Sheet1.Cells(e.Row, 0).Text <> "" Then

            LoadPaymentSRNo("BBS")
        End If

    End Sub
    ''' <summary>
    ''' Fills column 0 of a payment grid with a combo listing the 1-based row numbers of the
    ''' matching details grid, so each payment can point to a details row. Only "DDT" and "BBS"
    ''' select a pair of sheets.
    ''' </summary>
    Private Sub LoadPaymentSRNo(ByVal Details As String)


        ' These start as new, unattached sheets. The Select Case replaces them with the form's
        ' sheets for a known key, and any other key leaves these placeholders in use, so no
        ' on-screen grid changes.
        Dim DetailsSpr As New FarPoint.Win.Spread.SheetView
        Dim PaymentSpr As New FarPoint.Win.Spread.SheetView
        Select Case Details
            Case "DDT"
                DetailsSpr = Me.sprDDTDetails_Sheet1
                PaymentSpr = Me.sprDDTPaymentDetails_Sheet1
            Case "BBS"
                DetailsSpr = Me.sprBBSDetails_Sheet1
                PaymentSpr = Me.sprBBSPaymentDetails_Sheet1
        End Select

        Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim Lst As New List(Of String)

        ' Each visited row whose first cell has text adds its 1-based number. For example, filled
        ' row indexes 0 and 2 with a blank row 1 give "1" and "3", and the blank row adds nothing.
        For i = 0 To DetailsSpr.NonEmptyRowCount - 1
            If DetailsSpr.Cells(i, 0).Text <> "" Then
                Lst.Add((i + 1).ToString())
            End If
        Next
        ' The combo receives a snapshot of the numbers, so rows added later appear only after the
        ' next rebuild.
        cmb.Items = Lst.ToArray()
        ' Editable lets the user type a value that is not among the listed row numbers.
        cmb.Editable = True

        ' Assigning the cell type to column 0 replaces the previous combo for every row in that
        ' column, so each rebuild fully refreshes the list.
        PaymentSpr.Columns(0).CellType = cmb



    End Sub
End Class
