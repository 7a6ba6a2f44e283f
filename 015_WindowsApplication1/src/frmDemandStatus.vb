' Shows outstanding income-tax demand records from the DemadStatus table in a spreadsheet grid,
' where the user can search, edit, save, delete, print and export them. It refreshes those records
' by driving a Chrome browser through the e-filing portal login for each assessee. A click chooses
' a scope and starts a BackgroundWorker whose DoWork calls OutStandingDemand with a case string.
' OutStandingDemand logs in with the stored PAN and password, opens the outstanding-demand page
' and passes the page text to PopulateDemand, which replaces that assessee's rows. Grid edits tag
' column 0 with "U" for btnSave_Click, and column 1 holds RowId, which is empty for rows typed by
' hand.
Imports BriteRexMain
Imports OpenQA.Selenium
Imports System.IO
Imports System.Text.RegularExpressions
Imports OpenQA.Selenium.Support.UI

Public Class frmDemandStatus
    ''' <summary>
    ''' Copied from frmAssesseeIndex's group combo on the UI thread before the group worker starts,
    ''' so the worker thread reads this string and never touches the other form's control.
    ''' </summary>
    Dim strGroupName As String
    ''' <summary>
    ''' Set to True only by StopChrome_Click and reset to False when the auto-resume worker starts.
    ''' RunDemandWithAutoResume reads it before each attempt and after each failure.
    ''' OutStandingDemand itself never checks it.
    ''' </summary>
    Public StopAutomation As Boolean = False

    Private Sub frmDemandStatus_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Me.Panel1)
        TextBackColor(Me.Panel2)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnCheckDeemadStatus)
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnExcel)
        MouseLeaveEvent(btnRefresh)
        Panel1.BorderStyle = BorderStyle.FixedSingle
        ' LoadSpread is an Async Sub, so this call returns at its first Await and the width below
        ' is set before any data reaches the grid.
        LoadSpread()
        sprDemandstatus.Width = Me.Width - 50
    End Sub
    Private Sub btnCheckDeemadStatus_MouseHover(sender As Object, e As EventArgs) Handles btnCheckDeemadStatus.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnCheckDeemadStatus_MouseLeave(sender As Object, e As EventArgs) Handles btnCheckDeemadStatus.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnPreview_MouseHover(sender As Object, e As EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnPreview_MouseLeave(sender As Object, e As EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    ''' <summary>
    ''' Picks one of three scopes from the radio buttons. Under On Error Resume Next, a failing step
    ''' is skipped silently. For example, RunWorkerAsync throws while IsBusy is still True, because
    ''' CancelAsync only raises a request flag and these DoWork handlers do not read
    ''' CancellationPending.
    ''' </summary>
    Private Sub btnCheckDeemadStatus_Click(sender As System.Object, e As System.EventArgs) Handles btnCheckDeemadStatus.Click
        On Error Resume Next
        lblMsg.Visible = True
        If rdoIndividual.Checked = True Then
            lblMsg.Text = "Demand Status updating for Selected Assessee."
            If BgwDemandStatusSelected.IsBusy = True Then
                BgwDemandStatusSelected.CancelAsync()
            End If
            BgwDemandStatusSelected.RunWorkerAsync()
        ElseIf rdoSelectAll.Checked Then
            lblMsg.Text = "Demand Status updating for ALL Assessee"
            ' Answering No leaves the "ALL Assessee" text already written to lblMsg on screen.
            If ShowDialogMSG("Are you sure want to Fill for All Assessee?") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            If BgwDemandStatusAll.IsBusy = True Then
                BgwDemandStatusAll.CancelAsync()
            End If
            BgwDemandStatusAll.RunWorkerAsync()
        ElseIf rdoSelectGroup.Checked Then
            lblMsg.Text = "Demand Status updating for Group"
            strGroupName = frmAssesseeIndex.cboGroup.Text
            ' "All" or an empty combo means no single group is chosen, so no worker is started and
            ' the user is told to pick a group first.
            If frmAssesseeIndex.cboGroup.Text <> "All" And frmAssesseeIndex.cboGroup.Text <> "" Then
                If BgwDemandStatusGroup.IsBusy = True Then
                    BgwDemandStatusGroup.CancelAsync()
                End If
                BgwDemandStatusGroup.RunWorkerAsync()
            Else
                ShowMessage("Please Select Group from Assessee List after that click here.")
            End If
        End If
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' AdvanceNext is True when the user moves forward past the last cell, so a row is added and
    ''' typing can continue at the end of the sheet.
    ''' </summary>
    Private Sub sprDemandstatus_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDemandstatus.Advance
        If e.AdvanceNext Then
            sprDemandstatus_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Hides rather than removes rows. A row stays visible when name (column 3), PAN (column 4) or
    ''' DIN (column 7) contains the search text, compared upper-cased. An empty search matches every
    ''' row, because any string contains "". Only rows up to NonEmptyRowCount are scanned.
    ''' </summary>
    Private Sub txtSearch_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSearch.TextChanged
        For i As Integer = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1
            If UCase(sprDemandstatus_Sheet1.Cells(i, 3).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDemandstatus_Sheet1.Cells(i, 4).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDemandstatus_Sheet1.Cells(i, 7).Text).Contains(UCase(txtSearch.Text)) Then
                sprDemandstatus_Sheet1.Rows(i).Visible = True
            Else
                sprDemandstatus_Sheet1.Rows(i).Visible = False
            End If
        Next
    End Sub

    Private Sub mnuDeleteRow_Click(sender As System.Object, e As System.EventArgs) Handles mnuDeleteRow.Click
        '******************************** Description: Delete Row  ***********************************
        sprSpreadSheet = sprDemandstatus.GetRootWorkbook.GetActiveWorkbook.GetSheetView()
        Dim DelRange As FarPoint.Win.Spread.Model.CellRange
        If sprSpreadSheet.IsBlockSelected Then
            DelRange = sprSpreadSheet.GetSelection(0)
        Else
            DelRange = New FarPoint.Win.Spread.Model.CellRange(sprSpreadSheet.ActiveRowIndex, sprSpreadSheet.ActiveColumnIndex, 1, 1)
        End If
        ' Database deletes start at the active row and cover as many rows as the selection has.
        ' For example, a three-row block with active row 5 deletes the RowIds held in rows 5, 6
        ' and 7. Val turns an empty RowId cell into 0.
        Dim R As Short = sprSpreadSheet.ActiveRowIndex
        Dim i As Short
        For i = 0 To DelRange.RowCount - 1
            StrSql = "Delete from DemadStatus  WHERE RowId = " & Val(sprSpreadSheet.Cells(R, 1).Value).ToString & " "
            Connect.RunSql(StrSql)
            R += 1
        Next
        ' Both branches call DeleteRows on activeSpread, which sprDemandstatus_MouseDown sets, so
        ' the grid rows removed are those of the spread last clicked.
        If activeSpread.Name = "sprDemandstatus" Then
            DeleteRows(activeSpread)
        Else
            DeleteRows(activeSpread)
        End If
    End Sub
    Private Sub sprDemandstatus_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDemandstatus.MouseDown
        activeSpread = sprDemandstatus
    End Sub
    ''' <summary>
    ''' Escapes text for string-built SQL by doubling single quotes. For example, it's becomes
    ''' it''s. On MySQL, backslashes are doubled as well, because MySQL reads a backslash in a
    ''' string literal as an escape. Nothing becomes an empty string, so callers never concatenate a
    ''' null.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        value = value.Replace("'", "''")
        If blnIsMySql = True Then value = value.Replace("\", "\\")
        Return value
    End Function
    ''' <summary>
    ''' Writes back only rows whose column-0 Tag is "U", which the Change, EditChange and
    ''' ClipboardPasting handlers set. A row with a RowId in column 1 is updated in place. A row
    ''' without one is inserted, with AssesseeNo 0. The success message appears whatever each
    ''' statement did.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        For i As Integer = 0 To sprDemandstatus_Sheet1.NonEmptyRowCount - 1
            If sprDemandstatus_Sheet1.Cells(i, 0).Tag = "U" Then
                If sprDemandstatus_Sheet1.Cells(i, 1).Text <> "" Then
                    ' Every column is written as a quoted, SqlText-escaped string. The row is
                    ' found by RowId, which Val turns into a number, so a non-numeric cell targets
                    ' RowId 0.
                    StrSql = "Update DemadStatus set AssesseeName = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 3).Text) & "',AssesseePAN = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 4).Text) & "',DemandYear = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 5).Text) & "',SectionCode = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 6).Text) & "',DIN = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 7).Text) & "',DemandDate = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 8).Text) & "',ModeofService = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 9).Text) & "',DemandAmount = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 10).Text) & "',AccruedInt = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 11).Text) & "',PendingPayment = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 12).Text) & "',ResponceType = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 13).Text) & "',uploadBy = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 14).Text) & "',DateofService = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 15).Text) & "',RectifictionRights = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 16).Text) & "',Remarks = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 17).Text) & "',DemandDownloadedon = '" & SqlText(sprDemandstatus_Sheet1.Cells(i, 18).Text) & "' WHERE RowId = " & Val(sprDemandstatus_Sheet1.Cells(i, 1).Value).ToString & " "
                    Connect.RunSql(StrSql)
                Else
                    StrSql = "Insert into DemadStatus (AssesseeNo,AssesseeName,AssesseePAN,DemandYear,SectionCode,DIN,DemandDate,ModeofService,DemandAmount,AccruedInt,PendingPayment,ResponceType,uploadBy,DateofService,RectifictionRights,Remarks,DemandDownloadedon)values(@AssesseeNo,@AssesseeName,@AssesseePAN,@DemandYear,@SectionCode,@DIN,@DemandDate,@ModeofService,@DemandAmount,@AccruedInt,@PendingPayment,@ResponceType,@uploadBy,@DateofService,@RectifictionRights,@Remarks,@DemandDownloadedon)"
                    ' blnIsMySql picks the provider. Both branches bind the same 17 parameters
                    ' from columns 3 to 18. Each opens its shared connection only if it is not
                    ' already open, and closes it after every single insert.
                    If blnIsMySql = False Then
                        If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
                        Dim cmdins As New SqlClient.SqlCommand(StrSql, cnTPIT)
                        cmdins.Parameters.AddWithValue("@AssesseeNo", 0)
                        cmdins.Parameters.AddWithValue("@AssesseeName", sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        cmdins.Parameters.AddWithValue("@AssesseePAN", sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        cmdins.Parameters.AddWithValue("@DemandYear", sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        cmdins.Parameters.AddWithValue("@SectionCode", sprDemandstatus_Sheet1.Cells(i, 6).Text)
                        cmdins.Parameters.AddWithValue("@DIN", sprDemandstatus_Sheet1.Cells(i, 7).Text)
                        cmdins.Parameters.AddWithValue("@DemandDate", sprDemandstatus_Sheet1.Cells(i, 8).Text)
                        cmdins.Parameters.AddWithValue("@ModeofService", sprDemandstatus_Sheet1.Cells(i, 9).Text)
                        cmdins.Parameters.AddWithValue("@DemandAmount", sprDemandstatus_Sheet1.Cells(i, 10).Text)
                        cmdins.Parameters.AddWithValue("@AccruedInt", sprDemandstatus_Sheet1.Cells(i, 11).Text)
                        cmdins.Parameters.AddWithValue("@PendingPayment", sprDemandstatus_Sheet1.Cells(i, 12).Text)
                        cmdins.Parameters.AddWithValue("@ResponceType", sprDemandstatus_Sheet1.Cells(i, 13).Text)
                        cmdins.Parameters.AddWithValue("@uploadBy", sprDemandstatus_Sheet1.Cells(i, 14).Text)
                        cmdins.Parameters.AddWithValue("@DateofService", sprDemandstatus_Sheet1.Cells(i, 15).Text)
                        cmdins.Parameters.AddWithValue("@RectifictionRights", sprDemandstatus_Sheet1.Cells(i, 16).Text)
                        cmdins.Parameters.AddWithValue("@Remarks", sprDemandstatus_Sheet1.Cells(i, 17).Text)
                        cmdins.Parameters.AddWithValue("@DemandDownloadedon", sprDemandstatus_Sheet1.Cells(i, 18).Text)
                        cmdins.ExecuteNonQuery()
                        cnTPIT.Close()
                    Else
                        If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
                        Dim cmdins As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        cmdins.Parameters.AddWithValue("@AssesseeNo", 0)
                        cmdins.Parameters.AddWithValue("@AssesseeName", sprDemandstatus_Sheet1.Cells(i, 3).Text)
                        cmdins.Parameters.AddWithValue("@AssesseePAN", sprDemandstatus_Sheet1.Cells(i, 4).Text)
                        cmdins.Parameters.AddWithValue("@DemandYear", sprDemandstatus_Sheet1.Cells(i, 5).Text)
                        cmdins.Parameters.AddWithValue("@SectionCode", sprDemandstatus_Sheet1.Cells(i, 6).Text)
                        cmdins.Parameters.AddWithValue("@DIN", sprDemandstatus_Sheet1.Cells(i, 7).Text)
                        cmdins.Parameters.AddWithValue("@DemandDate", sprDemandstatus_Sheet1.Cells(i, 8).Text)
                        cmdins.Parameters.AddWithValue("@ModeofService", sprDemandstatus_Sheet1.Cells(i, 9).Text)
                        cmdins.Parameters.AddWithValue("@DemandAmount", sprDemandstatus_Sheet1.Cells(i, 10).Text)
                        cmdins.Parameters.AddWithValue("@AccruedInt", sprDemandstatus_Sheet1.Cells(i, 11).Text)
                        cmdins.Parameters.AddWithValue("@PendingPayment", sprDemandstatus_Sheet1.Cells(i, 12).Text)
                        cmdins.Parameters.AddWithValue("@ResponceType", sprDemandstatus_Sheet1.Cells(i, 13).Text)
                        cmdins.Parameters.AddWithValue("@uploadBy", sprDemandstatus_Sheet1.Cells(i, 14).Text)
                        cmdins.Parameters.AddWithValue("@DateofService", sprDemandstatus_Sheet1.Cells(i, 15).Text)
                        cmdins.Parameters.AddWithValue("@RectifictionRights", sprDemandstatus_Sheet1.Cells(i, 16).Text)
                        cmdins.Parameters.AddWithValue("@Remarks", sprDemandstatus_Sheet1.Cells(i, 17).Text)
                        cmdins.Parameters.AddWithValue("@DemandDownloadedon", sprDemandstatus_Sheet1.Cells(i, 18).Text)
                        cmdins.ExecuteNonQuery()
                        cnTPITMysql.Close()
                    End If
                End If
            End If
        Next
        MsgBox("Saved Successfully.")
    End Sub
    Private Sub sprDemandstatus_ClipboardPasting(sender As Object, e As FarPoint.Win.Spread.ClipboardPastingEventArgs) Handles sprDemandstatus.ClipboardPasting
        ' Tags only the active row. With a paste that spans several rows, the other pasted rows
        ' keep whatever tag they had.
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub
    Private Sub sprDemandstatus_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDemandstatus.EditChange
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub
    Private Sub sprDemandstatus_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDemandstatus.Change
        sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 0).Tag = "U"
    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        '********************************* Description: Print Preview *************************************
        PrintSpr(Me.sprDemandstatus, "", "TaxPro IT")

    End Sub
    ''' <summary>
    ''' The chosen name always gets ".xls" appended, and the default filter is "All files", so the
    ''' default name is saved as "Outstanding Demand Status.xls". Any error jumps to L1, which logs
    ''' it, reports it and resumes at L0 to leave the method.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        On Error GoTo L1
        Dim saveDialog As New SaveFileDialog()
        saveDialog.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        saveDialog.FilterIndex = 2
        saveDialog.RestoreDirectory = True
        saveDialog.FileName = "Outstanding Demand Status"
        If saveDialog.ShowDialog() = DialogResult.OK Then
            sprDemandstatus.SaveExcel(saveDialog.FileName + ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.RowHeadersCustomOnly)
            ShowMessage("File Exported Successfully.")
        End If
L0:
        Exit Sub
L1:
        LogError("frmCapitalGains - picExportExcel_Click")
        ReportErrors()
        Resume L0
    End Sub
    Private Sub StartFromSelectedAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartFromSelectedAssesseeToolStripMenuItem.Click
        ' Runs on the UI thread, not a worker, for the single assessee whose number is in column 2
        ' of the active grid row. The Application.DoEvents calls inside OutStandingDemand keep the
        ' window pumping messages meanwhile.
        OutStandingDemand(DemandCase:="DemandSelected")
    End Sub
    Private Sub lblChromeDriver_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChromeDriver.LinkClicked
        Me.Cursor = Cursors.WaitCursor
        Dim Cls As New clsDownload
        Cls.ChromeDownload()
        Me.Cursor = Cursors.Default
        ShowMessage("Chrome Driver Update Successfully.")
    End Sub
    ''' <summary>
    ''' The DoWork handlers run on thread-pool threads, which is why OutStandingDemand reports
    ''' progress only through UpdateLabel.
    ''' </summary>
    Private Sub BgwDemandStatusSelected_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BgwDemandStatusSelected.DoWork
        OutStandingDemand(DemandCase:="DemandIndividual")
    End Sub
    Private Sub BgwDemandStatusAll_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BgwDemandStatusAll.DoWork
        OutStandingDemand(DemandCase:="DemandALL")
    End Sub
    Private Sub BgwDemandStatusGroup_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BgwDemandStatusGroup.DoWork
        OutStandingDemand(DemandCase:="DemandGroup", strGroup:=strGroupName)
    End Sub
    Private Sub BgwRunDemandWithAutoResume_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BgwRunDemandWithAutoResume.DoWork
        RunDemandWithAutoResume()
    End Sub
    ''' <summary>
    ''' Opens a Chrome automation driver on the portal home page and waits 1.5 seconds before
    ''' handing it back.
    ''' </summary>
    Private Function CreateNewDriver() As DriverforAutomation
        Dim drv As New DriverforAutomation("Chrome")
        drv.Navigate("https://eportal.incometax.gov.in")
        System.Threading.Thread.Sleep(1500)
        Return drv
    End Function
    ''' <summary>
    ''' Repeats OutStandingDemand("DemandAutoResume") until a run returns normally or StopAutomation
    ''' is set. Any exception counts as a crash: after a 2-second pause the loop runs again. Each
    ''' run re-queries assessees that still have no DemadStatus rows, so those already saved before
    ''' the crash are not visited again.
    ''' </summary>
    Private Sub RunDemandWithAutoResume()
        Dim lastCrashedAssesseNo As Integer = 0
        Dim retry As Boolean = True
        While retry
            If StopAutomation = True Then
                Exit While
            End If
            Try
                ' Run full process with internal auto-resume logic
                OutStandingDemand(DemandCase:="DemandAutoResume")
                retry = False   ' If completed without crash, exit loop
            Catch ex As Exception
                If StopAutomation = True Then
                    Exit While
                Else
                    ' UpdateLabel is required here because this code runs on the worker's thread.
                    UpdateLabel("Portal Closed... Restarting from Next Assessee")
                    System.Threading.Thread.Sleep(2000)
                    retry = True ' retry next loop
                End If
            End Try
        End While
        ' This message is shown even when the loop ended because of a manual stop.
        UpdateLabel("Auto Resume Process Completed")
        If StopAutomation = False Then
            ' Runs only after an unstopped finish: a fresh "Chrome" driver object is created and
            ' immediately closed and quit.
            Dim driver1 As New DriverforAutomation("Chrome")
            driver1.DriverClose()
            driver1.QuitForDriver()
        End If
        Return
    End Sub


    ''' <summary>
    ''' Builds the assessee list for the given case, then uses one browser driver for every assessee
    ''' in turn. For each one it records the work, logs in with PAN and password, opens Pending
    ''' Actions and then the outstanding-demand page, saves what it finds, and logs out. Known
    ''' portal error texts skip to the next assessee with Continue For. When DriverClose returns
    ''' True, the run jumps to the CloseDriver block. Exceptions are not caught here and reach the
    ''' caller.
    ''' </summary>
    Sub OutStandingDemand(ByVal DemandCase As String, Optional ByVal strGroup As String = "")
        Dim dtAllData As New DataTable

        ' Starts at 0. Only the DemandALL case replaces it before querying. In DemandAutoResume it
        ' is still 0 when the query is built, so there the not-exists clause alone excludes
        ' assessees already processed.
        Dim CurrentAssesseeNo As Integer = 0
        Dim strGroups As String = strGroup
        Dim dtDemandSt As DataTable
        Dim driver As DriverforAutomation
        Dim Loopcount As Integer
        Dim strURL As String


        Select Case DemandCase
            Case "DemandALL"
                ' ListUpdateUpto from the application settings sets a lower bound. With KeyValue
                ' 250, only assessees numbered above 250 that have a stored password and no
                ' DemadStatus rows are fetched, in ascending number order.
                If dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length > 0 And CurrentAssesseeNo = 0 Then ' ListUpdateUPto Ignore
                    CurrentAssesseeNo = dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0)("KeyValue")
                End If
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus) and AssesseeNo>" & CurrentAssesseeNo.ToString & " order by AssesseeNo"
                dtAllData = Connect.GetTable(StrSql)
            Case "DemandGroup"
                ' The group name is escaped through SqlText. No ORDER BY is given, so the visiting
                ' order is whatever the database returns.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and Assessee_Group='" & SqlText(strGroups) & "' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus)"
                dtAllData = Connect.GetTable(StrSql)
            Case "DemandIndividual"
                ' Copies the shared dtAssessee table, which must carry AssesseeNo, PAN, eFilePwd
                ' and AssesseeName columns. Unlike the other cases, it skips neither blank
                ' passwords nor assessees that already have rows.
                dtAllData = dtAssessee.Copy
            Case "DemandSelected"
                ' Reads the assessee number from column 2 of the active grid row. Val turns a
                ' blank cell into 0.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where AssesseeNo=" & Val(sprDemandstatus_Sheet1.Cells(sprDemandstatus_Sheet1.ActiveRowIndex, 2).Value).ToString & ""
                dtAllData = Connect.GetTable(StrSql)
            Case "DemandAutoResume"
                ' Resume only remaining assessee avoiding already processed ones
                StrSql = "select A.AssesseeNo, A.PAN, A.eFilePwd, A.AssesseeName from AssesseeInfo A where A.eFilePwd<>'' and A.AssesseeNo>" & CurrentAssesseeNo.ToString & " and not exists (select 1 from DemadStatus D where D.AssesseeNo=A.AssesseeNo) order by A.AssesseeNo"
                dtAllData = Connect.GetTable(StrSql)
        End Select

        ' No assessee has number -1, so this returns an empty table with the DemadStatus schema.
        ' PopulateDemand uses it as the template for NewRow and as the batch it saves.
        StrSql = "Select * from DemadStatus where AssesseeNo=-1"
        dtDemandSt = Connect.GetTable(StrSql)

        driver = New DriverforAutomation("Chrome")

        Loopcount = 0
        strURL = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        ' Loopcount is always 0 here, so every fetched assessee is visited.
        For i As Integer = Loopcount To dtAllData.Rows.Count - 1
            CurrentAssesseeNo = Val(dtAllData.Rows(i)("AssesseeNo").ToString)
            ' Uses the same "eDemand" key and strAY that LoadSpread reads back from WorkDoneOn to
            ' fill column 19. It is called before login, so it runs even for assessees whose login
            ' is later skipped.
            Connect.WorkDoneTriggered("eDemand", CurrentAssesseeNo, strAY)
            ' The home page is loaded first and the login route second, with a short pause between
            ' them.
            driver.Navigate("https://eportal.incometax.gov.in")
            System.Threading.Thread.Sleep(800)
            driver.Navigate(strURL)
            UpdateLabel("Demand Status Updated for (" & (i + 1).ToString & ")-" & dtAllData.Rows(i)("AssesseeName").ToString & " / " & dtAllData.Rows.Count.ToString)

            Dim logoutid As String = "//*[@id='securityReasonPopup']/div/div/div[3]/button[1]"
            ' When the portal's logout-confirmation popup is showing, its first button is clicked.
            ' The inner loop spins with no body while the URL contains sessionExpire, and then the
            ' login page is reloaded. This repeats until the popup text is gone.
            While driver.GetContent("body").ToString.Contains("Are you sure you want to Logout?")
                System.Threading.Thread.Sleep(500)
                driver.ClickByXpath(logoutid)
                While driver.Url.Contains("sessionExpire")
                End While
                driver.Navigate("https://eportal.incometax.gov.in")
                System.Threading.Thread.Sleep(800)
                driver.Navigate(strURL)
            End While

            System.Threading.Thread.Sleep(400)
            ' The second argument, 30, is the wait limit passed to the driver before the PAN box
            ' is clicked and filled.
            driver.WaitForElementById("panAdhaarUserId", 30)
            System.Threading.Thread.Sleep(100)
            driver.ClickById("panAdhaarUserId")
            System.Threading.Thread.Sleep(100)
            driver.PerformsendKeysById("panAdhaarUserId", dtAllData.Rows(i)("PAN").ToString)
            System.Threading.Thread.Sleep(100)
            driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            ' Polls the page until the URL reaches the password step. Any listed error text, such
            ' as an invalid, missing, locked or deactivated account or an OTP-only login, skips to
            ' the next assessee without logging out; the next iteration's navigation starts over.
            ' There is no time limit on this loop.
            Do
                If driver.DriverClose = True Then Exit For
                If (driver.GetContent("body").ToString.Contains("Error : Invalid User ID, Please Retry.")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("This is a Mandatory Field")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Login using OTP")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("PAN does not exist")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Your e-filing account has been locked")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Your e-filing account has been locked due to security reasons, to unlock your account")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Error : Your e-filing account has been locked/deactivated, Please contact e-filing helpdesk: 1800 103 0025 or 08046122000.")) Then Continue For
                Application.DoEvents()
            Loop Until driver.Url.Contains("password")
            System.Threading.Thread.Sleep(400)
            ' The checkbox on the password page is ticked before the password is typed.
            driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
            System.Threading.Thread.Sleep(500)
            driver.PerformsendKeysById("loginPasswordField", dtAllData.Rows(i)("eFilePwd").ToString)
            System.Threading.Thread.Sleep(1500)
            ' Enter is sent in the password field and the login button is clicked as well, with a
            ' 100 ms gap between them.
            driver.SelectAndSendEnterkey("loginPasswordField")
            System.Threading.Thread.Sleep(100)
            driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button/span/span[1]")

            System.Threading.Thread.Sleep(500)
            ' Waits for the dashboard URL. Password or authentication errors skip the assessee. A
            ' "session is currently active" popup is answered with its second button so the login
            ' can continue. The welcome screen is passed with its first button.
            Do
                If driver.DriverClose = True Then Exit For
                If (driver.GetContent("body").ToString.Contains("Login using OTP")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Invalid Password") Or driver.GetContent("body").ToString.Contains("Request is not authenticated")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("Something seems to have gone wrong while")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("This is a Mandatory Field.")) Then Continue For
                If (driver.GetContent("body").ToString.Contains("session is currently active")) Then 'A session is currently active for this PAN.
                    driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                ElseIf driver.Url.Contains("welcomeScreen") Then
                    driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If

                Application.DoEvents()
            Loop Until driver.Url.Contains("dashboard")
            ' A closed driver here jumps to CloseDriver and ends the whole run, not just this
            ' assessee.
            While driver.GetContent("body").ToString.Contains("Loading")
                If driver.DriverClose = True Then GoTo CloseDriver
                Application.DoEvents()
            End While

            System.Threading.Thread.Sleep(200)
            ' Opens the Pending Actions menu, then clicks the outstanding-demand entry in the
            ' overlay that the menu opens.
            driver.ClickByXpath("//*[@id='Pending Actions']/span[2]")

            System.Threading.Thread.Sleep(500)
            driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[2]/button/span")

            System.Threading.Thread.Sleep(300)
check01:
            ' Spins with no time limit until the browser reaches the outstanding-demand master
            ' page.
            While Not driver.Url.Contains("response-to-outstanding-demand/master")
                Application.DoEvents()
            End While

            While driver.GetContent("body").ToString.Contains("Loading")
                Application.DoEvents()
                ' Unlike the other DriverClose checks, this one leaves the method directly, so the
                ' CloseDriver block does not run.
                If driver.DriverClose = True Then Exit Sub
            End While

            System.Threading.Thread.Sleep(300)

LoadedNow:

            ' With no demands, nothing is deleted or saved for this assessee, so its earlier
            ' DemandStatus rows stay as they were. The While around GoTo acts as an If: a page
            ' still showing Loading jumps to ErrCatch and skips logout; otherwise execution falls
            ' through to logout.
            If (driver.GetContent("body").ToString.Contains("No records of outstanding demand found")) Then
                While driver.GetContent("body").ToString.Contains("Loading")
                    GoTo ErrCatch
                End While
            Else

                ' The string returned here is treated by PopulateDemand as a file path and read
                ' with ReadAllText, so it names a file holding the text of the demand list panel.
                Dim sfile As String = driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard/app-response-to-outstanding-demand/div/app-master/div/div[1]/div[3]/div")

                System.Threading.Thread.Sleep(300)

                ' AssesseeNo is passed as a string into a Long parameter and converted implicitly,
                ' so it must be numeric text.
                PopulateDemand(dtAllData.Rows(i)("AssesseeNo").ToString, dtAllData.Rows(i)("PAN").ToString, dtAllData.Rows(i)("AssesseeName").ToString, dtDemandSt, sfile)
                UpdateLabel("Demand Status saved for (" & (i + 1).ToString & ")-" & dtAllData.Rows(i)("AssesseeName").ToString & " / " & dtAllData.Rows.Count.ToString)
                System.Threading.Thread.Sleep(100)

                While driver.GetContent("body").ToString.Contains("Loading")
                    GoTo ErrCatch
                End While
            End If

            ' Scrolling to the top brings the header profile menu into view before the three
            ' logout clicks below (menu, logout entry, confirm).
            driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

            System.Threading.Thread.Sleep(400)
            driver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
            System.Threading.Thread.Sleep(400)
            driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
            System.Threading.Thread.Sleep(500)
            driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-logout/div/div[2]/div[2]/div/div[1]/button")
            System.Threading.Thread.Sleep(500)
            ' Both loops spin with no pause, first while the session-expired page shows and then
            ' until the login route returns. A closed driver ends the run.
            While driver.Url.Contains("sessionExpire") ' or page close
                If driver.DriverClose = True Then GoTo CloseDriver
            End While

            While Not driver.Url.Contains("foservices")
                If driver.DriverClose = True Then GoTo CloseDriver
            End While
' Jump target at the end of the loop body; reaching it moves on to the next assessee.
ErrCatch:
        Next
' Reached after the last assessee or by GoTo when the driver closes. It sends the browser home,
' tells the user to refresh the grid, and closes and disposes the driver.
CloseDriver:
        driver.Navigate("https://eportal.incometax.gov.in")
        UpdateLabel("Process Completed.Please Refresh Data")
        driver.DriverClose()
        driver.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Replaces one assessee's demand rows with rows parsed from a text file. Existing rows are
    ''' deleted first, whatever the parse yields. Each "Demand Reference No:" line starts a new row.
    ''' Values are taken either after the colon on the label line or from a neighbouring line: next,
    ''' previous or two lines down. The rows are then saved in one batch through UpdateDataSet. On
    ''' Error Resume Next skips any failing step.
    ''' </summary>
    Function PopulateDemand(strAss As Long, strPAN As String, strAName As String, dtDemandSt As DataTable, strFile As String)
        On Error Resume Next
        strFile = My.Computer.FileSystem.ReadAllText(strFile)

        ' Splitting on "\n" alone leaves any "\r" at line ends. StartsWith still matches, and Trim
        ' strips it from the values taken.
        Dim rowsofdoc As String() = Regex.Split(strFile, "\n")

        Dim i As Short = 0
        Dim dr As DataRow
        StrSql = "Delete from DemadStatus where AssesseeNo='" & strAss.ToString & "'"
        Connect.RunSql(StrSql)
        If rowsofdoc Is Nothing = False Then
            For Each drDemand In rowsofdoc
                ' The first two lines (indexes 0 and 1) are never inspected.
                If i > 1 Then
                    If drDemand.StartsWith("Demand Reference No:") = True Then
                        dr = dtDemandSt.NewRow
                        dr("AssesseeNo") = strAss
                        dr("AssesseeName") = strAName
                        dr("AssesseePAN") = strPAN
                        ' The DIN is the line right after the reference label.
                        dr("DIN") = Trim(rowsofdoc(i + 1).ToString)
                    End If
                    If drDemand.StartsWith("Assessment Year") = True Then
                        ' Split(":")(1) keeps only the text between the first and second colon.
                        ' For example, "Response Type : Agree" gives "Agree", while a value that
                        ' itself contains a colon loses everything after it.
                        dr("DemandYear") = Trim(drDemand.Split(":")(1))
                    End If
                    If drDemand.StartsWith("Date of Demand Raised") = True Then
                        ' The date is the line before this label. It is stored as dd/MM/yyyy only
                        ' when IsDate accepts it; otherwise the column stays unset.
                        If IsDate(Trim(rowsofdoc(i - 1).ToString)) Then dr("DemandDate") = CDate(Trim(rowsofdoc(i - 1).ToString)).ToString("dd/MM/yyyy")
                    End If
                    If drDemand.StartsWith("Section Code") = True Then
                        dr("SectionCode") = Trim(drDemand.Split(":")(1))
                    End If
                    If drDemand.StartsWith("Outstanding Demand Amount") = True Then
                        dr("DemandAmount") = Trim(rowsofdoc(i + 1).ToString)
                    End If

                    If drDemand.StartsWith("Accrued Interest") = True Then
                        dr("AccruedInt") = Trim(rowsofdoc(i + 1).ToString)
                    End If

                    If drDemand.StartsWith("Pending Payment") = True Then
                        ' The pending amount sits two lines below its label, not one.
                        dr("PendingPayment") = Trim(rowsofdoc(i + 2).ToString)
                    End If
                    If drDemand.StartsWith("Response Type") = True Then
                        dr("ResponceType") = Trim(drDemand.Split(":")(1))
                    End If
                    ' "AO Response Date" is tested first, because a line starting with it also
                    ' starts with "AO Response". The Else stops the date line from being stored as
                    ' uploadBy.
                    If drDemand.StartsWith("AO Response Date") = True Then
                        dr("DateofService") = Trim(drDemand.Split(":")(1))
                    Else
                        If drDemand.StartsWith("AO Response") = True Then
                            dr("uploadBy") = Trim(drDemand.Split(":")(1))
                        End If
                    End If
                    If drDemand.StartsWith("Rectification Rights") = True Then
                        dr("RectifictionRights") = Trim(drDemand.Split(":")(1))
                    End If
                    If drDemand.StartsWith("Mode of Service") = True Then
                        dr("ModeofService") = Trim(drDemand.Split(":")(1))
                    End If
                End If
                ' Runs for every line. Adding Nothing, or a row already in the table, throws, and
                ' On Error Resume Next skips it. Each demand block therefore ends up as one row:
                ' added on its reference line and filled in place by the lines that follow.
                dtDemandSt.Rows.Add(dr)
                i += 1
            Next
            ' The same template query used by OutStandingDemand tells UpdateDataSet which table
            ' the added rows belong to.
            StrSql = "Select * from DemadStatus where AssesseeNo=-1"
            Connect.UpdateDataSet(StrSql, dtDemandSt)
        End If
    End Function
    ''' <summary>
    ''' Worker threads cannot set the label directly, so they marshal through Invoke, which waits
    ''' for the UI thread to run the update.
    ''' </summary>
    Private Sub UpdateLabel(text As String)
        If lblMsg.InvokeRequired Then
            lblMsg.Invoke(New Action(Sub()
                                         lblMsg.Text = text
                                     End Sub))
        Else
            lblMsg.Text = text
        End If
    End Sub
    ''' <summary>
    ''' After a 500 ms delay on the UI thread, loads every DemadStatus row into columns 1 to 18 by
    ''' position. Column 19 holds the WorkDoneOn date for the same assessee under the current strAY
    ''' and "eDemand", formatted dd/MM/yyyy when it parses as a date. Errors are logged and
    ''' reported, and the final count is shown even after a failure.
    ''' </summary>
    Public Async Sub LoadSpread()
        Try
            Await Task.Delay(500)
            Dim dt As DataTable
            Dim dtWork As DataTable
            Dim i As Short
            StrSql = "select * from DemadStatus"
            dt = Connect.GetTable(StrSql)
            StrSql = "Select * From WorkDoneOn Where AY ='" & SqlText(strAY) & "' and WorkDesc ='eDemand'"
            dtWork = Connect.GetTable(StrSql)
            For i = 0 To dt.Rows.Count - 1
                ' Keeps one spare row past the data. For example, with RowCount 10, loading index
                ' 9 raises RowCount to 11.
                If i >= Me.sprDemandstatus_Sheet1.RowCount - 1 Then Me.sprDemandstatus_Sheet1.RowCount += 1
                sprDemandstatus_Sheet1.Cells(i, 1).Text = dt.Rows(i)("RowId").ToString
                sprDemandstatus_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AssesseeNo").ToString
                sprDemandstatus_Sheet1.Cells(i, 3).Text = dt.Rows(i)("AssesseeName").ToString
                sprDemandstatus_Sheet1.Cells(i, 4).Text = dt.Rows(i)("AssesseePAN").ToString
                sprDemandstatus_Sheet1.Cells(i, 5).Text = dt.Rows(i)("DemandYear").ToString
                sprDemandstatus_Sheet1.Cells(i, 6).Text = dt.Rows(i)("SectionCode").ToString
                sprDemandstatus_Sheet1.Cells(i, 7).Text = dt.Rows(i)("DIN").ToString
                sprDemandstatus_Sheet1.Cells(i, 8).Text = dt.Rows(i)("DemandDate").ToString
                sprDemandstatus_Sheet1.Cells(i, 9).Text = dt.Rows(i)("ModeofService").ToString

                sprDemandstatus_Sheet1.Cells(i, 10).Text = dt.Rows(i)("DemandAmount").ToString
                sprDemandstatus_Sheet1.Cells(i, 11).Text = dt.Rows(i)("AccruedInt").ToString
                sprDemandstatus_Sheet1.Cells(i, 12).Text = dt.Rows(i)("PendingPayment").ToString
                sprDemandstatus_Sheet1.Cells(i, 13).Text = dt.Rows(i)("ResponceType").ToString
                sprDemandstatus_Sheet1.Cells(i, 14).Text = dt.Rows(i)("uploadBy").ToString
                sprDemandstatus_Sheet1.Cells(i, 15).Text = dt.Rows(i)("DateofService").ToString
                sprDemandstatus_Sheet1.Cells(i, 16).Text = dt.Rows(i)("RectifictionRights").ToString
                sprDemandstatus_Sheet1.Cells(i, 17).Text = dt.Rows(i)("Remarks").ToString
                sprDemandstatus_Sheet1.Cells(i, 18).Text = dt.Rows(i)("DemandDownloadedon").ToString
                ' The AssesseeNo goes through Val, so the filter compares numbers. Only the first
                ' matching WorkDoneOn row is used.
                Dim drWorkDone() = dtWork.Select("AssesseeNo=" & Val(dt.Rows(i)("AssesseeNo").ToString).ToString & "")
                If drWorkDone.Length > 0 Then
                    If IsDate(drWorkDone(0)("WorkDate").ToString) = True Then
                        sprDemandstatus_Sheet1.Cells(i, 19).Text = Format(CDate(drWorkDone(0)("WorkDate").ToString), "dd/MM/yyyy")
                    End If
                End If
                ' DoEvents lets the label repaint for each row, since this loop runs on the UI
                ' thread.
                Application.DoEvents()
                lblMsg.Text = "Data Loading.." & (i + 1).ToString & " / " & dt.Rows.Count.ToString
            Next
            If dt.Rows.Count = 0 Then
                ShowMessage(" Outstanding Demand Data Not Found.")
            End If
        Catch ex As Exception
            LogException("frmDemandStatus - LoadSpread()", ex)
            ReportException(ex)
        End Try
        ' NonEmptyRowCount counts grid rows that hold any content, not only the rows just loaded.
        lblMsg.Text = "Total Records-" & sprDemandstatus_Sheet1.NonEmptyRowCount.ToString
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        LoadSpread()
    End Sub

    Private Sub btnDemandAutoResume_Click(sender As Object, e As EventArgs) Handles btnDemandAutoResume.Click
        ' A second start is ignored while a run is in progress. StopAutomation is cleared so a
        ' previous manual stop does not end the new run at once.
        If BgwRunDemandWithAutoResume.IsBusy = False Then
            StopAutomation = False
            BgwRunDemandWithAutoResume.RunWorkerAsync()
        End If
    End Sub

    Private Sub AutoResumeFromSelectedAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoResumeFromSelectedAssesseeToolStripMenuItem.Click
        ' Starts the same worker as btnDemandAutoResume_Click, and likewise reads no grid
        ' selection.
        If BgwRunDemandWithAutoResume.IsBusy = False Then
            StopAutomation = False
            BgwRunDemandWithAutoResume.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Sets the stop flag, then kills every local process named "chrome", not only the automated
    ''' browser. If the running OutStandingDemand then throws, RunDemandWithAutoResume sees the flag
    ''' and leaves its loop instead of retrying. A failed Kill ends the loop silently.
    ''' </summary>
    Private Sub StopChrome_Click(sender As Object, e As EventArgs) Handles StopChrome.Click
        StopAutomation = True
        UpdateLabel("Automation Stopped Manually")
        Try
            For Each proc In System.Diagnostics.Process.GetProcessesByName("chrome")
                proc.Kill()
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Numeric codes 0, 1 and 2 for pending, completed and failed states.
    ''' </summary>
    Public Enum DemandState
        Pending = 0
        Completed = 1
        Failed = 2
    End Enum
End Class
