' Event handlers for a tabbed form built on FarPoint Spread grids. They split code-and-name pairs
' across two grid columns, add a row when the user advances past the end of a grid, and sum grid
' columns into text boxes or summary cells. They also show or hide pop-up panels and move between
' tabs. Several grids repeat one pattern: when column 0 of a row contains a dash, the text on
' either side of the first dash is trimmed and written back into columns 0 and 1. Totals are
' rebuilt from the grid on each event, not adjusted step by step. Closing a detail panel either
' stores its total in the sprLTCG sheet or reruns the matching Change handler.
Imports System.Data.Odbc
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType


Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 0's Tag of a validation row holds the tab to jump to, and column 1's Tag holds a
    ''' control name. A row with an empty column 1 Tag or empty column 0 text is ignored. Tag is an
    ''' Object, so which SelectTab overload runs is chosen at run time from the Tag's actual type.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" And sprValidation_Sheet1.Cells(e.Row, 0).Text <> "" Then
            TabControl1.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim lst As New Control
            lst.Name = sprValidation_Sheet1.Cells(e.Row, 1).Tag
            lst.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Any edit anywhere in the sheet passes the value of row 67, column 5 to BPSetOff, so that
    ''' cell is recomputed and handed on after every change, whichever cell was edited.
    ''' </summary>
    Private Sub sprSchBP_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchBP.Change
        BPSetOff(sprSchBP_Sheet1.Cells(67, 5).Value)
    End Sub


    ''' <summary>
    ''' Rebuilds the current-year figure from row 10, columns 2 through 8 (seven cells). Val treats
    ''' blank or non-numeric text as 0 and reads only the leading number, so "500abc" adds 500.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 7).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 8).Value)
    End Sub

    ''' <summary>
    ''' Does nothing on the first tab, so the index never goes below zero.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
    End Sub

    ''' <summary>
    ''' Steps forward and wraps from the last tab back to the first.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        Else
            ' Only reached on the last tab, where SelectedIndex equals TabCount - 1. With 6 tabs
            ' this is 5 - 5 = 0, the first tab.
            TabControl1.SelectTab(TabControl1.SelectedIndex - (TabControl1.TabCount - 1))
        End If
    End Sub

    ''' <summary>
    ''' Works as a toggle. Each time the group box is shown it is placed at (11, 56) and resized to
    ''' 428 x 155, so earlier moves or resizes do not carry over.
    ''' </summary>
    Private Sub btnTenantDetails_Click(sender As Object, e As EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            ' Raises the group box above overlapping controls so it is not hidden behind the tab
            ' pages.
            grbTenant.BringToFront()
            Me.grbTenant.Size = New System.Drawing.Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each time the pointer moves over this grid, it is stored in the form-level activeSpread
    ''' field.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' When column 0 of the active row holds "AB - Name", column 1 gets "AB" and column 0 keeps
    ''' "Name". Split cuts at every dash, so with "A - B - C" only A and B survive. KeyUp repeats
    ''' the same check after the key is released. Once the split has run, column 0 usually has no
    ''' dash left, so the second pass finds nothing to do.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            ' Column 1 must be written before column 0 is overwritten, which is why the full text
            ' was first saved in strStateCode.
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If

    End Sub


    ''' <summary>
    ''' Same split as KeyDown, run after the key is released. It catches text that only contains the
    ''' dash once the keystroke has been applied to the cell.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp

        Dim strStateCode As String
        strStateCode = ""

        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))

        End If

    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the end of the grid. The new row is
    ''' inserted at NonEmptyRowCount, just after the last filled row. With three filled rows, the
    ''' blank row lands at index 3.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext = True Then
            sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Runs when a combo drop-down closes. The order is the reverse of the key handlers: for "AB -
    ''' Name", column 0 keeps "AB" and column 1 gets "Name".
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim strStateCode As String

        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strStateCode, "-")(1))
        End If

    End Sub

    ''' <summary>
    ''' Runs only while the cursor is in column 0, so typing a dash in another column leaves the
    ''' pair untouched. Here column 0 keeps the part before the dash and column 1 gets the part
    ''' after it.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        Dim strStateCode As String

        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            strStateCode = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
                strStateCode = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also limited to column 0, but the order is the opposite of KeyDown: column 1 gets the part
    ''' before the dash and column 0 the part after it.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        Dim strStateCode As String
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            strStateCode = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
                strStateCode = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
            End If
        End If

    End Sub

     
    ''' <summary>
    ''' Same split as sprITR2SchdTR: column 1 gets the text before the first dash and column 0 keeps
    ''' the text after it. The check is not limited to column 0 being active.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs the same split again when the key is released, for text that gained its dash during the
    ''' keystroke.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same split for this grid: the part before the dash goes to column 1 and the part after it
    ''' stays in column 0.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same split for this grid: column 1 gets the leading part and column 0 the trailing part.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same split for this grid, applied to the active row on key press.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Same split for this grid, applied to the active row on key press.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Unlike sprITR2SchdFSI, this appends the new row at the very end by raising RowCount,
    ''' whatever number of rows are filled.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext = True Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' On combo close-up, column 0 keeps the code before the dash and column 1 gets the text after
    ''' it.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim strStateCode As String

        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' KeyDown keeps the code in column 0 and moves the text after the dash to column 1, matching
    ''' ComboCloseUp.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' KeyUp uses the reverse order: the part before the dash goes to column 1 and the part after
    ''' it stays in column 0.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim strStateCode As String
        strStateCode = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") = True Then
            strStateCode = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Grows the grid by one row at the end when the user advances forward past the last cell.
    ''' </summary>
    Private Sub sprSTCG4_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG4.Advance
        If e.AdvanceNext = True Then
            sprSTCG4_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' After the split, the cursor moves to column 2 of the same row, so entry continues past the
    ''' two filled columns.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim strStateCode As String

        If sprSTCG4_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strStateCode = sprSTCG4_Sheet1.Cells(e.Row, 0).Text
            sprSTCG4_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strStateCode, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strStateCode, "-")(1))
        End If
        ' Runs whether or not a dash was found, so the cursor always leaves the combo column.
        sprSTCG4_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

    Private Sub sprDeduct9_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduct9.Advance
        If e.AdvanceNext = True Then
            sprDeduct9_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Puts the code before the dash in column 1 and the rest in column 0, the reverse of sprSTCG4.
    ''' The cursor then moves to column 2.
    ''' </summary>
    Private Sub sprDeduct9_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct9.ComboCloseUp
        Dim strStateCode As String

        If sprDeduct9_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strStateCode = sprDeduct9_Sheet1.Cells(e.Row, 0).Text
            sprDeduct9_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strStateCode, "-")(0))
            sprDeduct9_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strStateCode, "-")(1))
        End If
        sprDeduct9_Sheet1.SetActiveCell(e.Row, 2)

    End Sub

    ''' <summary>
    ''' Hides the panel, then reruns the sheet's Change handler with Nothing for both arguments, so
    ''' that handler must not read sender or e.
    ''' </summary>
    Private Sub btnSTCG3_Click(sender As Object, e As EventArgs) Handles btnSTCG3.Click
        pnlSTCG3.Visible = False
        sprSTCG3_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG4_Click(sender As Object, e As EventArgs) Handles btnSTCG4.Click
        pnlSTCG4.Visible = False
        sprSTCG4_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Closes the panel and sums column 4 of sprDeduct8 into row 73, column 4 of sprLTCG. The total
    ''' is shown both as the button cell's caption and as its value. For rows of 1500 and 2500, the
    ''' cell shows 4000.
    ''' </summary>
    Private Sub btnLTCG8_Click(sender As Object, e As EventArgs) Handles btnLTCG8.Click
        Dim ct As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim total As Double
        Dim i As Short
        pnlLTCG8.Visible = False
        ct = New FarPoint.Win.Spread.CellType.ButtonCellType
        total = 0
        'Total
        For i = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            total = total + Val(sprDeduct8_Sheet1.Cells(i, 4).Value)
        Next
        ' The Double is turned into text for the caption because the project allows implicit
        ' conversion.
        ct.Text = total
        sprLTCG_Sheet1.Cells(73, 4).CellType() = ct
        sprLTCG_Sheet1.Cells(73, 4).Value = total
        ' Recomputes the combined capital-gains figures once the new total is in place, so this
        ' must come after the value is written.
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Same process as btnLTCG8, but sums column 5 of sprDeduct9 into row 76, column 4 of sprLTCG,
    ''' shown both as the button caption and as the value.
    ''' </summary>
    Private Sub btnLTCG9_Click(sender As Object, e As EventArgs) Handles btnLTCG9.Click
        Dim ct As FarPoint.Win.Spread.CellType.ButtonCellType
        Dim total As Double
        Dim i As Short
        pnlLTCG9.Visible = False
        ct = New FarPoint.Win.Spread.CellType.ButtonCellType
        total = 0
        'Total
        For i = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            total = total + Val(sprDeduct9_Sheet1.Cells(i, 5).Value)
        Next
        ct.Text = total
        sprLTCG_Sheet1.Cells(76, 4).CellType() = ct
        sprLTCG_Sheet1.Cells(76, 4).Value = total
    End Sub

    ''' <summary>
    ''' Appends one row at the end of the grid when the user advances forward past the last cell.
    ''' </summary>
    Private Sub sprOS2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds txtDTAA from column 6 of every row up to the last filled one. It starts from 0 so
    ''' earlier totals are not counted twice. For 100 and 250.5, the text goes "0", "100", "350.5".
    ''' </summary>
    Private Sub sprOS2_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim i As Short
        txtDTAA.Text = 0

        For i = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            ' The running total lives only in the text box: each pass reads it back with Val, adds
            ' the next cell and writes the sum back.
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 6).Value)
        Next

    End Sub

    ''' <summary>
    ''' On combo close-up, column 0 keeps the code before the first dash and column 1 gets the text
    ''' after it.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim strStateCode As String

        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") = True Then
            strStateCode = sprOS2_Sheet1.Cells(e.Row, 0).Text
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strStateCode, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strStateCode, "-")(1))
        End If

    End Sub

    ''' <summary>
    ''' Appends one row at the end of the grid when the user advances forward past the last cell.
    ''' </summary>
    Private Sub sprSTCG3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG3.Advance
        If e.AdvanceNext = True Then
            sprSTCG3_Sheet1.RowCount += 1
        End If
    End Sub


End Class
