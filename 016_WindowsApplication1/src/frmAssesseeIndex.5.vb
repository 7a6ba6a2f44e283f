' Loads an assessee's working data for the current assessment year when a row is picked in the
' assessee list, and sets status indicators for that assessee. The selection handler sets
' form-level state (intAssesseeNo, dtTaxDetails, blnRemark, blnLockAssessee) that the helpers it
' calls then read, so the key must be assigned before LoadAssesseeInfo and the queries run.
' Remarks and trust tax-rate choices are read through a SQL Server reader or a MySQL reader,
' depending on blnIsMySql, with parallel logic in each branch. CheckAckANDIntimations checks a
' shared folder for PDF files and relabels buttons to match, while AssignReturnStatus colours
' selected rows and rewrites the ReturnFile status record.
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each selected row, paints its background with lblReturn's colour and replaces the
    ''' ReturnFile record with lblReturn's text as the status. The SQL uses the form-level
    ''' intAssesseeNo rather than anything read from the row, so every iteration writes the record
    ''' of the currently loaded assessee.
    ''' </summary>
    Private Sub AssignReturnStatus()
        Dim View As ListViewItem
        Dim intRecNo As Integer
        If lstAssessee.SelectedItems.Count > 0 Then

            For Each View In lstAssessee.SelectedItems
                ' The item's position is looked up so the row can be addressed through Items when
                ' its colour is set.
                intRecNo = lstAssessee.Items.IndexOf(View)
                clColour = lblReturn.BackColor
                lstAssessee.Items(intRecNo).BackColor = clColour

                ' Deleting before inserting means repeated calls replace the status row for this
                ' assessee and year instead of adding another. The insert gives no column list, so
                ' it depends on ReturnFile's columns being in the order assessee number, AY,
                ' status.
                StrSql = "Delete from ReturnFile where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                RunSql(StrSql)
                StrSql = "insert into ReturnFile values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & lblReturn.Text & "')"
                RunSql(StrSql)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Double-clicking a row behaves like pressing the tax-details button, reusing its handler with
    ''' the same sender and arguments.
    ''' </summary>
    Private Sub lstAssessee_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAssessee.DoubleClick
        btnTaxDetails_Click(sender, e)

    End Sub
    Private Sub lstAssessee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAssessee.SelectedIndexChanged

        ' Nothing happens when the selection becomes empty, so the previously loaded assessee's
        ' data stays on screen.
        If lstAssessee.SelectedItems.Count > 0 Then
            ' The key comes from the focused item's second column (sub-item 1), not from the first
            ' entry in SelectedItems.
            intAssesseeNo = lstAssessee.Items(lstAssessee.FocusedItem.Index).SubItems(1).Text
            LoadAssesseeInfo()
            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTaxDetails = GetTable(strQsql)
            ' When no TaxDetails row exists yet for this assessee and year, the new-regime
            ' question is asked first, a blank row is inserted, and the table is queried again so
            ' dtTaxDetails holds that new row. On later selections the row already exists and this
            ' block is skipped.
            If dtTaxDetails.Rows.Count <= 0 Then
                CheckPreviousYearNewTaxRegime()

                StrSql = "insert into TaxDetails(AssesseeNo,AY)values(" & intAssesseeNo.ToString & ",'" & strAY & "')"
                RunSql(StrSql)
                strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtTaxDetails = GetTable(strQsql)
            End If

            LoadIncomeHead()
            LoadTaxDetails()
            CheckAckANDIntimations()
            ' The change handler is called directly with Nothing for both arguments to recompute
            ' the return details, so it must not depend on sender or e.
            sprReturnDetails_Change(Nothing, Nothing)
            ' For the five AOP, trust and society statuses, the rate checkbox handlers are
            ' detached before the boxes are cleared and reset from Remarks, so that loading saved
            ' values does not run their change logic. They are attached again under the same
            ' condition once the remarks reader is closed, keeping each removal paired with one
            ' addition.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
               Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                RemoveHandler chk30.CheckedChanged, AddressOf chk30_CheckedChanged
                RemoveHandler chkMMR.CheckedChanged, AddressOf chkMMR_CheckedChanged
                RemoveHandler chkSlabRate.CheckedChanged, AddressOf chkSlabRate_CheckedChanged
                chk30.Checked = False
                chkMMR.Checked = False
                chkSlabRate.Checked = False
            End If
                ' blnRemark ends up True only when a remark row is found, for the current year or,
                ' in the per-row branch, any row whose AY matches.
                blnRemark = False
                If blnIsMySql = False Then
                ' For two specific license user ids, remarks from every year are fetched and the
                ' box gets a vertical scrollbar; every other user sees only the current year's
                ' remarks.
                If LicenseUserId = "ca.user@mail.example" Or LicenseUserId = "sales@vendor.example" Then
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & ""
                    txtRemark.ScrollBars = ScrollBars.Vertical
                Else
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                End If
                txtRemark.Text = ""
                Dim rd As SqlClient.SqlDataReader = GetReader(StrSql)

                ' Only the first of those two ids takes this per-row path. Here a row counts
                ' toward blnRemark and the rate checkboxes only when its AY equals strAY, although
                ' remarks from all years are still shown.
                If LicenseUserId = "ca.user@mail.example" Then
                    If rd.HasRows Then
                        While rd.Read
                            If rd("Remarks").ToString <> "" Then txtRemark.Text = txtRemark.Text + Trim(rd("Remarks").ToString) & vbCrLf
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
                                                   Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then

                                ' A rate of "Slab", "30" or "MMR" checks the matching box; any
                                ' other value leaves all three unchanged. Because the boxes were
                                ' cleared first, several matching rows could leave more than one
                                ' box checked.
                                If rd("TrustTaxRate").ToString = "Slab" And rd("AY").ToString = strAY Then
                                    chkSlabRate.Checked = True
                                ElseIf rd("TrustTaxRate").ToString = "30" And rd("AY").ToString = strAY Then
                                    chk30.Checked = True
                                ElseIf rd("TrustTaxRate").ToString = "MMR" And rd("AY").ToString = strAY Then
                                    chkMMR.Checked = True
                                End If
                            End If
                            If rd("AY").ToString = strAY Then blnRemark = True
                        End While
                    End If
                Else
                    ' Here any returned row sets blnRemark, and the rate is taken from each row in
                    ' turn. For the second all-years user id, rows from other years therefore
                    ' affect the checkboxes too.
                    If rd.HasRows Then
                        blnRemark = True
                        While rd.Read
                            If rd("Remarks").ToString <> "" Then
                                ' Remarks longer than 500 characters are cut to their first 400
                                ' characters and are not trimmed. A 600-character remark adds 400
                                ' characters, while a 480-character one is kept whole after
                                ' trimming.
                                If Len(rd("Remarks").ToString) > 500 Then
                                    txtRemark.Text = txtRemark.Text + rd("Remarks").ToString.Substring(0, 400) & vbCrLf
                                Else
                                    txtRemark.Text = txtRemark.Text + Trim(rd("Remarks").ToString) & vbCrLf
                                End If

                            End If
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
                                                  Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then

                                If rd("TrustTaxRate").ToString = "Slab" Then
                                    chkSlabRate.Checked = True
                                ElseIf rd("TrustTaxRate").ToString = "30" Then
                                    chk30.Checked = True
                                ElseIf rd("TrustTaxRate").ToString = "MMR" Then
                                    chkMMR.Checked = True
                                End If
                            End If
                        End While
                    End If
                End If
                ' The reader is closed before rd is reused for the TDS query.
                rd.Close()

                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
                                  Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    AddHandler chk30.CheckedChanged, AddressOf chk30_CheckedChanged
                    AddHandler chkMMR.CheckedChanged, AddressOf chkMMR_CheckedChanged
                    AddHandler chkSlabRate.CheckedChanged, AddressOf chkSlabRate_CheckedChanged
                End If
                ' Label23 turns blue-violet when at least one TDSDetails row exists for this
                ' assessee and year, and black otherwise. TOP 1 limits the query to an existence
                ' check.
                StrSql = "Select top 1 AssesseeNo from TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY.ToString & "'"
                rd = GetReader(StrSql)
                If rd.HasRows Then
                    Label23.ForeColor = Color.BlueViolet
                Else
                    Label23.ForeColor = Color.Black
                End If
                rd.Close()
                cnTPIT.Close()
            Else
                If LicenseUserId = "ca.user@mail.example" Then
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & ""
                    txtRemark.ScrollBars = ScrollBars.Vertical
                Else
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                End If
                txtRemark.Text = ""

                ' The MySQL path mirrors the SQL Server one, except that remarks are not truncated
                ' and the TDS query has no TOP clause, since only HasRows is tested.
                Dim rdMysql As MySql.Data.MySqlClient.MySqlDataReader = GetReaderMysql(StrSql)

                If LicenseUserId = "ca.user@mail.example" Then
                    If rdMysql.HasRows Then
                        While rdMysql.Read
                            If rdMysql("Remarks").ToString <> "" Then txtRemark.Text = txtRemark.Text + Trim(rdMysql("Remarks").ToString) & vbCrLf
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
                                     Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                                If rdMysql("TrustTaxRate").ToString = "Slab" And rdMysql("AY").ToString = strAY Then
                                    chkSlabRate.Checked = True
                                ElseIf rdMysql("TrustTaxRate").ToString = "30" And rdMysql("AY").ToString = strAY Then
                                    chk30.Checked = True
                                ElseIf rdMysql("TrustTaxRate").ToString = "MMR" And rdMysql("AY").ToString = strAY Then
                                    chkMMR.Checked = True
                                End If
                            End If
                            If rdMysql("AY").ToString = strAY Then blnRemark = True
                        End While

                    End If
                Else
                    If rdMysql.HasRows Then
                        blnRemark = True
                        While rdMysql.Read
                            If rdMysql("Remarks").ToString <> "" Then txtRemark.Text = txtRemark.Text + Trim(rdMysql("Remarks").ToString) & vbCrLf
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
                                                  Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                                If rdMysql("TrustTaxRate").ToString = "Slab" Then
                                    chkSlabRate.Checked = True
                                ElseIf rdMysql("TrustTaxRate").ToString = "30" Then
                                    chk30.Checked = True
                                ElseIf rdMysql("TrustTaxRate").ToString = "MMR" Then
                                    chkMMR.Checked = True
                                End If
                            End If
                        End While

                    End If
                End If

                rdMysql.Close()
                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" _
                                  Or strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    AddHandler chk30.CheckedChanged, AddressOf chk30_CheckedChanged
                    AddHandler chkMMR.CheckedChanged, AddressOf chkMMR_CheckedChanged
                    AddHandler chkSlabRate.CheckedChanged, AddressOf chkSlabRate_CheckedChanged
                End If
                StrSql = "Select  AssesseeNo from TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY.ToString & "'"

                rdMysql = GetReaderMysql(StrSql)
                If rdMysql.HasRows Then
                    Label23.ForeColor = Color.BlueViolet
                Else
                    Label23.ForeColor = Color.Black
                End If
                rdMysql.Close()
            End If

            Dim strLock As String = ""
            If dtAssessee.Rows.Count > 0 Then
                ' The assessee is treated as locked for this year when the AssesseeLock text
                ' contains the last two characters of strAYLeft. For example, a lock value of
                ' "22,23" with strAYLeft ending in "23" gives "Yes". If dtAssessee has no rows,
                ' strLock stays empty and the unlocked branch runs.
                If dtAssessee.Rows(0).Item("AssesseeLock").ToString.Contains(Right(strAYLeft, 2).ToString) Then strLock = "Yes" Else strLock = "No"
            End If
            If strLock = "Yes" Then
                blnLockAssessee = True
                PicLock.BackgroundImage = My.Resources.Lock
                ToolTip1.SetToolTip(PicLock, "Locked Assessee.")
            Else
                blnLockAssessee = False
                PicLock.BackgroundImage = My.Resources.UnLock
                ToolTip1.SetToolTip(PicLock, "Unlocked Assessee.")
            End If
            ' Other open forms that show per-assessee data are reloaded so they follow the new
            ' selection.
            If frmAssesseeDetails.Visible Then frmAssesseeDetails.LoadAssessee()
            If frm154files.Visible Then frm154files.Load154Intimation()

            ' Locking rows held by this computer are removed each time a new assessee is selected.
            StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & strComputerName & "' ;"
            RunSql(StrSql)
            lblNoofAssessee.Text = " No of Assessee - " & Val(lstAssessee.Items.Count).ToString & " ( s/w Assessee Key " & intAssesseeNo.ToString & " )"
        End If
    End Sub
    ''' <summary>
    ''' For AY 2022-23 onward, and only for the four statuses listed, asks whether a new-regime
    ''' choice recorded for the previous year should carry forward. The year test is a string
    ''' comparison, which orders same-format values correctly: "2023-24" &gt;= "2022-23".
    ''' </summary>
    Private Sub CheckPreviousYearNewTaxRegime()
        If strAY >= "2022-23" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "Co-operative Society" Or strAssesseeStatus = "Co-operative Bank") Then

            If dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strPrevAY & "' And TaxRegimeApp='NewRegime'").Length > 0 Then
                If ShowDialogMSG("Opeted New Regime in previous year, Do you want to continue in this year also.") = Windows.Forms.DialogResult.Yes Then
                    ' The handler is detached so that setting Checked does not run its change
                    ' logic, and it is attached again afterwards.
                    RemoveHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged

                    Dim drIndex As DataRow() = dtNewTaxRegime.Select("AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY & "'")
                    ' A current-year entry is added to the in-memory dtNewTaxRegime only when none
                    ' exists, which avoids duplicates on repeated calls. Nothing here writes that
                    ' row to the database.
                    If drIndex.Length = 0 Then
                        Call SetNewTaxRegimeFromPreviousYear()

                        Dim drNew As DataRow = dtNewTaxRegime.NewRow()
                        drNew.Item("TaxRegimeApp") = "NewRegime"
                        drNew.Item("AssesseeNo") = intAssesseeNo.ToString
                        drNew.Item("AY") = strAY
                        dtNewTaxRegime.Rows.Add(drNew)
                    End If


                    ' The checkbox and blnNewTaxRegime are set after a Yes answer even when a
                    ' current-year row already existed.
                    chkNewTaxRegime.Checked = True
                    blnNewTaxRegime = True
                    AddHandler chkNewTaxRegime.CheckedChanged, AddressOf chkNewTaxRegime_CheckedChanged
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks for PDFs in the shared folder's "e-Return Ack" subfolder, named by assessee key, AY
    ''' and file number. Assessee 15, AY 2023-24 and file no 7 give "15 2023-24 7.pdf". A found file
    ''' switches its label to blue-violet with "Open" text and a tooltip showing the path; a missing
    ''' file shows "Save" text. If the folder is missing, the method returns and labels keep their
    ''' previous values.
    ''' </summary>
    Sub CheckAckANDIntimations()
        If System.IO.Directory.Exists(strSharedFolderPath) = False Then
            Exit Sub
        End If
        ' Trim is applied to the name before the extension is added, so an empty file number does
        ' not leave a space: "15 2023-24 " becomes "15 2023-24.pdf". The tooltip path is built
        ' without Trim.
        If System.IO.File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) + ".pdf") Then
            Label19.ForeColor = Color.BlueViolet
            Label19.Text = "Open Ack (O)"
            ToolTip1.SetToolTip(btnSaveAckO, strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & ".pdf")
        ElseIf System.IO.File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString) + ".pdf") Then
            Label19.ForeColor = Color.BlueViolet
            Label19.Text = "Open Ack (O)"
            ToolTip1.SetToolTip(btnSaveAckO, strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & ".pdf")
        Else
            Label19.ForeColor = Color.Black
            Label19.Text = "Save Ack (O)"
            ToolTip1.SetToolTip(btnSaveAckO, "Download Original eFiling Acknowledgement for selected Assessee and A.Y.")
        End If
        If System.IO.File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) + " Revised.pdf") Then
            Label20.ForeColor = Color.BlueViolet
            Label20.Text = "Open Ack (R)"
            ToolTip1.SetToolTip(btnSaveAckR, strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & " Revised.pdf")
        Else
            Label20.ForeColor = Color.Black
            Label20.Text = "Save Ack (R)"
            ToolTip1.SetToolTip(btnSaveAckR, "Download Revised eFiling Acknowledgement for selected Assessee and A.Y.")
        End If
        If System.IO.File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) + " 143Intimation.pdf") Then
            Label22.ForeColor = Color.BlueViolet
            Label22.Text = "Open 143 Inti"
            ToolTip1.SetToolTip(btnSaveIntimation, strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & " 143Intimation.pdf")
        Else
            ' When no 143 intimation is found in the folder, the path from
            ' GetIntimationFromRegister is tried. It is kept in strIntimationFile for other code
            ' to use.
            strIntimationFile = GetIntimationFromRegister()
            If System.IO.File.Exists(strIntimationFile) Then
                Label22.ForeColor = Color.BlueViolet
                Label22.Text = "Open 143 Inti"
                ToolTip1.SetToolTip(btnSaveIntimation, strIntimationFile)
            Else
                Label22.ForeColor = Color.Black
                Label22.Text = "Save 143 Inti"
                ToolTip1.SetToolTip(btnSaveIntimation, "Save 143 Intimation for selected Assessee and A.Y.")
            End If

        End If
        If System.IO.File.Exists(Trim(strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString) + " 154Intimation.pdf") Then
            btnSave154.ForeColor = Color.BlueViolet
            btnSave154.Text = "Open 154 Inti"
            ToolTip1.SetToolTip(btnSave154, strSharedFolderPath & "\e-Return Ack\" & intAssesseeNo.ToString & " " & strAY.ToString & " " & txtFileNo.Text.ToString & " 154Intimation.pdf")
        Else
            btnSave154.ForeColor = Color.Black
            btnSave154.Text = "Save 154 Inti"
            ToolTip1.SetToolTip(btnSave154, "Save 154 Intimation for selected Assessee and A.Y.")
        End If
        ' AIS files live in an "AIS" subfolder keyed by PAN and AY, with "AIS.pdf" appended
        ' without a space, for example "<PAN> 2023-24AIS.pdf".
        If System.IO.File.Exists(Trim(strSharedFolderPath & "\AIS\" & txtPAN.Text.ToString & " " & strAY.ToString) + "AIS.pdf") Then
            btnSaveAIS.ForeColor = Color.BlueViolet
            btnSaveAIS.Text = "Open AIS File"
            ToolTip1.SetToolTip(btnSaveAIS, strSharedFolderPath & "\AIS\" & txtPAN.Text.ToString & " " & strAY.ToString & "AIS.pdf")
        Else
            btnSaveAIS.ForeColor = Color.Black
            btnSaveAIS.Text = "Save AIS File"
            ToolTip1.SetToolTip(btnSaveAIS, "Save AIS Pdf File for selected Assessee and A.Y.")
        End If

    End Sub
End Class
