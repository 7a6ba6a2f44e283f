' Handles the assessee index form's button hover styling, licence-gated launching of the
' quick-link and advance-tax forms, and marking selected assessees as return-filed or audit-filed.
' The main work happens when a list row is selected: the assessee number is stored in shared
' state, a TaxDetails row for the assessment year is loaded or created, remarks and trust tax-rate
' boxes are filled from either a SQL Server or a MySQL database, and the lock icon is set. Most
' queries read module-level state (intAssesseeNo, strAY, StrSql), so the selection handler must
' run before the status methods act on the right assessee. SetTaxRegimeStatusFrom10IEADetails sets
' the new-regime checkbox from stored Form 10-IEA acknowledgement numbers.
Imports MySql.Data.MySqlClient

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private Sub btnView_MouseLeave(sender As Object, e As EventArgs) Handles btnView.MouseLeave
        ' While the details form is in "View" mode, the hover styling is left in place instead of
        ' being reset.
        If frmAssesseeDetails.lblUpdateFlag.Text = "View" Then Exit Sub
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnComputation_MouseLeave(sender As Object, e As EventArgs) Handles btnComputation.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnCopyData_MouseLeave(sender As Object, e As EventArgs) Handles btnCopyData.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub


    Private Sub btnQuickLink_Click(sender As Object, e As EventArgs) Handles btnQuickLink.Click

        ' Full licences and an active demo fall through the empty branch and open the form. A free
        ' licence within 15 days of registration shows a notice but still opens the form, because
        ' that branch does not exit. Every other case shows a message and returns.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then

        ElseIf FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
            ShowMessage("In Free Version This GalreRen IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
        Else
            ShowMessage("This Feature available only in GalreRen IT Platinum Version. Please check your license(Press F12).")
            Exit Sub
        End If

        ' The wait cursor covers only the Show call. It is reset right after, so a failure in the
        ' form's load leaves the cursor as it is.
        Cursor = Cursors.WaitCursor
        frmQuickLinks.Show()
        frmQuickLinks.BringToFront()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnAdvanceTax_Click(sender As Object, e As EventArgs) Handles btnAdvanceTax.Click

        ' Uses the same licence gate as the quick-link button. Here, a free user past 15 days or
        ' any other licence type is stopped before the form opens.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then

        ElseIf FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
            ShowMessage("In Free Version This GalreRen IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
        Else
            ShowMessage("This Feature is available only in GalreRen IT Platinum Version. Please check your license(Press F12) or call 000-0000000")
            Exit Sub
        End If

        frmAdvanceTax.Show()
        frmAdvanceTax.BringToFront()
        ' Restores the form if it was minimised, so that BringToFront makes it visible.
        frmAdvanceTax.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        ' This guard matters when the handler is called directly from code rather than by a click
        ' on an enabled button.
        If btnReport.Enabled = False Then Exit Sub
        frmReport.Show()
        frmReport.BringToFront()
        frmReport.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnExit_MouseHover(sender As Object, e As EventArgs) Handles btnExit.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnExit_MouseLeave(sender As Object, e As EventArgs) Handles btnExit.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Colours every selected row with the return label's back colour. For each selected row it
    ''' replaces the AuditReportFiled record for the current intAssesseeNo and year, with the
    ''' delete-then-insert keeping one record per key. It then reloads the year's records into
    ''' dtAuditReportFiled for use elsewhere. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub AssignAuditFilledStatus()
        If lstAssessee.SelectedItems.Count > 0 Then
            For Each itmFocus As ListViewItem In lstAssessee.SelectedItems
                Dim SelItemIndex As Integer = lstAssessee.Items.IndexOf(itmFocus)
                clColour = lblReturn.BackColor
                lstAssessee.Items(SelItemIndex).BackColor = clColour
                ' The key comes from the shared intAssesseeNo set by the selection handler, not
                ' from the looped item.
                StrSql = "Delete from AuditReportFiled where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                RunSql(StrSql)
                StrSql = "insert into AuditReportFiled values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & lblAuditReport.Text & "')"
                RunSql(StrSql)

            Next

            StrSql = "select * from AuditReportFiled where AY='" & strAY & "'"
            dtAuditReportFiled = GetTable(StrSql)
        End If
    End Sub

    ''' <summary>
    ''' Works like AssignAuditFilledStatus, but writes lblReturn's text into ReturnFile and does not
    ''' reload a cached table afterwards.
    ''' </summary>
    Private Sub AssignReturnStatus()
        If lstAssessee.SelectedItems.Count > 0 Then
            For Each itmFocus As ListViewItem In lstAssessee.SelectedItems
                Dim SelItemIndex As Integer = lstAssessee.Items.IndexOf(itmFocus)
                clColour = lblReturn.BackColor
                lstAssessee.Items(SelItemIndex).BackColor = clColour
                StrSql = "Delete from ReturnFile where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                RunSql(StrSql)
                StrSql = "insert into ReturnFile values(" & intAssesseeNo.ToString & ",'" & strAY & "','" & lblReturn.Text & "')"
                RunSql(StrSql)

            Next
        End If
    End Sub


    Private Sub lstAssessee_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lstAssessee.DoubleClick
        ' A double-click opens tax details for the assessee that the selection change has already
        ' loaded.
        btnTaxDetails_Click(sender, e)
    End Sub


    Private Sub lstAssessee_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstAssessee.SelectedIndexChanged

        ' The option is read on every selection. If the key is missing from dtOption, it defaults
        ' to the string "False".
        If dtOption.Select("KeyName ='NotSetNewTaxRegime'").Length > 0 Then
            strNotsetNewTaxRegime = dtOption.Select("KeyName ='NotSetNewTaxRegime'")(0)("KeyValue").ToString()
        Else
            strNotsetNewTaxRegime = "False"
        End If

        If lstAssessee.SelectedItems.Count > 0 Then

            ' The assessee number is taken from the second column of the focused item, not from
            ' SelectedItems, and is converted implicitly to an integer.
            intAssesseeNo = lstAssessee.Items(lstAssessee.FocusedItem.Index).SubItems(1).Text
            LoadAssesseeInfo()

            strQsql = "Select * from TaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            dtTaxDetails = GetTable(strQsql)
            ' For an assessee with no TaxDetails row for this year, the previous year's regime is
            ' checked first. A row holding only the key and year is then inserted and re-queried,
            ' so the loaders below always get one row.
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

            ' Passing Nothing forces the return-details recalculation without a real spreadsheet
            ' event.
            sprReturnDetails_Change(Nothing, Nothing)

            ' For trust-like statuses, the three rate checkboxes are detached from their handlers
            ' and cleared. Setting them from stored remarks therefore does not fire the
            ' rate-change logic. Handlers are re-attached under the same status test in each
            ' database branch, so attach and detach stay balanced.
            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                RemoveHandler chk30.CheckedChanged, AddressOf chk30_CheckedChanged
                RemoveHandler chkMMR.CheckedChanged, AddressOf chkMMR_CheckedChanged
                RemoveHandler chkSlabRate.CheckedChanged, AddressOf chkSlabRate_CheckedChanged
                chk30.Checked = False
                chkMMR.Checked = False
                chkSlabRate.Checked = False
            End If


            ' blnRemark records whether a remark exists for the current year. Each branch below
            ' sets it its own way.
            blnRemark = False

            If blnIsMySql = False Then

                ' For two specific licence user IDs, remarks from all years are loaded and a
                ' scrollbar is shown. Others see only the current year.
                If LicenseUserId = "user.one@mail.example" Or LicenseUserId = "sales@vendor.example" Then
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & ""
                    txtRemark.ScrollBars = ScrollBars.Vertical
                Else
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                End If

                txtRemark.Text = ""
                Dim dr As SqlClient.SqlDataReader = GetReader(StrSql)

                ' For this one user ID, trust rates are applied and blnRemark is set only from
                ' rows whose AY equals strAY, because rows from other years are also read.
                If LicenseUserId = "user.one@mail.example" Then
                    If dr.HasRows = True Then
                        While dr.Read
                            ' Remarks from several rows are joined, each trimmed and followed by a
                            ' line break. Empty remarks are skipped.
                            If dr("Remarks").ToString <> "" Then txtRemark.Text = txtRemark.Text & Trim(dr("Remarks").ToString) & vbCrLf
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                                strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                                If dr("TrustTaxRate").ToString = "Slab" And dr("AY").ToString = strAY Then
                                    chkSlabRate.Checked = True
                                ElseIf dr("TrustTaxRate").ToString = "30" And dr("AY").ToString = strAY Then
                                    chk30.Checked = True
                                ElseIf dr("TrustTaxRate").ToString = "MMR" And dr("AY").ToString = strAY Then
                                    chkMMR.Checked = True
                                End If
                            End If
                            If dr("AY").ToString = strAY Then blnRemark = True
                        End While
                    End If
                Else
                    If dr.HasRows = True Then
                        ' Here the query is already limited to the year, so any returned row
                        ' counts as a current-year remark.
                        blnRemark = True
                        While dr.Read
                            If dr("Remarks").ToString <> "" Then
                                ' A remark over 500 characters is cut to its first 400 characters
                                ' and is not trimmed. For example, a 600-character remark adds 400
                                ' characters, while a 450-character one is added whole after
                                ' trimming.
                                If Len(dr("Remarks").ToString) > 500 Then
                                    txtRemark.Text = txtRemark.Text & dr("Remarks").ToString.Substring(0, 400) & vbCrLf
                                Else
                                    txtRemark.Text = txtRemark.Text & Trim(dr("Remarks").ToString) & vbCrLf
                                End If
                            End If

                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                                strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                                ' Boxes are only ever set to True. With several rows, each
                                ' distinct stored rate leaves its own box checked.
                                If dr("TrustTaxRate").ToString = "Slab" Then
                                    chkSlabRate.Checked = True
                                ElseIf dr("TrustTaxRate").ToString = "30" Then
                                    chk30.Checked = True
                                ElseIf dr("TrustTaxRate").ToString = "MMR" Then
                                    chkMMR.Checked = True
                                End If
                            End If
                        End While
                    End If
                End If

                dr.Close()

                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                    strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    AddHandler chk30.CheckedChanged, AddressOf chk30_CheckedChanged
                    AddHandler chkMMR.CheckedChanged, AddressOf chkMMR_CheckedChanged
                    AddHandler chkSlabRate.CheckedChanged, AddressOf chkSlabRate_CheckedChanged
                End If


                ' Label23 turns blue-violet when at least one TDS row exists for this assessee and
                ' year. This is an existence check, so one row is enough.
                StrSql = "Select top 1 AssesseeNo from TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY.ToString & "'"
                dr = GetReader(StrSql)
                If dr.HasRows Then
                    Label23.ForeColor = Color.BlueViolet
                Else
                    Label23.ForeColor = Color.Black
                End If
                dr.Close()
                ' The shared connection is closed only after both readers are closed.
                cnTPIT.Close()
            Else
                ' The MySQL branch mirrors the SQL Server one, but only one user ID gets all-year
                ' remarks. Long remarks are not truncated here.
                If LicenseUserId = "user.one@mail.example" Then
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & ""
                    txtRemark.ScrollBars = ScrollBars.Vertical
                Else
                    StrSql = "Select * from Remarks where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                End If

                txtRemark.Text = ""
                Dim rdMysql As MySqlDataReader = GetReaderMysql(StrSql)

                If LicenseUserId = "user.one@mail.example" Then
                    If rdMysql.HasRows = True Then
                        While rdMysql.Read
                            If rdMysql("Remarks").ToString <> "" Then txtRemark.Text = txtRemark.Text & Trim(rdMysql("Remarks").ToString) & vbCrLf
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                                strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                                If rdMysql("TrustTaxRate").ToString() = "Slab" And rdMysql("AY").ToString() = strAY Then
                                    chkSlabRate.Checked = True
                                ElseIf rdMysql("TrustTaxRate").ToString() = "30" And rdMysql("AY").ToString() = strAY Then
                                    chk30.Checked = True
                                ElseIf rdMysql("TrustTaxRate").ToString = "MMR" And rdMysql("AY").ToString() = strAY Then
                                    chkMMR.Checked = True
                                End If
                            End If
                            If rdMysql("AY").ToString() = strAY Then blnRemark = True
                        End While
                    End If
                Else
                    If rdMysql.HasRows = True Then
                        blnRemark = True
                        While rdMysql.Read
                            If rdMysql("Remarks").ToString <> "" Then txtRemark.Text = txtRemark.Text & Trim(rdMysql("Remarks").ToString) & vbCrLf
                            If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                                strAssesseeStatus = "Society Regd under Societies Regd Act" Then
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
                If strAssesseeStatus = "AOP" Or strAssesseeStatus = "AOP(Trust)" Or strAssesseeStatus = "Trust/Institution Regd u/s 12A" Or strAssesseeStatus = "Private Discretionary Trust" Or _
                    strAssesseeStatus = "Society Regd under Societies Regd Act" Then
                    AddHandler chk30.CheckedChanged, AddressOf chk30_CheckedChanged
                    AddHandler chkMMR.CheckedChanged, AddressOf chkMMR_CheckedChanged
                    AddHandler chkSlabRate.CheckedChanged, AddressOf chkSlabRate_CheckedChanged
                End If

                ' This query has no row limit. HasRows still gives the same existence answer.
                StrSql = "Select  AssesseeNo from TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " AND AY='" & strAY.ToString & "'"
                rdMysql = GetReaderMysql(StrSql)
                If rdMysql.HasRows Then
                    Label23.ForeColor = Color.BlueViolet
                Else
                    Label23.ForeColor = Color.Black
                End If
                rdMysql.Close()
            End If

            Dim strLocked As String = ""
            If dtAssessee.Rows.Count > 0 Then

                ' Locking compares the last two characters of strAYLeft with the AssesseeLock
                ' text. For example, if strAYLeft ends in "23" and the lock text contains "23",
                ' the assessee is locked. An empty dtAssessee leaves strLocked empty, which is
                ' treated as unlocked.
                If dtAssessee.Rows(0).Item("AssesseeLock").ToString.Contains(Microsoft.VisualBasic.Right(strAYLeft, 2).ToString) Then
                    strLocked = "Yes"
                Else
                    strLocked = "No"
                End If
            End If

            If strLocked = "Yes" Then
                blnLockAssessee = True
                PicLock.BackgroundImage = My.Resources.Lock
                ToolTip1.SetToolTip(PicLock, "Locked Assessee.")
            Else
                blnLockAssessee = False
                PicLock.BackgroundImage = My.Resources.UnLock
                ToolTip1.SetToolTip(PicLock, "Unlocked Assessee.")
            End If

            ' Open dependent forms are reloaded so they follow the new selection. Hidden ones are
            ' left alone.
            If frmAssesseeDetails.Visible = True Then frmAssesseeDetails.LoadAssessee()
            If frm154files.Visible = True Then frm154files.Load154Intimation()

            ' Clears every locking row recorded for this computer name whenever the selection
            ' changes.
            StrSql = "Delete From ITAssesseeLocking Where ComputerName='" & strComputerName & "' ;"
            RunSql(StrSql)
            ' Shows the total number of rows, not the number selected, together with the current
            ' assessee key.
            lblNoofAssessee.Text = " No of Assessee - " & Val(lstAssessee.Items.Count).ToString & " ( s/w Assessee Key " & intAssesseeNo.ToString & " )"
        End If

        ' This runs even when nothing is selected, so the colour follows whatever remark text is
        ' already shown.
        If txtRemark.Text <> "" Then
            txtRemark.BackColor = Color.LavenderBlush
        Else
            txtRemark.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Resets blnSaveForm10IEA, then only for the listed statuses reads this year's Form 10-IEA
    ''' rows. Any acknowledgement in Ackno, Ackno2 or Ackno3 turns the new regime off, and an
    ''' acknowledgement in Ackno1 turns it on. Ackno1 is checked after the others in each row, so it
    ''' wins within a row, and later rows override earlier ones. For example, a row with both Ackno2
    ''' and Ackno1 filled leaves the box checked. With no matching rows, the checkbox and
    ''' blnNewTaxRegime keep their previous values.
    ''' </summary>
    Private Sub SetTaxRegimeStatusFrom10IEADetails()
        blnSaveForm10IEA = False
        If strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "Artificial Juridical Person" Then

            StrSql = "select * from Form10IEADetls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
            Dim dt As DataTable = Connect.GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                For m As Integer = 0 To dt.Rows.Count - 1
                    If String.IsNullOrEmpty(dt.Rows(m).Item("Form10IEAAckno").ToString.Trim) = False Or String.IsNullOrEmpty(dt.Rows(m).Item("Form10IEAAckno2").ToString.Trim) = False _
                    Or String.IsNullOrEmpty(dt.Rows(m).Item("Form10IEAAckno3").ToString.Trim) = False Then
                        blnSaveForm10IEA = True
                        chkNewTaxRegime.Checked = False
                        blnNewTaxRegime = False
                    End If
                    If String.IsNullOrEmpty(dt.Rows(m).Item("Form10IEAAckno1").ToString.Trim) = False Then
                        blnSaveForm10IEA = True
                        chkNewTaxRegime.Checked = True
                        blnNewTaxRegime = True
                    End If
                Next
            End If
        End If
    End Sub

End Class
