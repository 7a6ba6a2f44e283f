' Builds one of several assessee work-status reports on a form with two spreadsheet grids, using
' the report key held in lblReport.Text. Choosing an assessment year in cboAY clears the grids,
' sets the titles and column layout for that key, and calls the matching loader. All but one
' report use sprWorkStatus inside pnlWorkStatus; "ReturnFileRegister" uses sprAssesseeWorkStatus
' inside pnlAssesseeWorkStatus. Export, print and preview check which panel is visible to decide
' which grid to use. The return register can also be filtered by a filing date range, saved back
' to ReturnInfoPendingDetails, or opened on the ITR status web page.
Imports FarPoint.Win.Spread
Imports System.Web.UI.WebControls
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Windows
Imports OpenQA.Selenium
Imports OpenQA.Selenium.IE


Partial Public Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every year change. Setting RowCount to 0 and then 100 drops all old rows of the
    ''' assessee grid and leaves 100 empty ones, and ClearRange with dataOnly False wipes both
    ''' values and formatting across the whole work-status sheet, so no data from the previous year
    ''' or report is left behind.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAY.SelectedIndexChanged
        sprAssesseeWorkStatus_Sheet1.RowCount = 0
        sprAssesseeWorkStatus_Sheet1.RowCount = 100

        sprWorkStatus_Sheet1.ClearRange(0, 0, sprWorkStatus_Sheet1.RowCount, sprWorkStatus_Sheet1.ColumnCount, False)

        ' The report key is an exact, case-sensitive string match. A key with no Case here leaves
        ' both grids empty and loads nothing.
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
                ' Columns 5 and above are hidden before the loader runs, so only the first five
                ' columns (0 to 4) of this report are shown.
                For i = 5 To sprWorkStatus_Sheet1.ColumnCount - 1
                    sprWorkStatus_Sheet1.SetColumnVisible(i, False)
                Next

                LoadAssesseeReturnStatus()
            Case "AuditStatusReport"
                Label1.Text = "Assessee Report based on Audit Status assigned in Assessee Index for A.Y. " & cboAY.Text
                LoadAssesseeAuditStatus()
                ' Here the columns are hidden after loading, so only columns 0 to 3 stay visible.
                ' Column 3 is then relabelled to hold the audit status.
                For i = 4 To sprWorkStatus_Sheet1.ColumnCount - 1
                    sprWorkStatus_Sheet1.SetColumnVisible(i, False)
                Next
                sprWorkStatus_Sheet1.Columns(3).Label = "Audit Status"
                pnlWorkStatus.Visible = True
            Case "AuditedReturnReport"
                Label1.Text = "Data loaded from Income Heads 'Business / Profession' if books of a/c 'Audited' selected."
                LoadAuditedReturnFileReport()
                pnlWorkStatus.Visible = True
            Case "MaintainedAcReport"
                Label1.Text = "Data loaded from Income Heads 'Business / Profession' if books of a/c 'Maintained' selected."
                LoadBooksOfAcMaintainedReport()
                pnlWorkStatus.Visible = True
            ' Only this report turns on the date filter controls and the save button, and only
            ' this one fills the assessee grid and shows its panel.
            Case "ReturnFileRegister"
                Label1.Text = "Return File Details Report for A.Y. " & cboAY.Text.ToString
                btnSaveReturnInfo.Visible = True
                btnSummary.Visible = False
                lblDateFrom.Visible = True
                mskFrom.Visible = True
                mskTo.Visible = True
                lblDateTo.Visible = True
                btnOK.Visible = True
                Me.Text = "TaxPro IT - Return File Details  for AY " & cboAY.Text
                ' One wrapping multi-line text cell type is shared by columns 9, 11, 13 and 14.
                ' Freezing three columns keeps columns 0 to 2 in view while scrolling. The
                ' double-click handler reads column 2 and is triggered by column 1, which is shown
                ' in blue.
                Dim txt As New CellType.TextCellType()
                txt.WordWrap = True
                txt.Multiline = True
                sprAssesseeWorkStatus_Sheet1.FrozenColumnCount = 3
                sprAssesseeWorkStatus_Sheet1.Columns(1).ForeColor = Drawing.Color.Blue
                sprAssesseeWorkStatus_Sheet1.Columns(9).CellType = txt
                sprAssesseeWorkStatus_Sheet1.Columns(9).AllowAutoFilter = True
                sprAssesseeWorkStatus_Sheet1.Columns(9).Width = 100
                sprAssesseeWorkStatus_Sheet1.Columns(11).CellType = txt
                sprAssesseeWorkStatus_Sheet1.Columns(13).CellType = txt
                sprAssesseeWorkStatus_Sheet1.Columns(13).Width = 100
                sprAssesseeWorkStatus_Sheet1.Columns(14).CellType = txt
                LoadReturnFileRegister()
                pnlAssesseeWorkStatus.Visible = True
            Case "AuditReportFiledRegister"
                Label1.Text = "Audit Report File Details for A.Y. " & cboAY.Text
                Me.Text = "TaxPro IT - Audit Report File Details for A.Y. " & cboAY.Text
                Dim txt As New CellType.TextCellType()
                txt.WordWrap = True
                txt.Multiline = True

                ' The headers and widths of columns 4 to 9 are set after the loader runs, so they
                ' take the place of any labels the loader gave those columns.
                LoadAuditReportFiledRegister()
                sprWorkStatus_Sheet1.Columns(4).Width = 100
                sprWorkStatus_Sheet1.Columns(5).Label = "Filed By"
                sprWorkStatus_Sheet1.Columns(5).Width = 70
                sprWorkStatus_Sheet1.Columns(6).Label = "Filed On"
                sprWorkStatus_Sheet1.Columns(6).Width = 80
                sprWorkStatus_Sheet1.Columns(7).Label = "Ack No"
                sprWorkStatus_Sheet1.Columns(7).Width = 120
                sprWorkStatus_Sheet1.Columns(8).Label = "Return Status"
                sprWorkStatus_Sheet1.Columns(8).Width = 200
                sprWorkStatus_Sheet1.Columns(8).CellType = txt
                sprWorkStatus_Sheet1.Columns(7).CellType = txt
                sprWorkStatus_Sheet1.Columns(9).Label = "File No"
                btnSummary.Visible = False
                pnlWorkStatus.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Each report key gets its own suggested file name, and any other key starts with an empty
    ''' name. FilterIndex 2 preselects the "All files" filter.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim dlg As New SaveFileDialog()
        dlg.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        dlg.FilterIndex = 2
        dlg.RestoreDirectory = True
        If lblReport.Text = "ReturnStatusReport" Then
            dlg.FileName = "Return Status Report " & cboAY.Text
        ElseIf lblReport.Text = "AuditStatusReport" Then
            dlg.FileName = "Audit Status Report " & cboAY.Text
        ElseIf lblReport.Text = "AuditedReturnReport" Then
            dlg.FileName = "Audited Return Report " & cboAY.Text
        ElseIf lblReport.Text = "ReturnFileRegister" Then
            dlg.FileName = "Return File Register " & cboAY.Text
        ElseIf lblReport.Text = "AuditReportFiledRegister" Then
            dlg.FileName = "Audit Report File Register " & cboAY.Text
        End If

        ' ".xls" is always added to the chosen path, so a typed "report.xls" is saved as
        ' "report.xls.xls". The assessee grid is written as HTML under an .xls name, while the
        ' work-status grid is saved in Excel format with its custom row and column headers.
        If dlg.ShowDialog() = DialogResult.OK Then
            If pnlAssesseeWorkStatus.Visible = True Then
                sprAssesseeWorkStatus_Sheet1.SaveHtml(dlg.FileName & ".xls")
            Else
                sprWorkStatus.SaveExcel(dlg.FileName & ".xls", IncludeHeaders.BothCustomOnly)
            End If
            ShowMessage("File Exported Successfully")
        End If
    End Sub

    ''' <summary>
    ''' Preview and Print both send whichever grid is visible to the shared PrintSpr helper, with
    ''' the same arguments.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If pnlAssesseeWorkStatus.Visible = True Then
            PrintSpr(sprAssesseeWorkStatus, "", "TaxPro IT")
        Else
            PrintSpr(sprWorkStatus, "", "TaxPro IT")
        End If
    End Sub

    ''' <summary>
    ''' After this form closes, the default frmReport instance is raised and shown.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    ''' <summary>
    ''' Shows the summary group box. Counts are only recalculated for the two status reports. For
    ''' any other report, the summary grid keeps whatever it already holds.
    ''' </summary>
    Private Sub btnSummary_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummary.Click
        GroupBox1.Visible = True
        GroupBox1.BringToFront()
        GroupBox1.Size = New System.Drawing.Point(320, 336)
        GroupBox1.Location = New System.Drawing.Point(144, 3)
        If lblReport.Text = "ReturnStatusReport" Or lblReport.Text = "AuditStatusReport" Then
            LoadAuditStatusReport()
        End If
    End Sub
    ''' <summary>
    ''' Counts the rows of the work-status grid by status text and writes each count into a fixed
    ''' row of column 1 of the summary grid.
    ''' </summary>
    Private Sub LoadAuditStatusReport()
        Dim intOthers, intReturnNotFiled, intEReturnFiled, intReturnFiled, intShiftingToOther, intReturnToBeRevised, intInformationAwaited, intAssesseeDied, intNotInterested, intChangesRequired, intToBeChecked, intFinalised As Integer
        Dim shCol As Int16 = 4
        Dim shLoop As Int16

        ' Finds the column whose header text equals the selected year. If no header matches,
        ' column 4 is used.
        For shLoop = 0 To sprWorkStatus_Sheet1.ColumnCount - 1
            If sprWorkStatus_Sheet1.Columns(shLoop).Label = cboAY.Text Then
                shCol = shLoop
                Exit For
            End If
        Next

        ' The count covers rows 0 to NonEmptyRowCount - 1, hidden rows included. After each
        ' increment the cell is rewritten, so it ends up holding the total. For example, three
        ' "Finalised" rows leave "3" in summary row 1. A status with no matching rows never writes
        ' its cell, so that cell keeps any earlier text.
        For i = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
            If sprWorkStatus_Sheet1.Cells(i, shCol).Text = "To be checked" Then
                intToBeChecked = intToBeChecked + 1
                sprSummaryReport_Sheet1.Cells(0, 1).Text = intToBeChecked

            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Finalised" Then
                intFinalised = intFinalised + 1
                sprSummaryReport_Sheet1.Cells(1, 1).Text = intFinalised


            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Changes Required" Then
                intChangesRequired = intChangesRequired + 1
                sprSummaryReport_Sheet1.Cells(3, 1).Text = intChangesRequired


            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Information awaited" Then
                intInformationAwaited = intInformationAwaited + 1
                sprSummaryReport_Sheet1.Cells(2, 1).Text = intInformationAwaited
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "To be Revised" Then
                intReturnToBeRevised = intReturnToBeRevised + 1
                sprSummaryReport_Sheet1.Cells(4, 1).Text = intReturnToBeRevised
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Return Filed" Then
                intReturnFiled = intReturnFiled + 1
                sprSummaryReport_Sheet1.Cells(5, 1).Text = intReturnFiled
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "e-Return Filed" Then
                intEReturnFiled = intEReturnFiled + 1
                sprSummaryReport_Sheet1.Cells(6, 1).Text = intEReturnFiled
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Not Filed" Then
                intReturnNotFiled = intReturnNotFiled + 1
                sprSummaryReport_Sheet1.Cells(7, 1).Text = intReturnNotFiled
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Shifted to Other" Then
                intShiftingToOther = intShiftingToOther + 1
                sprSummaryReport_Sheet1.Cells(8, 1).Text = intShiftingToOther
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Assessee Died" Then
                intAssesseeDied = intAssesseeDied + 1
                sprSummaryReport_Sheet1.Cells(9, 1).Text = intAssesseeDied
            ElseIf sprWorkStatus_Sheet1.Cells(i, shCol).Text = "Not Interested" Then
                intNotInterested = intNotInterested + 1
                sprSummaryReport_Sheet1.Cells(10, 1).Text = intNotInterested
            Else
                intOthers = intOthers + 1
                sprSummaryReport_Sheet1.Cells(11, 1).Text = intOthers
            End If
        Next

    End Sub
    
    Private Sub btnSummClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummClose.Click
        GroupBox1.Visible = False

    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If pnlAssesseeWorkStatus.Visible = True Then
            PrintSpr(sprAssesseeWorkStatus, "", "TaxPro IT")
        Else
            PrintSpr(sprWorkStatus, "", "TaxPro IT")
        End If

    End Sub

    ''' <summary>
    ''' All the hover and leave handlers below just pass the button to the shared MouseHoverEvent
    ''' and MouseLeaveEvent helpers.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSummary_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummary.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSummary_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummary.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnExport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnExport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnSummClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummClose.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnSummClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSummClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Swaps the saved pending-return details for the year as a whole set: the existing rows are
    ''' deleted first, so the select that follows returns an empty table, which is used only as the
    ''' schema for new rows.
    ''' </summary>
    Private Sub btnSaveReturnInfo_Click(sender As Object, e As EventArgs) Handles btnSaveReturnInfo.Click
        Dim dtReturnStatus As New DataTable()

        ' Single quotes in the year are doubled so the value can sit inside the SQL string
        ' literal.
        StrSql = "Delete From ReturnInfoPendingDetails where AY='" & strAY.ToString.Replace("'", "''") & "'"
        Connect.RunSql(StrSql)

        StrSql = "Select * From ReturnInfoPendingDetails where AY='" & strAY.ToString.Replace("'", "''") & "'"
        dtReturnStatus = Connect.GetTable(StrSql)

        Dim dtrReturnStatus As DataRow
        ' One record is built for each non-empty row, from the assessee number in column 0 and the
        ' tracking values in columns 21 to 25. Val turns a non-numeric assessee number into 0. The
        ' Int16 counter limits the loop to 32767 rows.
        For irow As Int16 = 0 To sprAssesseeWorkStatus_Sheet1.NonEmptyRowCount - 1
            dtrReturnStatus = dtReturnStatus.NewRow
            dtrReturnStatus("AssesseeNo") = Val(sprAssesseeWorkStatus_Sheet1.Cells(irow, 0).Value)
            dtrReturnStatus("AY") = cboAY.Text
            dtrReturnStatus("ITRVStatus") = sprAssesseeWorkStatus_Sheet1.Cells(irow, 21).Text
            dtrReturnStatus("SendingDate") = sprAssesseeWorkStatus_Sheet1.Cells(irow, 22).Text
            dtrReturnStatus("WhetherYesNo") = sprAssesseeWorkStatus_Sheet1.Cells(irow, 23).Text
            dtrReturnStatus("ReceivedDate") = sprAssesseeWorkStatus_Sheet1.Cells(irow, 24).Text
            dtrReturnStatus("BillRaised") = sprAssesseeWorkStatus_Sheet1.Cells(irow, 25).Text
            dtReturnStatus.Rows.Add(dtrReturnStatus)
        Next
        ' The filled table and its select statement are passed back to Connect.UpdateDataSet to
        ' write the new rows.
        Connect.UpdateDataSet(StrSql, dtReturnStatus)
        ShowMessage("Data Saved Successfully.")
    End Sub

    ''' <summary>
    ''' Both dates must parse, or nothing is filtered. Any runtime error goes to PROC_ERR, where it
    ''' is logged and reported before the handler exits.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        On Error GoTo PROC_ERR
        If Not IsDate(mskFrom.Text) Or Not IsDate(mskTo.Text) Then
            ShowErrorMessage("Please enter Return File From and To Date")
            Exit Sub
        Else
            ' A row stays visible only if the date in column 11 lies between From and To, with
            ' both ends included. For example, a row dated ten days after From and five days
            ' before To gives DateDiff values of -10 and 5, so it is shown. Rows whose column 11
            ' is not a date are hidden.
            For irow As Int16 = 0 To sprAssesseeWorkStatus_Sheet1.NonEmptyRowCount - 1
                If IsDate(sprAssesseeWorkStatus_Sheet1.Cells(irow, 11).Text) Then
                    If DateDiff("d", sprAssesseeWorkStatus_Sheet1.Cells(irow, 11).Text, mskFrom.Text) <= 0 And DateDiff("d", sprAssesseeWorkStatus_Sheet1.Cells(irow, 11).Text, mskTo.Text) >= 0 Then
                        sprAssesseeWorkStatus_Sheet1.Rows(irow).Visible = True
                    Else
                        sprAssesseeWorkStatus_Sheet1.Rows(irow).Visible = False
                    End If
                Else
                    sprAssesseeWorkStatus_Sheet1.Rows(irow).Visible = False
                End If
            Next
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        ClsError.LogError("frmReportAssesseeWorkStatus - btnOK_Click")
        ClsError.ReportErrors()
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' On Error Resume Next means that any failure while starting the browser or filling the fields
    ''' is skipped without a message.
    ''' </summary>
    Private Sub sprAssesseeWorkStatus_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAssesseeWorkStatus.CellDoubleClick
        On Error Resume Next
        ' This only works on the name column of the return register, and only when column 2 holds
        ' a value.
        If e.Column = 1 And lblReport.Text = "ReturnFileRegister" Then
            If sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 2).Text <> "" Then
                ' blnChrome chooses between the DriverforAutomation wrapper, which fills both
                ' fields by element id, and Internet Explorer COM automation.
                If blnChrome = True Then
                    Dim Application As New DriverforAutomation("Chrome")
                    Application.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/ITRStatusLink.html?lang=eng")
                    Application.PerformsendKeysById("ITR-Status_itrvStatusDetails_pan", sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 2).Text)
                    Application.PerformsendKeysById("ITR-Status_itrvStatusDetails_acknowledgementNumber", sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 11).Text)
                Else
                    Dim IE As Object = CreateObject("InternetExplorer.Application")
                    IE.visible = True
                    IE.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/ITRStatusLink.html?lang=eng")
                    ' ReadyState 4 means the page has finished loading. DoEvents keeps the form
                    ' responsive while it waits, so the page elements exist before they are
                    ' filled.
                    Do While IE.ReadyState <> 4
                        Application.DoEvents()
                    Loop
                    Do While IE.ReadyState <> 4
                        Application.DoEvents()
                    Loop
                    IE.Document.GetElementById("ITR-Status_itrvStatusDetails_pan").InnerText = sprAssesseeWorkStatus_Sheet1.Cells(e.Row, 2).Text
                    IE.Document.All.Item("ITR-Status_itrvStatusDetails_acknowledgementNumber").SetAttribute("selectedIndex", GetAYIndex(cboAY.Text))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggling the check box relabels columns 2 and 3 and then reloads the audited-return data.
    ''' </summary>
    Private Sub chkAuditedReturn_CheckedChanged(sender As Object, e As EventArgs) Handles chkAuditedReturn.CheckedChanged
        AddHeader()
        LoadAuditedReturnFileReport()
    End Sub
    ''' <summary>
    ''' Gives columns 2 and 3 their audited-return headers and lets the user sort on them.
    ''' </summary>
    Private Sub AddHeader()
        sprWorkStatus_Sheet1.Columns(2).Label = "Books of Account"
        sprWorkStatus_Sheet1.Columns(2).AllowAutoSort = True
        sprWorkStatus_Sheet1.Columns(3).Label = "AY"
        sprWorkStatus_Sheet1.Columns(3).AllowAutoSort = True
    End Sub

    ''' <summary>
    ''' When a column is auto-filtered, the row headers are switched to automatic numbers, shown in
    ''' row-header column 0.
    ''' </summary>
    Private Sub sprWorkStatus_AutoFilteringColumn(sender As Object, e As AutoFilteringColumnEventArgs) Handles sprWorkStatus.AutoFilteringColumn
        sprWorkStatus_Sheet1.RowHeaderAutoText = HeaderAutoText.Numbers
        sprWorkStatus_Sheet1.RowHeaderAutoTextIndex = 0
    End Sub
End Class
