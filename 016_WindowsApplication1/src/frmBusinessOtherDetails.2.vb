' Manages the data-entry grids on a tabbed form: keeping track of which grid the user is working
' in, adding rows, moving the cursor with the keyboard, and filling one combo list. Each grid's
' MouseDown handler stores that grid in the shared activeSpread field. The Advance handlers, the
' insert, delete and print menu items, and the Delete key all act on activeSpread. Pressing Enter
' moves to the next cell with a queued Tab, or sends F4 in the columns that hold drop-down lists.
' A change to the BBS details grid rebuilds the serial-number list used in the first column of the
' BBS payment grid.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmBusinessOtherDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides every control placed directly in pnlDetails. The argument has no effect on which
    ''' controls are hidden, so the panel shows nothing until other code shows a control again.
    ''' </summary>
    Private Sub showMainGroup(ByVal aa As String)
        For Each ctrl As Control In pnlDetails.Controls
            ctrl.Hide()
        Next
    End Sub
    ''' <summary>
    ''' Spread raises Advance when the user tries to move past the last cell; AdvanceNext is true
    ''' when moving forward, not back. In that case the grid gets one new empty row so entry can
    ''' continue. The recolour and scroll calls act on activeSpread, not on sender, so they reach
    ''' this grid only if its MouseDown handler has already stored it there.
    ''' </summary>
    Private Sub sprTrading_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTrading.Advance
        If e.AdvanceNext = True Then '#452 unbound
            ' Raising RowCount adds the row at the end, so existing rows keep their indexes and
            ' values.
            sprTrading_Sheet1.RowCount += 1
            ' Runs after the row is added so the new row also gets its alternating colour.
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            ' Scrolls the first row and column viewport so the last row is at the top. For
            ' example, 7 rows after the increment gives top row index 6, which keeps the new row
            ' in view.
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same add, recolour and scroll sequence as the trading grid, applied to the raw manufacturing
    ''' grid.
    ''' </summary>
    Private Sub sprRawManufacturing_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRawManufacturing.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprRawManufacturing_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the finished manufacturing grid; its recolour and scroll also depend on
    ''' activeSpread.
    ''' </summary>
    Private Sub sprFinishedManufacturing_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFinishedManufacturing.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprFinishedManufacturing_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the holding grid.
    ''' </summary>
    Private Sub sprHolding_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHolding.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprHolding_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the subsidiary grid.
    ''' </summary>
    Private Sub sprSubsidiary_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSubsidiary.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprSubsidiary_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the key persons grid.
    ''' </summary>
    Private Sub sprKeyPersons_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprKeyPersons.Advance
        If e.AdvanceNext = True Then
            sprKeyPersons_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the shareholder grid.
    ''' </summary>
    Private Sub sprShareholderInfo_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprShareholderInfo.Advance
        If e.AdvanceNext = True Then
            sprShareholderInfo_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the DDT details grid. LoadPaymentSRNo counts this grid's filled
    ''' first-column rows when it is called with "DDT".
    ''' </summary>
    Private Sub sprDDTDetails_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDDTDetails.Advance
        If e.AdvanceNext = True Then
            sprDDTDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the DDT payment grid, whose first column takes the serial-number combo in
    ''' the "DDT" case.
    ''' </summary>
    Private Sub sprDDTPaymentDetails_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDDTPaymentDetails.Advance
        If e.AdvanceNext = True Then
            sprDDTPaymentDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Moves to the next tab only while one exists. With 5 tabs and index 4 selected, the click
    ''' does nothing.
    ''' </summary>
    Private Sub TsbNext_Click(sender As System.Object, e As System.EventArgs) Handles TsbNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
            ' Selecting a tab in code does not raise the Click event, so the Click handler is
            ' called directly. It receives Nothing for both arguments.
            TabControl1_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the Next button; on the first tab (index 0) the click does nothing.
    ''' </summary>
    Private Sub TsbBack_Click(sender As System.Object, e As System.EventArgs) Handles TsbBack.Click
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
            TabControl1_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Each grid's MouseDown stores that grid in activeSpread, the field that insert, delete, print
    ''' and the Advance handlers work on. A grid reached only by keyboard focus never becomes their
    ''' target this way.
    ''' </summary>
    Private Sub sprOwnership_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOwnership.MouseDown
        activeSpread = sprOwnership
    End Sub
    Private Sub sprFrnCompImmediatePrntCompDtls_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprFrnCompImmediatePrntCompDtls.MouseDown
        activeSpread = sprFrnCompImmediatePrntCompDtls
    End Sub
    Private Sub sprFrnCompUltimatePrntCompDtls_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprFrnCompUltimatePrntCompDtls.MouseDown
        activeSpread = sprFrnCompUltimatePrntCompDtls
    End Sub
    Private Sub sprDDTDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDDTDetails.MouseDown
        activeSpread = sprDDTDetails
    End Sub
    Private Sub sprDDTPaymentDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDDTPaymentDetails.MouseDown
        activeSpread = sprDDTPaymentDetails
    End Sub
    Private Sub sprShareholderInfo_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprShareholderInfo.MouseDown
        activeSpread = sprShareholderInfo
    End Sub
    Private Sub sprKeyPersons_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprKeyPersons.MouseDown
        activeSpread = sprKeyPersons
    End Sub
    ''' <summary>
    ''' When a combo list in this grid closes, a Tab keystroke is queued so the cursor moves to the
    ''' next cell without another key press. SendKeys.Send returns before the key is processed.
    ''' </summary>
    Private Sub sprAmalgamatedCpy_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAmalgamatedCpy.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprAmalgamatedCpy_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAmalgamatedCpy.MouseDown
        activeSpread = sprAmalgamatedCpy
    End Sub
    Private Sub sprAmalgamatingDetails_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAmalgamatingDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprAmalgamatingDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprAmalgamatingDetails.MouseDown
        activeSpread = sprAmalgamatingDetails
    End Sub
    Private Sub sprDemergedCpy_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDemergedCpy.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprDemergedCpy_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDemergedCpy.MouseDown
        activeSpread = sprDemergedCpy
    End Sub
    ''' <summary>
    ''' Inserts rows into whichever grid was last clicked, which need not be the grid under the
    ''' context menu.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        InsertRows(activeSpread)
    End Sub
    ''' <summary>
    ''' Deletes rows from the last-clicked grid, chosen the same way as for insertion.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
    End Sub
    Private Sub sprResultingCpy_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprResultingCpy.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprResultingCpy_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprResultingCpy.MouseDown
        activeSpread = sprResultingCpy
    End Sub
    Private Sub sprHolding_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprHolding.MouseDown
        activeSpread = sprHolding
    End Sub
    Private Sub sprSubsidiary_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSubsidiary.MouseDown
        activeSpread = sprSubsidiary
    End Sub
    Private Sub sprTrading_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTrading.MouseDown
        activeSpread = sprTrading
    End Sub
    Private Sub sprRawManufacturing_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprRawManufacturing.MouseDown
        activeSpread = sprRawManufacturing
    End Sub
    ''' <summary>
    ''' Delete and Enter are checked separately. Delete removes rows from activeSpread, which can
    ''' differ from this grid if focus arrived by keyboard. Enter sends F4 in column 1, the standard
    ''' Windows key that drops down a combo list, and Tab in every other column, so repeated Enter
    ''' presses walk across the row.
    ''' </summary>
    Private Sub sprTrading_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprTrading.KeyDown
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
    ''' Same keys as the trading grid: only column 1 gets F4.
    ''' </summary>
    Private Sub sprRawManufacturing_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprRawManufacturing.KeyDown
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
    ''' Here the F4 column is index 4. Enter in column 3 moves on with Tab, while Enter in column 4
    ''' opens the list.
    ''' </summary>
    Private Sub sprHolding_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprHolding.KeyDown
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
    ''' Column 4 gets F4, as in the holding grid.
    ''' </summary>
    Private Sub sprSubsidiary_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprSubsidiary.KeyDown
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
    ''' Column 4 gets F4; Delete acts on activeSpread.
    ''' </summary>
    Private Sub sprAmalgamatedCpy_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprAmalgamatedCpy.KeyDown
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
    ''' Column 4 gets F4, like the other amalgamation grid.
    ''' </summary>
    Private Sub sprAmalgamatingDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprAmalgamatingDetails.KeyDown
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
    ''' Column 4 gets F4.
    ''' </summary>
    Private Sub sprDemergedCpy_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprDemergedCpy.KeyDown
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
    ''' Column 4 gets F4.
    ''' </summary>
    Private Sub sprResultingCpy_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprResultingCpy.KeyDown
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
    ''' Two columns, 2 and 6, get F4. Enter in any other column, such as 5, sends Tab.
    ''' </summary>
    Private Sub sprKeyPersons_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprKeyPersons.KeyDown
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
    ''' Only column 3 gets F4.
    ''' </summary>
    Private Sub sprShareholderInfo_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprShareholderInfo.KeyDown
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
    ''' Enter always sends Tab here; no column in this grid opens a list by key.
    ''' </summary>
    Private Sub sprDDTDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprDDTDetails.KeyDown
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Column 0, which holds the serial-number combo in the DDT case, gets F4.
    ''' </summary>
    Private Sub sprDDTPaymentDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprDDTPaymentDetails.KeyDown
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
    ''' Prints activeSpread with an empty second argument and a fixed caption text. The next menu
    ''' item makes exactly the same call.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    ''' <summary>
    ''' Same print call as the item above, so both menu entries give the same output.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub
    ''' <summary>
    ''' The amalgamation, demerger and resulting-company grids reuse the add, recolour and scroll
    ''' sequence on Advance.
    ''' </summary>
    Private Sub sprAmalgamatedCpy_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAmalgamatedCpy.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprAmalgamatedCpy_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    Private Sub sprAmalgamatingDetails_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAmalgamatingDetails.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprAmalgamatingDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    Private Sub sprDemergedCpy_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDemergedCpy.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprDemergedCpy_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    Private Sub sprResultingCpy_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprResultingCpy.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprResultingCpy_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' New rows in the BBS details grid start empty. They add nothing to the payment serial list
    ''' until their first cell gets text and the Change handler runs.
    ''' </summary>
    Private Sub sprBBSDetails_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBBSDetails.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprBBSDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    ''' <summary>
    ''' Same sequence for the BBS payment grid, whose first column holds the serial-number combo.
    ''' </summary>
    Private Sub sprBBSPaymentDetails_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBBSPaymentDetails.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprBBSPaymentDetails_Sheet1.RowCount += 1
            SetSpreadAlternatingRowColor(CType(activeSpread, FpSpread).ActiveSheet)
            CType(activeSpread, FpSpread).SetViewportTopRow(0, 0, CType(activeSpread, FpSpread).ActiveSheet.RowCount - 1)
        End If
    End Sub
    Private Sub sprFinishedManufacturing_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprFinishedManufacturing.MouseDown
        activeSpread = sprFinishedManufacturing
    End Sub
    ''' <summary>
    ''' Queues Tab after the serial-number list closes, like the other combo grids.
    ''' </summary>
    Private Sub sprBBSPaymentDetails_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBBSPaymentDetails.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprBBSPaymentDetails_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBBSPaymentDetails.EnterCell

    End Sub
    ''' <summary>
    ''' Unlike the other KeyDown handlers, this one has no Delete branch, so the Delete key here is
    ''' left to the grid's own handling. Enter sends F4 in column 0, where LoadPaymentSRNo installs
    ''' the combo, and Tab elsewhere.
    ''' </summary>
    Private Sub sprBBSPaymentDetails_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprBBSPaymentDetails.KeyDown
        If e.KeyCode = Keys.Enter Then
            Select Case sprBBSPaymentDetails_Sheet1.ActiveColumnIndex
                Case 0
                    SendKeys.Send("{F4}")
                Case Else
                    SendKeys.Send("{Tab}")
            End Select
        End If
    End Sub
    Private Sub sprBBSPaymentDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBBSPaymentDetails.MouseDown
        activeSpread = sprBBSPaymentDetails
    End Sub
    Private Sub sprBBSDetails_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBBSDetails.MouseDown
        activeSpread = sprBBSDetails
    End Sub
    Private Sub sprDDTDetails_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDDTDetails.EditChange

    End Sub
    ''' <summary>
    ''' These three grids only gain a row on Advance, with no recolouring or scrolling. New rows
    ''' therefore keep the sheet's default look and may fall below the visible area.
    ''' </summary>
    Private Sub sprOwnership_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOwnership.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprOwnership_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFrnCompImmediatePrntCompDtls_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFrnCompImmediatePrntCompDtls.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprFrnCompUltimatePrntCompDtls_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFrnCompUltimatePrntCompDtls.Advance
        If e.AdvanceNext = True Then  '#452 unbound
            sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the payment serial list only when the edited row's first cell holds text. Clearing
    ''' a first cell does not trigger a rebuild, so the list keeps offering that row's number until
    ''' another filled edit.
    ''' </summary>
    Private Sub sprBBSDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBBSDetails.Change
        If sprBBSDetails_Sheet1.Cells(e.Row, 0).Text <> "" Then
            LoadPaymentSRNo("BBS")
        End If
    End Sub
    ''' <summary>
    ''' Builds the serial-number list for a payment sheet's first column from the rows of its
    ''' matching details sheet. "DDT" pairs the DDT sheets and "BBS" pairs the BBS sheets. Any other
    ''' value leaves both as new empty sheets, so the list becomes just "1" on a sheet that no grid
    ''' shows.
    ''' </summary>
    Private Sub LoadPaymentSRNo(ByVal Details As String)
        Dim ReceiverSheet As New SheetView
        Dim DetailSheet As New SheetView

        Select Case Details
            Case "DDT"
                ReceiverSheet = sprDDTDetails_Sheet1
                DetailSheet = sprDDTPaymentDetails_Sheet1
            Case "BBS"
                ReceiverSheet = sprBBSDetails_Sheet1
                DetailSheet = sprBBSPaymentDetails_Sheet1
        End Select

        Dim t1 As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' Starts with the single item "1" (the integer is converted to text). With no filled rows,
        ' the combo still offers 1.
        Dim Sr() As String = {1}

        ' The scan covers rows 0 to NonEmptyRowCount minus 1. Each row with text in its first cell
        ' stores its one-based number at its own index, and ReDim Preserve grows the array to that
        ' index while keeping earlier items. For example, filled rows 0, 1 and 2 give
        ' {"1","2","3"}.
        For i = 0 To ReceiverSheet.NonEmptyRowCount - 1
            If ReceiverSheet.Cells(i, 0).Text <> "" Then
                ReDim Preserve Sr(i)
                Sr(i) = i + 1
            End If
        Next

        ' A new cell type is assigned on each call, replacing the whole column's previous list.
        ' Editable lets the user type a value that is not in the list.
        t1.Items = Sr
        t1.Editable = True
        DetailSheet.Columns(0).CellType = t1
    End Sub

End Class
