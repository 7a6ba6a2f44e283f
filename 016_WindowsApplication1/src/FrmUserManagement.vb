' Maintains application users, the module permissions for each user level, the groups assigned to
' each user, and two stored passwords, one for assessee deletion and one for assessee locking.
' Each grid is filled from its table on load or selection. Saving deletes the matching rows and
' re-inserts the grid contents through UpdateDataSet, using a SELECT as the update command.
' CheckPassword sets the caption of chkSetPwd and chkLockPwd, and the two password buttons branch
' on that caption text. strUserName carries the user picked through a grid button into group
' loading, saving and deletion, and activeSpread tells the context-menu delete which grid to act
' on.
Imports FarPoint.Win.Spread.CellType
Public Class FrmUserManagement
    ''' <summary>
    ''' Set only in sprUserManagement_ButtonClicked, from column 0 of the clicked row.
    ''' LoadGroupDetails, btnGroupOK_Click and DeleteRowToolStripMenuItem_Click all key their
    ''' UserGroup queries on it.
    ''' </summary>
    Dim strUserName As String = ""

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal. For example,
    ''' it's becomes it''s. Every query in this form that embeds typed text passes through here.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' The options form is shown again whenever this form closes, whether by btnClose or by the
    ''' window's close box.
    ''' </summary>
    Private Sub FrmUserManagement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmOptions.Visible = True
    End Sub
    ''' <summary>
    ''' Buttons are first put in their leave state. LoadCombobox fills the level lists before
    ''' LoadUserDetails writes level text into the user grid. CheckPassword runs last and sets the
    ''' captions that the password buttons later test.
    ''' </summary>
    Private Sub FrmUserManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MouseLeaveEvent(btnNewLevel)
        MouseLeaveEvent(btnOk)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnDelete)
        MouseLeaveEvent(btnPwdOk)
        MouseLeaveEvent(btnGroupOK)
        MouseLeaveEvent(btnPwdLock)
        TextBackColor(Panel1)
        TextBackColor(grbGroup)
        LoadCombobox()
        LoadUserDetails()
        CheckPassword()
    End Sub
    ''' <summary>
    ''' Each table is treated as holding at most one password row. A count that converts to "0"
    ''' selects "set" mode, which shows only the old-password field, labelled Enter Password. Any
    ''' other count selects "change" mode, which also shows the new-password field.
    ''' </summary>
    Private Sub CheckPassword()
        Dim strPassword As String
        StrSql = "Select count(assPwd) from AssesseeDelPwd"
        strPassword = GetSqlvalue(StrSql, Nothing).ToString
        ' The caption strings assigned here are compared literally in btnPwdOk_Click and
        ' btnPwdLock_Click. Changing the wording in one place without the other leaves the button
        ' doing nothing.
        If strPassword <> "0" Then
            lblNewPwd.Visible = True
            txtNewPwd.Visible = True
            chkSetPwd.Text = "Change Assessee Deletion Password"
            lblOldPwd.Text = "Old Password"
        Else
            chkSetPwd.Text = "Set Assessee Deletion Password"
            lblOldPwd.Text = "Enter Password"
            lblOldPwd.Visible = True
            txtOldPwd.Visible = True
        End If

        StrSql = "Select count(LockPwd) from LockAssPwd"
        strPassword = GetSqlvalue(StrSql, Nothing).ToString
        If strPassword <> "0" Then
            lblNewPwdLock.Visible = True
            txtNewPwdLock.Visible = True
            chkLockPwd.Text = "Change Assessee Locking / Unlocking Password."
            lblOldPwdLock.Text = "Old Password"
        Else
            chkLockPwd.Text = "Set Assessee Locking / Unlocking Password."
            lblOldPwdLock.Text = "Enter Password"
            lblOldPwdLock.Visible = True
            txtOldPwdLock.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' In change mode, the stored value from the first row is compared with the typed old password,
    ''' both trimmed. On a match, the UPDATE has no WHERE clause, so it rewrites every row with the
    ''' trimmed new password. In set mode, the text from txtOldPwd is inserted as the first
    ''' password. CheckPassword is not called again, so the caption and mode stay as they are until
    ''' the form is reloaded.
    ''' </summary>
    Private Sub btnPwdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPwdOk.Click
        Dim strOldPasswordorig As String
        If chkSetPwd.Text = "Change Assessee Deletion Password" Then
            StrSql = "Select assPwd from AssesseeDelPwd"
            strOldPasswordorig = GetSqlvalue(StrSql, Nothing).ToString
            If Trim(strOldPasswordorig) = Trim(txtOldPwd.Text) Then
                StrSql = "Update AssesseeDelPwd SET assPwd='" & SqlText(Trim(txtNewPwd.Text)) & "'"
                RunSql(StrSql)
                ShowMessage("Password Changed Successfully.!")
                txtOldPwd.Text = ""
                txtNewPwd.Text = ""
            Else
                ' When the stored password does not match and the typed text equals this fixed
                ' literal, compared untrimmed, all rows are deleted. Once deleted, CheckPassword
                ' on the next load shows set mode.
                If txtOldPwd.Text = "<MASTER_PASSWORD>" Then
                    StrSql = "delete from AssesseeDelPwd"
                    RunSql(StrSql)
                    ShowMessage("Password Deleted Successfully.!")
                Else
                    If strOldPasswordorig <> txtOldPwd.Text Then
                        ShowMessage("Old Password does not matched.!")
                        Exit Sub
                    End If
                End If
            End If
        ElseIf chkSetPwd.Text = "Set Assessee Deletion Password" Then
            If txtOldPwd.Text = "" Then
                ShowMessage("Please Enter Password")
            Else
                ' In set mode only txtOldPwd is visible, so the new password is read from it.
                ' After a successful insert the whole deletion-password group box is hidden.
                StrSql = "insert into AssesseeDelPwd(assPwd)values('" & SqlText(Trim(txtOldPwd.Text)) & "')"
                RunSql(StrSql)
                ShowMessage("Password Saved Successfully.!")
                grbAssesseeDeletion.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Both password boxes accept input only while the checkbox is ticked. The same holds for the
    ''' locking pair in chkLockPwd_CheckedChanged.
    ''' </summary>
    Private Sub chkSetPwd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSetPwd.CheckedChanged
        If chkSetPwd.Checked = True Then
            txtOldPwd.Enabled = True
            txtNewPwd.Enabled = True
        Else
            txtOldPwd.Enabled = False
            txtNewPwd.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Clears the permission data from column 1 onward and keeps the module names in column 0, so a
    ''' new level starts with blank permissions.
    ''' </summary>
    Private Sub btnNewLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewLevel.Click
        Dim strLblName As String
        sprPermission_Sheet1.ClearRange(0, 1, sprPermission_Sheet1.NonEmptyRowCount, sprPermission_Sheet1.NonEmptyColumnCount, True)
        strLblName = InputBox("Enter Label Name.", "TaxPro IT User Management")
        If strLblName <> "" Then
            ' Contains is a substring test against the current combo text, not against the list
            ' items. With "Admin" selected, entering "Adm" is reported as existing, while "Clerk"
            ' is accepted even if it is another item. On a duplicate, the current level's
            ' permissions are reloaded into the grid.
            If cboUserLevel.Text.Contains(strLblName) Then
                ShowMessage("User Level " & "'" & strLblName & " '" & "Already exist")
                cboUserLevel_SelectedIndexChanged(sender, e)
                Exit Sub
            Else
                ' A new level exists only as combo text until btnOk_Click saves rows for it.
                cboUserLevel.Text = strLblName
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes every UserPermission row for the level, then selects by the same level to get a
    ''' table with the right columns. One row per non-empty grid row is added: module from column 0,
    ''' permission from column 1. UpdateDataSet receives the select text in StrSql, so StrSql must
    ''' not be reassigned between the GetTable call and the UpdateDataSet call.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim dtUsermgmt As New DataTable
        Dim drUsermgmt As DataRow
        StrSql = "Delete  From UserPermission where UserLevel='" & SqlText(cboUserLevel.Text) & "'"
        RunSql(StrSql)
        StrSql = "Select * From UserPermission where UserLevel='" & SqlText(cboUserLevel.Text) & "'"
        dtUsermgmt = GetTable(StrSql)
        For CntRow As Integer = 0 To sprPermission_Sheet1.NonEmptyRowCount - 1
            If dtUsermgmt.Rows.Count > CntRow Then
                drUsermgmt = dtUsermgmt.Rows(0)
            Else
                drUsermgmt = dtUsermgmt.NewRow
            End If
            drUsermgmt("UserLevel") = cboUserLevel.Text
            drUsermgmt("ModuleName") = sprPermission_Sheet1.Cells(CntRow, 0).Text
            drUsermgmt("Permission") = sprPermission_Sheet1.Cells(CntRow, 1).Text

            If dtUsermgmt.Rows.Count > CntRow Then
            Else
                dtUsermgmt.Rows.Add(drUsermgmt)
            End If
        Next
        UpdateDataSet(StrSql, dtUsermgmt)
        ShowMessage("Data Saved Successfully")
        ' LoadCombobox refills the items and may set the text to "Admin", so the saved level is
        ' written back from the first table row afterwards.
        LoadCombobox()
        If cboUserLevel.Items.Count > 0 Then
            cboUserLevel.Text = IIf(IsDBNull(dtUsermgmt.Rows(0).Item("UserLevel")), "", dtUsermgmt.Rows(0).Item("UserLevel"))
        End If
    End Sub
    ''' <summary>
    ''' Distinct levels feed both the level combo and the drop-down in column 2 of the user grid.
    ''' Because levels come only from saved permission rows, "Admin" is offered as text when none
    ''' exist yet.
    ''' </summary>
    Private Sub LoadCombobox()
        StrSql = "select  Distinct (UserLevel) from UserPermission "
        Combofill(StrSql, cboUserLevel, "UserPermission", "UserLevel", "UserLevel")
        If cboUserLevel.Items.Count = 0 Then
            cboUserLevel.Text = "Admin"
        End If

        StrSql = "select  Distinct (UserLevel) from UserPermission "
        SprComboFill(sprUserManagement_Sheet1, 2, StrSql)

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads module and permission pairs for the chosen level into the permission grid from row 0
    ''' downward. Nothing is written when the level has no rows. btnNewLevel_Click also calls this
    ''' directly to restore the grid after a rejected name.
    ''' </summary>
    Private Sub cboUserLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUserLevel.SelectedIndexChanged
        Dim dtUsrMgmt As New DataTable

        StrSql = "Select * From UserPermission where UserLevel='" & SqlText(cboUserLevel.Text) & "'"
        dtUsrMgmt = GetTable(StrSql)
        If dtUsrMgmt.Rows.Count > 0 Then
            For CntRow As Integer = 0 To dtUsrMgmt.Rows.Count - 1
                sprPermission_Sheet1.Cells(CntRow, 0).Text = dtUsrMgmt.Rows(CntRow).Item("ModuleName").ToString
                sprPermission_Sheet1.Cells(CntRow, 1).Text = dtUsrMgmt.Rows(CntRow).Item("Permission").ToString
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each button's hover and leave events go to the shared MouseHoverEvent and MouseLeaveEvent
    ''' helpers. Load calls MouseLeaveEvent once per button so all start in the leave state.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnNewLevel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewLevel.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnNewLevel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewLevel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnOk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnOk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Removes every permission row for the level. It then blanks column 1 of grid rows 0 to 4,
    ''' keeping module names, and reloads both level lists so the deleted level disappears.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        StrSql = "Delete From UserPermission where UserLevel='" & SqlText(cboUserLevel.Text) & "'"
        RunSql(StrSql)
        For RowCnt As Integer = 0 To 4
            sprPermission_Sheet1.Cells(RowCnt, 1).Text = ""
        Next
        LoadCombobox()
    End Sub
    Private Sub btnDelete_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnDelete_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Every non-empty row must have all four cells filled before the database is touched. The
    ''' first blank cell stops the save, and its message gives the row 1-based: a missing password
    ''' at index 2 reports "Row No.3".
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim drUserMgnt As DataRow
        Dim dtUserMgnt As DataTable
        For RowCnt As Integer = 0 To sprUserManagement_Sheet1.NonEmptyRowCount - 1
            If sprUserManagement_Sheet1.Cells(RowCnt, 0).Text = "" Then
                ShowMessage("Enter User Name in Row No." & RowCnt + 1 & "  after that again click on Save button")
                Exit Sub
            End If
            If sprUserManagement_Sheet1.Cells(RowCnt, 1).Text = "" Then
                ShowMessage("Enter Password in Row No." & RowCnt + 1 & "  after that again click on Save button")
                Exit Sub
            End If
            If sprUserManagement_Sheet1.Cells(RowCnt, 2).Text = "" Then
                ShowMessage("Enter User Level in Row No." & RowCnt + 1 & "  after that again click on Save button")
                Exit Sub
            End If
            If sprUserManagement_Sheet1.Cells(RowCnt, 3).Text = "" Then
                ShowMessage("Enter User Status in Row No." & RowCnt + 1 & "  after that again click on Save button")
                Exit Sub
            End If
        Next

        ' This removes every user, not only the edited ones, which is why validation must finish
        ' first. The grid is then the complete user list, re-inserted row by row.
        StrSql = "Delete From UserManagement"
        RunSql(StrSql)
        StrSql = "Select * From UserManagement"
        dtUserMgnt = GetTable(StrSql)
        For RowCnt As Integer = 0 To sprUserManagement_Sheet1.NonEmptyRowCount - 1
            drUserMgnt = dtUserMgnt.NewRow

            drUserMgnt("UserName") = sprUserManagement_Sheet1.Cells(RowCnt, 0).Text
            drUserMgnt("Password") = sprUserManagement_Sheet1.Cells(RowCnt, 1).Text
            drUserMgnt("UserLevel") = sprUserManagement_Sheet1.Cells(RowCnt, 2).Text
            drUserMgnt("UserStatus") = sprUserManagement_Sheet1.Cells(RowCnt, 3).Text

            dtUserMgnt.Rows.Add(drUserMgnt)

        Next
        UpdateDataSet(StrSql, dtUserMgnt)
        ShowMessage("Data Saved Successfully.")
    End Sub
    ''' <summary>
    ''' Copies each UserManagement record into the grid in columns name, password, level and status,
    ''' turning DBNull into an empty string.
    ''' </summary>
    Private Sub LoadUserDetails()
        Dim dtUsers As New DataTable
        StrSql = "Select * From UserManagement"
        dtUsers = GetTable(StrSql)
        If dtUsers.Rows.Count > 0 Then
            For CntRow As Integer = 0 To dtUsers.Rows.Count - 1
                ' Grows the sheet one row at a time so the target row exists. With 3 sheet rows,
                ' the fourth record has CntRow 3, 3+1 > 3 is true, and RowCount becomes 4.
                If CntRow + 1 > sprUserManagement_Sheet1.RowCount Then
                    sprUserManagement_Sheet1.RowCount += 1
                End If
                sprUserManagement_Sheet1.Cells(CntRow, 0).Text = IIf(IsDBNull(dtUsers.Rows(CntRow).Item("UserName")), "", dtUsers.Rows(CntRow).Item("UserName"))
                sprUserManagement_Sheet1.Cells(CntRow, 1).Text = IIf(IsDBNull(dtUsers.Rows(CntRow).Item("Password")), "", dtUsers.Rows(CntRow).Item("Password"))
                sprUserManagement_Sheet1.Cells(CntRow, 2).Text = IIf(IsDBNull(dtUsers.Rows(CntRow).Item("UserLevel")), "", dtUsers.Rows(CntRow).Item("UserLevel"))
                sprUserManagement_Sheet1.Cells(CntRow, 3).Text = IIf(IsDBNull(dtUsers.Rows(CntRow).Item("UserStatus")), "", dtUsers.Rows(CntRow).Item("UserStatus"))
            Next
        End If
    End Sub
    ''' <summary>
    ''' When navigation advances forward past the grid's edge, a blank row is appended so entry can
    ''' continue. sprGroup_Advance does the same for the group grid.
    ''' </summary>
    Private Sub sprUserManagement_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUserManagement.Advance
        If e.AdvanceNext = True Then
            sprUserManagement_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Removes rows from whichever grid was last clicked, as recorded by the MouseDown handlers.
    ''' For the user grid it also deletes UserGroup rows for strUserName. The UserManagement table
    ''' itself changes only on the next btnSave_Click.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        DeleteRows(activeSpread)
        If activeSpread.Name = "sprUserManagement" Then
            StrSql = "Delete From UserGroup where UserName='" & SqlText(strUserName) & "'"
            RunSql(StrSql)
        End If
    End Sub
    ''' <summary>
    ''' Counts how many non-empty rows hold the name just typed in column 0, including the edited
    ''' row itself. With names a, b, a and row 2 edited, the count is 2, so the message shows and
    ''' row 2's name is cleared.
    ''' </summary>
    Private Sub sprUserManagement_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprUserManagement.Change
        Dim sngDuplicate As Short = 0
        Dim strStudExpCode As String
        If e.Column = 0 Then
            strStudExpCode = sprUserManagement_Sheet1.Cells(e.Row, 0).Text
            For RowCnt As Integer = 0 To sprUserManagement_Sheet1.NonEmptyRowCount - 1
                If sprUserManagement_Sheet1.Cells(RowCnt, 0).Text = strStudExpCode Then
                    sngDuplicate += 1
                End If
            Next
            If sngDuplicate = 2 Then
                ShowMessage("User Name" & "'" & strStudExpCode & " '" & "Already exist")
                sprUserManagement_Sheet1.Cells(e.Row, 0).Text = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' After a drop-down closes, a Tab keystroke is sent so focus moves to the next cell without
    ''' another key press.
    ''' </summary>
    Private Sub sprUserManagement_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUserManagement.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub sprUserManagement_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprUserManagement.MouseDown
        activeSpread = sprUserManagement
    End Sub

    ''' <summary>
    ''' Closing a permission drop-down moves to column 1 of the next row, so permissions can be
    ''' chosen down the list.
    ''' </summary>
    Private Sub sprPermission_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPermission.ComboCloseUp
        sprPermission_Sheet1.SetActiveCell(sprPermission_Sheet1.ActiveRowIndex + 1, 1)
    End Sub
    ''' <summary>
    ''' A button cell opens the group panel for that row's user and requires a non-blank name.
    ''' Column 0 of the group grid gets a drop-down of distinct col1 values from Master rows
    ''' described as 'group'. The user's saved groups are loaded last.
    ''' </summary>
    Private Sub sprUserManagement_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUserManagement.ButtonClicked
        If Trim(sprUserManagement_Sheet1.Cells(e.Row, 0).Text) <> "" Then
            strUserName = sprUserManagement_Sheet1.Cells(e.Row, 0).Text
            ' The group panel is positioned and sized over the form and brought to the front,
            ' covering the other controls while it is open.
            grbGroup.Location = New Point(3, 9)
            grbGroup.Size = New Point(720, 510)
            grbGroup.BringToFront()
            grbGroup.Visible = True
            grbGroup.Text = "Assign Group for User Name -" & sprUserManagement_Sheet1.Cells(e.Row, 0).Text
            StrSql = "select distinct col1 from Master where Description='group' order by col1"
            SprComboFill(sprGroup_Sheet1, 0, StrSql)
            LoadGroupDetails()
        Else
            ShowMessage("Enter UserName First.")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Clears the whole group sheet first, so groups from the previously opened user do not remain.
    ''' It then lists this user's GroupName values, growing rows as LoadUserDetails does.
    ''' </summary>
    Private Sub LoadGroupDetails()
        sprGroup_Sheet1.ClearRange(0, 0, sprGroup_Sheet1.RowCount, sprGroup_Sheet1.ColumnCount, True)
        Dim dtUserGroup As New DataTable
        StrSql = "Select * From UserGroup where UserName='" & SqlText(strUserName) & "'"
        dtUserGroup = GetTable(StrSql)
        For RowCnt As Integer = 0 To dtUserGroup.Rows.Count - 1
            If RowCnt + 1 > sprGroup_Sheet1.RowCount Then
                sprGroup_Sheet1.RowCount += 1
            End If
            sprGroup_Sheet1.Cells(RowCnt, 0).Text = IIf(IsDBNull(dtUserGroup.Rows(RowCnt).Item("GroupName")), "", dtUserGroup.Rows(RowCnt).Item("GroupName").ToString)
        Next
    End Sub
    ''' <summary>
    ''' Uses the same delete-then-reinsert pattern as btnOk_Click, keyed on strUserName. One
    ''' UserGroup row is written per non-empty group grid row, then the panel is hidden.
    ''' </summary>
    Private Sub btnGroupOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGroupOK.Click
        Dim dtUserGroup As New DataTable
        Dim drUserGroup As DataRow
        StrSql = "Delete From UserGroup where UserName='" & SqlText(strUserName) & "'"
        RunSql(StrSql)
        StrSql = "Select * From UserGroup where UserName='" & SqlText(strUserName) & "'"
        dtUserGroup = GetTable(StrSql)
        For CntRow As Integer = 0 To sprGroup_Sheet1.NonEmptyRowCount - 1
            drUserGroup = dtUserGroup.NewRow
            drUserGroup("UserName") = strUserName
            drUserGroup("GroupName") = sprGroup_Sheet1.Cells(CntRow, 0).Text
            dtUserGroup.Rows.Add(drUserGroup)
        Next
        UpdateDataSet(StrSql, dtUserGroup)
        grbGroup.Visible = False
    End Sub
    Private Sub sprGroup_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGroup.Advance
        If e.AdvanceNext = True Then
            sprGroup_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Records the group grid as the target for the context-menu Delete Row command.
    ''' </summary>
    Private Sub sprGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGroup.MouseDown
        activeSpread = sprGroup
    End Sub

    Private Sub chkLockPwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkLockPwd.CheckedChanged
        If chkLockPwd.Checked = True Then
            txtOldPwdLock.Enabled = True
            txtNewPwdLock.Enabled = True
        Else
            txtOldPwdLock.Enabled = False
            txtNewPwdLock.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnPwdOk_Click against LockAssPwd. The mode comes from chkLockPwd's caption,
    ''' including its trailing period, which must match what CheckPassword assigns. The fixed
    ''' literal deletes the lock password, and a successful set hides grbLock.
    ''' </summary>
    Private Sub btnPwdLock_Click(sender As Object, e As EventArgs) Handles btnPwdLock.Click
        Dim strOldPasswordorig As String
        If chkLockPwd.Text = "Change Assessee Locking / Unlocking Password." Then
            StrSql = "Select LockPwd from LockAssPwd"
            strOldPasswordorig = GetSqlvalue(StrSql, Nothing).ToString
            If Trim(strOldPasswordorig) = Trim(txtOldPwdLock.Text) Then
                StrSql = "Update LockAssPwd SET LockPwd='" & SqlText(Trim(txtNewPwdLock.Text)) & "'"
                RunSql(StrSql)
                ShowMessage("Assessee Locking / Unlocking Password Changed Successfully.!")
                txtOldPwdLock.Text = ""
                txtNewPwdLock.Text = ""
            Else
                If txtOldPwdLock.Text = "<MASTER_PASSWORD>" Then
                    StrSql = "delete from LockAssPwd"
                    RunSql(StrSql)
                    ShowMessage("Assessee Locking / Unlocking Password Deleted Successfully.!")
                Else
                    If strOldPasswordorig <> txtOldPwdLock.Text Then
                        ShowMessage("Old Assessee Locking / Unlocking Password does not matched.!")
                        Exit Sub
                    End If
                End If
            End If
        ElseIf chkLockPwd.Text = "Set Assessee Locking / Unlocking Password." Then
            If txtOldPwdLock.Text = "" Then
                ShowMessage("Please Enter Password")
            Else
                StrSql = "insert into LockAssPwd(LockPwd)values('" & SqlText(Trim(txtOldPwdLock.Text)) & "')"
                RunSql(StrSql)
                ShowMessage("Assessee Locking / Unlocking Password Saved Successfully.!")
                grbLock.Visible = False
            End If
        End If
    End Sub
End Class
