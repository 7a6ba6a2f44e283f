' Fills and edits the master-data grids on this form. LoadMasterData reads the category picked by
' the checked option button (auditor, bank, city, due date, employer, group or ward) from the
' Master or EmployerDetails table and writes it into the matching spread sheet. Mouse-down
' handlers store the clicked spread in activeSpread, and the Delete-key handlers and print menu
' items act on that spread, so a grid has to be clicked before Delete or Print reaches it. Edit
' and delete handlers raise per-category flags such as blnAuditor and blnWard. Group renames are
' written straight to AssesseeInfo.
Imports System.Data.SqlClient
Imports WindowsApplication1.BriteRexMain
Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads only the category whose option button is checked, each from its own query. Auditor,
    ''' city, due date, employer, group and ward go through Connect.GetTable. Bank reads rows with a
    ''' data reader on whichever database is active. The other sheets are left as they are, except
    ''' that every sheet is recolored at the end.
    ''' </summary>
    Private Sub LoadMasterData()
        ' Any runtime error in any branch jumps to L1, where it is logged and reported, and the
        ' Sub then exits. The rest of that branch and the recoloring are skipped.
        On Error GoTo L1

        Dim i, Height As Integer
        Dim mySqDataReader As SqlDataReader
        Dim sqlServerCommand As SqlCommand
        Dim myoleDBdataR As MySql.Data.MySqlClient.MySqlDataReader
        Dim mySqlCommand As MySql.Data.MySqlClient.MySqlCommand
        Dim dtMaster As New DataTable

        ' Auditor rows are read with select *, and each column is then picked by name, so the
        ' database column order does not matter.
        If rdoAuditor.Checked Then
            StrSql = "select * from Master where Description='Auditor'"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            Height = 0
            If dtMaster.Rows.Count > 0 Then
                For i = 0 To dtMaster.Rows.Count - 1
                    ' Inserts a row at index i once i reaches the last sheet row, which leaves one
                    ' blank row after the data. Example: on a 1-row sheet with 2 records, i=0
                    ' inserts (2 rows), i=1 inserts (3 rows), and row 2 stays empty.
                    If sprAuditorDetails_Sheet1.RowCount - 1 <= i Then
                        sprAuditorDetails_Sheet1.Rows.Add(i, 1)
                    End If
                    ' Cell columns do not follow the ColN numbering: column 1 shows Col5, column 2
                    ' shows Col4, and columns 8 and 9 show Col22 and Col21. Any save code has to
                    ' read the cells back using this same mapping.
                    sprAuditorDetails_Sheet1.Cells(i, 0).Text = dtMaster.Rows(i)("RowID").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 1).Text = dtMaster.Rows(i)("Col5").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 2).Text = dtMaster.Rows(i)("Col4").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 3).Text = dtMaster.Rows(i)("Col1").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 4).Text = dtMaster.Rows(i)("Col2").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 5).Text = dtMaster.Rows(i)("Col3").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 6).Text = dtMaster.Rows(i)("Col6").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 7).Text = dtMaster.Rows(i)("Col7").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 8).Text = dtMaster.Rows(i)("Col22").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 9).Text = dtMaster.Rows(i)("Col21").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 10).Text = dtMaster.Rows(i)("Col8").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 11).Text = dtMaster.Rows(i)("Col9").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 12).Text = dtMaster.Rows(i)("Col10").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 13).Text = dtMaster.Rows(i)("Col11").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 14).Text = dtMaster.Rows(i)("Col12").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 15).Text = dtMaster.Rows(i)("Col13").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 16).Text = dtMaster.Rows(i)("Col14").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 17).Text = dtMaster.Rows(i)("Col15").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 18).Text = dtMaster.Rows(i)("Col16").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 19).Text = dtMaster.Rows(i)("col18").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 20).Text = dtMaster.Rows(i)("col19").ToString
                    sprAuditorDetails_Sheet1.Cells(i, 21).Text = dtMaster.Rows(i)("col20").ToString

                    ' Each row is sized to the height the spread prefers for its content, so
                    ' wrapped multi-line text is fully visible.
                    Height = sprAuditorDetails_Sheet1.Rows(i).GetPreferredHeight()
                    sprAuditorDetails_Sheet1.Rows(i).Height = Height
                Next i
            End If
        ElseIf rdoBank.Checked Then
            ' Bank rows come back ordered by Col1 and are read one at a time from a data reader,
            ' not from a DataTable.
            StrSql = "select RowID,Col1,Col2,Col3,Col4,Col5,Col6 from Master where Description='Bank' order by Col1"
            ' blnIsMySql selects the provider. The SQL Server path uses cnTPIT and the MySQL path
            ' uses cnTPITMysql, and both fill the same seven cells per record.
            If blnIsMySql = False Then
                ' The connection is opened first because ExecuteReader needs an open connection on
                ' the command.
                Connect.OpenConnection()
                sqlServerCommand = New SqlCommand(StrSql, cnTPIT)
                mySqDataReader = sqlServerCommand.ExecuteReader()
                If mySqDataReader.HasRows Then
                    While mySqDataReader.Read()
                        ' i has not been used yet in this branch, so it starts at 0. The sheet
                        ' grows by one row only when the next record would go past the last
                        ' existing row.
                        If i > sprBank_Sheet1.RowCount - 1 Then
                            sprBank_Sheet1.RowCount += 1
                        End If
                        sprBank_Sheet1.Cells(i, 0).Text = mySqDataReader("RowID").ToString
                        sprBank_Sheet1.Cells(i, 1).Text = mySqDataReader("col1").ToString
                        sprBank_Sheet1.Cells(i, 2).Text = mySqDataReader("col2").ToString
                        sprBank_Sheet1.Cells(i, 3).Text = mySqDataReader("col3").ToString
                        sprBank_Sheet1.Cells(i, 4).Text = mySqDataReader("col4").ToString
                        sprBank_Sheet1.Cells(i, 5).Text = mySqDataReader("col5").ToString
                        sprBank_Sheet1.Cells(i, 6).Text = mySqDataReader("col6").ToString
                        i += 1
                    End While
                End If
                ' The reader is closed so the shared connection can run other commands later.
                mySqDataReader.Close()
            Else
                Connect.OpenConnection()
                mySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                myoleDBdataR = mySqlCommand.ExecuteReader()
                If myoleDBdataR.HasRows Then
                    While myoleDBdataR.Read()
                        If i > sprBank_Sheet1.RowCount - 1 Then
                            sprBank_Sheet1.RowCount += 1
                        End If
                        sprBank_Sheet1.Cells(i, 0).Text = myoleDBdataR("RowID").ToString
                        sprBank_Sheet1.Cells(i, 1).Text = myoleDBdataR("col1").ToString
                        sprBank_Sheet1.Cells(i, 2).Text = myoleDBdataR("col2").ToString
                        sprBank_Sheet1.Cells(i, 3).Text = myoleDBdataR("col3").ToString
                        sprBank_Sheet1.Cells(i, 4).Text = myoleDBdataR("col4").ToString
                        sprBank_Sheet1.Cells(i, 5).Text = myoleDBdataR("col5").ToString
                        sprBank_Sheet1.Cells(i, 6).Text = myoleDBdataR("col6").ToString
                        i += 1
                    End While
                End If
                myoleDBdataR.Close()
            End If
        ElseIf rdoCity.Checked Then
            ' City rows are read in whatever order the table returns them, with no ORDER BY.
            StrSql = "select RowID,Col1,Col2 from Master where Description='city'"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            If dtMaster.Rows.Count > 0 Then
                ' Appends exactly the number of missing rows at the end. Example: a 10-row sheet
                ' and 14 records adds 4 rows at index 10, giving 14 rows and no spare row.
                If dtMaster.Rows.Count > sprCityandPIN_Sheet1.RowCount Then
                    sprCityandPIN_Sheet1.Rows.Add(sprCityandPIN_Sheet1.RowCount, dtMaster.Rows.Count - sprCityandPIN_Sheet1.RowCount)
                End If
                For i = 0 To dtMaster.Rows.Count - 1
                    sprCityandPIN_Sheet1.Cells(i, 0).Text = dtMaster.Rows(i)("RowID").ToString
                    sprCityandPIN_Sheet1.Cells(i, 1).Text = dtMaster.Rows(i)("col1").ToString
                    sprCityandPIN_Sheet1.Cells(i, 2).Text = dtMaster.Rows(i)("col2").ToString
                Next i
            End If
        ElseIf rdoDueDate.Checked Then
            StrSql = "select RowID,col1,col2,col3,col4 from Master where Description='DueDate'"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            If dtMaster.Rows.Count > 0 Then
                If dtMaster.Rows.Count > sprDueDate_Sheet1.RowCount Then
                    sprDueDate_Sheet1.Rows.Add(sprDueDate_Sheet1.RowCount, dtMaster.Rows.Count - sprDueDate_Sheet1.RowCount)
                End If
                For i = 0 To dtMaster.Rows.Count - 1
                    sprDueDate_Sheet1.Cells(i, 0).Text = dtMaster.Rows(i)("RowID").ToString
                    sprDueDate_Sheet1.Cells(i, 1).Text = dtMaster.Rows(i)("col1").ToString
                    sprDueDate_Sheet1.Cells(i, 2).Text = dtMaster.Rows(i)("col2").ToString
                    sprDueDate_Sheet1.Cells(i, 3).Text = dtMaster.Rows(i)("col3").ToString
                    sprDueDate_Sheet1.Cells(i, 4).Text = dtMaster.Rows(i)("col4").ToString
                Next i
            End If
        ElseIf rdoEmployer.Checked Then
            ' Employer rows come from EmployerDetails sorted by EmpName. EmpId goes in column 0,
            ' the key column.
            StrSql = "select * from EmployerDetails order by EmpName"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            If dtMaster.Rows.Count > 0 Then
                If dtMaster.Rows.Count > sprEmployer_Sheet1.RowCount Then
                    sprEmployer_Sheet1.Rows.Add(sprEmployer_Sheet1.RowCount, dtMaster.Rows.Count - sprEmployer_Sheet1.RowCount)
                End If
                For i = 0 To dtMaster.Rows.Count - 1
                    sprEmployer_Sheet1.Cells(i, 0).Text = dtMaster.Rows(i)("EmpId").ToString
                    sprEmployer_Sheet1.Cells(i, 1).Text = dtMaster.Rows(i)("EmpName").ToString
                    sprEmployer_Sheet1.Cells(i, 2).Text = dtMaster.Rows(i)("PAN").ToString
                    sprEmployer_Sheet1.Cells(i, 3).Text = dtMaster.Rows(i)("TAN").ToString
                    sprEmployer_Sheet1.Cells(i, 4).Text = dtMaster.Rows(i)("EmpAddress").ToString
                    sprEmployer_Sheet1.Cells(i, 5).Text = dtMaster.Rows(i)("EmpCity").ToString
                    ' A stored state of "Chhatishgarh" is shown as "Chhatisgarh". Any other value
                    ' is shown as stored.
                    sprEmployer_Sheet1.Cells(i, 6).Text = IIf(dtMaster.Rows(i)("EmpState").ToString = "Chhatishgarh", "Chhatisgarh", dtMaster.Rows(i)("EmpState").ToString)
                    sprEmployer_Sheet1.Cells(i, 7).Text = dtMaster.Rows(i)("PIN").ToString

                Next i
            End If

        ElseIf rdoGroup.Checked Then

            ' The group sheet is data-bound, not filled cell by cell.
            StrSql = "select distinct RowID,col1 from Master where Description='Group' order by col1"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            ' Automatic cell types, column sizing and headings are turned off so the layout set on
            ' the sheet survives binding.
            sprGroup_Sheet1.DataAutoCellTypes = False
            sprGroup_Sheet1.DataAutoSizeColumns = False
            sprGroup_Sheet1.DataAutoHeadings = False
            sprGroup_Sheet1.DataMember = "Group"
            If dtMaster.Rows.Count > 0 Then
                ' Binding happens only when groups exist. With no rows, the else branch adds one
                ' empty row so the user has somewhere to type.
                sprGroup_Sheet1.DataSource = dtMaster

                ' The Tag of each name cell keeps the name as loaded. sprGroup_Change compares the
                ' edited text against this Tag to decide whether a rename is needed.
                For i = 0 To sprGroup_Sheet1.NonEmptyRowCount - 1
                    sprGroup_Sheet1.Cells(i, 1).Tag = sprGroup_Sheet1.Cells(i, 1).Text
                Next
            Else
                sprGroup_Sheet1.RowCount += 1
            End If


            ' The SubGroup sheet is bound even when the query returns no rows.
            StrSql = "Select RowId,col2 from Master where Description='SubGroup'"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)

            sprSubGroup_Sheet1.DataAutoCellTypes = False
            sprSubGroup_Sheet1.DataAutoSizeColumns = False
            sprSubGroup_Sheet1.DataAutoHeadings = False
            sprSubGroup_Sheet1.DataMember = "col2"
            sprSubGroup_Sheet1.DataSource = dtMaster

            ' One extra row after binding gives the user a blank line for a new sub-group.
            sprSubGroup_Sheet1.RowCount += 1
        ElseIf rdoWard.Checked Then
            ' Ward records fill the ward sheet. A second query then fills the ward list sheet.
            StrSql = "select RowID,col1,col2,col3,col4 from Master where Description='Ward'"
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            If dtMaster.Rows.Count > 0 Then
                If dtMaster.Rows.Count > sprWard_Sheet1.RowCount Then
                    sprWard_Sheet1.Rows.Add(sprWard_Sheet1.RowCount, dtMaster.Rows.Count - sprWard_Sheet1.RowCount)
                End If
                For i = 0 To dtMaster.Rows.Count - 1
                    sprWard_Sheet1.Cells(i, 0).Text = dtMaster.Rows(i)("col1").ToString
                    sprWard_Sheet1.Cells(i, 1).Text = dtMaster.Rows(i)("col1").ToString
                    sprWard_Sheet1.Cells(i, 2).Text = dtMaster.Rows(i)("col2").ToString
                    sprWard_Sheet1.Cells(i, 4).Text = dtMaster.Rows(i)("col3").ToString
                Next i
            End If

            ' WardList rows whose col1 is empty are excluded by the query.
            StrSql = "select col1 from Master where Description='WardList' and col1<>'' "
            dtMaster = New DataTable
            dtMaster = Connect.GetTable(StrSql)
            If dtMaster.Rows.Count > 0 Then
                For i = 0 To dtMaster.Rows.Count - 1
                    ' Keeps one trailing blank row. Example: on a 1-row sheet, i=0 meets 0 >= 0,
                    ' so the sheet grows to 2 rows, row 0 is filled and row 1 stays blank.
                    If i >= sprWardList_Sheet1.RowCount - 1 Then
                        sprWardList_Sheet1.RowCount += 1
                    End If
                    ' Only column 1 of the ward list receives data.
                    sprWardList_Sheet1.Cells(i, 1).Text = dtMaster.Rows(i)("col1").ToString
                Next
            End If
        End If

        ' All eight listed sheets are recolored on every call, whichever category was loaded. The
        ' SubGroup sheet is not in this list.
        SetSpreadAlternatingRowColor(sprAuditorDetails_Sheet1)
        SetSpreadAlternatingRowColor(sprBank_Sheet1)
        SetSpreadAlternatingRowColor(sprCityandPIN_Sheet1)
        SetSpreadAlternatingRowColor(sprDueDate_Sheet1)
        SetSpreadAlternatingRowColor(sprEmployer_Sheet1)
        SetSpreadAlternatingRowColor(sprGroup_Sheet1)
        SetSpreadAlternatingRowColor(sprWard_Sheet1)
        SetSpreadAlternatingRowColor(sprWardList_Sheet1)
L0:
        Exit Sub
' Logs where the error happened, shows the collected errors, then resumes at L0 so the Sub exits
' normally.
L1:
        ClsError.LogError("frmMaster - LoadMasterData()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub sprCityandPIN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprCityandPIN.MouseDown
        ' activeSpread records the grid clicked last. The Delete and print handlers act on it
        ' rather than on the sender.
        activeSpread = sprCityandPIN
    End Sub

    Private Sub sprDueDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDueDate.MouseDown
        activeSpread = sprDueDate
    End Sub

    Private Sub sprBank_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBank.MouseDown
        ' Clicking the bank grid also reveals the bank details menu item.
        mnuBankDetails.Visible = True
        activeSpread = sprBank
    End Sub

    Private Sub sprEmployer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprEmployer.MouseDown
        activeSpread = sprEmployer
    End Sub

    Private Sub sprGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGroup.MouseDown
        activeSpread = sprGroup
    End Sub
    Private Sub sprCityandPIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCityandPIN.KeyDown
        ' Delete sets the city flag and then removes the selected rows from activeSpread.
        If e.KeyValue = Keys.Delete Then
            blnCity = True
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprDueDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDueDate.KeyDown
        ' This handler sets no change flag before deleting, unlike the other grids.
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBank.KeyDown
        If e.KeyValue = Keys.Delete Then
            blnBank = True
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprEmployer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprEmployer.KeyDown
        ' The employer flag is set on any key press, not only on Delete.
        blnEmplo = True
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprGroup.KeyDown
        If e.KeyValue = Keys.Delete Then
            blnGroup = True
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Both print menu items print whichever spread was clicked last.
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub sprAuditorDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditorDetails.Advance
        ' When the user moves forward past the end, a row is appended so entry can continue.
        If e.AdvanceNext Then
            sprAuditorDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprAuditorDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAuditorDetails.ComboCloseUp
        ' Sending Tab after a combo closes moves focus to the next cell, so the selection is
        ' committed without an extra keystroke.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprAuditorDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAuditorDetails.EditChange
        ' Any edit in the auditor grid marks it as changed.
        blnAuditor = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Clearing the search raises txtSearch_TextChanged with empty text. Every string contains
        ' "", so all non-empty employer rows become visible again before saving.
        txtSearch.Text = ""
        SaveMasterData()
        ShowMessage("Master Data Saved Successfully.")
        ' Change tracking is reset after saving, so the saved state counts as unchanged.
        ResetChanges(FormChangedComponent1)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' If the assessee details form is open, its combo is refreshed before this form closes.
        If frmAssesseeDetails.Visible Then
            frmAssesseeDetails.RefereshCombo()
        End If
        Me.Close()
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        ' The shared hover and leave helpers style the button, with sender as the control.
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSave_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub sprAuditorDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAuditorDetails.KeyDown
        If e.KeyValue = Keys.Delete Then
            blnAuditor = True
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub mnuBankDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBankDetails.Click

    End Sub

    Private Sub rdoWard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoWard.CheckedChanged
        ' The other group boxes are hidden first, then the ward box fills the form.
        hideGroupBox()
        grbWard.Dock = DockStyle.Fill
        grbWard.Visible = True
    End Sub

    Private Sub sprWard_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprWard.Advance
        If e.AdvanceNext Then
            ' Inserts a blank row right after the last non-empty row. Example: with 5 filled rows,
            ' the new row goes in at index 5.
            sprWard_Sheet1.AddRows(sprWard_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprWard_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprWard.EditChange
        blnWard = True
    End Sub

    Private Sub sprWard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprWard.KeyDown
        If e.KeyValue = Keys.Delete Then
            blnWard = True
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub sprWard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprWard.MouseDown
        activeSpread = sprWard
    End Sub

    Private Sub sprAuditorDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAuditorDetails.MouseDown
        activeSpread = sprAuditorDetails
    End Sub

    Private Sub sprBank_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBank.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprEmployer_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprEmployer.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub mnuDeleteDueDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteDueDate.Click

        ' Nothing changes unless the user answers Yes.
        If ShowDialogMSG("Are you sure want to delete All due dates and fill again.") = Windows.Forms.DialogResult.Yes Then
            StrSql = "Delete from Master where Description = 'DueDate'"
            Connect.RunSql(StrSql)

            ' RowCount is set to 0 first, which drops all existing rows. Setting it to 15 then
            ' gives fifteen empty rows.
            sprDueDate_Sheet1.RowCount = 0
            sprDueDate_Sheet1.RowCount = 15
            If blnIsMySql = False Then
                ' Picks the table helper that matches the active database, the same way blnIsMySql
                ' is checked in LoadMasterData.
                ClsCreateTable.AddColumnTable()
            Else
                ClsCreateTable.AddColumnTableMySql()
            End If
            ShowMessage("DataBase updated Successfully.")
        End If
    End Sub

    Private Sub sprWardList_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprWardList.Advance
        If e.AdvanceNext Then
            sprWardList_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprWardList_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprWardList.EditChange
        blnWard = True
    End Sub

    Private Sub sprWardList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprWardList.KeyDown
        If e.KeyValue = Keys.Delete Then
            blnWard = True
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub sprWardList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprWardList.MouseDown
        activeSpread = sprWardList
    End Sub

    Private Sub sprGroup_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGroup.Change
        ' A rename is only offered when the cell had a loaded name in its Tag. New rows with an
        ' empty Tag skip the prompt.
        If Trim(sprGroup_Sheet1.Cells(e.Row, 1).Tag) <> "" Then
            If MessageBox.Show("Do you want to Rename '" & sprGroup_Sheet1.Cells(e.Row, 1).Tag.ToString & "' To '" & sprGroup_Sheet1.Cells(e.Row, 1).Text.ToString & "'", "TaxPro IT", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Every assessee in the old group is moved to the new name. Single quotes are
                ' doubled so names with apostrophes stay valid SQL literals.
                StrSql = "Update AssesseeInfo set Assessee_Group='" & Replace(sprGroup_Sheet1.Cells(e.Row, 1).Text, "'", "''") & "' where Assessee_Group='" & Replace(CStr(sprGroup_Sheet1.Cells(e.Row, 1).Tag), "'", "''") & "'"
                Connect.RunSql(StrSql)

                ' The Tag is updated to the new name, so a later rename of the same cell starts
                ' from this name.
                sprGroup_Sheet1.Cells(e.Row, 1).Tag = sprGroup_Sheet1.Cells(e.Row, 1).Text
                ShowMessage("Rename Successfully.")
            End If
        End If

    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Only non-empty rows are filtered. Rows beyond NonEmptyRowCount keep their current
        ' visibility.
        For i As Int16 = 0 To sprEmployer_Sheet1.NonEmptyRowCount - 1

            ' Matching ignores case and looks for a substring in columns 1 to 5 and 7. Example:
            ' "mum" matches a city of "Mumbai". EmpId (column 0) and state (column 6) are not
            ' searched.
            If UCase(sprEmployer_Sheet1.Cells(i, 1).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprEmployer_Sheet1.Cells(i, 2).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprEmployer_Sheet1.Cells(i, 3).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprEmployer_Sheet1.Cells(i, 4).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprEmployer_Sheet1.Cells(i, 5).Text).Contains(UCase(txtSearch.Text)) = True Or UCase(sprEmployer_Sheet1.Cells(i, 7).Text).Contains(UCase(txtSearch.Text)) = True Then
                sprEmployer_Sheet1.Rows(i).Visible = True
            Else
                sprEmployer_Sheet1.Rows(i).Visible = False
            End If
        Next
    End Sub

    Private Sub sprSubGroup_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSubGroup.Advance
        If e.AdvanceNext Then
            ' Moving forward past the last sub-group row appends one row for more entry.
            sprSubGroup_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSubGroup_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSubGroup.MouseDown
        ' Recording the SubGroup grid here lets the print menu items act on it too.
        activeSpread = sprSubGroup
    End Sub
End Class
