' Event handlers for menu items and picture buttons on the assessee index form. They mark returns
' as filed, start background updates, delete a group's data, keep a sticky note, and gate features
' by license type. The handlers share module-level state: StrSql is reused for each query, and
' strAY holds the assessment year. Before a background worker is started, strAssNo is set either
' to an empty string or to a comma-separated list of assessee numbers.
Imports System.Collections.Concurrent
Imports System.Environment
Imports System.Text.RegularExpressions
Imports WindowsApplication1.BALAssessee
Imports WindowsApplication1.BriteRexMain
Imports CrystalDecisions.Shared
Imports System.Xml

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    Private Sub mnuReturnInfoFill_Click(sender As Object, e As System.EventArgs) Handles mnuReturnInfoFill.Click

        ' Backslashes and single quotes in the assessment year are escaped so it can sit inside
        ' the SQL string literals below.
        Dim strAYSql As String = Replace(Replace(strAY, "\", "\\"), "'", "''")
        ' Picks assessees that have a row for the year in returnInfo25 or returnInfo but no
        ' returnfile row for that year; UNION also drops duplicates found in both tables.
        StrSql = "select AssesseeNo, AY, AckNo from returnInfo25 where AY = '" & strAYSql & "' and AssesseeNo not in (select AssesseeNo from returnfile where AY = '" & strAYSql & "') UNION Select AssesseeNo,AY,AckNo from returnInfo where AY='" & strAYSql & "' and AssesseeNo not in (select AssesseeNo from returnfile where AY='" & strAYSql & "')"

        Dim dtnew As DataTable = Connect.GetTable(StrSql)
        For i As Int16 = 0 To dtnew.Rows.Count - 1
            ' Val reads the leading number and Convert.ToInt64 turns it into an integer, so "123"
            ' gives 123 and non-numeric text gives 0. Every inserted row gets the status 'e-Return
            ' Filed'.
            StrSql = "insert into returnfile (AssesseeNo,AY,WorkStatus) values(" & Convert.ToInt64(Val(dtnew.Rows(i)("AssesseeNo").ToString())).ToString() & ",'" & strAYSql & "','e-Return Filed')"
            Connect.RunSql(StrSql)
            ' The details view is refreshed after each insert, not only once at the end.
            Me.sprReturnDetails_Change(Nothing, Nothing)

        Next

        ' Statuses are reassigned only after all inserts have run, and the view is refreshed again
        ' so it shows them.
        AssignReturnStatus()
        Me.sprReturnDetails_Change(Nothing, Nothing)

    End Sub

    Private Sub picPANDOB_Click(sender As System.Object, e As System.EventArgs) Handles picPANDOB.Click
        Clipboard.SetText(Me.txtPANDOB.Text)
    End Sub

    Private Sub DownloadAISPdfFilesForAllAssesseeToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DownloadAISPdfFilesForAllAssesseeToolStripMenuItem.Click

        ' With On Error Resume Next, any error in this handler is skipped and execution moves to
        ' the next statement.
        On Error Resume Next

        If ShowDialogMSG("Are you sure want to Download AIS Pdf files for All Assessee (from DIT).?") = DialogResult.No Then
            Exit Sub
        End If
        ' An empty strAssNo is set before starting the worker, in contrast to the filtered-list
        ' handler, which fills it.
        strAssNo = ""


        ' CancelAsync only requests cancellation; it does not wait for the running work to stop
        ' before RunWorkerAsync is called.
        If Me.bgWorkerAISFiles.IsBusy Then
            Me.bgWorkerAISFiles.CancelAsync()
        End If

        Me.bgWorkerAISFiles.RunWorkerAsync()

    End Sub

    Private Sub mnuAllAssesseeReturnDetails_Click(sender As Object, e As System.EventArgs) Handles mnuAllAssesseeReturnDetails.Click

        On Error Resume Next

        If ShowDialogMSG("Are you sure want to Update Return Details for All Assessee (from DIT).?") = DialogResult.No Then
            Exit Sub
        End If
        strAssNo = ""

        If Me.bgWorkReturnFileDtls.IsBusy Then
            Me.bgWorkReturnFileDtls.CancelAsync()
        End If

        Me.bgWorkReturnFileDtls.RunWorkerAsync()

    End Sub

    Private Sub mnuFilteredAssesseeList_Click(sender As Object, e As System.EventArgs) Handles mnuFilteredAssesseeList.Click
        If ShowDialogMSG("Are you sure want to Update Return Details of Filtered list (from DIT).?") = DialogResult.No Then
            Exit Sub
        End If
        strAssNo = ""
        ' Joins the second column of every listed item with commas, for example items 101, 102 and
        ' 103 give "101,102,103"; the first item gets no leading comma.
        For i As Int16 = 0 To lstAssessee.Items.Count - 1
            If strAssNo = "" Then
                strAssNo = lstAssessee.Items(i).SubItems(1).Text
            Else
                strAssNo = strAssNo & "," & lstAssessee.Items(i).SubItems(1).Text
            End If
        Next

        If Me.bgWorkReturnFileDtls.IsBusy Then
            Me.bgWorkReturnFileDtls.CancelAsync()
        End If

        Me.bgWorkReturnFileDtls.RunWorkerAsync()

    End Sub

    Private Sub txtStickyNote_Enter(sender As System.Object, e As System.EventArgs) Handles txtStickyNote.Enter
        ' On Enter the note grows to 74 pixels high and comes to the front; on Leave it shrinks
        ' back to 25 and its text is saved through WriteNotePad.
        txtStickyNote.Size = New Point(233, 74)
        txtStickyNote.BringToFront()
    End Sub

    Private Sub txtStickyNote_Leave(sender As System.Object, e As System.EventArgs) Handles txtStickyNote.Leave
        txtStickyNote.Size = New Point(233, 25)
        Connect.WriteNotePad(txtStickyNote.Text)
    End Sub

    Private Sub mnuXML_Click(sender As Object, e As System.EventArgs) Handles mnuXML.Click
        If ShowDialogMSG("Are you sure want to Get XML for All Assessee (from DIT).?") = DialogResult.No Then
            Exit Sub
        End If
    End Sub

    Private Sub DeleteAssesseeToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DeleteAssesseeToolStripMenuItem.Click
        ' A specific group must be chosen, so an empty selection or "All" is refused before any
        ' delete runs.
        If cboGroup.Text = "" Or cboGroup.Text = "All" Then
            BriteRexMain.ShowMessage("Please select Group from list after that click here..")
            Exit Sub
        End If
        If BriteRexMain.ShowDialogMSG("Are you sure want to delete Assessee (with all the data for the Group)' " & cboGroup.Text & " ' ") = DialogResult.No Then
            Exit Sub
        End If
        ' The group name is escaped the same way as the assessment year above.
        StrSql = "select AssesseeNo from AssesseeInfo where Assessee_Group='" & cboGroup.Text.Replace("\", "\\").Replace("'", "''") & "'"
        Dim dtAss As DataTable = Connect.GetTable(StrSql)
        ' Every table with an AssesseeNo column is listed from the schema, and each assessee's
        ' rows are deleted from all of them. The group's assessee list is read first, because
        ' AssesseeInfo may itself be one of those tables.
        StrSql = "Select TABLE_NAME  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo'"
        Dim dtTbl As DataTable = Connect.GetTable(StrSql)

        For i As Int16 = 0 To dtAss.Rows.Count - 1
            If dtTbl.Rows.Count > 0 Then
                For t As Int16 = 0 To dtTbl.Rows.Count - 1
                    StrSql = "delete from " & dtTbl.Rows(t).Item("TABLE_NAME").ToString & " where AssesseeNo=" & dtAss.Rows(i).Item("AssesseeNo").ToString & ""
                    Connect.RunSql(StrSql)
                Next
            End If
        Next
        BriteRexMain.ShowMessage("Assessee Deleted Successfully....")

    End Sub

    Private Sub AuditReportPrinted_Click(sender As Object, e As System.EventArgs) Handles AuditReportPrinted.Click
        ' The label takes the caption and colour of the clicked menu item before
        ' AssignAuditFilledStatus runs.
        Me.lblAuditReport.Text = AuditReportPrinted.Text
        Me.lblAuditReport.BackColor = AuditReportPrinted.BackColor

        AssignAuditFilledStatus()

    End Sub

    Private Sub mnu80DList_Click(sender As Object, e As System.EventArgs) Handles mnu80DList.Click
        Dim lItem As New clsListItem
        lItem.Ded80DList()
    End Sub

    Private Sub picEmail_Click(sender As System.Object, e As System.EventArgs) Handles picEmail.Click
        ' Purchased and demo licenses pass silently. A free version within 15 days of registration
        ' sees a notice but still opens the screen; any other case exits.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
            'OK no need to tell because user has purchased this license

        ElseIf FreeUserNoOfDaysAsOnCurrentDate <= 15 And LicenseType = License_Type.LIC_FREE_VERSION Then
            ShowMessage("In Free Version This TaxPro IT Platinum Version Feature available only for 15 Days from Date of your Registration.")
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please check your license(Press F12).")
            Exit Sub
        End If
        'show Email reports screen
        frmSendMail.Show()
        frmSendMail.BringToFront()
    End Sub

    Private Sub PicWealthTax_Click(sender As System.Object, e As System.EventArgs) Handles PicWealthTax.Click
        ' The year strings are compared as text; with the fixed "yyyy-yy" format this matches year
        ' order, for example "2017-18" >= "2016-17" is true.
        If strAY >= "2016-17" Then
            ShowMessage("Wealth Tax Return not Applicable from AY 2016-17.")
            Exit Sub
        End If
        Dim strPath As String = ""
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
            strPath = Application.StartupPath
            ' The XML is written into the startup folder, then the wealth tax program there is
            ' launched with the year "2015-2016", the current assessee number and "P".
            CreateWealthTaxFillXML(strPath)
            Process.Start(strPath & "\TaxProWealthTax.exe", "2015-2016 " & intAssesseeNo.ToString() & " P")
        Else
            ShowMessage("Wealth Tax Computation - This Feature available only in TaxPro IT Platinum Version. Please check your license(Press button F12).")
            Exit Sub
        End If
    End Sub

End Class
