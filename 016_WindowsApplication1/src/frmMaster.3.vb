' Maintains several master lists (city and PIN, auditors, employers, groups, sub-groups, banks,
' due dates, wards), each in its own Spread grid inside a group box. A radio button picks the
' list: its handler hides every box through hideGroupBox, docks and shows the chosen one, calls
' LoadMasterData and puts the cursor on the grid's first cell. Edits in a grid set that grid's bln
' flag, which the load clears. The context-menu delete removes database records for the selected
' rows before removing the grid rows. On close, changes tracked by FormChangedComponent1 can be
' saved through btnSave_Click.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model

Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    Private Sub frmMaster_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when CheckChanges reports a change. Yes runs the save button
        ' handler with a fresh EventArgs. Either answer lets the form close, because e.Cancel is
        ' never set.
        If BriteRexMain.CheckChanges(FormChangedComponent1) Then
            If MsgBox("Do you want to save changes", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                btnSave_Click(sender, New System.EventArgs())
            End If

        End If
    End Sub

    Private Sub frmMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo PROC_ERR
        ' strFormStatus is compared with the text "True". In that case the form opens at normal
        ' size at the Left and Top of frmAssesseeIndex. Otherwise it opens maximized.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized

        End If

        Dim cTaxType As ComboBoxCellType
        BriteRexMain.TextBackColor(Panel1)
        BriteRexMain.TextBackColor(Panel2)
        BriteRexMain.TextBackColor(Panel3)

        BriteRexMain.MouseLeaveEvent(btnSave)
        BriteRexMain.MouseLeaveEvent(btnClose)
        BriteRexMain.SetSpreadAlternatingRowColor(sprAuditorDetails_Sheet1)
        BriteRexMain.SetSpreadAlternatingRowColor(sprBank_Sheet1)
        BriteRexMain.SetSpreadAlternatingRowColor(sprCityandPIN_Sheet1)
        BriteRexMain.SetSpreadAlternatingRowColor(sprDueDate_Sheet1)
        BriteRexMain.SetSpreadAlternatingRowColor(sprEmployer_Sheet1)
        BriteRexMain.SetSpreadAlternatingRowColor(sprGroup_Sheet1)
        BriteRexMain.SetSpreadAlternatingRowColor(sprWard_Sheet1)

        ' These flags start False on every load. Only the EditChange handlers below set them to
        ' True, so each marks whether that grid was edited.
        blnCity = False
        blnAuditor = False
        blnDueDate = False
        blnEmplo = False
        blnGroup = False
        blnSubGroup = False
        blnBank = False
        blnUdin = False

        ' A single combo cell type filled from arrStateList is shared by employer column 6 and
        ' auditor column 11, so both offer the same list. Typing one character jumps to a matching
        ' item, and up to 15 items show in the drop-down.
        cTaxType = New ComboBoxCellType
        cTaxType.Items = arrStateList
        cTaxType.AutoSearch = AutoSearch.SingleCharacter
        cTaxType.MaxDrop = 15
        cTaxType.ListWidth = 0

        sprEmployer_Sheet1.Columns(6).CellType = cTaxType
        sprAuditorDetails_Sheet1.Columns(11).CellType = cTaxType

        mnuBankDetails.Visible = False

        ' Change tracking is reset after setup, so the changes made during load do not count as
        ' user edits and an untouched form closes without the save prompt.
        BriteRexMain.ResetChanges(FormChangedComponent1)
PROC_RESUME:
        Exit Sub
' An error in any step above is logged under this handler's name and reported. Execution then
' resumes at PROC_RESUME and leaves the sub, so the steps after the failing one do not run.
PROC_ERR:
        ClsError.LogError("frmMaster - frmMaster_Load")
        ClsError.ReportErrors()
        Resume PROC_RESUME
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Inserts into whichever grid activeSpread currently refers to.
        BriteRexMain.InsertRows(activeSpread)
    End Sub

    ''' <summary>
    ''' For six named grids, each selected row's record is first deleted from the database using the
    ''' number in column 0, and then DeleteRows removes the grid rows. Employer rows are deleted
    ''' from EmployerDetails by Empid, and the other five from Master by RowID. Any other grid only
    ''' loses its grid rows.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click

        If activeSpread.Name = "sprEmployer" Then
            Dim selections As CellRange
            ' With a block selected, the first selection's row count is used. Otherwise a 1-by-1
            ' range at the active cell stands in, so exactly one row is deleted.
            If sprEmployer_Sheet1.IsBlockSelected Then
                selections = sprEmployer_Sheet1.GetSelection(0)
            Else
                selections = New CellRange(sprEmployer_Sheet1.ActiveRowIndex, sprEmployer_Sheet1.ActiveColumnIndex, 1, 1)

            End If
            ' The last row is the active row plus the selection's row count minus one. For
            ' example, active row 4 with a three-row selection gives sr = 6, so rows 4, 5 and 6
            ' are deleted.
            Dim sr As Short = sprEmployer_Sheet1.ActiveRowIndex + selections.RowCount - 1
            If selections.RowCount > 0 Then
                For ri As Short = sprEmployer_Sheet1.ActiveRowIndex To sr Step 1
                    ' Val turns the id cell into a number, so an empty or non-numeric cell gives 0
                    ' and the statement targets Empid = 0.
                    StrSql = "Delete from EmployerDetails where Empid = " & Val(sprEmployer_Sheet1.Cells(ri, 0).Value).ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
            BriteRexMain.DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprBank" Then
            Dim selections As CellRange
            If sprBank_Sheet1.IsBlockSelected Then
                selections = sprBank_Sheet1.GetSelection(0)
            Else
                selections = New CellRange(sprBank_Sheet1.ActiveRowIndex, sprBank_Sheet1.ActiveColumnIndex, 1, 1)

            End If
            Dim sr As Short = sprBank_Sheet1.ActiveRowIndex + selections.RowCount - 1
            If selections.RowCount > 0 Then
                For ri As Short = sprBank_Sheet1.ActiveRowIndex To sr Step 1
                    StrSql = "Delete from Master where RowID = " & Val(sprBank_Sheet1.Cells(ri, 0).Value).ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
            BriteRexMain.DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprWard" Then
            Dim selections As CellRange
            If sprWard_Sheet1.IsBlockSelected Then
                selections = sprWard_Sheet1.GetSelection(0)
            Else
                selections = New CellRange(sprWard_Sheet1.ActiveRowIndex, sprWard_Sheet1.ActiveColumnIndex, 1, 1)

            End If
            Dim sr As Short = sprWard_Sheet1.ActiveRowIndex + selections.RowCount - 1
            If selections.RowCount > 0 Then
                For ri As Short = sprWard_Sheet1.ActiveRowIndex To sr Step 1
                    StrSql = "Delete from Master where RowID = " & Val(sprWard_Sheet1.Cells(ri, 0).Value).ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
            BriteRexMain.DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprAuditorDetails" Then
            Dim selections As CellRange
            If sprAuditorDetails_Sheet1.IsBlockSelected Then
                selections = sprAuditorDetails_Sheet1.GetSelection(0)
            Else
                selections = New CellRange(sprAuditorDetails_Sheet1.ActiveRowIndex, sprAuditorDetails_Sheet1.ActiveColumnIndex, 1, 1)

            End If
            Dim sr As Short = sprAuditorDetails_Sheet1.ActiveRowIndex + selections.RowCount - 1
            If selections.RowCount > 0 Then
                For ri As Short = sprAuditorDetails_Sheet1.ActiveRowIndex To sr Step 1
                    StrSql = "Delete from Master where RowID = " & Val(sprAuditorDetails_Sheet1.Cells(ri, 0).Value).ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
            BriteRexMain.DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprGroup" Then
            Dim selections As CellRange
            If sprGroup_Sheet1.IsBlockSelected Then
                selections = sprGroup_Sheet1.GetSelection(0)
            Else
                selections = New CellRange(sprGroup_Sheet1.ActiveRowIndex, sprGroup_Sheet1.ActiveColumnIndex, 1, 1)

            End If
            Dim sr As Short = sprGroup_Sheet1.ActiveRowIndex + selections.RowCount - 1
            If selections.RowCount > 0 Then
                For ri As Short = sprGroup_Sheet1.ActiveRowIndex To sr Step 1
                    StrSql = "Delete from Master where RowID = " & Val(sprGroup_Sheet1.Cells(ri, 0).Value).ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
            BriteRexMain.DeleteRows(activeSpread)
        ElseIf activeSpread.Name = "sprSubGroup" Then
            Dim selections As CellRange
            If sprSubGroup_Sheet1.IsBlockSelected Then
                selections = sprSubGroup_Sheet1.GetSelection(0)
            Else
                selections = New CellRange(sprSubGroup_Sheet1.ActiveRowIndex, sprSubGroup_Sheet1.ActiveColumnIndex, 1, 1)

            End If
            Dim sr As Short = sprSubGroup_Sheet1.ActiveRowIndex + selections.RowCount - 1
            If selections.RowCount > 0 Then
                For ri As Short = sprSubGroup_Sheet1.ActiveRowIndex To sr Step 1
                    StrSql = "Delete from Master where RowID = " & Val(sprSubGroup_Sheet1.Cells(ri, 0).Value).ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
            BriteRexMain.DeleteRows(activeSpread)

        Else
            BriteRexMain.DeleteRows(activeSpread)

        End If

    End Sub

    ''' <summary>
    ''' Every radio handler calls this first, so only the box it shows afterwards stays visible, and
    ''' the employer search controls stay hidden unless the employer handler shows them again.
    ''' </summary>
    Sub hideGroupBox()
        grbCity.Visible = False
        grbGroup.Visible = False
        grbEmployer.Visible = False
        grbAudit.Visible = False
        grbGroup.Visible = False
        grbBank.Visible = False
        grbDueDate.Visible = False
        grbWard.Visible = False
        lblEmployer.Visible = False
        txtSearch.Visible = False
    End Sub

    ''' <summary>
    ''' Pressing past the last cell inserts one blank row at index NonEmptyRowCount. For example,
    ''' with 5 filled rows the new row goes in at index 5.
    ''' </summary>
    Private Sub sprCityandPIN_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCityandPIN.Advance
        If e.AdvanceNext = True Then
            sprCityandPIN_Sheet1.AddRows(sprCityandPIN_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprGroup_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGroup.Advance
        If e.AdvanceNext = True Then
            sprGroup_Sheet1.AddRows(sprGroup_Sheet1.NonEmptyRowCount, 1)
        End If


    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well as the one being checked. The
    ''' checked button's handler runs last, so its box is the one left showing.
    ''' </summary>
    Private Sub rdoCity_CheckedChanged(sender As Object, e As EventArgs) Handles rdoCity.CheckedChanged
        hideGroupBox()
        grbCity.Dock = DockStyle.Fill
        grbCity.Visible = True
        LoadMasterData()
        sprCityandPIN.Focus()
        sprCityandPIN_Sheet1.SetActiveCell(0, 0)


    End Sub

    Private Sub rdoAuditor_CheckedChanged(sender As Object, e As EventArgs) Handles rdoAuditor.CheckedChanged
        hideGroupBox()
        grbAudit.Dock = DockStyle.Fill
        grbAudit.Visible = True
        LoadMasterData()
        sprAuditorDetails.Focus()
        sprAuditorDetails_Sheet1.SetActiveCell(0, 0)
        ' The auditor grid is sized after maximizing so it takes Panel2's enlarged size, less 30
        ' pixels of width and 50 of height.
        Me.WindowState = FormWindowState.Maximized
        sprAuditorDetails.Width = (Panel2.Width - 30)
        sprAuditorDetails.Height = (Panel2.Height - 50)
    End Sub

    Private Sub rdoEmployer_CheckedChanged(sender As Object, e As EventArgs) Handles rdoEmployer.CheckedChanged
        hideGroupBox()
        grbEmployer.Dock = DockStyle.Fill
        grbEmployer.Visible = True
        LoadMasterData()
        sprEmployer.Focus()
        sprEmployer_Sheet1.SetActiveCell(0, 0)
        ' The search label and box appear only in the employer view.
        lblEmployer.Visible = True
        txtSearch.Visible = True

    End Sub

    Private Sub rdoGroup_CheckedChanged(sender As Object, e As EventArgs) Handles rdoGroup.CheckedChanged
        hideGroupBox()
        grbGroup.Dock = DockStyle.Fill
        grbGroup.Visible = True
        LoadMasterData()
        sprGroup.Focus()
        sprGroup_Sheet1.SetActiveCell(0, 0)
        ' Stores the filled row count minus one. For example, 8 filled group rows give 7, and an
        ' empty grid gives -1.
        intTotalGroup = sprGroup_Sheet1.NonEmptyRowCount - 1
    End Sub

    Private Sub rdoBank_CheckedChanged(sender As Object, e As EventArgs) Handles rdoBank.CheckedChanged
        hideGroupBox()
        grbBank.Dock = DockStyle.Fill
        grbBank.Visible = True
        LoadMasterData()
        sprBank.Focus()
        sprBank_Sheet1.SetActiveCell(0, 0)
    End Sub

    Private Sub rdoDueDate_CheckedChanged(sender As Object, e As EventArgs) Handles rdoDueDate.CheckedChanged
        hideGroupBox()
        grbDueDate.Dock = DockStyle.Fill
        grbDueDate.Visible = True
        LoadMasterData()
        sprDueDate.Focus()
        sprDueDate_Sheet1.SetActiveCell(0, 0)
    End Sub

    ''' <summary>
    ''' Marks the city grid as edited, for use by the save code.
    ''' </summary>
    Private Sub sprCityandPIN_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprCityandPIN.EditChange
        blnCity = True
    End Sub

    ''' <summary>
    ''' Group and sub-group grids keep separate flags, so an edit in one does not mark the other.
    ''' </summary>
    Private Sub sprGroup_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprGroup.EditChange
        blnGroup = True
    End Sub
    Private Sub sprsubGroup_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprSubGroup.EditChange
        blnSubGroup = True
    End Sub

    ''' <summary>
    ''' Unlike the city and group grids, the employer, bank and due-date grids append the new row
    ''' after RowCount, at the very end, rather than after the last non-empty row.
    ''' </summary>
    Private Sub sprEmployer_Advance(sender As Object, e As AdvanceEventArgs) Handles sprEmployer.Advance
        If e.AdvanceNext = True Then
            sprEmployer_Sheet1.Rows.Add(sprEmployer_Sheet1.RowCount, 1)
        End If
    End Sub

    Private Sub sprEmployer_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprEmployer.EditChange
        blnEmplo = True
    End Sub

    ''' <summary>
    ''' Same end-of-grid append as the employer grid.
    ''' </summary>
    Private Sub sprBank_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBank.Advance
        If e.AdvanceNext = True Then
            sprBank_Sheet1.Rows.Add(sprBank_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Marks the bank grid as edited.
    ''' </summary>
    Private Sub sprBank_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprBank.EditChange
        blnBank = True
    End Sub

    ''' <summary>
    ''' Due-date rows are also appended after the last row of the grid.
    ''' </summary>
    Private Sub sprDueDate_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDueDate.Advance
        If e.AdvanceNext = True Then
            sprDueDate_Sheet1.Rows.Add(sprDueDate_Sheet1.RowCount, 1)
        End If
    End Sub


    ''' <summary>
    ''' Marks the due-date grid as edited. The flag stays True until the next form load clears it.
    ''' </summary>
    Private Sub sprDueDate_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprDueDate.EditChange
        blnDueDate = True
    End Sub

End Class
