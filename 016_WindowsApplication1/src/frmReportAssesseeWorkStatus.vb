' Shows one of several assessee reports in one of two FarPoint Spread grids, chosen by the text of
' lblReport, which must be set before the form loads because Load and almost every handler branch
' on it. Load sets the caption and column layout for the chosen report. Changing the assessment
' year in cboAY clears the grids and calls the matching Load routine, which builds SQL from the
' year, passes it to GetTable and writes the returned rows into cells. The return file register
' uses sprAssesseeWorkStatus inside pnlAssesseeWorkStatus, and every other report uses
' sprWorkStatus inside pnlWorkStatus, so export, print and preview pick the grid by which panel is
' visible. Search, the date-range filter, the status summary and the column menu only act on rows
' a load has already placed in the grids.
Imports FarPoint.Win.Spread
Public Class frmReportAssesseeWorkStatus
    ''' <summary>
    ''' Starts False and is set to True in Load only when the DefaultWebBrowser application setting
    ''' matches the string tested there; the cell double-click handler uses it to choose between the
    ''' automation driver and the COM browser object.
    ''' </summary>
    Dim blnChrome As Boolean
    ''' <summary>
    ''' Runs however the form closes, so the parent report form is shown and brought forward again
    ''' even when the window's own close box is used instead of btnClose.
    ''' </summary>
    Private Sub frmReportAssesseeWorkStatus_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    Private Sub frmAssesseeWorkStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Gives each button the same look the MouseLeave handlers apply, so every button starts in
        ' its non-hovered state before the mouse ever touches it.
        MouseLeaveEvent(btnExport)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnPrint)
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnSummary)
        MouseLeaveEvent(btnSaveReturnInfo)
        MouseLeaveEvent(btnOK)
        MouseLeaveEvent(btnSummClose)
        TextBackColor(GroupBox1)
        TextBackColor(pnlStatus)
        MaximizeBox = False

        ' Per-report captions and layout that do not depend on the year; ReturnFileRegister gets
        ' its caption later in the year handler, because that caption includes the selected year.
        Select Case lblReport.Text
            ' This report lays out fixed year columns, so the year combo and its label are hidden;
            ' cboAY still receives the year text further down, and the summary reads that text.
            Case "ReturnStatusReport"
                Me.Text = "TaxPro IT - Return Status Wise Assessee Report"
                btnSummary.Enabled = True
                TextBackColor(btnSummary)
                Me.Label2.Visible = False
                cboAY.Visible = False
            Case "PartnerList"
                Me.Text = "TaxPro IT - List of Partner's in firm"
                ' MergePolicy.Always joins adjacent cells with equal text, so a firm's name and
                ' PAN show once over all of its partner rows; this depends on LoadPartnerList
                ' ordering by firm name.
                sprWorkStatus_Sheet1.SetColumnMerge(0, FarPoint.Win.Spread.Model.MergePolicy.Always)
                sprWorkStatus_Sheet1.SetColumnMerge(1, FarPoint.Win.Spread.Model.MergePolicy.Always)
                sprWorkStatus_Sheet1.Columns.Item(0).Label = "Firm Name"
                sprWorkStatus_Sheet1.Columns.Item(1).Label = "Firm PAN"
                sprWorkStatus_Sheet1.Columns.Item(2).Label = "Partner Name"
                sprWorkStatus_Sheet1.Columns.Item(3).Label = "Partner PAN"
            Case "AuditReportFiledRegister"
                Me.Text = "TaxPro IT - Audit Report Filed Register"
            Case "AuditStatusReport"
                Me.Text = "TaxPro IT - Audit Status Wise Assessee Report"
            Case "MaintainedAcReport"
                Me.Text = "TaxPro IT - Books Of Account Maintained Report"
            Case "AuditedReturnReport"
                ' The caption uses the global strAY, not cboAY, so it reflects the year held in
                ' strAY even if another year is picked later.
                Me.Text = "TaxPro IT - Audited Return File Report for A.Y. " + strAY.ToString()
                btnSummary.Visible = False
                ' The check box is placed at a fixed point and shown; toggling it switches
                ' LoadAuditedReturnFileReport between the one-year list and the all-years grid.
                chkAuditedReturn.Location = New Point(644, 12)
                chkAuditedReturn.Visible = True
            Case "ReturnFileRegister"
                Me.WindowState = FormWindowState.Maximized
            Case "AuditReportRequired"
                Me.WindowState = FormWindowState.Maximized
                Me.Text = "TaxPro IT - Assessee Required to Fill Report.."
        End Select
        ' Both panels fill the client area, so whichever one is made visible covers the form, and
        ' visibility alone decides which grid export and print use.
        pnlAssesseeWorkStatus.Dock = DockStyle.Fill
        pnlWorkStatus.Dock = DockStyle.Fill
        cboAY.Items.AddRange(strAYList)
        ' Copies the year chosen on the parent form; when that text matches an item added just
        ' above, the combo selects it and raises SelectedIndexChanged, which is what performs the
        ' first data load.
        cboAY.Text = frmReport.cboAY.Text
        ' The existence check runs first so that indexing the first matching settings row cannot
        ' fail when the key is absent; in that case blnChrome stays False.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString = "Chrome" Then
                blnChrome = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the grids and then dispatches on lblReport to the report's load routine; each branch
    ''' also sets the descriptive label and shows the panel that holds the grid it fills.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        ' Setting RowCount to zero discards the previous year's rows in the register grid before
        ' restoring 100 blank rows; the other grid is cleared in place instead, which keeps its
        ' row count.
        sprAssesseeWorkStatus_Sheet1.RowCount = 0
        sprAssesseeWorkStatus_Sheet1.RowCount = 100
        sprWorkStatus_Sheet1.ClearRange(0, 0, sprWorkStatus_Sheet1.RowCount, sprWorkStatus_Sheet1.ColumnCount, False)
        Select Case lblReport.Text
            Case "PartnerList"
                Label1.Text = "Partner's entered in Business Details."
                pnlWorkStatus.Visible = True
                LoadPartnerList()
            Case "AuditReportRequired"
                Label1.Text = "Assessee's Required to Fill Audit Reports also."
                pnlWorkStatus.Visible = True
                LoadAssesseeRequiredFillAuditReport()
            Case "ReturnStatusReport"
                Label1.Text = "Assessee Report based on Return Status Assigned in Assessee Index"
                pnlWorkStatus.Visible = True
                ' Hides every column from 5 onward; LoadAssesseeReturnStatus then shows 5 to 12
                ' again as year columns, so the net effect is that columns beyond 12 stay hidden.
                For i As Integer = 5 To sprWorkStatus_Sheet1.ColumnCount - 1
                    sprWorkStatus_Sheet1.SetColumnVisible(i, False)
                Next
                LoadAssesseeReturnStatus()
            Case "AuditStatusReport"
                Label1.Text = "Assessee Report based on Audit Status assigned in Assessee Index for A.Y. " + cboAY.Text
                ' Here the data is loaded before the columns from 4 onward are hidden and column 3
                ' is relabelled, so the grid shows name, PAN, group and audit status only.
                LoadAssesseeAuditStatus()
                For i As Integer = 4 To sprWorkStatus_Sheet1.ColumnCount - 1
                    sprWorkStatus_Sheet1.SetColumnVisible(i, False)
                Next
                sprWorkStatus_Sheet1.Columns.Item(3).Label = "Audit Status"
                pnlWorkStatus.Visible = True
            Case "AuditedReturnReport"
                Label1.Text = "Data loaded from Income Heads 'Business / Profession' if books of a/c 'Audited' selected."
                LoadAuditedReturnFileReport()
                pnlWorkStatus.Visible = True
            Case "MaintainedAcReport"
                Label1.Text = "Data loaded from Income Heads 'Business / Profession' if books of a/c 'Maintained' selected."
                LoadBooksOfAcMaintainedReport()
                pnlWorkStatus.Visible = True
            Case "ReturnFileRegister"
                Label1.Text = "Return File Details Report for A.Y. " + cboAY.Text.ToString()
                ' Only this report shows the save button and the date-range controls, since
                ' btnSaveReturnInfo and btnOK both read the register grid's fixed columns.
                btnSaveReturnInfo.Visible = True
                btnSummary.Visible = False
                lblDateFrom.Visible = True

                mskFrom.Visible = True
                mskTo.Visible = True
                lblDateTo.Visible = True
                btnOK.Visible = True
                Me.Text = "TaxPro IT - Return File Details  for AY " + cboAY.Text
                ' One wrapping, multiline text cell type is shared by columns 9, 11, 13 and 14,
                ' which receive the ITR form, the original acknowledgement number, the revised
                ' filing date and the revised acknowledgement number, so long values wrap instead
                ' of being cut off.
                Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
                TextCellType1.WordWrap = True
                TextCellType1.Multiline = True
                ' Freezes the hidden AssesseeNo column plus name and PAN so they stay in view
                ' while the wide register scrolls sideways; column 1 is coloured blue because
                ' double-clicking it opens the status lookup.
                sprAssesseeWorkStatus_Sheet1.FrozenColumnCount = 3
                sprAssesseeWorkStatus_Sheet1.Columns.Item(1).ForeColor = Color.Blue
                sprAssesseeWorkStatus_Sheet1.Columns.Item(9).CellType = TextCellType1
                sprAssesseeWorkStatus_Sheet1.Columns.Item(9).AllowAutoFilter = True
                sprAssesseeWorkStatus_Sheet1.Columns.Item(9).Width = 100
                sprAssesseeWorkStatus_Sheet1.Columns.Item(11).CellType = TextCellType1
                sprAssesseeWorkStatus_Sheet1.Columns.Item(13).CellType = TextCellType1
                sprAssesseeWorkStatus_Sheet1.Columns.Item(13).Width = 100
                sprAssesseeWorkStatus_Sheet1.Columns.Item(14).CellType = TextCellType1
                LoadReturnFileRegister()
                pnlAssesseeWorkStatus.Visible = True
            Case "AuditReportFiledRegister"
                Label1.Text = "Audit Report File Details for A.Y. " + cboAY.Text
                Me.Text = "TaxPro IT - Audit Report File Details for A.Y. " + cboAY.Text
                Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
                TextCellType11.WordWrap = True
                TextCellType11.Multiline = True
                ' The data is loaded first and the headings, widths and wrapping cell type for
                ' columns 4 to 9 are applied afterwards; these match the cells
                ' LoadAuditReportFiledRegister writes: form, filed by, filed on, ack no, status
                ' and file no.
                LoadAuditReportFiledRegister()
                sprWorkStatus_Sheet1.Columns.Item(4).Width = 100
                sprWorkStatus_Sheet1.Columns.Item(5).Label = "Filed By"
                sprWorkStatus_Sheet1.Columns.Item(5).Width = 70
                sprWorkStatus_Sheet1.Columns.Item(6).Label = "Filed On"
                sprWorkStatus_Sheet1.Columns.Item(6).Width = 80
                sprWorkStatus_Sheet1.Columns.Item(7).Label = "Ack No"
                sprWorkStatus_Sheet1.Columns.Item(7).Width = 120
                sprWorkStatus_Sheet1.Columns.Item(8).Label = "Return Status"
                sprWorkStatus_Sheet1.Columns.Item(8).Width = 200
                sprWorkStatus_Sheet1.Columns.Item(8).CellType = TextCellType11
                sprWorkStatus_Sheet1.Columns.Item(7).CellType = TextCellType11
                sprWorkStatus_Sheet1.Columns.Item(9).Label = "File No"
                btnSummary.Visible = False
                pnlWorkStatus.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Binds the result directly instead of filling cells; the year filter sits in the join
    ''' condition of an inner join, so firms without partner rows for that year do not appear, and
    ''' ordering by firm name keeps each firm's partners adjacent for the merged columns.
    ''' </summary>
    Private Sub LoadPartnerList()
        StrSql = "select A.AssesseeName as FirmName,A.PAN,B.PartnerName,B.PartnerPAN  from AssesseeInfo  A join BussPartner B ON A.AssesseeNo=B.AssesseeNo and B.ay='" + cboAY.Text + "' order by A.AssesseeName"
        Dim dtBusPartnerList As DataTable = GetTable(StrSql)
        sprWorkStatus_Sheet1.DataAutoHeadings = True
        ' With DataAutoHeadings and DataAutoSizeColumns on, binding can supply headings from the
        ' query's column aliases and fit widths to the data.
        sprWorkStatus_Sheet1.DataAutoSizeColumns = True
        sprWorkStatus_Sheet1.DataSource = dtBusPartnerList
    End Sub
    ''' <summary>
    ''' Pivots return work status into one row per visible assessee: each assessee's ReturnFile rows
    ''' are selected by AssesseeNo, and each WorkStatus is written into the column for its AY, with
    ''' 2023-24 in column 5 down to 2016-17 in column 12.
    ''' </summary>
    Private Sub LoadAssesseeReturnStatus()
        StrSql = "Select * from ReturnFile order by AssesseeNo"
        Dim dtReturnFile As DataTable = GetTable(StrSql)
        StrSql = "Select AssesseeNo,AssesseeName,PAN,Assessee_Group,Assessee_SubGroup,PAMobileNo,HideStatus From AssesseeInfo order by AssesseeName"
        Dim dtAssessee As DataTable = GetTable(StrSql)
        ' The headings here must agree with the AY-to-column mapping in the loop below; the
        ' summary also finds its column by comparing these labels with cboAY.Text.
        sprWorkStatus_Sheet1.Columns.Item(3).Label = "Sub Group"
        sprWorkStatus_Sheet1.Columns.Item(3).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(4).Label = "Mobile No"
        sprWorkStatus_Sheet1.Columns.Item(4).AllowAutoFilter = False
        sprWorkStatus_Sheet1.Columns.Item(5).Label = "2023-24"
        sprWorkStatus_Sheet1.Columns.Item(5).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(5).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(6).Label = "2022-23"
        sprWorkStatus_Sheet1.Columns.Item(6).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(6).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(7).Label = "2021-22"
        sprWorkStatus_Sheet1.Columns.Item(7).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(7).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(8).Label = "2020-21"
        sprWorkStatus_Sheet1.Columns.Item(8).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(8).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(9).Label = "2019-20"
        sprWorkStatus_Sheet1.Columns.Item(9).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(9).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(10).Label = "2018-19"
        sprWorkStatus_Sheet1.Columns.Item(10).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(10).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(11).Label = "2017-18"
        sprWorkStatus_Sheet1.Columns.Item(11).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(11).AllowAutoFilter = True
        sprWorkStatus_Sheet1.Columns.Item(12).Label = "2016-17"
        sprWorkStatus_Sheet1.Columns.Item(12).Visible = True
        sprWorkStatus_Sheet1.Columns.Item(12).AllowAutoFilter = True
        ' j counts rows actually written, separately from k, so hidden assessees leave no blank
        ' rows in the grid.
        Dim j As Integer = 0
        For k As Integer = 0 To dtAssessee.Rows.Count - 1
            ' Val of the text means a missing or empty HideStatus reads as 0 and the row is shown;
            ' only a value that parses to 1 is skipped.
            If Val(dtAssessee.Rows(k)("HideStatus").ToString) = 1 Then
                Continue For
            End If

            ' Grows the grid one row at a time once the rows already on the sheet have been used
            ' up.
            If j >= sprWorkStatus_Sheet1.RowCount Then
                sprWorkStatus_Sheet1.RowCount += 1
            End If
            sprWorkStatus_Sheet1.Cells(j, 0).Text = dtAssessee.Rows(k)("AssesseeName").ToString()
            sprWorkStatus_Sheet1.Cells(j, 1).Text = dtAssessee.Rows(k)("PAN").ToString()
            sprWorkStatus_Sheet1.Cells(j, 2).Text = dtAssessee.Rows(k)("Assessee_Group").ToString()
            sprWorkStatus_Sheet1.Cells(j, 3).Text = dtAssessee.Rows(k)("Assessee_SubGroup").ToString()
            sprWorkStatus_Sheet1.Cells(j, 4).Text = dtAssessee.Rows(k)("PAMobileNo").ToString()

            Dim FilterdRow() As DataRow
            ' The id is placed unquoted in the DataTable filter expression, so the comparison is
            ' numeric.
            FilterdRow = dtReturnFile.Select("AssesseeNo=" + dtAssessee.Rows(k)("AssesseeNo").ToString())
            ' Years outside the eight mapped ones are ignored; if two rows share an AY, the one
            ' visited later overwrites the cell. Example: a row with AY 2021-22 and WorkStatus
            ' Finalised goes into column 7.
            For Each drow As DataRow In FilterdRow
                If drow("AY").ToString() = "2023-24" Then
                    sprWorkStatus_Sheet1.Cells(j, 5).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2022-23" Then
                    sprWorkStatus_Sheet1.Cells(j, 6).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2021-22" Then
                    sprWorkStatus_Sheet1.Cells(j, 7).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2020-21" Then
                    sprWorkStatus_Sheet1.Cells(j, 8).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2019-20" Then
                    sprWorkStatus_Sheet1.Cells(j, 9).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2018-19" Then
                    sprWorkStatus_Sheet1.Cells(j, 10).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2017-18" Then
                    sprWorkStatus_Sheet1.Cells(j, 11).Text = drow("WorkStatus").ToString()
                ElseIf drow("AY").ToString() = "2016-17" Then
                    sprWorkStatus_Sheet1.Cells(j, 12).Text = drow("WorkStatus").ToString()
                End If
            Next
            j = j + 1
        Next

        SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
    End Sub
    ''' <summary>
    ''' Builds the return file register: a left join brings in every assessee together with any
    ''' saved ITR-V tracking for the year, and each assessee's ReturnInfo rows are spread into the
    ''' original, revised and updated return columns.
    ''' </summary>
    Private Sub LoadReturnFileRegister()
        sprAssesseeWorkStatus_Sheet1.RowCount = 0
        StrSql = "Select * From ReturnInfo where AY='" + cboAY.Text + "' order by AssesseeNo"
        Dim dtRetInfo As DataTable = GetTable(StrSql)
        Dim drRetInfo() As DataRow
        ' The left join means assessees with no ReturnInfoPendingDetails row still appear, and the
        ' B columns read later (ITRVStatus to BillRaised) are then empty.
        StrSql = "Select A.AssesseeNo,A.AssesseeName,A.PAN,A.Assessee_Group,A.PATown,A.PAMobileNo,A.File_No,A.Status,A.AadharNo,A.AadharLinkStatus,A.HideStatus,B.* FROM AssesseeInfo As  A Left Outer Join ReturnInfoPendingDetails As B ON A.AssesseeNo=B.AssesseeNo and B.AY='" + cboAY.Text + "' order by A.AssesseeName"
        Dim dtAssessee As DataTable = GetTable(StrSql)
        ' i and j are Int16, so this loop can cover at most 32,767 result rows.
        Dim j As Int16 = 0
        Dim blnStatus As Boolean = True

        ' Pre-sizes the grid to the result count plus ten rows; the growth check below keeps one
        ' spare row beyond the current one.
        sprAssesseeWorkStatus_Sheet1.RowCount = dtAssessee.Rows.Count + 10
        For i As Int16 = 0 To dtAssessee.Rows.Count - 1
            If Val(dtAssessee.Rows(i)("HideStatus").ToString) = 1 Then
                Continue For
            End If
            If j >= sprAssesseeWorkStatus_Sheet1.Rows.Count - 1 Then sprAssesseeWorkStatus_Sheet1.Rows.Count += 1
            blnStatus = True
            ' When the join yields several pending-detail rows for one assessee, consecutive
            ' result rows repeat the AssesseeNo; comparing with the previous written row's hidden
            ' column 0 writes that assessee only once.
            If i > 0 And j > 0 Then
                If Val(sprAssesseeWorkStatus_Sheet1.Cells(j - 1, 0).Value) = Val(dtAssessee.Rows(i)("AssesseeNo").ToString) Then
                    blnStatus = False
                End If
            End If
            If blnStatus = True Then
                ' Column 0 stores the numeric AssesseeNo and is hidden at the end; the ReturnInfo
                ' lookup below and btnSaveReturnInfo both read it back from here.
                sprAssesseeWorkStatus_Sheet1.Cells(j, 0).Value = Val(dtAssessee.Rows(i)("AssesseeNo").ToString)
                sprAssesseeWorkStatus_Sheet1.Cells(j, 1).Text = dtAssessee.Rows(i)("AssesseeName").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 2).Text = dtAssessee.Rows(i)("PAN").ToString()

                sprAssesseeWorkStatus_Sheet1.Cells(j, 3).Text = dtAssessee.Rows(i)("Assessee_Group").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 4).Text = dtAssessee.Rows(i)("Status").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 5).Text = dtAssessee.Rows(i)("AadharNo").ToString()
                ' The field's text is compared with "True", so a boolean column that reads True
                ' marks the Aadhaar cell green.
                If dtAssessee.Rows(i)("AadharLinkStatus").ToString = "True" Then
                    sprAssesseeWorkStatus_Sheet1.Cells(j, 5).BackColor = Color.GreenYellow
                End If
                sprAssesseeWorkStatus_Sheet1.Cells(j, 6).Text = dtAssessee.Rows(i)("PATown").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 7).Text = dtAssessee.Rows(i)("PAMobileNo").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 8).Text = dtAssessee.Rows(i)("File_No").ToString()

                ' Columns 20 to 24 hold the ITR-V tracking values; btnSaveReturnInfo reads these
                ' same columns back, so their positions must stay in step.
                sprAssesseeWorkStatus_Sheet1.Cells(j, 20).Text = dtAssessee.Rows(i)("ITRVStatus").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 21).Text = dtAssessee.Rows(i)("SendingDate").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 22).Text = dtAssessee.Rows(i)("WhetherYesNo").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 23).Text = dtAssessee.Rows(i)("ReceivedDate").ToString()
                sprAssesseeWorkStatus_Sheet1.Cells(j, 24).Text = dtAssessee.Rows(i)("BillRaised").ToString()
                drRetInfo = dtRetInfo.Select("AssesseeNo=" + Val(sprAssesseeWorkStatus_Sheet1.Cells(j, 0).Value).ToString + "")
                For Each drRow As DataRow In drRetInfo
                    ' ORIGINAL is tested first, so a Type containing both words counts as
                    ' original. Original and revised both write status into column 15, and the row
                    ' visited later wins; the WithinDueDate and ITR columns are also overwritten
                    ' by each matching row.
                    If UCase(drRow("Type").ToString()).Contains("ORIGINAL") Then
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 10).Text = drRow("FilledOn").ToString()
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 11).Text = drRow("AckNo").ToString()
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 15).Text = drRow("status").ToString()
                    ElseIf UCase(drRow("Type").ToString()).Contains("UPDATED RETURN") Then
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 17).Text = "Updated Return"
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 18).Text = drRow("FilledOn").ToString()
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 19).Text = drRow("AckNo").ToString()
                    ElseIf UCase(drRow("Type").ToString()).Contains("REVISED") Then
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 13).Text = drRow("FilledOn").ToString()
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 14).Text = drRow("AckNo").ToString()
                        sprAssesseeWorkStatus_Sheet1.Cells(j, 15).Text = drRow("status").ToString()
                    End If
                    sprAssesseeWorkStatus_Sheet1.Cells(j, 16).Text = drRow("WithinDueDate").ToString()
                    sprAssesseeWorkStatus_Sheet1.Cells(j, 9).Text = drRow("ITR").ToString()
                Next
                j = j + 1
            End If
        Next
        sprAssesseeWorkStatus_Sheet1.Columns(0).Visible = False
    End Sub
    ''' <summary>
    ''' Lists audit reports filed for the selected year, then appends assessees marked Report Filed
    ''' in AuditReportFiled who are not in that first list, showing only their identity columns.
    ''' </summary>
    Private Sub LoadAuditReportFiledRegister()
        sprWorkStatus_Sheet1.ClearRange(0, 0, sprWorkStatus_Sheet1.RowCount, sprWorkStatus_Sheet1.ColumnCount, False)
        StrSql = "Select A.AssesseeNo,A.AssesseeName,A.PAN,A.Status as PANStatus,A.Assessee_Group,A.File_No,B.FilledBy,B.FilledOn,B.Form,B.AckNo,B.status FROM AssesseeInfo A Inner Join AuditReportInfo B ON A.AssesseeNo=B.AssesseeNo Where AY='" + cboAY.Text + "' order by A.AssesseeName"
        Dim dtFiledReport As DataTable = GetTable(StrSql)
        Dim j As Integer = 0
        Dim strAssesseeNo As String = ""
        ' When a VB For loop ends, its counter sits one past the last index, so j equals the
        ' number of rows written and the second pass continues right after them. Example: 3 filed
        ' rows leave j at 3, so the first appended assessee lands on row 3.
        For j = 0 To dtFiledReport.Rows.Count - 1
            If j >= sprWorkStatus_Sheet1.Rows.Count - 1 Then sprWorkStatus_Sheet1.Rows.Count += 1
            sprWorkStatus_Sheet1.Cells(j, 0).Text = dtFiledReport.Rows(j)("AssesseeName").ToString()
            sprWorkStatus_Sheet1.Cells(j, 1).Text = dtFiledReport.Rows(j)("PAN").ToString()
            sprWorkStatus_Sheet1.Cells(j, 2).Text = dtFiledReport.Rows(j)("Assessee_Group").ToString()
            sprWorkStatus_Sheet1.Cells(j, 3).Text = dtFiledReport.Rows(j)("PANStatus").ToString()
            sprWorkStatus_Sheet1.Cells(j, 4).Text = dtFiledReport.Rows(j)("Form").ToString()
            sprWorkStatus_Sheet1.Cells(j, 5).Text = dtFiledReport.Rows(j)("FilledBy").ToString()
            sprWorkStatus_Sheet1.Cells(j, 6).Text = dtFiledReport.Rows(j)("FilledOn").ToString()
            sprWorkStatus_Sheet1.Cells(j, 7).Text = dtFiledReport.Rows(j)("AckNo").ToString()
            sprWorkStatus_Sheet1.Cells(j, 8).Text = dtFiledReport.Rows(j)("status").ToString()
            sprWorkStatus_Sheet1.Cells(j, 9).Text = dtFiledReport.Rows(j)("File_No").ToString()
            ' Builds a comma-separated list of the AssesseeNos just written, which is placed in
            ' the NOT IN clause of the second query.
            If strAssesseeNo = "" Then
                strAssesseeNo = dtFiledReport.Rows(j)("AssesseeNo").ToString()
            Else
                strAssesseeNo = strAssesseeNo + "," + dtFiledReport.Rows(j)("AssesseeNo").ToString()
            End If
        Next
        ' The second pass runs only when the first query returned rows; its filter uses the global
        ' strAY rather than cboAY.
        If strAssesseeNo <> "" Then
            StrSql = "select AssesseeName,PAN,Assessee_Group,Status,File_No from AssesseeInfo where AssesseeNo in( select Assesseeno from AuditReportFiled where AY='" + strAY + "' and AuditStatus='Report Filed' and AssesseeNo not in (" + strAssesseeNo + "))"
            dtFiledReport = New DataTable
            dtFiledReport = GetTable(StrSql)
            For k As Int16 = 0 To dtFiledReport.Rows.Count - 1
                If j >= sprWorkStatus_Sheet1.Rows.Count - 1 Then sprWorkStatus_Sheet1.Rows.Count += 1
                sprWorkStatus_Sheet1.Cells(j, 0).Text = dtFiledReport.Rows(k)("AssesseeName").ToString()
                sprWorkStatus_Sheet1.Cells(j, 1).Text = dtFiledReport.Rows(k)("PAN").ToString()
                sprWorkStatus_Sheet1.Cells(j, 2).Text = dtFiledReport.Rows(k)("Assessee_Group").ToString()
                sprWorkStatus_Sheet1.Cells(j, 3).Text = dtFiledReport.Rows(k)("Status").ToString()
                sprWorkStatus_Sheet1.Cells(j, 9).Text = dtFiledReport.Rows(k)("File_No").ToString()
                j = j + 1
            Next
        End If
        SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
    End Sub
    ''' <summary>
    ''' Exports whichever grid is visible; the default file name depends on the report, and reports
    ''' without a case here get no default name.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim saveDialog11 As New SaveFileDialog()
        saveDialog11.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 selects the All files entry in the filter list.
        saveDialog11.FilterIndex = 2
        saveDialog11.RestoreDirectory = True
        If lblReport.Text = "ReturnStatusReport" Then
            saveDialog11.FileName = "Return Status Report " + cboAY.Text
        ElseIf lblReport.Text = "AuditStatusReport" Then
            saveDialog11.FileName = "Audit Status Report " + cboAY.Text
        ElseIf lblReport.Text = "AuditedReturnReport" Then
            saveDialog11.FileName = "Audited Return Report " + cboAY.Text
        ElseIf lblReport.Text = "ReturnFileRegister" Then
            saveDialog11.FileName = "Return File Register " + cboAY.Text
        ElseIf lblReport.Text = "AuditReportFiledRegister" Then
            saveDialog11.FileName = "Audit Report File Register " + cboAY.Text
        End If
        If saveDialog11.ShowDialog() = DialogResult.OK Then
            ' ".xls" is appended to whatever name the dialog returns; the register grid is written
            ' with SaveHtml, and the other grid with SaveExcel including its custom row and column
            ' headers.
            If pnlAssesseeWorkStatus.Visible = True Then
                sprAssesseeWorkStatus_Sheet1.SaveHtml(saveDialog11.FileName + ".xls")
            Else
                sprWorkStatus.SaveExcel(saveDialog11.FileName + ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            End If
            ShowMessage("File Exported Successfully")
        End If
    End Sub

    ''' <summary>
    ''' Sends the visible panel's grid to PrintSpr; btnPrint makes exactly the same call.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If pnlAssesseeWorkStatus.Visible = True Then
            PrintSpr(sprAssesseeWorkStatus, "", "TaxPro IT")
        Else
            PrintSpr(sprWorkStatus, "", "TaxPro IT")
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    Private Sub btnSummary_Click(sender As Object, e As EventArgs) Handles btnSummary.Click
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        ' Sizes and places the summary box over the grid; the counts are computed only for the
        ' return status and audit status reports, so for other reports the box shows whatever it
        ' held before.
        GroupBox1.Size = New Point(320, 336)
        GroupBox1.Location = New Point(144, 3)
        If lblReport.Text = "ReturnStatusReport" Or lblReport.Text = "AuditStatusReport" Then
            LoadAuditStatusReport()
        End If
    End Sub
    ''' <summary>
    ''' Counts how many rows carry each status in the column whose heading equals the selected year,
    ''' writing each running total into a fixed row of the summary grid's column 1.
    ''' </summary>
    Private Sub LoadAuditStatusReport()
        Dim ToBeChecked As Integer, Deleted As Integer, ShiftedToOther As Integer
        Dim Died As Integer, NotFiled As Integer, Ereturn As Integer, Finalised As Integer, ReturnFiled As Integer, ToBeRevised As Integer, InformationAwaited As Integer, ChangesRequired As Integer
        Dim ToBeChecked1 As Integer
        Dim i As Integer
        Dim AyCol As Short, j As Short
        ' Column 4 is used when no heading equals cboAY.Text; the headings set by
        ' LoadAssesseeReturnStatus are plain year strings such as 2021-22, so for that report the
        ' year's column is found.
        AyCol = 4
        For j = 0 To sprWorkStatus_Sheet1.ColumnCount - 1
            If sprWorkStatus_Sheet1.Columns(j).Label = cboAY.Text Then
                AyCol = j

                Exit For
            End If
        Next
        ' Matches are exact and case-sensitive; a cell that matches none of the listed texts,
        ' blanks included, is counted in summary row 11, while exactly "To be checked" goes to row
        ' 0. A summary cell is written only when its status occurs, so a status absent in this run
        ' keeps the cell's earlier text.
        For i = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
            If sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "To be checked" Then
                ToBeChecked1 = ToBeChecked1 + 1
                sprSummaryReport_Sheet1.Cells(0, 1).Text = ToBeChecked1
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Finalised" Then
                Finalised = Finalised + 1
                sprSummaryReport_Sheet1.Cells(1, 1).Text = Finalised
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Changes Required" Then
                ChangesRequired = ChangesRequired + 1
                sprSummaryReport_Sheet1.Cells(3, 1).Text = ChangesRequired
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Information awaited" Then
                InformationAwaited = InformationAwaited + 1
                sprSummaryReport_Sheet1.Cells(2, 1).Text = InformationAwaited
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "To be Revised" Then
                ToBeRevised = ToBeRevised + 1
                sprSummaryReport_Sheet1.Cells(4, 1).Text = ToBeRevised
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Return Filed" Then
                ReturnFiled = ReturnFiled + 1
                sprSummaryReport_Sheet1.Cells(5, 1).Text = ReturnFiled
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "e-Return Filed" Then
                Ereturn = Ereturn + 1
                sprSummaryReport_Sheet1.Cells(6, 1).Text = Ereturn
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Not Filed" Then
                NotFiled = NotFiled + 1
                sprSummaryReport_Sheet1.Cells(7, 1).Text = NotFiled
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Shifted to Other" Then
                ShiftedToOther = ShiftedToOther + 1
                sprSummaryReport_Sheet1.Cells(8, 1).Text = ShiftedToOther
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Assessee Died" Then
                Died = Died + 1
                sprSummaryReport_Sheet1.Cells(9, 1).Text = Died
            ElseIf sprWorkStatus_Sheet1.Cells(i, AyCol).Text = "Not Interested" Then
                Deleted = Deleted + 1
                sprSummaryReport_Sheet1.Cells(10, 1).Text = Deleted
            Else
                ToBeChecked = ToBeChecked + 1
                sprSummaryReport_Sheet1.Cells(11, 1).Text = ToBeChecked
            End If
        Next
    End Sub
    Private Sub btnSummClose_Click(sender As Object, e As EventArgs) Handles btnSummClose.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Fills name, PAN, group and audit status for every AuditReportFiled row of the selected year;
    ''' the query has no ORDER BY, so rows keep the order GetTable returns them in.
    ''' </summary>
    Private Sub LoadAssesseeAuditStatus()
        StrSql = "Select A.AssesseeName,A.PAN,A.Assessee_Group,B.AuditStatus from AssesseeInfo A Inner Join AuditReportFiled B ON A.AssesseeNo=B.AssesseeNo Where B.AY='" + cboAY.Text + "'"
        Dim dtAssessee As DataTable = GetTable(StrSql)
        Dim dtFiledReport As DataTable = GetTable(StrSql)
        For j As Integer = 0 To dtFiledReport.Rows.Count - 1
            If j >= sprWorkStatus_Sheet1.RowCount Then
                sprWorkStatus_Sheet1.RowCount += 1
            End If
            sprWorkStatus_Sheet1.Cells(j, 0).Text = dtFiledReport.Rows(j)("AssesseeName").ToString()
            sprWorkStatus_Sheet1.Cells(j, 1).Text = dtFiledReport.Rows(j)("PAN").ToString()
            sprWorkStatus_Sheet1.Cells(j, 2).Text = dtFiledReport.Rows(j)("Assessee_Group").ToString()
            sprWorkStatus_Sheet1.Cells(j, 3).Text = dtFiledReport.Rows(j)("AuditStatus").ToString()
        Next
        SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
    End Sub
    ''' <summary>
    ''' With the check box clear, lists assessees whose business books for the selected year are
    ''' Audited; with it checked, shows every year side by side, one row per PAN with the
    ''' book-of-account value placed in the column for its AY.
    ''' </summary>
    Private Sub LoadAuditedReturnFileReport()
        sprWorkStatus_Sheet1.RowCount = 0
        If chkAuditedReturn.Checked = False Then
            ' DISTINCT over name, PAN and the fixed BookOfAccount value leaves one row per
            ' assessee even if several business entries qualify; income from a firm is excluded.
            StrSql = "Select DISTINCT A.AssesseeName,A.PAN,B.BookOfAccount from AssesseeInfo A Inner Join BusinessProfessionDetails B ON A.AssesseeNo=B.AssesseeNo Where B.AY='" + cboAY.Text + "' and B.BusOrProfNature<>'Income from Firm' AND B.BookOfAccount='Audited'"
            Dim dtBookOfACInfo As DataTable = GetTable(StrSql)
            sprWorkStatus_Sheet1.RowCount = 0
            For j As Integer = 0 To dtBookOfACInfo.Rows.Count - 1
                If j >= sprWorkStatus_Sheet1.RowCount Then
                    sprWorkStatus_Sheet1.RowCount += 1
                End If
                sprWorkStatus_Sheet1.Cells(j, 0).Text = dtBookOfACInfo.Rows(j)("AssesseeName").ToString()
                sprWorkStatus_Sheet1.Cells(j, 1).Text = dtBookOfACInfo.Rows(j)("PAN").ToString()

            Next

            SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
            ' In the one-year view only name and PAN are shown, so every column from 2 on is
            ' hidden.
            For k As Int16 = 2 To sprWorkStatus_Sheet1.ColumnCount - 1
                sprWorkStatus_Sheet1.SetColumnVisible(k, False)
            Next
        Else
            ' No year filter here; AY is part of the DISTINCT, so each PAN has at most one row per
            ' year with a given book value.
            StrSql = "Select DISTINCT A.AssesseeName,A.PAN,B.BookOfAccount,B.AY from AssesseeInfo A Inner Join BusinessProfessionDetails B ON A.AssesseeNo=B.AssesseeNo Where B.BusOrProfNature<>'Income from Firm' AND B.BookOfAccount='Audited'"
            Dim dtBookOfACInfo As DataTable = GetTable(StrSql)
            Dim dvdata As New DataView(dtBookOfACInfo)
            ' Sorting by PAN puts all years of one assessee next to each other, which the
            ' row-merging logic below depends on.
            dvdata.Sort() = " PAN DESC"
            Dim dt2 As DataTable = dvdata.ToTable
            Dim j As Integer = 0

            ' Example: sorted rows X 2023-24, X 2021-22, Y 2022-23. Row 0 gets X with column 2
            ' filled. For the second row the filled count is 1 and the previous row's PAN is X, so
            ' column 4 of row 0 is filled. For the third row the PAN differs, so a new row 1 gets
            ' Y in column 3.
            For k As Integer = 0 To dt2.Rows.Count - 1
                If j = 0 Then
                    If j >= sprWorkStatus_Sheet1.RowCount Then
                        sprWorkStatus_Sheet1.RowCount += 1
                    End If
                    sprWorkStatus_Sheet1.Cells(j, 0).Text = dt2.Rows(k)("AssesseeName").ToString()
                    sprWorkStatus_Sheet1.Cells(j, 1).Text = dt2.Rows(k)("PAN").ToString()
                    Select Case dt2.Rows(k)("AY").ToString()
                        Case "2023-24"
                            sprWorkStatus_Sheet1.Cells(j, 2).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2022-23"
                            sprWorkStatus_Sheet1.Cells(j, 3).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2021-22"
                            sprWorkStatus_Sheet1.Cells(j, 4).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2020-21"
                            sprWorkStatus_Sheet1.Cells(j, 5).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2019-20"
                            sprWorkStatus_Sheet1.Cells(j, 6).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2018-19"
                            sprWorkStatus_Sheet1.Cells(j, 7).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2017-18"
                            sprWorkStatus_Sheet1.Cells(j, 8).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        Case "2016-17"
                            sprWorkStatus_Sheet1.Cells(j, 9).Text = dt2.Rows(k)("BookOfAccount").ToString()
                    End Select
                    j = j + 1
                Else
                    ' The row position is recomputed from NonEmptyRowCount on each pass, so j - 1
                    ' is always the last written row, the one whose PAN is compared below.
                    j = sprWorkStatus_Sheet1.NonEmptyRowCount
                    If j >= sprWorkStatus_Sheet1.RowCount - 1 Then
                        sprWorkStatus_Sheet1.RowCount += 1
                    End If
                    If sprWorkStatus_Sheet1.Cells(j - 1, 1).Text = dt2.Rows(k)("PAN").ToString() Then
                        Select Case dt2.Rows(k)("AY").ToString()
                            Case "2023-24"
                                sprWorkStatus_Sheet1.Cells(j - 1, 2).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2022-23"
                                sprWorkStatus_Sheet1.Cells(j - 1, 3).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2021-22"
                                sprWorkStatus_Sheet1.Cells(j - 1, 4).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2020-21"
                                sprWorkStatus_Sheet1.Cells(j - 1, 5).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2019-20"
                                sprWorkStatus_Sheet1.Cells(j - 1, 6).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2018-19"
                                sprWorkStatus_Sheet1.Cells(j - 1, 7).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2017-18"
                                sprWorkStatus_Sheet1.Cells(j - 1, 8).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2016-17"
                                sprWorkStatus_Sheet1.Cells(j - 1, 9).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        End Select
                    Else
                        j = sprWorkStatus_Sheet1.NonEmptyRowCount
                        If j >= sprWorkStatus_Sheet1.RowCount - 1 Then
                            sprWorkStatus_Sheet1.RowCount += 1
                        End If
                        sprWorkStatus_Sheet1.Cells(j, 0).Text = dt2.Rows(k)("AssesseeName").ToString()
                        sprWorkStatus_Sheet1.Cells(j, 1).Text = dt2.Rows(k)("PAN").ToString()
                        Select Case dt2.Rows(k)("AY").ToString()
                            Case "2023-24"
                                sprWorkStatus_Sheet1.Cells(j, 2).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2022-23"
                                sprWorkStatus_Sheet1.Cells(j, 3).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2021-22"
                                sprWorkStatus_Sheet1.Cells(j, 4).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2020-21"
                                sprWorkStatus_Sheet1.Cells(j, 5).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2019-20"
                                sprWorkStatus_Sheet1.Cells(j, 6).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2018-19"
                                sprWorkStatus_Sheet1.Cells(j, 7).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2017-18"
                                sprWorkStatus_Sheet1.Cells(j, 8).Text = dt2.Rows(k)("BookOfAccount").ToString()
                            Case "2016-17"
                                sprWorkStatus_Sheet1.Cells(j, 9).Text = dt2.Rows(k)("BookOfAccount").ToString()
                        End Select
                    End If

                End If
            Next
            SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
            ' Shows columns 2 to 10, where the year columns labelled by AddHeader live, and hides
            ' the rest.
            For k As Int16 = 2 To sprWorkStatus_Sheet1.ColumnCount - 1
                If k <= 10 Then
                    sprWorkStatus_Sheet1.SetColumnVisible(k, True)
                Else
                    sprWorkStatus_Sheet1.SetColumnVisible(k, False)
                End If
            Next
            ' After grouping by PAN, the finished grid is sorted by assessee name in column 0.
            sprWorkStatus_Sheet1.AutoSortColumn(0)
        End If
    End Sub
    ''' <summary>
    ''' Same as the one-year branch of the audited report, but selects books kept as Maintained
    ''' (Not-Audited).
    ''' </summary>
    Private Sub LoadBooksOfAcMaintainedReport()
        sprWorkStatus_Sheet1.RowCount = 0
        StrSql = "Select DISTINCT A.AssesseeName,A.PAN,B.BookOfAccount from AssesseeInfo A Inner Join BusinessProfessionDetails B ON A.AssesseeNo=B.AssesseeNo Where B.AY='" + cboAY.Text + "' and B.BusOrProfNature<>'Income from Firm' AND B.BookOfAccount='Maintained (Not-Audited)'"
        Dim dtBookOfACInfo As DataTable = GetTable(StrSql)
        sprWorkStatus_Sheet1.RowCount = 0
        For j As Integer = 0 To dtBookOfACInfo.Rows.Count - 1
            If j >= sprWorkStatus_Sheet1.RowCount Then
                sprWorkStatus_Sheet1.RowCount += 1
            End If
            sprWorkStatus_Sheet1.Cells(j, 0).Text = dtBookOfACInfo.Rows(j)("AssesseeName").ToString()
            sprWorkStatus_Sheet1.Cells(j, 1).Text = dtBookOfACInfo.Rows(j)("PAN").ToString()
        Next
        SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
        For k As Int16 = 2 To sprWorkStatus_Sheet1.ColumnCount - 1
            sprWorkStatus_Sheet1.SetColumnVisible(k, False)
        Next
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If pnlAssesseeWorkStatus.Visible = True Then
            PrintSpr(sprAssesseeWorkStatus, "", "TaxPro IT")
        Else
            PrintSpr(sprWorkStatus, "", "TaxPro IT")
        End If
    End Sub
    ''' <summary>
    ''' The hover and leave handlers below pass the sending button to the shared MouseHoverEvent and
    ''' MouseLeaveEvent routines, so every button changes look the same way.
    ''' </summary>
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnSummary_MouseHover(sender As Object, e As EventArgs) Handles btnSummary.MouseHover
        MouseHoverEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnSummary_MouseLeave(sender As Object, e As EventArgs) Handles btnSummary.MouseLeave
        MouseLeaveEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnExport_MouseHover(sender As Object, e As EventArgs) Handles btnExport.MouseHover
        MouseHoverEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnExport_MouseLeave(sender As Object, e As EventArgs) Handles btnExport.MouseLeave
        MouseLeaveEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnSummClose_MouseHover(sender As Object, e As EventArgs) Handles btnSummClose.MouseHover
        MouseHoverEvent(CType(sender, Windows.Forms.Button))
    End Sub

    Private Sub btnSummClose_MouseLeave(sender As Object, e As EventArgs) Handles btnSummClose.MouseLeave
        MouseLeaveEvent(CType(sender, Windows.Forms.Button))
    End Sub
    ''' <summary>
    ''' Replaces the year's ITR-V tracking: all ReturnInfoPendingDetails rows for the year are
    ''' deleted first, and the now-empty selection supplies a table with the right schema, which is
    ''' filled from the grid and handed back to UpdateDataSet with the same query.
    ''' </summary>
    Private Sub btnSaveReturnInfo_Click(sender As Object, e As EventArgs) Handles btnSaveReturnInfo.Click
        Dim dtReturnFile As DataTable = New DataTable()
        Dim drRow As DataRow
        ' The delete must run before the select so that the table holds only the rows added below.
        StrSql = "Delete From ReturnInfoPendingDetails where AY='" + cboAY.Text + "'"
        RunSql(StrSql)
        StrSql = "Select * From ReturnInfoPendingDetails where AY='" + cboAY.Text + "'"
        dtReturnFile = GetTable(StrSql)
        ' Reads every row up to the last non-empty one regardless of row visibility, so rows
        ' hidden by search or the date filter are saved too; column 0 supplies the AssesseeNo and
        ' columns 20 to 24 the tracking values.
        For i As Int16 = 0 To sprAssesseeWorkStatus_Sheet1.NonEmptyRowCount - 1
            drRow = dtReturnFile.NewRow
            drRow("AssesseeNo") = Val(sprAssesseeWorkStatus_Sheet1.Cells(i, 0).Value)
            drRow("AY") = cboAY.Text
            drRow("ITRVStatus") = sprAssesseeWorkStatus_Sheet1.Cells(i, 20).Text
            drRow("SendingDate") = sprAssesseeWorkStatus_Sheet1.Cells(i, 21).Text
            drRow("WhetherYesNo") = sprAssesseeWorkStatus_Sheet1.Cells(i, 22).Text
            drRow("ReceivedDate") = sprAssesseeWorkStatus_Sheet1.Cells(i, 23).Text
            drRow("BillRaised") = sprAssesseeWorkStatus_Sheet1.Cells(i, 24).Text
            dtReturnFile.Rows.Add(drRow)
        Next
        UpdateDataSet(StrSql, dtReturnFile)
        ShowMessage("Data Saved Successfully.")

    End Sub
    ''' <summary>
    ''' Shows only register rows whose original filing date in column 10 falls between mskFrom and
    ''' mskTo inclusive; rows without a parseable date are hidden.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Any runtime error, for example a masked box whose text is not a date, jumps to L1, is
        ' logged and reported through ClsError, then resumes at L0 and leaves the handler.
        On Error GoTo L1

        For j As Int16 = 0 To sprAssesseeWorkStatus_Sheet1.NonEmptyRowCount - 1
            If IsDate(sprAssesseeWorkStatus_Sheet1.Cells(j, 10).Text) Then
                ' DateDiff("d", a, b) is b minus a in days. Example: filed on 15 July, From 1 July
                ' gives -14, which is <= 0, and To 31 July gives 16, which is >= 0, so the row
                ' stays visible.
                If (DateDiff("d", sprAssesseeWorkStatus_Sheet1.Cells(j, 10).Text, mskFrom.Text) <= 0) And DateDiff("d", sprAssesseeWorkStatus_Sheet1.Cells(j, 10).Text, mskTo.Text) >= 0 Then
                    sprAssesseeWorkStatus_Sheet1.Rows(j).Visible = True
                Else
                    sprAssesseeWorkStatus_Sheet1.Rows(j).Visible = False
                End If
            Else
                sprAssesseeWorkStatus_Sheet1.Rows(j).Visible = False
            End If
        Next

L0:
        Exit Sub
L1:
        Dim FuncName As String = "frmReportAssesseeWorkStatus - btnOK_Click"
        ClsError.LogError(FuncName)
        ClsError.ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Double-clicking an assessee name in the register opens the income tax e-filing status page
    ''' and fills in that assessee's PAN.
    ''' </summary>
    Private Sub sprAssesseeWorkStatus_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprAssesseeWorkStatus.CellDoubleClick
        ' On Error Resume Next skips any failing statement and carries on, so a missing page
        ' element or a failed browser start produces no message.
        On Error Resume Next
        ' Acts only on column 1 of the register, and only when the PAN cell in column 2 is not
        ' empty.
        If e.Column = 1 And lblReport.Text = "ReturnFileRegister" Then
            If sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 2).Text <> "" Then
                If blnChrome = True Then
                    Dim dd As New DriverforAutomation("Chrome")
                    dd.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/ITRStatusLink.html?lang=eng")
                    ' Fills the page fields by element id: PAN from column 2 and the original
                    ' acknowledgement number from column 11.
                    dd.PerformsendKeysById("ITR-Status_itrvStatusDetails_pan", sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 2).Text)
                    dd.PerformsendKeysById("ITR-Status_itrvStatusDetails_acknowledgementNumber", sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 11).Text)
                Else
                    Dim ie As Object
                    ' Fallback when blnChrome is False: a COM browser object is created by ProgID,
                    ' made visible and navigated to the same page.
                    ie = CreateObject("InternetExplorer.Application")
                    ie.visible = True
                    ie.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/ITRStatusLink.html?lang=eng")
                    ' Pumps window messages with DoEvents until ReadyState reaches 4, so the
                    ' page's elements exist before they are filled.
                    While ie.ReadyState <> 4 : Application.DoEvents() : End While
                    While ie.ReadyState <> 4 : Application.DoEvents() : End While
                    ie.Document.GetElementById("ITR-Status_itrvStatusDetails_pan").InnerText = sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 2).Text
                    ' This path sets a selectedIndex attribute taken from GetAYIndex for the
                    ' selected year on the acknowledgement element, instead of typing the number
                    ' as the driver path does.
                    ie.Document.All.Item("ITR-Status_itrvStatusDetails_acknowledgementNumber").SetAttribute("selectedIndex", GetAYIndex(cboAY.Text))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relabels the year columns before reloading, so the all-years view has its headings in place
    ''' when the grid is filled.
    ''' </summary>
    Private Sub chkAuditedReturn_CheckedChanged(sender As Object, e As EventArgs) Handles chkAuditedReturn.CheckedChanged
        AddHeader()
        LoadAuditedReturnFileReport()
    End Sub

    ''' <summary>
    ''' Column 2 to 9 headings run from AY 2023-24 down to AY 2016-17 and must match the
    ''' AY-to-column Select Case in LoadAuditedReturnFileReport; auto sort is turned off on these
    ''' columns.
    ''' </summary>
    Private Sub AddHeader()
        sprWorkStatus_Sheet1.Columns.Item(2).Label = "AY 2023-24"
        sprWorkStatus_Sheet1.Columns.Item(2).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(3).Label = "AY 2022-23"
        sprWorkStatus_Sheet1.Columns.Item(3).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(4).Label = "AY 2021-22"
        sprWorkStatus_Sheet1.Columns.Item(4).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(5).Label = "AY 2020-21"
        sprWorkStatus_Sheet1.Columns.Item(5).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(6).Label = "AY 2019-20"
        sprWorkStatus_Sheet1.Columns.Item(6).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(7).Label = "AY 2018-19"
        sprWorkStatus_Sheet1.Columns.Item(7).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(8).Label = "AY 2017-18"
        sprWorkStatus_Sheet1.Columns.Item(8).AllowAutoSort = False
        sprWorkStatus_Sheet1.Columns.Item(9).Label = "AY 2016-17"
        sprWorkStatus_Sheet1.Columns.Item(9).AllowAutoSort = False
    End Sub

    ''' <summary>
    ''' Before an auto filter runs, the row header goes back to automatic numbers in its first
    ''' column, replacing the fixed numbers that the search writes into header cells.
    ''' </summary>
    Private Sub sprWorkStatus_AutoFilteringColumn(sender As Object, e As AutoFilteringColumnEventArgs) Handles sprWorkStatus.AutoFilteringColumn
        sprWorkStatus_Sheet1.RowHeaderAutoText = HeaderAutoText.Numbers
        sprWorkStatus_Sheet1.RowHeaderAutoTextIndex = 0
    End Sub
    ''' <summary>
    ''' Filters the current report's grid by a case-insensitive substring of the search text,
    ''' showing matches and numbering them 1, 2, 3 in the row header. Empty search text is contained
    ''' in every string, so clearing the box shows all rows again.
    ''' </summary>
    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click
        Dim Sno As Short = 1
        ' The partner list and the audit-report-required report have no case here, so search
        ' leaves those grids unchanged.
        Select Case lblReport.Text
            Case "ReturnStatusReport"
                For i As Int32 = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = Sno
                        Sno = Sno + 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "AuditStatusReport"
                For i As Int32 = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = Sno
                        Sno = Sno + 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "AuditedReturnReport"
                For i As Int32 = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = Sno
                        Sno = Sno + 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "ReturnFileRegister"
                For i As Int32 = 0 To sprAssesseeWorkStatus_Sheet1.NonEmptyRowCount - 1
                    ' The register also matches the acknowledgement number, the status and the
                    ' within-due-date column, besides name and PAN.
                    If UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 2).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 11).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 15).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 16).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprAssesseeWorkStatus_Sheet1.Rows(i).Visible = True
                        sprAssesseeWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = Sno
                        Sno = Sno + 1
                    Else
                        sprAssesseeWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "AuditReportFiledRegister"
                For i As Int32 = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = Sno
                        Sno = Sno + 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Runs the search on every keystroke; the click handler does not read its sender or event
    ''' arguments, so passing Nothing is enough.
    ''' </summary>
    Private Sub txtChnSearch_TextChanged(sender As Object, e As EventArgs) Handles txtChnSearch.TextChanged
        PicPanSearch_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Finds assessees whose data for strAY implies a further form, builds one table with a Yes
    ''' column per form, binds it to the grid and adds a block of explanatory notes under the data.
    ''' </summary>
    Private Sub LoadAssesseeRequiredFillAuditReport()
        StrSql = "select AssesseeNo from BussAdjDetails where AY='" + strAY + "' and SectionName in ('10A','10AA') order by AssesseeNo"
        Dim dtForm56F As DataTable = GetTable(StrSql)
        Dim i As Short = 0
        Dim strAssesses As String
        ' VB treats an unassigned String as equal to "", so the first AssesseeNo starts the list
        ' and the rest are appended after commas; the same pattern is repeated for each of the
        ' four sources.
        For i = 0 To dtForm56F.Rows.Count - 1
            If strAssesses = "" Then
                strAssesses = dtForm56F.Rows(i)("AssesseeNo").ToString()
            Else
                strAssesses = strAssesses + "," + dtForm56F.Rows(i)("AssesseeNo").ToString()
            End If
        Next
        ' Deductions under 80IA, 80IB or 80IC mark the Form10CCB column, sections 10A or 10AA the
        ' Form56 column, sections 44DA or 92E the Form3CE column, and slump sales the Form3CEA
        ' column.
        StrSql = "select AssesseeNo from Deduction where AY='" + strAY + "' and Deduction in ('80IA', '80IB', '80IC')"
        Dim dtForm10CCB As DataTable = GetTable(StrSql)
        For i = 0 To dtForm10CCB.Rows.Count - 1
            If strAssesses = "" Then
                strAssesses = dtForm10CCB.Rows(i)("AssesseeNo").ToString()
            Else
                strAssesses = strAssesses + "," + dtForm10CCB.Rows(i)("AssesseeNo").ToString()
            End If
        Next
        StrSql = "Select AssesseeNo from OtherAuditDetail where  AY='" + strAY + "' and AuditSection in ('44DA','92E')"
        Dim dtForm3CE As DataTable = GetTable(StrSql)
        For i = 0 To dtForm3CE.Rows.Count - 1
            If strAssesses = "" Then
                strAssesses = dtForm3CE.Rows(i)("AssesseeNo").ToString()
            Else
                strAssesses = strAssesses + "," + dtForm3CE.Rows(i)("AssesseeNo").ToString()
            End If
        Next
        StrSql = "Select AssesseeNo from capitalGain where  AY='" + strAY + "' and AssetType='Slump Sale'"
        Dim dtForm3CEA As DataTable = GetTable(StrSql)
        For i = 0 To dtForm3CEA.Rows.Count - 1
            If strAssesses = "" Then
                strAssesses = dtForm3CEA.Rows(i)("AssesseeNo").ToString()
            Else
                strAssesses = strAssesses + "," + dtForm3CEA.Rows(i)("AssesseeNo").ToString()
            End If
        Next

        Dim dtAuditReport As New DataTable
        ' The list stays Nothing when all four sources are empty; then nothing is queried or
        ' bound, but the labels and notes below are still written.
        If strAssesses <> Nothing Then
            ' An assessee found in several sources appears several times in the IN list, which
            ' still returns one AssesseeInfo row per assessee.
            StrSql = "Select AssesseeNo,PAN,AssesseeName from AssesseeInfo where AssesseeNo in (" + strAssesses + ") order by AssesseeNo"
            dtAuditReport = GetTable(StrSql)
            dtAuditReport.Columns.Add("Form56", GetType(System.String))
            dtAuditReport.Columns.Add("Form10CCB", GetType(System.String))
            dtAuditReport.Columns.Add("Form3CE", GetType(System.String))
            dtAuditReport.Columns.Add("Form3CEA", GetType(System.String))
            ' Each Select tests whether the assessee is in that source; a form column left unset
            ' stays DBNull and shows as a blank cell.
            For i = 0 To dtAuditReport.Rows.Count - 1
                If dtForm56F.Rows.Count > 0 Then
                    If dtForm56F.Select("AssesseeNo=" + dtAuditReport.Rows(i)("AssesseeNo").ToString()).Length > 0 Then
                        dtAuditReport.Rows(i)("Form56") = "Yes"
                    End If
                End If
                If dtForm10CCB.Rows.Count > 0 Then
                    If dtForm10CCB.Select("AssesseeNo=" + dtAuditReport.Rows(i)("AssesseeNo").ToString()).Length > 0 Then
                        dtAuditReport.Rows(i)("Form10CCB") = "Yes"
                    End If
                End If
                If dtForm3CE.Rows.Count > 0 Then
                    If dtForm3CE.Select("AssesseeNo=" + dtAuditReport.Rows(i)("AssesseeNo").ToString()).Length > 0 Then
                        dtAuditReport.Rows(i)("Form3CE") = "Yes"
                    End If
                End If
                If dtForm3CEA.Rows.Count > 0 Then
                    If dtForm3CEA.Select("AssesseeNo=" + dtAuditReport.Rows(i)("AssesseeNo").ToString()).Length > 0 Then
                        dtAuditReport.Rows(i)("Form3CEA") = "Yes"
                    End If
                End If
            Next
            sprWorkStatus_Sheet1.DataSource = dtAuditReport
        End If
        ' Column 0 is the AssesseeNo from the query and is hidden; the labels for columns 2 to 6
        ' follow the select order plus the four added form columns.
        sprWorkStatus_Sheet1.Columns(0).Visible = False
        sprWorkStatus_Sheet1.Columns(2).Label = "Assessee Name"
        sprWorkStatus_Sheet1.Columns(3).Label = "Form 56"
        sprWorkStatus_Sheet1.Columns(4).Label = "Form 10CCB"
        sprWorkStatus_Sheet1.Columns(5).Label = "Form 3CE"
        sprWorkStatus_Sheet1.Columns(6).Label = "Form 3CEA"
        ' Notes start below the last non-empty row. Example: 5 assessee rows give i = 5, twelve
        ' rows are inserted at 5 to 16, "Note -" goes on row 7, and the eight notes fill rows 8 to
        ' 15, each spanning six columns from column 1.
        i = sprWorkStatus_Sheet1.NonEmptyRowCount

        sprWorkStatus_Sheet1.Rows.Add(i, 12)
        i = i + 3
        sprWorkStatus_Sheet1.Cells(i - 1, 1).Text = "Note -"
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "1. Deduction u/s 80-I(7) or u/s 80-IA(7) or u/s 80-IB or u/s. 80 IC/80IE is claimed but Form 10CCB is not filed/ Form 10CCB is not filed within due date."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "2. Deduction u/s 80-IB(11B) is claimed in the Income Tax Return but Form 10CCBC is not filed/ Form 10CCBC is not filed within due date for the AY 2020-21."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "3. Deduction u/s 80-IB(11C) is claimed but Form 10CCBD is not filed/ Form 10CCBD is not filed within due date."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "4. Deduction u/s 10AA is claimed in the Income Tax Return but Form 56F is not filed for the AY 2020-21."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "5. Audit report u/s 44DA is mentioned but Form 3CE is not filed."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "6. Capital Gain in case of Slump Sale is but Form 3CEA is not filed."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "7. Liable to audit u/s 92E but Form 3CEB is not filed."
        i = i + 1
        sprWorkStatus_Sheet1.AddSpanCell(i, 1, 1, 6)
        sprWorkStatus_Sheet1.Cells(i, 1).Text = "8. Liable to pay AMT u/s 115JC but Form 29C is not filed."

    End Sub

    ''' <summary>
    ''' After a filter is applied, setFilteredRowNumber renumbers the register grid's rows.
    ''' </summary>
    Private Sub sprAssesseeWorkStatus_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles sprAssesseeWorkStatus.AutoFilteredColumn
        setFilteredRowNumber(sprAssesseeWorkStatus_Sheet1)
    End Sub


    ''' <summary>
    ''' Pairs with the AutoFilteringColumn handler above, which restores automatic header text
    ''' before the filter runs; this one renumbers sprWorkStatus once the filter has been applied.
    ''' </summary>
    Private Sub sprWorkStatus_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles sprWorkStatus.AutoFilteredColumn
        setFilteredRowNumber(sprWorkStatus_Sheet1)
    End Sub

    ''' <summary>
    ''' Hides the active column of sprWorkStatus only; the context menu is never shown for the
    ''' register grid.
    ''' </summary>
    Private Sub HideColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideColumnToolStripMenuItem.Click
        sprWorkStatus_Sheet1.Columns(sprWorkStatus_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    ''' <summary>
    ''' Unhides every column of sprWorkStatus, including ones a load routine hid on purpose, such as
    ''' the AssesseeNo column of the audit-report-required report.
    ''' </summary>
    Private Sub DisplayAllHiddenColToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisplayAllHiddenColToolStripMenuItem.Click
        For i As Integer = 0 To sprWorkStatus_Sheet1.ColumnCount - 1
            sprWorkStatus_Sheet1.Columns(i).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' The right mouse button opens the column menu at the pointer position inside sprWorkStatus.
    ''' </summary>
    Private Sub sprWorkStatus_MouseDown(sender As Object, e As MouseEventArgs) Handles sprWorkStatus.MouseDown
        If e.Button = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprWorkStatus, e.X, e.Y)
        End If
    End Sub
End Class
