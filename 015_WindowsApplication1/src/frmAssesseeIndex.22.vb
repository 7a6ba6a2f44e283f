' Fills the assessee list view from the database, filtered by the form's assessment year, group,
' sub-group, status, return-filing and audit-report combo boxes. LoadAssesseeList builds one WHERE
' clause from those combos and appends it to two query strings: StrSql, which is run to fill
' dtAssesseeList, and strSqlAssessee, which is only built here. When blnIncomeHeadSearch is set,
' the query step is skipped and the existing dtAssesseeList is narrowed to assessees found in
' IncomeHeads. Each row is then added to lstAssessee, coloured by return work status, and the list
' reselects the assessee held in BriteRexMain.intAssesseeNo. Every user value passes through
' EscapeSqlValue before it is concatenated into SQL.
Imports System.Data.OleDb
Imports System.Security.Cryptography
Partial Public Class frmAssesseeIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Async Sub, so the caller gets control back at the first Await and the rest runs later on the
    ''' UI thread. That thread is needed, because the body touches controls directly.
    ''' </summary>
    Public Async Sub LoadAssesseeList()
        ' Both flags make the call a no-op while they are set, so nothing is cleared or queried.
        If blnFormLoad = True Then
            Exit Sub
        End If

        If blnLoadAss = True Then
            Exit Sub
        End If

        Try

            ' Waits one second before any control is changed. Only after this wait is the old list
            ' cleared.
            Await Task.Delay(1000)

            lstAssessee.Items.Clear()

            ' Reset before the loop counts the rows whose work status means a return was filed.
            dblReturnFile = 0

            lstAssessee.FullRowSelect = True

            ' Rebuilt below as a comma-prefixed list of the mobile numbers of the rows shown.
            BriteRexMain.strSMSMobileNumbers = ""

            ' With an income-head search active, the query is not rebuilt. The dtAssesseeList left
            ' by the previous load is reused and filtered against IncomeHeads further down.
            If blnIncomeHeadSearch = True Then
            Else

                ' Inner filter on AssesseeInfo: normal views show rows not hidden, including those
                ' with a NULL HideStatus. The "(Hidden Assessee)" group shows only rows hidden
                ' with '1'.
                Dim strAssSql As String = "A.HideStatus = '0' OR A.HideStatus IS NULL"

                If cboGroup.Text = "(Hidden Assessee)" Then

                    strAssSql = "A.HideStatus = '1'"

                End If

                ' X left-joins each assessee to its ReturnFile row for the chosen AY, and Y
                ' left-joins the AuditReportFiled row for the same AY. An assessee with no row for
                ' that year still appears, with NULL workStatus and AuditStatus.
                StrSql = "SELECT X.AssesseeNo, X.AssesseeName,X.Status, X.workStatus,X.PAN,X.PAMobileNo,X.File_No,X.Assessee_Group, " & _
                    "X.MarkCallFlag,X.MarkSMSFlag,X.OfficeName,Y.AuditStatus,X.TAN,X.Assessee_SubGroup " & _
                    "FROM (SELECT A.AssesseeNo, A.AssesseeName,A.Status,A.PAN,A.PAMobileNo,A.File_No,A.Assessee_Group, " & _
                    "A.MarkCallFlag,A.OfficeName,A.MarkSMSFlag,A.TAN, B.AssesseeNo AS ANO, B.AY, B.workStatus,A.Assessee_SubGroup " & _
                    "FROM AssesseeInfo AS A LEFT OUTER JOIN" & _
                    "(SELECT AssesseeNo, AY, workStatus FROM ReturnFile WHERE AY = '" & EscapeSqlValue(cboAY.Text) & "') AS B ON " & _
                    "A.AssesseeNo = B.AssesseeNo " & _
                  "WHERE " & strAssSql & ") AS X " & _
                  "LEFT OUTER JOIN (SELECT AssesseeNo, AY, AuditStatus FROM AuditReportFiled WHERE AY = '" & EscapeSqlValue(cboAY.Text) & "') AS Y ON " & _
                  "X.AssesseeNo = Y.AssesseeNo "


                ' Same X derivation with the address, contact and registration columns but without
                ' the Y join. It receives the same strWhere and ordering at the end of this
                ' branch.
                strSqlAssessee = "SELECT X.AssesseeNo,X.AssesseeName, X.PAN, X.File_No, X.Assessee_Group, X.status, " & _
                            "X.OfficeName, X.PAFlat, X.PAPremises, X.PARoad, X.PAArea, X.PATown, X.PAPin, X.PAMobileNo, " & _
                            "X.PAPhone, X.DOB, X.eFileMail,X.eMail2,X.eFilePwd,X.Ward,X.Tan,X.AadharNo,X.AadharLinkStatus,x.AuditedReturn,x.TrustReg,x.DSCValid FROM " & _
                            "(SELECT A.AssesseeNo,A.AssesseeName, A.PAN, A.File_No, A.Assessee_Group,A.Assessee_SubGroup, A.status, A.MarkCallFlag, " & _
                            "A.OfficeName, A.PAFlat, A.PAPremises, A.PARoad, A.PAArea, A.PATown, A.PAPin, A.PAMobileNo, " & _
                            "A.PAPhone, A.DOB, A.eFileMail,A.eMail2,A.eFilePwd,A.Ward,A.Tan,A.AadharNo,A.AadharLinkStatus,A.AuditedReturn,A.TrustReg,A.DSCValid, B.AssesseeNo AS ANO, " & _
                            "B.AY, B.workStatus FROM AssesseeInfo AS A LEFT OUTER JOIN" & _
                            "(SELECT AssesseeNo, AY, workStatus FROM ReturnFile WHERE AY = '" & EscapeSqlValue(cboAY.Text) & "') AS B ON " & _
                            "A.AssesseeNo = B.AssesseeNo " & _
                          "WHERE " & strAssSql & ") AS X "

                ' The first clause added starts with " Where " and later ones with " And ". Each
                ' block checks Contains("Where") to choose between them, so the order of the
                ' blocks below does not matter.
                Dim strWhere As String = ""


                Dim strMarked As String = cboGroup.Text
                Select Case strMarked
                    ' No group chosen, so only a sub-group other than blank or "All" adds a
                    ' filter.
                    Case "", "All"
                        If cboSubGroup.Text = "" Or cboSubGroup.Text = "All" Then
                        Else
                            ' The non-MySQL form wraps the column in Isnull(col,''), so a NULL
                            ' sub-group compares as an empty string. The MySQL form compares the
                            ' column directly.
                            If blnIsMySql = False Then
                                strWhere &= " Where " & " Isnull(X.Assessee_SubGroup,'') = '" & EscapeSqlValue(cboSubGroup.Text) & "'"
                            Else
                                strWhere &= " Where " & "X.Assessee_SubGroup = '" & EscapeSqlValue(cboSubGroup.Text) & "'"
                            End If
                        End If
                    ' Keeps only assessees whose MarkSMSFlag is '1'.
                    Case "(Marked for SMS)"
                        If strWhere.Contains("Where") Then
                            If blnIsMySql = False Then
                                strWhere &= " And " & "Isnull(X.MarkSMSFlag,'') = '1'"
                            Else
                                strWhere &= " And " & "X.MarkSMSFlag = '1'"
                            End If
                        Else
                            If blnIsMySql = False Then
                                strWhere &= " Where " & "Isnull(X.MarkSMSFlag,'') = '1'"
                            Else
                                strWhere &= " Where " & "X.MarkSMSFlag = '1'"
                            End If
                        End If
                    ' Keeps only assessees whose MarkCallFlag is '1'.
                    Case "(Marked for Call)"
                        If strWhere.Contains("Where") Then
                            If blnIsMySql = False Then
                                strWhere &= " And " & "Isnull(X.MarkCallFlag,'') = '1'"
                            Else
                                strWhere &= " And " & "X.MarkCallFlag = '1'"
                            End If
                        Else
                            If blnIsMySql = False Then
                                strWhere &= " Where " & "Isnull(X.MarkCallFlag,'') = '1'"
                            Else
                                strWhere &= " Where " & "X.MarkCallFlag = '1'"
                            End If
                        End If
                    ' Keeps assessees with no group: an empty group, or on non-MySQL also a NULL
                    ' one.
                    Case "(Others)"
                        If strWhere.Contains("Where") Then
                            If blnIsMySql = False Then
                                strWhere &= " And " & "Isnull(X.Assessee_Group,'') = ''"
                            Else
                                strWhere &= " And " & "X.Assessee_Group = ''"
                            End If
                        Else
                            If blnIsMySql = False Then
                                strWhere &= " Where " & "Isnull(X.Assessee_Group,'') = ''"
                            Else
                                strWhere &= " Where " & "X.Assessee_Group = ''"
                            End If
                        End If
                    ' Already handled by the HideStatus condition chosen at the top, so no outer
                    ' filter is added.
                    Case "(Hidden Assessee)"
                        'Do Nothing
                    Case Else
                        If strWhere.Contains("Where") Then
                            If Trim(cboSubGroup.Text) <> "" Then
                                If blnIsMySql = False Then
                                    strWhere &= " And " & "Isnull(X.Assessee_Group,'') = '" & EscapeSqlValue(cboGroup.Text) & "' and Isnull(X.Assessee_SubGroup,'') = '" & EscapeSqlValue(cboSubGroup.Text) & "'"
                                Else
                                    strWhere &= " And " & "X.Assessee_Group = '" & EscapeSqlValue(cboGroup.Text) & "' and X.Assessee_SubGroup = '" & EscapeSqlValue(cboSubGroup.Text) & "'"
                                End If
                            Else
                                If blnIsMySql = False Then
                                    strWhere &= " And " & "Isnull(X.Assessee_Group,'') = '" & EscapeSqlValue(cboGroup.Text) & "'"
                                Else
                                    strWhere &= " And " & "X.Assessee_Group = '" & EscapeSqlValue(cboGroup.Text) & "'"
                                End If
                            End If

                        Else
                            ' Example: group "Clients A" with sub-group "All" gives Where
                            ' Isnull(X.Assessee_Group,'') = 'Clients A'. A named sub-group adds
                            ' "and Isnull(X.Assessee_SubGroup,'') = '...'" to the same clause.
                            Select Case Trim(cboSubGroup.Text)
                                Case "", "All"
                                    If blnIsMySql = False Then
                                        strWhere &= " Where " & "Isnull(X.Assessee_Group,'') = '" & EscapeSqlValue(cboGroup.Text) & "'"
                                    Else
                                        strWhere &= " Where " & "X.Assessee_Group = '" & EscapeSqlValue(cboGroup.Text) & "'"
                                    End If
                                Case Else
                                    If blnIsMySql = False Then
                                        strWhere &= " Where " & "Isnull(X.Assessee_Group,'') = '" & EscapeSqlValue(cboGroup.Text) & "' and Isnull(X.Assessee_SubGroup,'') = '" & EscapeSqlValue(cboSubGroup.Text) & "'"
                                    Else
                                        strWhere &= " Where " & "X.Assessee_Group = '" & EscapeSqlValue(cboGroup.Text) & "' and X.Assessee_SubGroup = '" & EscapeSqlValue(cboSubGroup.Text) & "'"
                                    End If
                            End Select
                        End If
                End Select

                ' Any status other than "All" adds an exact match on X.Status.
                If Not cboStatus.Text = "All" Then
                    If strWhere.Contains("Where") Then
                        If blnIsMySql = False Then
                            strWhere &= " And " & "Isnull(X.Status,'')= '" & EscapeSqlValue(cboStatus.Text) & "'"
                        Else
                            strWhere &= " And " & "X.Status= '" & EscapeSqlValue(cboStatus.Text) & "'"
                        End If
                    Else
                        If blnIsMySql = False Then
                            strWhere &= " Where " & "Isnull(X.Status,'')= '" & EscapeSqlValue(cboStatus.Text) & "'"
                        Else
                            strWhere &= " Where " & "X.Status= '" & EscapeSqlValue(cboStatus.Text) & "'"
                        End If
                    End If
                End If
                ' "Not Filed" and "None" also match a NULL or empty workStatus. Assessees with no
                ' ReturnFile row for the AY therefore count as not filed. Other values need an
                ' exact match.
                If Not cboReturnFileStatus.Text = "All" Then
                    If strWhere.Contains("Where") Then
                        If cboReturnFileStatus.Text = "Not Filed" Or cboReturnFileStatus.Text = "None" Then
                            If blnIsMySql = False Then
                                strWhere &= " And " & "(Isnull(X.workStatus,'')= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "' or X.workStatus Is Null or X.workStatus='')"
                            Else
                                strWhere &= " And " & "(X.workStatus= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "' or X.workStatus Is Null or X.workStatus='')"
                            End If
                        Else
                            If blnIsMySql = False Then
                                strWhere &= " And " & "Isnull(X.workStatus,'')= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "'"
                            Else
                                strWhere &= " And " & "X.workStatus= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "'"
                            End If
                        End If
                    Else
                        If cboReturnFileStatus.Text = "Not Filed" Or cboReturnFileStatus.Text = "None" Then
                            If blnIsMySql = False Then
                                strWhere &= " Where " & "(Isnull(X.workStatus,'')= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "' or X.workStatus Is Null or X.workStatus='')"
                            Else
                                strWhere &= " Where " & "(X.workStatus= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "' or X.workStatus Is Null or X.workStatus='')"
                            End If

                        Else
                            If blnIsMySql = False Then
                                strWhere &= " Where " & "Isnull(X.workStatus,'')= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "'"
                            Else
                                strWhere &= " Where " & "X.workStatus= '" & EscapeSqlValue(cboReturnFileStatus.Text) & "'"
                            End If
                        End If
                    End If
                End If
                ' Filters on the Y column, which exists only in StrSql's outer query.
                If Not cboAuditReportFileStatus.Text = "All" Then
                    If strWhere.Contains("Where") Then
                        If blnIsMySql = False Then
                            strWhere &= " And " & "Isnull(Y.AuditStatus,'')= '" & EscapeSqlValue(cboAuditReportFileStatus.Text) & "'"
                        Else
                            strWhere &= " And " & "Y.AuditStatus= '" & EscapeSqlValue(cboAuditReportFileStatus.Text) & "'"
                        End If

                    Else
                        If blnIsMySql = False Then
                            strWhere &= " Where " & "Isnull(Y.AuditStatus,'')= '" & EscapeSqlValue(cboAuditReportFileStatus.Text) & "'"
                        Else
                            strWhere &= " Where " & "Y.AuditStatus= '" & EscapeSqlValue(cboAuditReportFileStatus.Text) & "'"
                        End If

                    End If
                End If

                ' Both strings get the identical WHERE and name ordering, so their rows come out
                ' in the same order.
                StrSql &= strWhere & " Order by X.AssesseeName"
                strSqlAssessee &= strWhere & " Order by X.AssesseeName"
                dtAssesseeList = Connect.GetTable(StrSql)

                ' Drops every assessee whose number appears in the comma list from
                ' clsFileList.GetAssesseeList. Val compares numerically, so "0012" matches 12.
                If strInt143 = "Intimation_143_NotSaved" Then
                    Dim flst As New clsFileList
                    Dim strAudOrgList As String = flst.GetAssesseeList
                    If strAudOrgList <> "" Then
                        Dim arrFileName() As String = strAudOrgList.Split(",")
                        For intList As Int16 = 0 To arrFileName.Length - 1
                            For Each drw As DataRow In dtAssesseeList.Rows
                                ' AcceptChanges removes the deleted row at once, and Exit For
                                ' leaves the row loop before its enumeration goes on over the
                                ' changed collection. At most one row is removed per list entry.
                                If Val(drw("AssesseeNo").ToString) = Val(arrFileName(intList).ToString) Then
                                    drw.Delete()
                                    dtAssesseeList.AcceptChanges()
                                    Exit For
                                End If
                            Next
                        Next
                    End If
                End If

                ' Text comparison of the AY string. "2022-23" >= "2021-22" is true, while
                ' "2020-21" is not, so the regime table loads only for those years and later.
                If strAY >= "2021-22" Then
                    StrSql = "Select AssesseeNo,TaxRegimeApp,AY from NewTaxRegimeInc"
                    dtNewTaxRegime = Connect.GetTable(StrSql)
                End If

            End If

            ' Stays empty unless an income-head search runs, so the filter in the row loop does
            ' nothing in normal loads.
            Dim dtInc As New DataTable
            If blnIncomeHeadSearch Then
                ' Plus mode joins the ticked heads with AND, so an assessee must have all of them.
                ' Each IIf adds the joiner only if an earlier box was ticked. Example: Salary and
                ' HP ticked gives "(Sal = 1 AND HP = 1)".
                If blnPlusIncomeHead = True Then
                    StrSql = "SELECT * FROM IncomeHeads WHERE AY='" & EscapeSqlValue(strAY) & "' " & _
                   " AND (" & IIf(chkSalary.Checked, "Sal = 1", "").ToString & _
                   IIf(chkCG.Checked = True, IIf(chkSalary.Checked = True, " AND CG = 1", "CG = 1"), "").ToString & _
                   IIf(chkHP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True, " AND HP = 1", "HP = 1").ToString, "").ToString & _
                   IIf(chkOS.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True, " AND OS = 1", "OS = 1").ToString, "").ToString & _
                   IIf(chkBP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True Or chkOS.Checked = True, " AND BP = 1", "BP = 1").ToString, "").ToString & _
                   ")"

                    dtInc = Connect.GetTable(StrSql)
                Else
                    ' Same build with OR, so any ticked head qualifies. Salary and HP give "(Sal =
                    ' 1 OR HP = 1)".
                    StrSql = "SELECT * FROM IncomeHeads WHERE AY='" & EscapeSqlValue(strAY) & "' " & _
                   " AND (" & IIf(chkSalary.Checked, "Sal = 1", "").ToString & _
                   IIf(chkCG.Checked = True, IIf(chkSalary.Checked = True, " OR CG = 1", "CG = 1"), "").ToString & _
                   IIf(chkHP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True, " OR HP = 1", "HP = 1").ToString, "").ToString & _
                   IIf(chkOS.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True, " OR OS = 1", "OS = 1").ToString, "").ToString & _
                   IIf(chkBP.Checked = True, IIf(chkCG.Checked = True Or chkSalary.Checked = True Or chkHP.Checked = True Or chkOS.Checked = True, " OR BP = 1", "BP = 1").ToString, "").ToString & _
                   ")"
                    ' With no box ticked, the text is "AY='x'  AND ()", two spaces included. This
                    ' removes the empty group, so every IncomeHeads row for the AY is returned.
                    StrSql = Replace(StrSql, "  AND ()", "")
                    dtInc = Connect.GetTable(StrSql)
                End If
                ' Plus mode lasts for one search only; the next search defaults to OR unless it is
                ' set again.
                blnPlusIncomeHead = False
            End If

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim intIndex As Integer = 0
            lstAssessee.SmallImageList = ImageList1

            ' intIndex counts only the rows actually added, because filtered rows are skipped.
            ' List items are therefore addressed by intIndex, not resCtr.
            For resCtr As Integer = 0 To dtAssesseeList.Rows.Count - 1

                Dim drwAssesseeList As DataRow = dtAssesseeList.Rows(resCtr)

                If dtInc.Rows.Count > 0 Or blnIncomeHeadSearch = True Then
                    ' Keeps the row only if dtInc holds its AssesseeNo. During an income-head
                    ' search with no matching IncomeHeads rows, every row is skipped.
                    If dtInc.Select("AssesseeNo = " & drwAssesseeList("AssesseeNo").ToString).Length = 0 Then
                        Continue For
                    End If
                End If

                ' Columns: name, assessee number in sub-item 1, and an empty sub-item 2 used as
                ' the SMS marker cell.
                lstAssessee.Items.Add(drwAssesseeList("AssesseeName").ToString)
                lstAssessee.Items(intIndex).SubItems.Add(drwAssesseeList("AssesseeNo").ToString)
                lstAssessee.Items(intIndex).SubItems.Add("")
                clColour = ColorTranslator.FromHtml("#FFFFFF")

                ' Unlisted or empty statuses leave the row white. The filed, e-verification and
                ' processed states also add one to dblReturnFile.
                Select Case drwAssesseeList("workStatus").ToString

                    Case "To be checked" : clColour = ColorTranslator.FromHtml("#FFFFC0")
                    Case "Finalised" : clColour = ColorTranslator.FromHtml("#C0FFC0")
                    Case "Changes Required" : clColour = ColorTranslator.FromHtml("#9DBDFF")
                    Case "Information awaited" : clColour = ColorTranslator.FromHtml("#C0FFFF")
                    Case "To be Revised" : clColour = ColorTranslator.FromHtml("#D1A4FF")
                    Case "Return Filed" : clColour = ColorTranslator.FromHtml("#006400") : dblReturnFile += 1
                    Case "e-Return Filed" : clColour = ColorTranslator.FromHtml("#F7DE9F") : dblReturnFile += 1
                    Case "Not Filed" : clColour = ColorTranslator.FromHtml("#8000FF")
                    Case "Return Filed Processed" : clColour = Color.LightGreen : dblReturnFile += 1
                    Case "Pending for e-Verification", "Pending for e-verification" : clColour = ColorTranslator.FromHtml("#FFB6C1") : dblReturnFile += 1
                    Case "Processed with demand due" : clColour = Color.LightCoral : dblReturnFile += 1
                    Case "Processed with refund due" : clColour = Color.LightSkyBlue : dblReturnFile += 1
                    Case String.Empty

                End Select

                ' A NULL flag becomes 0, which compares as False. Otherwise the stored value is
                ' compared with True, and a match shows image 0 of ImageList1.
                If IIf(IsDBNull(drwAssesseeList("MarkCallFlag")) = True, 0, drwAssesseeList("MarkCallFlag")) = True Then

                    Dim percallno As New ListViewItem
                    percallno = lstAssessee.Items(intIndex)
                    percallno.ImageIndex = 0

                End If

                ' Same NULL handling, compared with 1 here. A marked row gets a coloured third
                ' cell.
                If IIf(IsDBNull(drwAssesseeList("MarkSMSFlag")) = True, 0, drwAssesseeList("MarkSMSFlag")) = 1 Then

                    Dim lsiMarkedCall As New ListViewItem
                    lsiMarkedCall = lstAssessee.Items(intIndex)
                    ' Without this, the ListView draws every sub-item with the item's own style
                    ' and the cell colour set next would not show.
                    lsiMarkedCall.UseItemStyleForSubItems = False
                    lsiMarkedCall.SubItems(2).BackColor = Color.YellowGreen

                End If

                ' Substring check that avoids adding a number already in the list. A NULL mobile
                ' becomes "", which Contains always finds, so such rows add nothing.
                If Not BriteRexMain.strSMSMobileNumbers.Contains(drwAssesseeList("PAMobileNo").ToString) Then
                    BriteRexMain.strSMSMobileNumbers = BriteRexMain.strSMSMobileNumbers + "," + IIf(IsDBNull(drwAssesseeList("PAMobileNo")) = True, 0, drwAssesseeList("PAMobileNo"))
                End If

                lstAssessee.Items(intIndex).BackColor = clColour
                ' Set on every pass, so the label ends with the colour of the last row added.
                lblReturn.BackColor = clColour
                intIndex += 1

            Next

            ' Reselects the assessee held in BriteRexMain.intAssesseeNo. When found, Exit Sub
            ' skips the default selection of the first row.
            If BriteRexMain.intAssesseeNo > 0 Then

                ' Compares the number column's text with the stored number. Finding it selects and
                ' scrolls to that row and leaves the method at once.
                For Indexctr As Integer = 0 To lstAssessee.Items.Count - 1
                    If lstAssessee.Items(Indexctr).SubItems(1).Text = BriteRexMain.intAssesseeNo Then
                        lstAssessee.Items(Indexctr).Focused = True
                        lstAssessee.Items(Indexctr).Selected = True
                        lstAssessee.Items(Indexctr).EnsureVisible()
                        Exit Sub
                    End If
                Next

            End If

            ' Otherwise selects the first row, if any were added.
            If lstAssessee.Items.Count > 0 Then
                lstAssessee.Items(0).Focused = True
                lstAssessee.Items(0).Selected = True
            End If

            ' Clears the search mode so the next load runs the normal queries again.
            blnIncomeHeadSearch = False

        Catch ex As Exception
            ' Errors are logged and reported here and go no further, so the caller of this Async
            ' Sub never sees them.
            ClsError.LogException("frmAssesseeIndex - LoadAssesseeList()", ex)
            ClsError.ReportException(ex)
        End Try

        ' Outside the Try, so the wait cursor set before the loop is reset after a caught error
        ' too.
        Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Prepares text for a single-quoted SQL literal. Nothing becomes "". On MySQL, backslashes are
    ''' doubled first, then both dialects double single quotes. Example: O'Neil becomes O''Neil, and
    ''' on MySQL a\b becomes a\\b.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal strValue As String) As String
        If strValue Is Nothing Then Return ""
        If blnIsMySql = True Then
            strValue = strValue.Replace("\", "\\")
        End If
        Return strValue.Replace("'", "''")
    End Function

End Class
