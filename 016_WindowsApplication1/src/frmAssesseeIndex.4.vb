' Loads and filters the assessee list for this form, and handles its buttons. Hover and leave
' events on the buttons are passed to shared routines in BriteRexMain. License checks decide
' whether the quick-link and advance-tax forms open. LoadAssesseeList builds SQL from the filter
' combo boxes and fills lstAssessee with colour-coded rows. While doing so it sets StrSql,
' strSqlAssessee, dtAssesseeList, dtNewTaxRegime, strSMSMobileNumbers and dblReturnFile, none of
' which are local to it. AssignAuditFilledStatus rewrites the AuditReportFiled row for the current
' assessee and year, then reloads dtAuditReportFiled.
Imports System.ServiceProcess
Imports System.Security
Imports System.Security.Cryptography

Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Imports Microsoft.Office
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.VisualBasic
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.html.simpleparser

Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS

Imports System.Net.Mail
Imports System.IO.Compression

Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each hover handler here passes the sender to BriteRexMain.MouseHoverEvent, so the hover
    ''' effect for these buttons is handled in one shared routine.
    ''' </summary>
    Private Sub btnView_MouseHover(sender As Object, e As EventArgs) Handles btnView.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnUpdate_MouseHover(sender As Object, e As EventArgs) Handles btnUpdate.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnComputation_MouseHover(sender As Object, e As EventArgs) Handles btnComputation.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnCopyData_MouseHover(sender As Object, e As EventArgs) Handles btnCopyData.MouseHover
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnAddAssessee_MouseLeave(sender As Object, e As EventArgs) Handles btnAddAssessee.MouseLeave
        ' The shared leave routine is skipped while frmAssesseeDetails is in the mode that matches
        ' this button (Add, Update or View). The button then keeps whatever state MouseHoverEvent
        ' gave it.
        If frmAssesseeDetails.lblUpdateFlag.Text = "Add" Then Exit Sub
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnUpdate_MouseLeave(sender As Object, e As EventArgs) Handles btnUpdate.MouseLeave
        If frmAssesseeDetails.lblUpdateFlag.Text = "Update" Then Exit Sub
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnView_MouseLeave(sender As Object, e As EventArgs) Handles btnView.MouseLeave
        If frmAssesseeDetails.lblUpdateFlag.Text = "View" Then Exit Sub
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Computation and Copy Data have no matching details-form mode, so leaving them always goes
    ''' through MouseLeaveEvent.
    ''' </summary>
    Private Sub btnComputation_MouseLeave(sender As Object, e As EventArgs) Handles btnComputation.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnCopyData_MouseLeave(sender As Object, e As EventArgs) Handles btnCopyData.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    Private Sub btnQuickLink_Click(sender As Object, e As EventArgs) Handles btnQuickLink.Click
        ' The If branch is empty, so the test works as a negation. Only the two licensed types and
        ' an active demo reach the code that opens the form; any other LicenseType shows the
        ' message and returns.
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature available only in TaxPro IT Platinum Version. Please check your license(Press F12).")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' frmQuickLinks is the VB default form instance, so repeated clicks reuse one window and
        ' BringToFront raises it if it is already open.
        frmQuickLinks.Show()
        frmQuickLinks.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAdvanceTax_Click(sender As Object, e As EventArgs) Handles btnAdvanceTax.Click
        ' This assessment-year check runs before the license check. For this year the message
        ' appears whatever the license, and the form never opens.
        If strAY = "2024-25" Then
            Call ShowMessage("Advance Tax Calculation for A.Y. 2025-26 will be available after Finance Bill for F.Y. 2024-24" & vbCrLf & "For Advance Tax Calculation of A.Y. 2024-25, please select A.Y. 2023-24 .")
            Exit Sub
        End If
        If LicenseType = License_Type.LIC_W_EFILING Or LicenseType = License_Type.LIC_WO_EFILING Or LicenseType = License_Type.DEMO_ACTIVE Then
        Else
            ShowMessage("This Feature is available only in TaxPro IT Platinum Version. Please check your license(Press F12) or call 0123-4567890")
            Exit Sub
        End If
        ' Same license gate as the quick-link button. Setting WindowState to Normal after
        ' BringToFront restores the default-instance window if it had been minimised.
        frmAdvanceTax.Show()
        frmAdvanceTax.BringToFront()
        frmAdvanceTax.WindowState = FormWindowState.Normal
    End Sub

    Private Sub btnReport_Click(sender As Object, e As EventArgs) Handles btnReport.Click
        ' Enabled is tested again, so the report form opens only while the button is enabled, even
        ' when this handler is called from code.
        If btnReport.Enabled Then
            frmReport.Show()
            frmReport.BringToFront()
            frmReport.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub btnExit_MouseHover(sender As Object, e As EventArgs) Handles btnExit.MouseHover
        ' The Exit button uses the same shared hover and leave routines, with no mode check.
        Call BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnExit_MouseLeave(sender As Object, e As EventArgs) Handles btnExit.MouseLeave
        Call BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Rebuilds lstAssessee from the AY, group, sub-group, status, return-status and audit-status
    ''' combo boxes, or applies an income-head search when blnIncomeHeadSearch is set. Afterwards
    ''' the row for intAssesseeNo is selected if it is listed; otherwise the first row is selected.
    ''' </summary>
    Public Sub LoadAssesseeList()
        ' Any runtime error jumps to L7, which logs it under this method's name.
        On Error GoTo L7

        ' Either flag makes the call return at once, leaving the list and all shared values as
        ' they were.
        If blnFormLoad = True Then Exit Sub
        If blnLoadAss = True Then Exit Sub

        Dim strCriteria As String, StrGroup As String
        Dim strWhere As String

        Dim intCount As Integer
        Dim intRow As Integer

        Dim strstatus As String

        lstAssessee.Items.Clear()

        ' dblReturnFile counts the filed rows added below, and strSMSMobileNumbers collects their
        ' numbers, so both start empty on each load.
        dblReturnFile = 0

        lstAssessee.FullRowSelect = True
        strSMSMobileNumbers = ""

        ' In income-head search mode this block is skipped. The dtAssesseeList from the previous
        ' load is reused, and only the IncomeHeads filter below is applied to it.
        If blnIncomeHeadSearch = True Then
        Else
            ' Single quotes are doubled so each combo text can sit inside a quoted SQL literal;
            ' for example Partner's becomes Partner''s.
            Dim strAYText As String = Replace(cboAY.Text, "'", "''")
            Dim strGroupText As String = Replace(cboGroup.Text, "'", "''")
            Dim strSubGroupText As String = Replace(cboSubGroup.Text, "'", "''")
            Dim strStatusText As String = Replace(cboStatus.Text, "'", "''")
            Dim strReturnStatusText As String = Replace(cboReturnFileStatus.Text, "'", "''")
            Dim strAuditStatusText As String = Replace(cboAuditReportFileStatus.Text, "'", "''")

            ' By default the list shows assessees whose HideStatus is '0' or NULL. The (Hidden
            ' Assessee) group switches to HideStatus '1', and that is the only filter the group
            ' applies, because its Case below adds nothing.
            strCriteria = "A.HideStatus = '0' OR A.HideStatus IS NULL"

            If cboGroup.Text = "(Hidden Assessee)" Then
                strCriteria = "A.HideStatus = '1'"
            End If

            ' Inner query X left-joins AssesseeInfo to the ReturnFile row for the chosen AY, so
            ' assessees without a return still appear, with a NULL workStatus. X is then
            ' left-joined to AuditReportFiled for the same AY as Y, so Y.AuditStatus is NULL where
            ' no audit row exists. strCriteria sits inside X; the later strWhere filters apply to
            ' X and Y.
            StrSql = "SELECT X.AssesseeNo, X.AssesseeName,X.Status, X.workStatus,X.PAN,X.PAMobileNo,X.File_No,X.Assessee_Group, X.MarkCallFlag,X.MarkSMSFlag,X.OfficeName,Y.AuditStatus,X.TAN,X.Assessee_SubGroup" _
                    & " FROM (SELECT A.AssesseeNo, A.AssesseeName,A.Status,A.PAN,A.PAMobileNo,A.File_No,A.Assessee_Group, A.MarkCallFlag,A.OfficeName,A.MarkSMSFlag,A.TAN, B.AssesseeNo AS ANO, B.AY, B.workStatus,A.Assessee_SubGroup" _
                    & " FROM AssesseeInfo AS A LEFT OUTER JOIN" _
                    & "(SELECT AssesseeNo, AY, workStatus FROM ReturnFile WHERE AY = '" + strAYText + "') AS B ON A.AssesseeNo = B.AssesseeNo WHERE " + strCriteria + ") AS X LEFT OUTER JOIN" _
                    & " (SELECT AssesseeNo, AY, AuditStatus FROM AuditReportFiled WHERE AY = '" + strAYText + "') AS Y ON X.AssesseeNo = Y.AssesseeNo "

            ' strSqlAssessee repeats the X subquery with address, contact and filing columns but
            ' has no Y join. It gets the same strWhere and ordering, but this method only builds
            ' it and never runs it.
            strSqlAssessee = "SELECT X.AssesseeNo,X.AssesseeName, X.PAN, X.File_No, X.Assessee_Group, X.status, X.OfficeName, X.PAFlat, X.PAPremises, X.PARoad, X.PAArea, X.PATown, X.PAPin, X.PAMobileNo, X.PAPhone, X.DOB, X.eFileMail,X.eMail2,X.eFilePwd,X.Ward,X.Tan,X.AadharNo,X.AadharLinkStatus,x.AuditedReturn,x.TrustReg,x.DSCValid" _
                    & " FROM (SELECT A.AssesseeNo,A.AssesseeName, A.PAN, A.File_No, A.Assessee_Group,A.Assessee_SubGroup, A.status, A.MarkCallFlag, A.OfficeName, A.PAFlat, A.PAPremises, A.PARoad, A.PAArea, A.PATown, A.PAPin, A.PAMobileNo, A.PAPhone, A.DOB, A.eFileMail,A.eMail2,A.eFilePwd,A.Ward,A.Tan,A.AadharNo,A.AadharLinkStatus,A.AuditedReturn,A.TrustReg,A.DSCValid, B.AssesseeNo AS ANO, B.AY, B.workStatus FROM AssesseeInfo AS A LEFT OUTER JOIN" _
                    & "(SELECT AssesseeNo, AY, workStatus FROM ReturnFile WHERE AY = '" + strAYText + "') AS B ON A.AssesseeNo = B.AssesseeNo WHERE " + strCriteria + ") AS X "

            ' strWhere is built piece by piece. Each filter checks whether the text already
            ' contains Where and adds either ' Where ...' or ' And ...'. When blnIsMySql is False,
            ' Isnull turns NULL columns into '' so they compare like empty strings; the MySQL
            ' branches compare the column directly.
            strWhere = ""
            StrGroup = cboGroup.Text
            Select Case StrGroup
                Case "", "All"

                    ' With no group chosen, only the sub-group can filter, and a sub-group of ''
                    ' or All adds nothing.
                    If cboSubGroup.Text = "" Or cboSubGroup.Text = "All" Then
                    Else
                        If blnIsMySql = False Then
                            strWhere = strWhere & " Where  Isnull(X.Assessee_SubGroup,'') = '" & strSubGroupText & "'"
                        Else
                            strWhere = strWhere & " Where X.Assessee_SubGroup = '" & strSubGroupText & "'"
                        End If

                    End If

                Case "(Marked for SMS)"
                    ' MarkSMSFlag is matched against '1', while MarkCallFlag below is matched
                    ' against 'True'.
                    If strWhere.Contains("Where") Then
                        If blnIsMySql = False Then
                            strWhere = strWhere & " And Isnull(X.MarkSMSFlag,'') = '1'"
                        Else
                            strWhere = strWhere & " And X.MarkSMSFlag = '1'"
                        End If
                    Else
                        If blnIsMySql = False Then
                            strWhere = strWhere & " Where Isnull(X.MarkSMSFlag,'') = '1'"
                        Else
                            strWhere = strWhere & " Where X.MarkSMSFlag = '1'"
                        End If
                    End If

                Case "(Marked for Call)"
                    If strWhere.Contains("Where") Then
                        If blnIsMySql = False Then
                            strWhere = strWhere & " And Isnull(X.MarkCallFlag,'') = 'True'"
                        Else
                            strWhere = strWhere & " And X.MarkCallFlag = 'True'"
                        End If
                    Else
                        If blnIsMySql = False Then
                            strWhere = strWhere & " Where Isnull(X.MarkCallFlag,'') = 'True'"
                        Else
                            strWhere = strWhere & " Where X.MarkCallFlag = 'True'"
                        End If
                    End If

                ' (Others) selects assessees without a group; under Isnull, both a NULL and an
                ' empty Assessee_Group match ''.
                Case "(Others)"
                    If strWhere.Contains("Where") Then
                        If blnIsMySql = False Then
                            strWhere = strWhere & " And Isnull(X.Assessee_Group,'') = ''"
                        Else
                            strWhere = strWhere & " And X.Assessee_Group = ''"
                        End If
                    Else
                        If blnIsMySql = False Then
                            strWhere = strWhere & " Where Isnull(X.Assessee_Group,'') = ''"
                        Else
                            strWhere = strWhere & " Where X.Assessee_Group = ''"
                        End If
                    End If

                Case "(Hidden Assessee)"

                Case Else

                    ' Any other group name filters on that group. It also filters on the sub-group
                    ' unless the sub-group box is blank, or, when this is the first clause, reads
                    ' All.
                    If strWhere.Contains("Where") Then
                        If Trim(cboSubGroup.Text) <> "" Then
                            If blnIsMySql = False Then
                                strWhere = strWhere & " And Isnull(X.Assessee_Group,'') = '" & strGroupText & "' and Isnull(X.Assessee_SubGroup,'') = '" & strSubGroupText & "'"
                            Else
                                strWhere = strWhere & " And X.Assessee_Group = '" & strGroupText & "' and X.Assessee_SubGroup = '" & strSubGroupText & "'"
                            End If
                        Else
                            If blnIsMySql = False Then
                                strWhere = strWhere & " And Isnull(X.Assessee_Group,'') = '" & strGroupText & "'"
                            Else
                                strWhere = strWhere & " And X.Assessee_Group = '" & strGroupText & "'"
                            End If
                        End If

                    Else
                        Select Case Trim(cboSubGroup.Text)
                            Case "", "All"
                                If blnIsMySql = False Then
                                    strWhere = strWhere & " Where Isnull(X.Assessee_Group,'') = '" & strGroupText & "'"
                                Else
                                    strWhere = strWhere & " Where X.Assessee_Group = '" & strGroupText & "'"
                                End If

                            Case Else
                                If blnIsMySql = False Then
                                    strWhere = strWhere & " Where Isnull(X.Assessee_Group,'') = '" & strGroupText & "' and Isnull(X.Assessee_SubGroup,'') = '" & strSubGroupText & "'"
                                Else
                                    strWhere = strWhere & " Where X.Assessee_Group = '" & strGroupText & "' and X.Assessee_SubGroup = '" & strSubGroupText & "'"
                                End If
                        End Select
                    End If
            End Select

            ' Status, return status and audit status each add a clause only when their combo is
            ' not All, joined with And after the first clause.
            If cboStatus.Text <> "All" Then
                If strWhere.Contains("Where") Then
                    If blnIsMySql = False Then
                        strWhere = strWhere & " And Isnull(X.Status,'')= '" & strStatusText & "'"
                    Else
                        strWhere = strWhere & " And X.Status= '" & strStatusText & "'"
                    End If
                Else
                    If blnIsMySql = False Then
                        strWhere = strWhere & " Where Isnull(X.Status,'')= '" & strStatusText & "'"
                    Else
                        strWhere = strWhere & " Where X.Status= '" & strStatusText & "'"
                    End If
                End If
            End If

            If cboReturnFileStatus.Text <> "All" Then
                If strWhere.Contains("Where") Then
                    ' Not Filed and None also match assessees with no ReturnFile row for the year,
                    ' whose workStatus arrives NULL through the left join, and those with an empty
                    ' workStatus.
                    If cboReturnFileStatus.Text = "Not Filed" Or cboReturnFileStatus.Text = "None" Then
                        If blnIsMySql = False Then
                            strWhere = strWhere & " And (Isnull(X.workStatus,'')= '" & strReturnStatusText & "' or X.workStatus Is Null or X.workStatus='')"
                        Else
                            strWhere = strWhere & " And (X.workStatus= '" & strReturnStatusText & "' or X.workStatus Is Null or X.workStatus='')"
                        End If

                    Else
                        If blnIsMySql = False Then
                            strWhere = strWhere & " And Isnull(X.workStatus,'')= '" & strReturnStatusText & "'"
                        Else
                            strWhere = strWhere & " And X.workStatus= '" & strReturnStatusText & "'"
                        End If
                    End If

                Else
                    If cboReturnFileStatus.Text = "Not Filed" Or cboReturnFileStatus.Text = "None" Then
                        If blnIsMySql = False Then
                            strWhere = strWhere & " Where (Isnull(X.workStatus,'')= '" & strReturnStatusText & "' or X.workStatus Is Null or X.workStatus='')"
                        Else
                            strWhere = strWhere & " Where (X.workStatus= '" & strReturnStatusText & "' or X.workStatus Is Null or X.workStatus='')"
                        End If

                    Else
                        If blnIsMySql = False Then
                            strWhere = strWhere & " Where Isnull(X.workStatus,'')= '" & strReturnStatusText & "'"
                        Else
                            strWhere = strWhere & " Where X.workStatus= '" & strReturnStatusText & "'"
                        End If
                    End If
                End If
            End If

            ' The audit filter tests Y.AuditStatus. Under Isnull, an assessee without an
            ' AuditReportFiled row for the AY compares as ''.
            If cboAuditReportFileStatus.Text <> "All" Then
                If strWhere.Contains("Where") Then
                    If blnIsMySql = False Then
                        strWhere = strWhere & " And Isnull(Y.AuditStatus,'')= '" & strAuditStatusText & "'"
                    Else
                        strWhere = strWhere & " And Y.AuditStatus= '" & strAuditStatusText & "'"
                    End If
                Else
                    If blnIsMySql = False Then
                        strWhere = strWhere & " Where Isnull(Y.AuditStatus,'')= '" & strAuditStatusText & "'"
                    Else
                        strWhere = strWhere & " Where Y.AuditStatus= '" & strAuditStatusText & "'"
                    End If
                End If
            End If

            ' Both queries end with the same filters and name ordering; only StrSql is executed
            ' here.
            StrSql = StrSql & strWhere & " Order by X.AssesseeName"
            strSqlAssessee = strSqlAssessee & strWhere & " Order by X.AssesseeName"

            dtAssesseeList = GetTable(StrSql)

            ' When strInt143 has this value, the assessees that clsFileList.GetAssesseeList
            ' returns as a comma-separated list are removed from dtAssesseeList. Numbers are
            ' compared with Val, so '0012' matches 12. Each list entry deletes at most one row,
            ' and AcceptChanges commits the delete before the inner loop exits.
            If strInt143 = "Intimation_143_NotSaved" Then
                Dim lstFiles As New clsFileList
                Dim strAssesseeNos As String
                Dim intCount2 As Int16
                Dim strValues As String()

                strAssesseeNos = lstFiles.GetAssesseeList

                If strAssesseeNos <> "" Then
                    strValues = strAssesseeNos.Split(",")
                    For intCount2 = 0 To strValues.Length - 1 Step 1
                        For Each dRow As DataRow In dtAssesseeList.Rows
                            If Val(dRow.Item("AssesseeNo").ToString) = Val(strValues(intCount2).ToString) Then
                                dRow.Delete()
                                dtAssesseeList.AcceptChanges()
                                Exit For
                            End If
                        Next
                    Next
                End If
            End If

            ' This is a string comparison; for labels shaped like yyyy-yy it orders the same as
            ' the years. So every AY from the cut-off onward loads NewTaxRegimeInc into
            ' dtNewTaxRegime.
            If strAY >= "2021-22" Then
                StrSql = "Select AssesseeNo,TaxRegimeApp,AY from NewTaxRegimeInc"
                dtNewTaxRegime = GetTable(StrSql)
            End If
        End If

        ' dtIncomeHeads stays empty outside income-head search, which lets the row loop below skip
        ' its income-head test.
        Dim dtIncomeHeads As New DataTable
        If blnIncomeHeadSearch = True Then
            ' blnPlusIncomeHead chooses AND (every ticked head is required) or OR (any ticked head
            ' will do). The nested IIf calls add the joiner only when an earlier box is ticked;
            ' for example, Salary and HP ticked gives 'Sal = 1 AND HP = 1'.
            If blnPlusIncomeHead = True Then
                StrSql = "SELECT * FROM IncomeHeads WHERE AY='" + Replace(strAY, "'", "''") + "' " _
                    & " AND (" + IIf(chkSalary.Checked = True, "Sal = 1", "").ToString + IIf(chkCG.Checked = True, IIf(chkSalary.Checked = True, " AND CG = 1", "CG = 1"), "").ToString + IIf(chkHP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True, " AND HP = 1", "HP = 1").ToString, "").ToString + IIf(chkOS.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True, " AND OS = 1", "OS = 1").ToString, "").ToString + IIf(chkBP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True Or chkOS.Checked = True, " AND BP = 1", "BP = 1").ToString, "").ToString + ")"

                dtIncomeHeads = GetTable(StrSql)
            Else
                StrSql = "SELECT * FROM IncomeHeads WHERE AY='" + Replace(strAY, "'", "''") + "' " _
                & " AND (" + IIf(chkSalary.Checked = True, "Sal = 1", "").ToString + IIf(chkCG.Checked = True, IIf(chkSalary.Checked = True, " OR CG = 1", "CG = 1"), "").ToString + IIf(chkHP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True, " OR HP = 1", "HP = 1").ToString, "").ToString + IIf(chkOS.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True, " OR OS = 1", "OS = 1").ToString, "").ToString + IIf(chkBP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True Or chkOS.Checked = True, " OR BP = 1", "BP = 1").ToString, "").ToString + ")"

                ' With no box ticked the clause would read '  AND ()'. This Replace removes it,
                ' leaving every IncomeHeads row for the AY; the two leading spaces match the space
                ' after the AY literal plus the one before AND.
                StrSql = Replace(StrSql, "  AND ()", "")

                dtIncomeHeads = GetTable(StrSql)
            End If



            ' blnPlusIncomeHead is cleared after each search, so the next search uses OR unless
            ' the flag is set again.
            blnPlusIncomeHead = False
        End If

        Cursor.Current = Cursors.WaitCursor
        intCount = 0
        lstAssessee.SmallImageList = ImageList1

        ' intCount tracks the ListView index apart from intRow, because rows dropped by the
        ' income-head test are skipped with Continue For.
        For intRow = 0 To dtAssesseeList.Rows.Count - 1
            ' In search mode a row is kept only if dtIncomeHeads has a matching AssesseeNo. If the
            ' search found nothing, every row is skipped and the list stays empty.
            If dtIncomeHeads.Rows.Count > 0 Or blnIncomeHeadSearch = True Then
                If dtIncomeHeads.Select("AssesseeNo = " + dtAssesseeList.Rows(intRow).Item("AssesseeNo").ToString).Length = 0 Then
                    Continue For
                End If
            End If

            ' Each item's text is the name, SubItems(1) holds AssesseeNo (used later for
            ' selection), and the empty SubItems(2) is the SMS marker cell.
            lstAssessee.Items.Add(dtAssesseeList.Rows(intRow).Item("AssesseeName").ToString)
            lstAssessee.Items(intCount).SubItems.Add(dtAssesseeList.Rows(intRow).Item("AssesseeNo").ToString)
            lstAssessee.Items(intCount).SubItems.Add("")
            ' Row colour starts white and is overridden by workStatus. Only Return Filed and
            ' e-Return Filed increment dblReturnFile; an empty or unlisted status stays white.
            clColour = System.Drawing.ColorTranslator.FromHtml("#FFFFFF")
            strstatus = dtAssesseeList.Rows(intRow).Item("workStatus").ToString

            Select Case strstatus
                Case "To be checked"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#FFFFC0")

                Case "Finalised"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#C0FFC0")

                Case "Changes Required"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#9DBDFF")

                Case "Information awaited"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#C0FFFF")

                Case "To be Revised"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#D1A4FF")

                Case "Return Filed"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#006400")
                    dblReturnFile += 1

                Case "e-Return Filed"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#F7DE9F")
                    dblReturnFile += 1

                Case "Not Filed"
                    clColour = System.Drawing.ColorTranslator.FromHtml("#8000FF")

                Case String.Empty


            End Select

            ' A NULL flag counts as 0; a True call flag shows image 0 from ImageList1.
            If IIf(IsDBNull(dtAssesseeList.Rows(intRow).Item("MarkCallFlag")), 0, dtAssesseeList.Rows(intRow).Item("MarkCallFlag")) = True Then
                Dim lsvPending As New ListViewItem
                lsvPending = lstAssessee.Items(intCount)
                lsvPending.ImageIndex = 0
            End If

            ' An SMS flag of 1 colours only the marker cell. UseItemStyleForSubItems must be
            ' False, or the sub-item BackColor is ignored in favour of the item's style.
            If IIf(IsDBNull(dtAssesseeList.Rows(intRow).Item("MarkSMSFlag")), 0, dtAssesseeList.Rows(intRow).Item("MarkSMSFlag")) = 1 Then
                Dim lsv As New ListViewItem
                lsv = lstAssessee.Items(intCount)
                lsv.UseItemStyleForSubItems = False
                lsv.SubItems(2).BackColor = Color.YellowGreen

            End If

            ' A number is added only if the collected text does not already contain it. Each
            ' addition starts with a comma, so the string begins with ','.
            If strSMSMobileNumbers.Contains(dtAssesseeList.Rows(intRow).Item("PAMobileNo").ToString) = False Then
                strSMSMobileNumbers = strSMSMobileNumbers + "," + IIf(IsDBNull(dtAssesseeList.Rows(intRow).Item("PAMobileNo")), 0, dtAssesseeList.Rows(intRow).Item("PAMobileNo"))
            End If


            lstAssessee.Items(intCount).BackColor = clColour
            ' lblReturn ends up with the colour of the last row added.
            lblReturn.BackColor = clColour
            intCount += 1
        Next

        Dim intCnt As Integer

        ' When intAssesseeNo matches a listed AssesseeNo, that row is focused, selected and
        ' scrolled into view, and the method returns from inside the loop.
        If intAssesseeNo > 0 Then
            For intCnt = 0 To lstAssessee.Items.Count - 1
                If CDbl(lstAssessee.Items(intCnt).SubItems(1).Text) = intAssesseeNo Then
                    lstAssessee.Items(intCnt).Focused = True
                    lstAssessee.Items(intCnt).Selected = True
                    lstAssessee.Items(intCnt).EnsureVisible()
                    Exit Sub
                End If
            Next
        End If

        ' Otherwise the first row, if there is one, becomes focused and selected.
        If lstAssessee.Items.Count > 0 Then
            lstAssessee.Items(0).Focused = True
            lstAssessee.Items(0).Selected = True
        End If

        ' Clearing blnIncomeHeadSearch makes the next call rebuild the query from the filter
        ' combos.
        blnIncomeHeadSearch = False
        Cursor.Current = Cursors.Default
        Exit Sub
' Error handler: logs the failure with this method's name, then calls ClsError.ReportErrors.
L7:
        ClsError.LogError("frmAssesseeIndex - LoadAssesseeList()")
        ClsError.ReportErrors()
    End Sub

    ''' <summary>
    ''' For each selected item, sets the row colour from lblReturn and replaces the AuditReportFiled
    ''' row with lblAuditReport.Text. The database row is keyed by intAssesseeNo and strAY.
    ''' </summary>
    Private Sub AssignAuditFilledStatus()
        Dim sAsseseeItem As ListViewItem
        Dim iIndex As Integer
        If lstAssessee.SelectedItems.Count > 0 Then
            For Each sAsseseeItem In lstAssessee.SelectedItems
                iIndex = lstAssessee.Items.IndexOf(sAsseseeItem)
                clColour = lblReturn.BackColor
                lstAssessee.Items(iIndex).BackColor = clColour

                ' Deleting first keeps at most one audit row per assessee and year, so repeated
                ' calls overwrite rather than duplicate. The insert has no column list, so it
                ' depends on the table's column order being AssesseeNo, AY, status.
                StrSql = "Delete from AuditReportFiled where AssesseeNo=" + intAssesseeNo.ToString + " and AY='" + Replace(strAY, "'", "''") + "'"

                RunSql(StrSql)

                StrSql = "insert into AuditReportFiled values(" + intAssesseeNo.ToString + ",'" + Replace(strAY, "'", "''") + "','" + Replace(lblAuditReport.Text, "'", "''") + "')"
                RunSql(StrSql)
            Next

            ' The cached dtAuditReportFiled is refreshed once after the loop, and only when at
            ' least one item was selected.
            StrSql = "select * from AuditReportFiled where AY='" + Replace(strAY, "'", "''") + "'"
            dtAuditReportFiled = GetTable(StrSql)
        End If
    End Sub


End Class
