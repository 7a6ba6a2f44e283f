Imports FarPoint.Win.Spread

Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    Private Sub DeleteSelectedRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectedRowToolStripMenuItem.Click

        ' The grid affected is the one last pressed, not necessarily the visible one. Only the
        ' five grids with MouseDown handlers below update activeSpread, so pressing sprAnnexureI
        ' leaves the previous target in place.
        Call DeleteRows(activeSpread)

    End Sub

    Private Sub btnAnnexureI_Click(sender As Object, e As EventArgs) Handles btnAnnexureI.Click
        ' Showing, raising and then docking to Fill makes this group cover the client area on top
        ' of the others. Earlier groups are not hidden, so which panel is seen depends only on
        ' z-order. TextBackColor is then applied to the newly shown group.
        grpAnnexure1.Show()
        grpAnnexure1.BringToFront()
        grpAnnexure1.Dock = DockStyle.Fill
        Call TextBackColor(grpAnnexure1)
    End Sub

    Private Sub btnAnnexureII_Click(sender As Object, e As EventArgs) Handles btnAnnexureII.Click
        grpAnnexureII.Show()
        grpAnnexureII.BringToFront()
        grpAnnexureII.Dock = DockStyle.Fill
        Call TextBackColor(grpAnnexureII)

    End Sub

    Private Sub btnAnnexureIIA_Click(sender As Object, e As EventArgs) Handles btnAnnexureIIA.Click
        grpAnnexureIIA.Show()
        grpAnnexureIIA.BringToFront()
        grpAnnexureIIA.Dock = DockStyle.Fill
        Call TextBackColor(grpAnnexureIIA)

    End Sub

    Private Sub btnAnnexureIII_Click(sender As Object, e As EventArgs) Handles btnAnnexureIII.Click
        grpAnnexureIII.Show()
        grpAnnexureIII.BringToFront()
        grpAnnexureIII.Dock = DockStyle.Fill
        Call TextBackColor(grpAnnexureIII)

    End Sub

    Private Sub btnAnnexureIV_Click(sender As Object, e As EventArgs) Handles btnAnnexureIV.Click
        grpAnnexureIV.Show()
        grpAnnexureIV.BringToFront()
        grpAnnexureIV.Dock = DockStyle.Fill
        Call TextBackColor(grpAnnexureIV)

    End Sub

    Private Sub btn10E_Click(sender As Object, e As EventArgs) Handles btn10E.Click
        ' This follows the same show-and-raise pattern as the annexure buttons, so returning to
        ' the main panel just puts grpMain back on top.
        grpMain.Show()
        grpMain.BringToFront()
        grpMain.Dock = DockStyle.Fill
        Call TextBackColor(grpMain)
    End Sub

    Private Sub btn10E_MouseHover(sender As Object, e As EventArgs) Handles btn10E.MouseHover
        ' Every hover and leave handler passes its own sender, so the shared helpers style
        ' whichever button raised the event.
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btn10E_MouseLeave(sender As Object, e As EventArgs) Handles btn10E.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnAnnexureI_MouseHover(sender As Object, e As EventArgs) Handles btnAnnexureI.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnAnnexureI_MouseLeave(sender As Object, e As EventArgs) Handles btnAnnexureI.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnAnnexureII_MouseHover(sender As Object, e As EventArgs) Handles btnAnnexureII.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnAnnexureII_MouseLeave(sender As Object, e As EventArgs) Handles btnAnnexureII.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnAnnexureIIA_MouseHover(sender As Object, e As EventArgs) Handles btnAnnexureIIA.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnAnnexureIIA_MouseLeave(sender As Object, e As EventArgs) Handles btnAnnexureIIA.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnAnnexureIII_MouseHover(sender As Object, e As EventArgs) Handles btnAnnexureIII.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnAnnexureIII_MouseLeave(sender As Object, e As EventArgs) Handles btnAnnexureIII.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnAnnexureIV_MouseHover(sender As Object, e As EventArgs) Handles btnAnnexureIV.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnAnnexureIV_MouseLeave(sender As Object, e As EventArgs) Handles btnAnnexureIV.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing the form discards unsaved grid edits, because nothing here calls the save
        ' helpers first.
        Me.Close()
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        Call MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' The two btnPrint handlers have no Handles clause, so they run only if attached somewhere
    ''' else.
    ''' </summary>
    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs)
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs)
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The main record is saved before the annexure table, and the success message appears
        ' after both calls return.
        Call SaveForm10E()
        Call SaveForm10EAnnexureTable()
        MsgBox("Data Saved Successfully")
    End Sub

    Private Sub sprAnnexureII_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAnnexureII.Advance
        ' The spread raises Advance when the user moves forward past the last cell. AdvanceNext is
        ' True for forward movement, and a move backward adds nothing. Adding a row gives the
        ' cursor somewhere to land, so a grid with 5 rows becomes 6 and entry can continue. The
        ' same rule applies to the three handlers that follow.
        If e.AdvanceNext = True Then
            sprAnnexureII_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprAnnexureIIA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAnnexureIIA.Advance
        If e.AdvanceNext = True Then
            sprAnnexureIIA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAnnexureIII_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAnnexureIII.Advance
        If e.AdvanceNext = True Then
            sprAnnexureIII_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAnnexureIV_Advance(sender As Object, e As AdvanceEventArgs) Handles sprAnnexureIV.Advance
        If e.AdvanceNext = True Then
            sprAnnexureIV_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAnnexureII_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAnnexureII.MouseDown
        ' Recording the pressed grid here is what lets the delete menu item know which spread to
        ' act on.
        activeSpread = sprAnnexureII
    End Sub
    Private Sub sprAnnexureIIA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAnnexureIIA.MouseDown
        activeSpread = sprAnnexureIIA
    End Sub
    Private Sub sprAnnexureIII_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAnnexureIII.MouseDown
        activeSpread = sprAnnexureIII
    End Sub
    Private Sub sprAnnexureIV_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAnnexureIV.MouseDown
        activeSpread = sprAnnexureIV
    End Sub
    Private Sub sprTable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTable.MouseDown
        activeSpread = sprTable
    End Sub
    Private Sub WordPopulate10E()
    End Sub
    Private Sub sprAnnexureI_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprAnnexureI.EditChange
        sprAnnexureI_Sheet1.Cells(2, 1).Value = Val(sprAnnexureI_Sheet1.Cells(0, 1).Value) + sprAnnexureI_Sheet1.Cells(1, 1).Value
        ' Row 5 holds row 3 minus row 4, so 200 and 80 give 120.
        sprAnnexureI_Sheet1.Cells(5, 1).Value = Val(sprAnnexureI_Sheet1.Cells(3, 1).Value) - sprAnnexureI_Sheet1.Cells(4, 1).Value

    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        ' All upload work is delegated to Upload10E, and this handler adds no confirmation message
        ' of its own.
        Call Upload10E()
    End Sub
End Class
