' Handles events for a tabbed entry form made of FarPoint Spread grids. It recomputes a balance
' row and a year total whenever the losses grid changes, and it moves between tabs and shows or
' hides a group box. It splits dash-separated values typed or picked in several grids into two
' cells, and adds a row to some grids when the user advances past the end. The handlers keep no
' state of their own apart from the grid sheets and the activeSpread field, which the mouse-move
' handler sets. Each key handler runs on both KeyDown and KeyUp. A split leaves no dash in the
' checked cell, so whichever event first finds a dash does the work and the other then does
' nothing.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On any change, recomputes row 12 for every column from 2 to the last, then the total, so the
    ''' result does not depend on which cell was edited. Each column compares row 10 with a
    ''' reference row picked by column index. It then subtracts the larger of the two from row 9
    ''' plus row 11. Val reads only the leading number of a value, so text that does not start with
    ''' a number counts as zero.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        For c As Short = 2 To sprBfCfLosses_Sheet1.ColumnCount - 1
            Select Case c
                ' Columns 4 and 8 take their reference from row 5.
                Case 4, 8
                    ' When row 10 exceeds the reference, row 10 itself is subtracted. With row 9 =
                    ' 1000, row 10 = 300, row 11 = 200 and row 5 = 100, row 12 = 1000 - 300 + 200
                    ' = 900.
                    If Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) > Val(sprBfCfLosses_Sheet1.Cells(5, c).Value) Then
                        sprBfCfLosses_Sheet1.Cells(12, c).Text = Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, c).Value)
                    Else
                        Dim A As Double
                        ' A is how far the reference exceeds row 10, and it is zero when they are
                        ' equal. Subtracting it as well nets to row 9 + row 11 - reference: with
                        ' row 5 = 500, A = 200 and row 12 = 1000 - 300 + 200 - 200 = 700.
                        A = Val(sprBfCfLosses_Sheet1.Cells(5, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value)
                        sprBfCfLosses_Sheet1.Cells(12, c).Text = Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, c).Value) - A
                    End If
                ' Column 5 takes its reference from row 0 and otherwise uses the same arithmetic
                ' as columns 4 and 8.
                Case 5
                    If Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) > Val(sprBfCfLosses_Sheet1.Cells(0, c).Value) Then
                        sprBfCfLosses_Sheet1.Cells(12, c).Text = Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, c).Value)
                    Else
                        Dim A As Double
                        A = Val(sprBfCfLosses_Sheet1.Cells(0, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value)
                        sprBfCfLosses_Sheet1.Cells(12, c).Text = Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, c).Value) - A
                    End If
                ' Every other column, which means 2, 3, 6, 7 and any beyond 8, uses row 1 as its
                ' reference.
                Case Else
                    If Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) > Val(sprBfCfLosses_Sheet1.Cells(1, c).Value) Then
                        sprBfCfLosses_Sheet1.Cells(12, c).Text = Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, c).Value)
                    Else
                        Dim A As Double
                        A = Val(sprBfCfLosses_Sheet1.Cells(1, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value)
                        sprBfCfLosses_Sheet1.Cells(12, c).Text = Val(sprBfCfLosses_Sheet1.Cells(9, c).Value) - Val(sprBfCfLosses_Sheet1.Cells(10, c).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, c).Value) - A
                    End If
            End Select
        Next
        ' The total adds row 11 of columns 2 through 8 only. It stays fixed to those seven columns
        ' whatever ColumnCount is, and the Double sum is written into the text box as text.
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(11, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, 6).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, 7).Value) + Val(sprBfCfLosses_Sheet1.Cells(11, 8).Value)
    End Sub

    ''' <summary>
    ''' Steps back one tab. The guard keeps the first tab selected instead of asking for index -1.
    ''' </summary>
    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        If TabControl1.SelectedIndex > 0 Then TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
    End Sub

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        ' Steps forward one tab. The guard stops at the last tab, TabCount - 1.
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Each click flips grbTenant between shown and hidden. When shown, it is placed at a fixed
    ''' location and size and brought in front of sibling controls. Hiding leaves its location and
    ''' size as they were.
    ''' </summary>
    Private Sub btnTenantDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnTenantDetails.Click
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Whenever the pointer moves over this grid, this grid is stored in activeSpread, so that
    ''' field holds the grid last hovered.
    ''' </summary>
    Private Sub sprITR2SchdFSI_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseMove
        activeSpread = sprITR2SchdFSI
    End Sub

    ''' <summary>
    ''' Splits a dash-separated value in column 0 of the active row. The trimmed part before the
    ''' first dash goes to column 1, and the trimmed part between the first and second dash replaces
    ''' column 0. For "A1 - Item", column 1 becomes "A1" and column 0 becomes "Item". Any text after
    ''' a second dash is dropped. A value that is only a dash leaves both cells empty.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyDown
        Dim sTemp As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Repeats the KeyDown split with the same placement. Column 0 holds no dash after either
    ''' handler runs, so the second event leaves the row unchanged.
    ''' </summary>
    Private Sub sprITR2SchdTR_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdTR.KeyUp
        Dim sTemp As String = ""
        If sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchdTR_Sheet1.Cells(sprITR2SchdTR_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' When the user advances forward past the last cell, inserts one row at the index given by
    ''' NonEmptyRowCount. The other grids here instead raise RowCount by one.
    ''' </summary>
    Private Sub sprITR2SchdFSI_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If (e.AdvanceNext) Then
            Me.sprITR2SchdFSI_Sheet1.AddRows(Me.sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' After a combo editor closes, splits the value in column 0 of e.Row, the row whose editor
    ''' closed, not the active row. The placement is the reverse of the TR grid: the part before the
    ''' first dash stays in column 0 and the part after it goes to column 1.
    ''' </summary>
    Private Sub sprITR2SchdFSI_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchdFSI.ComboCloseUp
        Dim sTemp As String = ""
        If sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            sTemp = sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 0).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchdFSI_Sheet1.Cells(e.Row, 1).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Acts only while column 0 is active, so keys in other columns never rewrite the row. Its
    ''' placement matches ComboCloseUp, with the part before the dash kept in column 0.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyDown
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim sTemp As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                sTemp = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has the same column-0 guard as KeyDown but the opposite placement: the part before the dash
    ''' goes to column 1 and the part after stays in column 0. Whichever of the two events first
    ''' finds a dash decides which cell gets which part.
    ''' </summary>
    Private Sub sprITR2SchdFSI_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchdFSI.KeyUp
        If sprITR2SchdFSI_Sheet1.ActiveColumnIndex = 0 Then
            Dim sTemp As String = ""
            If sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
                sTemp = sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
                sprITR2SchdFSI_Sheet1.Cells(sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' For the FAA grid, moves the part before the first dash to column 1 and keeps the part after
    ''' it in column 0. It has no column guard, so a key in any column can trigger the split of
    ''' column 0.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyDown
        Dim sTemp As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' Repeats the KeyDown split for keys released in the FAA grid. After a split there is nothing
    ''' left for it to do.
    ''' </summary>
    Private Sub sprSchITR2FAA_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprSchITR2FAA.KeyUp
        Dim sTemp As String = ""
        If sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprSchITR2FAA_Sheet1.Cells(sprSchITR2FAA_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The FAB grid uses the same placement as FAA: the part before the dash goes to column 1, the
    ''' part after stays in column 0, in the active row.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyDown
        Dim sTemp As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' Runs on KeyUp with the same FAB placement, so a dash still in column 0 after KeyDown is
    ''' split here.
    ''' </summary>
    Private Sub sprITR2SchFAB_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAB.KeyUp
        Dim sTemp As String = ""
        If sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAB_Sheet1.Cells(sprITR2SchFAB_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' The FAC grid uses the FAA placement and acts in the active row whichever column is active.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyDown
        Dim sTemp As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs on KeyUp with the same FAC placement. It has no effect once KeyDown has removed the
    ''' dash.
    ''' </summary>
    Private Sub sprITR2SchFAC_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAC.KeyUp
        Dim sTemp As String = ""
        If sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAC_Sheet1.Cells(sprITR2SchFAC_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The FAD grid uses the FAA placement: the part before the dash goes to column 1, the part
    ''' after stays in column 0.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyDown
        Dim sTemp As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs on KeyUp with the same FAD placement.
    ''' </summary>
    Private Sub sprITR2SchFAD_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAD.KeyUp
        Dim sTemp As String = ""
        If sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAD_Sheet1.Cells(sprITR2SchFAD_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' The FAF grid uses the FAA placement, and like the other FA grids it has no column guard.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyDown
        Dim sTemp As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Runs on KeyUp with the same FAF placement.
    ''' </summary>
    Private Sub sprITR2SchFAF_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAF.KeyUp
        Dim sTemp As String = ""
        If sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAF_Sheet1.Cells(sprITR2SchFAF_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' When the user advances forward past the last cell, appends one empty row at the end so entry
    ''' can go on.
    ''' </summary>
    Private Sub sprITR2SchFAG_Advance(sender As Object, e As AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If (e.AdvanceNext) Then
            With sprITR2SchFAG_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' Splits column 0 of e.Row after a combo closes. The part before the first dash stays in
    ''' column 0 and the part after it goes to column 1.
    ''' </summary>
    Private Sub sprITR2SchFAG_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim sTemp As String = ""
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same placement as the FAG ComboCloseUp, but applies it to the active row when a key
    ''' is pressed.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim sTemp As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub


    ''' <summary>
    ''' On KeyUp the placement is reversed: the part before the dash goes to column 1 and the part
    ''' after stays in column 0. Whichever FAG event first finds a dash decides the result.
    ''' </summary>
    Private Sub sprITR2SchFAG_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim sTemp As String = ""
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            sTemp = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(sTemp, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(sTemp, "-")(1))
        End If
    End Sub

    ''' <summary>
    ''' When the user advances forward past the last cell, adds one row at the end of the grid.
    ''' </summary>
    Private Sub sprSTCG4_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG4.Advance
        If (e.AdvanceNext) Then
            With sprSTCG4_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub

    ''' <summary>
    ''' This grid keeps its combo value in column 2, not column 0. The part before the first dash
    ''' stays in column 2 and the part after it goes to column 3.
    ''' </summary>
    Private Sub sprSTCG4_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG4.ComboCloseUp
        Dim sTemp As String = ""
        If sprSTCG4_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            sTemp = sprSTCG4_Sheet1.Cells(e.Row, 2).Text
            sprSTCG4_Sheet1.Cells(e.Row, 2).Text = Trim(Split(sTemp, "-")(0))
            sprSTCG4_Sheet1.Cells(e.Row, 3).Text = Trim(Split(sTemp, "-")(1))
        End If
        ' This runs whether or not a split happened, so every combo close puts the active cell
        ' back in column 1 of the same row.
        sprSTCG4_Sheet1.SetActiveCell(e.Row, 1)
    End Sub

    ''' <summary>
    ''' When the user advances forward past the last cell, appends one row, just as the FAG and
    ''' STCG4 grids do.
    ''' </summary>
    Private Sub spr80RA_Advance(sender As Object, e As AdvanceEventArgs) Handles spr80RA.Advance
        If (e.AdvanceNext) Then
            With spr80RA_Sheet1
                .RowCount += 1
            End With
        End If
    End Sub
End Class
