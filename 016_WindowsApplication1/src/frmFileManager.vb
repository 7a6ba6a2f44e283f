' Keeps a per-assessee list of attached documents in a spreadsheet grid, stores each document as a
' copy under the shared folder's SaveFiles directory, and records its description, name and
' extension in the FileManager table on either the SQL Server or the MySQL connection, chosen by
' blnIsMySql. Grid columns act as a fixed layout: 0 holds the table RowId, 1 the description, 2
' the file name (its Tag keeps the last saved name), 3 a Save/Open button, 4 a delete button and 5
' the extension. Files on disk are named "<AssesseeNo> <FileName><Extension>", so the Save File,
' Open File, rename and delete handlers must all build that same path. A second tab lists any
' folder's files, by default e-Return Ack, and matches each file's leading number to an assessee
' name.
Imports System.IO
Public Class frmFileManager
    Private Sub frmFileManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TextBackColor(Panel1)
        MouseLeaveEvent(btnShow)
        MouseLeaveEvent(btnSaveFile)
        MouseLeaveEvent(btnClose)
        ' The SaveFiles path is shown only when a shared folder is configured; lblFilePath_Click
        ' opens whatever this label holds in Explorer.
        If (strSharedFolderPath <> Nothing) Then
            lblFilePath.Text = strSharedFolderPath.ToString & "\SaveFiles"
        End If
        Me.Text = "TaxPro - File Manager - A.Y. " & strAY & " - " & strAssesseeName & " "
        Dim clsFileManager As clsListItem = New clsListItem
        ' The grid layout is set up before any data is loaded into it.
        clsFileManager.FileManagerItem(sprFileManager_Sheet1)
        ' StrSql is assigned just before LoadData, which takes only the sheet; keep this order so
        ' the query for this assessee and assessment year is in place when the grid is filled.
        StrSql = "Select * from FileManager where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "'"
        clsFileManager.LoadData(sprFileManager_Sheet1)
        Me.BringToFront()
    End Sub

    Private Sub btnSaveFile_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveFile.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSaveFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveFile.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub


    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSaveFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveFile.Click
        ' Any failure in either branch jumps to ErrPart, so the success message is skipped and
        ' rows already written before the failure stay written.
        On Error GoTo ErrPart
        If blnIsMySql = False Then
            ' Only rows up to NonEmptyRowCount are visited, and a row with an empty description
            ' (column 1) is skipped whatever else it holds.
            For k As Int16 = 0 To sprFileManager_Sheet1.NonEmptyRowCount - 1
                If sprFileManager_Sheet1.Cells(k, 1).Text <> "" Then
                    If cnTPIT.State <> ConnectionState.Open Then
                        cnTPIT.Open()
                    End If
                    ' A positive RowId in column 0 means the row already exists in the table and
                    ' is updated; an empty or zero cell gives Val 0 and leads to an insert.
                    If Val(sprFileManager_Sheet1.Cells(k, 0).Value) > 0 Then
                        StrSql = "Update FileManager set Description=@Description,FileName=@FileName,Extension=@Extension where RowId=" & Val(sprFileManager_Sheet1.Cells(k, 0).Value).ToString & ""
                        Dim CmdDocId As New SqlClient.SqlCommand(StrSql, cnTPIT)
                        CmdDocId.Parameters.AddWithValue("@Description", sprFileManager_Sheet1.Cells(k, 1).Text)
                        CmdDocId.Parameters.AddWithValue("@FileName", sprFileManager_Sheet1.Cells(k, 2).Text)
                        CmdDocId.Parameters.AddWithValue("@Extension", sprFileManager_Sheet1.Cells(k, 5).Text)
                        CmdDocId.ExecuteNonQuery()
                    Else
                        ' AssesseeNo is taken from the current assessee, not from the grid, so
                        ' every new row belongs to the assessee the form was opened for.
                        StrSql = "Insert into FileManager (AY,AssesseeNo,Description,FileName,Extension)values(@AY," & intAssesseeNo.ToString & ",@Description,@FileName,@Extension)"
                        Dim cmdSave As New SqlClient.SqlCommand(StrSql, cnTPIT)
                        cmdSave.Parameters.AddWithValue("@AY", strAY.ToString)
                        cmdSave.Parameters.AddWithValue("@Description", sprFileManager_Sheet1.Cells(k, 1).Text)
                        cmdSave.Parameters.AddWithValue("@FileName", sprFileManager_Sheet1.Cells(k, 2).Text)
                        cmdSave.Parameters.AddWithValue("@Extension", sprFileManager_Sheet1.Cells(k, 5).Text)
                        cmdSave.ExecuteNonQuery()
                        cmdSave.Parameters.Clear()
                        ' The same command object is reused to fetch the identity just created;
                        ' writing it into column 0 makes the next save of this row an update
                        ' instead of a second insert.
                        cmdSave.CommandText = "Select @@Identity"
                        sprFileManager_Sheet1.Cells(k, 0).Text = cmdSave.ExecuteScalar
                    End If
                End If
            Next
        Else
            ' Mirrors the SQL Server branch step by step on the MySQL connection; a change to
            ' columns or SQL in one branch has to be made in the other too.
            For k As Int16 = 0 To sprFileManager_Sheet1.NonEmptyRowCount - 1
                If sprFileManager_Sheet1.Cells(k, 1).Text <> "" Then
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    If Val(sprFileManager_Sheet1.Cells(k, 0).Value) > 0 Then
                        StrSql = "Update FileManager set Description=@Description,FileName=@FileName,Extension=@Extension where RowId=" & Val(sprFileManager_Sheet1.Cells(k, 0).Value).ToString & ""
                        Dim CmdDocId As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        CmdDocId.Parameters.AddWithValue("@Description", sprFileManager_Sheet1.Cells(k, 1).Text)
                        CmdDocId.Parameters.AddWithValue("@FileName", sprFileManager_Sheet1.Cells(k, 2).Text)
                        CmdDocId.Parameters.AddWithValue("@Extension", sprFileManager_Sheet1.Cells(k, 5).Text)
                        CmdDocId.ExecuteNonQuery()
                    Else
                        StrSql = "Insert into FileManager (AY,AssesseeNo,Description,FileName,Extension)values(@AY," & intAssesseeNo.ToString & ",@Description,@FileName,@Extension)"
                        Dim cmdSave As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        cmdSave.Parameters.AddWithValue("@AY", strAY.ToString)
                        cmdSave.Parameters.AddWithValue("@Description", sprFileManager_Sheet1.Cells(k, 1).Text)
                        cmdSave.Parameters.AddWithValue("@FileName", sprFileManager_Sheet1.Cells(k, 2).Text)
                        cmdSave.Parameters.AddWithValue("@Extension", sprFileManager_Sheet1.Cells(k, 5).Text)
                        cmdSave.ExecuteNonQuery()
                        cmdSave.Parameters.Clear()
                        cmdSave.CommandText = "Select @@Identity"
                        sprFileManager_Sheet1.Cells(k, 0).Text = cmdSave.ExecuteScalar
                    End If
                End If
            Next
        End If
        ShowMessage("Data Saved Successfully")
        Exit Sub
ErrPart:
        LogError("frmFileManager - btnSaveFile")
        ReportErrors()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub sprFileManager_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprFileManager.Change
        On Error GoTo ErrPart
        Dim k As Int16
        ' Only edits to the file name column (2) are checked and can trigger a rename.
        If e.Column = 2 Then
            For k = 0 To sprFileManager_Sheet1.NonEmptyRowCount - 1
                ' Names are compared trimmed and case-insensitively and blank rows are ignored, so
                ' for example "Form16 " in row 4 against "form16" in row 1 is rejected with the
                ' message "Row No.1", because k is zero-based.
                If e.Row <> k And UCase(sprFileManager_Sheet1.Cells(e.Row, 2).Text).Trim = UCase(sprFileManager_Sheet1.Cells(k, 2).Text).Trim And sprFileManager_Sheet1.Cells(k, 2).Text.Trim <> "" Then
                    ShowErrorMessage("File Name '" & sprFileManager_Sheet1.Cells(e.Row, 2).Text.Trim & "' already exist in Row No." & (k + 1).ToString & " . Please enter Unique File Name.")
                    ' Clearing the cell makes the row fail the Save File name check until a unique
                    ' name is typed.
                    sprFileManager_Sheet1.Cells(e.Row, 2).Text = ""
                    Exit Sub
                End If
            Next
            If blnIsMySql = False Then
                ' A non-empty Tag means the file was saved before under the Tag name, so the file
                ' on disk is renamed from the old name to the new one and the table row follows;
                ' with an empty Tag nothing is renamed or written.
                If sprFileManager_Sheet1.Cells(e.Row, 2).Tag <> "" Then
                    ' RenameFile takes the full old path but only a bare new name, so the file
                    ' stays in SaveFiles; for assessee 42 with Tag "Old" and extension ".pdf", "42
                    ' Old.pdf" becomes "42 New.pdf".
                    My.Computer.FileSystem.RenameFile(strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Tag & sprFileManager_Sheet1.Cells(e.Row, 5).Text, intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & sprFileManager_Sheet1.Cells(e.Row, 5).Text)
                    StrSql = "Update FileManager set FileName=@FileName,Extension=@Extension where RowId=" & Val(sprFileManager_Sheet1.Cells(e.Row, 0).Value).ToString & ""
                    If cnTPIT.State <> ConnectionState.Open Then
                        cnTPIT.Open()
                    End If
                    Dim cmdFile As New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmdFile.Parameters.AddWithValue("@FileName", sprFileManager_Sheet1.Cells(e.Row, 2).Text)
                    cmdFile.Parameters.AddWithValue("@Extension", sprFileManager_Sheet1.Cells(e.Row, 5).Text)
                    cmdFile.ExecuteNonQuery()
                    ' The Tag is moved to the new name only after the file and the row are both
                    ' updated, so a later rename starts from the current name on disk.
                    sprFileManager_Sheet1.Cells(e.Row, 2).Tag = sprFileManager_Sheet1.Cells(e.Row, 2).Text
                    cnTPIT.Close()
                End If
            Else
                If sprFileManager_Sheet1.Cells(e.Row, 2).Tag <> "" Then
                    My.Computer.FileSystem.RenameFile(strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Tag & sprFileManager_Sheet1.Cells(e.Row, 5).Text, intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & sprFileManager_Sheet1.Cells(e.Row, 5).Text)
                    StrSql = "Update FileManager set FileName=@FileName,Extension=@Extension where RowId=" & Val(sprFileManager_Sheet1.Cells(e.Row, 0).Value).ToString & ""
                    If cnTPITMysql.State <> ConnectionState.Open Then
                        cnTPITMysql.Open()
                    End If
                    Dim cmdFile As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmdFile.Parameters.AddWithValue("@FileName", sprFileManager_Sheet1.Cells(e.Row, 2).Text)
                    cmdFile.Parameters.AddWithValue("@Extension", sprFileManager_Sheet1.Cells(e.Row, 5).Text)
                    cmdFile.ExecuteNonQuery()
                    sprFileManager_Sheet1.Cells(e.Row, 2).Tag = sprFileManager_Sheet1.Cells(e.Row, 2).Text
                    cnTPITMysql.Close()
                End If
            End If
        End If
        Exit Sub
ErrPart:
        LogError("frmFileManager - btnSaveFile")
        ReportErrors()

    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' An empty search box shows every row again; otherwise rows are shown only when their file
        ' name contains the text, ignoring case.
        If txtSearch.Text = "" Then
            For i As Int16 = 0 To sprFileManager_Sheet1.NonEmptyRowCount - 1
                sprFileManager_Sheet1.Rows(i).Visible = True
            Next
        Else
            For i As Int16 = 0 To sprFileManager_Sheet1.NonEmptyRowCount - 1
                If UCase(sprFileManager_Sheet1.Cells(i, 2).Text).Contains(UCase(txtSearch.Text)) Then
                    sprFileManager_Sheet1.Rows(i).Visible = True
                Else
                    sprFileManager_Sheet1.Rows(i).Visible = False
                End If
            Next
        End If
    End Sub

    Private Sub PictureBox1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover
        lblMsg.Visible = True
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        lblMsg.Visible = False
    End Sub

    Private Sub sprFileManager_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFileManager.MouseDown
        ' activeSpread records this grid as the one most recently clicked.
        activeSpread = sprFileManager
    End Sub

    Private Sub btnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Dim clsFileManager As clsListItem = New clsListItem
        ' Unlike the load query, this one has no AY condition, so documents from every assessment
        ' year of the assessee are listed.
        StrSql = "Select * from FileManager where AssesseeNo='" & intAssesseeNo.ToString & "'"
        clsFileManager.LoadData(sprFileManager_Sheet1)
    End Sub

    Private Sub lblFilePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFilePath.Click
        ' Explorer is started with the label text as its argument, so clicking opens the SaveFiles
        ' folder shown in the label.
        Shell("EXPLORER.EXE " & lblFilePath.Text, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub sprFileManager_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFileManager.ComboCloseUp
        ' Sending Tab after a combo closes moves the focus to the next cell, so the chosen item is
        ' committed without an extra key press.
        System.Windows.Forms.SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprFileManager_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprFileManager.Advance
        ' Moving forward past the last cell adds a fresh row, so the grid grows as the user types.
        If e.AdvanceNext = True Then
            sprFileManager_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFileManager_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprFileManager.ButtonClicked
        ' No file action can work without a shared folder, so the settings form is opened and the
        ' click is ignored.
        If strSharedFolderPath = "" Then
            ShowMessage("Please select shared folder where want to save all files.")
            frmApplicationSetting.Show()
            frmApplicationSetting.BringToFront()
            Exit Sub
        End If
        If e.Column = 3 Then
            Dim flg As String
            ' A cell that still has no button type is treated as a Save File button, so new rows
            ' start in save mode.
            If sprFileManager_Sheet1.Cells(e.Row, 3).CellType Is Nothing Then
                flg = "Save File"
            Else
                flg = CType(sprFileManager_Sheet1.Cells(e.Row, 3).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text
            End If
            If flg = "Save File" Then

                ' The name must be non-empty and free of dots because the extension is taken from
                ' the chosen file and appended separately; "Form16.pdf" would otherwise turn into
                ' something like "Form16.pdf.pdf".
                If sprFileManager_Sheet1.Cells(e.Row, 2).Text.Trim = "" Or sprFileManager_Sheet1.Cells(e.Row, 2).Text.Contains(".") = True Then
                    ShowMessage("Enter the file Name without '.' after that click here.")
                    Exit Sub
                End If

                Dim fDialog As System.Windows.Forms.OpenFileDialog = New OpenFileDialog
                fDialog.Filter = "All Files (*.*)|*.*"
                fDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                fDialog.Title = "Save File"

                If fDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim ext As String = Path.GetExtension(fDialog.FileName)
                    ' The extension is written to column 5 first, because the existence check and
                    ' every later path for this row read it from there.
                    sprFileManager_Sheet1.Cells(e.Row, 5).Text = ext.ToString

                    If Not Directory.Exists(strSharedFolderPath & "\SaveFiles") Then
                        Directory.CreateDirectory(strSharedFolderPath & "\SaveFiles")
                    End If
                    ' An existing target file is never overwritten; the name is cleared and the
                    ' user has to choose another.
                    If System.IO.File.Exists(strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & sprFileManager_Sheet1.Cells(e.Row, 5).Text) Then
                        ShowErrorMessage("File Name '" & sprFileManager_Sheet1.Cells(e.Row, 2).Text & " 'already exist.")
                        sprFileManager_Sheet1.Cells(e.Row, 2).Text = ""
                        Exit Sub
                    End If

                    ' A PDF whose description is exactly "TDS/TCS Details [26AS File]" is handed
                    ' to TPPDFNew.exe with the source, the target path, the word decrypt and the
                    ' DOB text with its slashes removed, instead of being copied directly.
                    If ext = ".pdf" And sprFileManager_Sheet1.Cells(e.Row, 1).Text.Trim = "TDS/TCS Details [26AS File]" Then
                        ' Shell returns without waiting for the helper to finish, so the button
                        ' below switches to Open File even while the target file is still being
                        ' written.
                        Shell(Application.StartupPath & "\TPPDFNew.exe """ & fDialog.FileName & """ """ & strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & ext & """ decrypt """ & frmAssesseeIndex.txtDOB.Text.Replace("/", "") & """ 10100000 """, AppWinStyle.MinimizedFocus)

                    ElseIf sprFileManager_Sheet1.Cells(e.Row, 1).Text.Contains("154") = True Then

                        Shell(Application.StartupPath & "\TPPDFNew.exe """ & fDialog.FileName & """ """ & strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & ext & """ decrypt """ & frmAssesseeIndex.txtDOB.Text.Replace("/", "") & """ 10100000 """, AppWinStyle.MinimizedFocus)

                    Else
                        ' Every other file is copied unchanged; the original at the chosen
                        ' location is left in place.
                        File.Copy(fDialog.FileName, strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & ext)
                    End If
                    ' Turning column 3 into an Open File button is what sets the mode read from
                    ' the button text on the next click; the table row itself is written only by
                    ' Save.
                    Dim btn As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                    btn.Text = "Open File"
                    sprFileManager_Sheet1.Cells(e.Row, 3).CellType = btn
                End If

            ElseIf flg = "Open File" Then
                ' Open File starts the stored copy with its associated program, using the current
                ' name and extension from columns 2 and 5.
                System.Diagnostics.Process.Start(strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & sprFileManager_Sheet1.Cells(e.Row, 5).Text)
            End If

        ElseIf e.Column = 4 Then
            ' Rows without a file name have no file and are taken out of the grid only; otherwise
            ' the stored file and the table row for the RowId in column 0 are deleted first.
            If sprFileManager_Sheet1.Cells(e.Row, 2).Text <> "" Then
                File.Delete(strSharedFolderPath & "\SaveFiles\" & intAssesseeNo.ToString & " " & sprFileManager_Sheet1.Cells(e.Row, 2).Text & sprFileManager_Sheet1.Cells(e.Row, 5).Text)
                StrSql = "Delete from FileManager where RowId=" & Val(sprFileManager_Sheet1.Cells(e.Row, 0).Value).ToString & ""
                RunSql(StrSql)
            End If
            ' The grid row is removed whether or not anything was deleted on disk or in the table.
            sprFileManager_Sheet1.RemoveRows(e.Row, 1)
        End If
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        Select Case TabControl1.SelectedIndex
            ' Only the second tab (index 1) does work here: it lists the e-Return Ack folder under
            ' the shared folder and fills in assessee names.
            Case 1
                TextBackColor(TabPage3)
                txtStartupPath.Text = strSharedFolderPath & "\e-Return Ack"
                LoadDirectoryFile()
                Dim fName() As String
                StrSql = "Select AssesseeName,AssesseeNo from AssesseeInfo"
                ' All assessees are read once into a DataTable, and each file is then matched in
                ' memory with Select rather than with a query per file.
                Dim tbl As DataTable = GetTable(StrSql)
                Dim afters() As DataRow
                For i As Integer = 0 To sprfilebrowse_Sheet1.NonEmptyRowCount - 1
                    ' The name is split on spaces and the first piece is used as an assessee
                    ' number only when it is numeric; for "42 ack.pdf" the piece "42" finds
                    ' AssesseeNo=42 and its name goes into column 0.
                    fName = sprfilebrowse_Sheet1.Cells(i, 1).Text.Split(" ")
                    If IsNumeric(fName(0)) Then
                        afters = tbl.Select("AssesseeNo=" & fName(0))
                        ' Files whose number matches no assessee keep an empty name column.
                        If afters.Count > 0 Then
                            sprfilebrowse_Sheet1.Cells(i, 0).Text = afters(0)("AssesseeName").ToString
                        End If
                    End If
                Next
        End Select
    End Sub

    Private Sub btnbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbrowse.Click
        Dim fileDialog As FolderBrowserDialog = New FolderBrowserDialog()
        If (fileDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtStartupPath.Text = fileDialog.SelectedPath
        End If
        ' The list is reloaded even if the dialog is cancelled, so it then shows the folder
        ' already in the text box.
        LoadDirectoryFile()
    End Sub
    Private Sub LoadDirectoryFile()
        ' Clearing the rows first means an empty path leaves an empty grid.
        sprfilebrowse_Sheet1.RowCount = 0
        If txtStartupPath.Text <> "" Then
            Dim files As String() = Directory.GetFiles(txtStartupPath.Text)
            Dim k As Integer = 0
            ' One row more than the number of files is made, leaving a blank row after the list.
            sprfilebrowse_Sheet1.RowCount = files.Count + 1
            For Each filePath In files
                ' Only the part after the last backslash is kept, and the open and delete buttons
                ' rebuild the full path from the text box and this name.
                Dim fileName As String = filePath.Substring(filePath.LastIndexOf("\") + 1)
                sprfilebrowse_Sheet1.Cells(k, 1).Text = fileName
                k = k + 1
            Next
        End If
    End Sub

    Private Sub PicAssesseeSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAssesseeSerach.Click
        For i As Int16 = 0 To sprfilebrowse_Sheet1.NonEmptyRowCount - 1
            ' A row stays visible if either the assessee name or the file name contains the search
            ' text, ignoring case; an empty search text matches every row.
            If UCase(sprfilebrowse_Sheet1.Cells(i, 0).Text).Contains(UCase(txtFileSearch.Text)) Or UCase(sprfilebrowse_Sheet1.Cells(i, 1).Text).Contains(UCase(txtFileSearch.Text)) Then
                sprfilebrowse_Sheet1.Rows(i).Visible = True
            Else
                sprfilebrowse_Sheet1.Rows(i).Visible = False
            End If
        Next
    End Sub

    Private Sub sprfilebrowse_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprfilebrowse.ButtonClicked
        If e.Column = 2 Then
            ' The file is opened only if it still exists at the path built from the current folder
            ' box, so a folder changed without reloading opens nothing.
            If System.IO.File.Exists(txtStartupPath.Text & "\" & sprfilebrowse_Sheet1.Cells(e.Row, 1).Text) Then
                System.Diagnostics.Process.Start(txtStartupPath.Text & "\" & sprfilebrowse_Sheet1.Cells(e.Row, 1).Text)
            End If
        ElseIf e.Column = 3 Then
            If System.IO.File.Exists(txtStartupPath.Text & "\" & sprfilebrowse_Sheet1.Cells(e.Row, 1).Text) Then
                ' Deletion needs a Yes in the confirmation, and the grid row is removed only after
                ' the file is deleted.
                If ShowDialogMSG("Are you sure want to Delete file " & sprfilebrowse_Sheet1.Cells(e.Row, 1).Text) = DialogResult.Yes Then
                    My.Computer.FileSystem.DeleteFile(txtStartupPath.Text & "\" & sprfilebrowse_Sheet1.Cells(e.Row, 1).Text)
                    sprfilebrowse_Sheet1.Rows(e.Row).Remove()
                End If
            End If
        End If
    End Sub

    Private Sub txtFileSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtFileSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same filter as clicking the search picture, which ignores both of its
            ' arguments.
            PicAssesseeSerach_Click(Nothing, Nothing)
        End If
    End Sub


End Class
