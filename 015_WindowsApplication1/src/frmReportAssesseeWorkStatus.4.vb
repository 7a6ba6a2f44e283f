' Filters and renumbers report grids by a search text, offers a right-click menu to hide and
' restore columns, and loads two report datasets into the spread sheets. The text of lblReport
' decides which sheet and which columns the search checks, and typing in txtChnSearch reruns the
' same search on each change. LoadPartnerList binds a joined query result straight to
' sprWorkStatus. LoadAssesseeReturnStatus instead writes cells by hand, turning ReturnFile rows
' into one column per year label. Both loaders share StrSql and GetTable, and the auto-filter
' handlers pass the filtered sheet to setFilteredRowNumber.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data
Imports FarPoint.Win
Partial Public Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form

    Private Sub PicPanSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        ' j counts matching rows from 1 so the row header of each visible row shows its position
        ' among the matches, e.g. rows "ABC Ltd", "XYZ", "ABCD" with search "abc" show rows 0 and
        ' 2 numbered 1 and 2 and hide row 1.
        Dim i As Integer, j As Short = 1
        ' A report label not listed here leaves both grids unchanged.
        Select Case lblReport.Text
            Case "ReturnStatusReport"
                ' NonEmptyRowCount bounds the loop at the last row holding data, so trailing blank
                ' rows keep their visibility.
                For i = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    ' Both sides are uppercased, so matching ignores case; an empty search text is
                    ' contained in every string, so all rows become visible and are renumbered
                    ' from 1.
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = j
                        j += 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "AuditStatusReport"
                For i = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = j
                        j += 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "AuditedReturnReport"
                For i = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = j
                        j += 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "ReturnFileRegister"
                ' This report works on sprAssesseeWorkStatus and tests columns 1, 2, 11, 15 and 16
                ' instead of columns 0 and 1.
                For i = 0 To sprAssesseeWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 2).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 11).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 15).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprAssesseeWorkStatus_Sheet1.Cells(i, 16).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprAssesseeWorkStatus_Sheet1.Rows(i).Visible = True
                        sprAssesseeWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = j
                        j += 1
                    Else
                        sprAssesseeWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
            Case "AuditReportFiledRegister"
                For i = 0 To sprWorkStatus_Sheet1.NonEmptyRowCount - 1
                    If UCase(sprWorkStatus_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprWorkStatus_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Then
                        sprWorkStatus_Sheet1.Rows(i).Visible = True
                        sprWorkStatus_Sheet1.RowHeader.Cells(i, 0).Text = j
                        j += 1
                    Else
                        sprWorkStatus_Sheet1.Rows(i).Visible = False
                    End If
                Next
        End Select
    End Sub
    Private Sub txtChnSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChnSearch.TextChanged
        ' The search handler ignores sender and e, so passing Nothing is enough to rerun it on
        ' every keystroke.
        Call PicPanSearch_Click(Nothing, Nothing)
    End Sub

    Private Sub sprAssesseeWorkStatus_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprAssesseeWorkStatus.AutoFilteredColumn
        ' Passes the sheet whose auto filter just changed, so the row numbering follows the rows
        ' the filter left.
        setFilteredRowNumber(sprAssesseeWorkStatus_Sheet1)
    End Sub
    Private Sub sprWorkStatus_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprWorkStatus.AutoFilteredColumn
        setFilteredRowNumber(sprWorkStatus_Sheet1)
    End Sub

    ''' <summary>
    ''' Being Async Sub, the call returns at the Await; the one-second delay resumes on the form's
    ''' context, so the grid is bound on the UI thread afterwards.
    ''' </summary>
    Private Async Sub LoadPartnerList()
        Dim dt As DataTable
        Try
            Await Task.Delay(1000)
            ' Lists each firm with its partners for the year in cboAY; the combo text is escaped
            ' with MySqlHelper.EscapeString before being joined into the SQL.
            StrSql = "select A.AssesseeName as FirmName,A.PAN,B.PartnerName,B.PartnerPAN  from AssesseeInfo  A join BussPartner B ON A.AssesseeNo=B.AssesseeNo and B.ay='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Me.cboAY.Text) & "' order by A.AssesseeName"
            dt = GetTable(StrSql)
            ' With automatic headings the column aliases, such as FirmName, become the column
            ' headers, and columns are sized to their data.
            sprWorkStatus_Sheet1.DataAutoHeadings = True
            sprWorkStatus_Sheet1.DataAutoSizeColumns = True
            sprWorkStatus_Sheet1.DataSource = dt
        Catch ex As Exception
            ' An Async Sub has no caller to receive an exception, so errors are logged and
            ' reported here.
            Call ClsError.LogException("frmReportAssesseeWorkStatus - LoadPartnerList()", ex)
            Call ClsError.ReportException(ex)
        End Try
    End Sub
    Private Sub HideColumnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideColumnToolStripMenuItem.Click
        ' Hides whichever column holds the active cell; DisplayAllHiddenColToolStripMenuItem_Click
        ' brings it back.
        sprWorkStatus_Sheet1.Columns(sprWorkStatus_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub DisplayAllHiddenColToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayAllHiddenColToolStripMenuItem.Click
        Dim i As Integer
        ' Makes every column visible, including any hidden earlier by this menu.
        For i = 0 To sprWorkStatus_Sheet1.ColumnCount - 1
            sprWorkStatus_Sheet1.Columns(i).Visible = True
        Next
    End Sub

    Private Sub sprWorkStatus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprWorkStatus.MouseDown

        ' The menu opens only for the right button, at the click point relative to sprWorkStatus.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(sprWorkStatus, e.X, e.Y)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

    End Sub

    Private Sub pnlStatus_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlStatus.Paint

    End Sub

    ''' <summary>
    ''' Reads all ReturnFile rows once and the assessee list sorted by name, then fills
    ''' sprWorkStatus row by row, looking up each assessee's returns in memory.
    ''' </summary>
    Private Async Sub LoadAssesseeReturnStatus()
        Dim dtReturnStatus As DataTable
        Dim dtAssessee As DataTable
        Try
            Await Task.Delay(1000)
            StrSql = "Select * from ReturnFile order by AssesseeNo"
            dtReturnStatus = GetTable(StrSql)
            StrSql = "Select AssesseeNo,AssesseeName,PAN,Assessee_Group,Assessee_SubGroup,PAMobileNo,HideStatus From AssesseeInfo order by AssesseeName"
            dtAssessee = GetTable(StrSql)
            ' Columns 0 to 4 hold assessee details and columns 5 to 13 one year label each, newest
            ' first; the mobile number column is kept out of auto filtering.
            sprWorkStatus_Sheet1.Columns(3).Label = "Sub Group"
            sprWorkStatus_Sheet1.Columns(3).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(4).Label = "Mobile No"
            sprWorkStatus_Sheet1.Columns(4).AllowAutoFilter = False
            sprWorkStatus_Sheet1.Columns(5).Label = "2026-27"
            sprWorkStatus_Sheet1.Columns(5).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(5).Visible = True
            sprWorkStatus_Sheet1.Columns(6).Label = "2025-26"
            sprWorkStatus_Sheet1.Columns(6).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(6).Visible = True
            sprWorkStatus_Sheet1.Columns(7).Label = "2024-25"
            sprWorkStatus_Sheet1.Columns(7).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(7).Visible = True
            sprWorkStatus_Sheet1.Columns(8).Label = "2023-24"
            sprWorkStatus_Sheet1.Columns(8).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(8).Visible = True
            sprWorkStatus_Sheet1.Columns(9).Label = "2022-23"
            sprWorkStatus_Sheet1.Columns(9).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(9).Visible = True
            sprWorkStatus_Sheet1.Columns(10).Label = "2021-22"
            sprWorkStatus_Sheet1.Columns(10).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(10).Visible = True
            sprWorkStatus_Sheet1.Columns(11).Label = "2020-21"
            sprWorkStatus_Sheet1.Columns(11).Visible = True
            sprWorkStatus_Sheet1.Columns(11).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(12).Label = "2019-20"
            sprWorkStatus_Sheet1.Columns(12).Visible = True
            sprWorkStatus_Sheet1.Columns(12).AllowAutoFilter = True
            sprWorkStatus_Sheet1.Columns(13).Label = "2018-19"
            sprWorkStatus_Sheet1.Columns(13).Visible = True
            sprWorkStatus_Sheet1.Columns(13).AllowAutoFilter = True

            ' i walks dtAssessee while j counts rows actually written, since hidden assessees are
            ' skipped and leave no gap in the sheet.
            Dim i As Integer, j As Integer = 0
            If dtAssessee.Rows.Count > 0 Then
                lblMsg.Visible = True
                For i = 0 To dtAssessee.Rows.Count - 1
                    ' Val turns an empty or non-numeric HideStatus into 0, so only a value of 1
                    ' hides the assessee.
                    If Val(dtAssessee.Rows(i)("HideStatus").ToString) <> 1 Then
                        ' The sheet grows one row at a time when j reaches RowCount; rows it
                        ' already has are written over.
                        If j >= sprWorkStatus_Sheet1.RowCount Then
                            sprWorkStatus_Sheet1.RowCount += 1
                        End If
                        sprWorkStatus_Sheet1.Cells(j, 0).Text = dtAssessee.Rows(i)("AssesseeName").ToString
                        sprWorkStatus_Sheet1.Cells(j, 1).Text = dtAssessee.Rows(i)("PAN").ToString
                        sprWorkStatus_Sheet1.Cells(j, 2).Text = dtAssessee.Rows(i)("Assessee_Group").ToString
                        sprWorkStatus_Sheet1.Cells(j, 3).Text = dtAssessee.Rows(i)("Assessee_SubGroup").ToString
                        sprWorkStatus_Sheet1.Cells(j, 4).Text = dtAssessee.Rows(i)("PAMobileNo").ToString
                        ' The filter compares AssesseeNo as a number, e.g. "AssesseeNo=5". Each
                        ' matching row goes to the column for its AY, e.g. AY 2025-26 "Filed"
                        ' lands in column 6 and AY 2019-20 "Pending" in column 12. An AY outside
                        ' these nine labels is ignored, and a later row with the same AY
                        ' overwrites the earlier text.
                        For Each dr As DataRow In dtReturnStatus.Select("AssesseeNo=" & dtAssessee.Rows(i)("AssesseeNo").ToString & "")
                            If dr("AY").ToString = "2026-27" Then
                                sprWorkStatus_Sheet1.Cells(j, 5).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2025-26" Then
                                sprWorkStatus_Sheet1.Cells(j, 6).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2024-25" Then
                                sprWorkStatus_Sheet1.Cells(j, 7).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2023-24" Then
                                sprWorkStatus_Sheet1.Cells(j, 8).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2022-23" Then
                                sprWorkStatus_Sheet1.Cells(j, 9).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2021-22" Then
                                sprWorkStatus_Sheet1.Cells(j, 10).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2020-21" Then
                                sprWorkStatus_Sheet1.Cells(j, 11).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2019-20" Then
                                sprWorkStatus_Sheet1.Cells(j, 12).Text = dr("WorkStatus").ToString
                            ElseIf dr("AY").ToString = "2018-19" Then
                                sprWorkStatus_Sheet1.Cells(j, 13).Text = dr("WorkStatus").ToString
                            End If
                        Next
                        j += 1
                    End If
                    ' DoEvents lets the form repaint during a long loop, so lblMsg shows the
                    ' running count of rows written.
                    System.Windows.Forms.Application.DoEvents()
                    lblMsg.Text = "Total Records " & j.ToString
                Next
            End If
            ' Alternating row colours are applied once, after all rows exist.
            SetSpreadAlternatingRowColor(sprWorkStatus_Sheet1)
        Catch ex As Exception
            Call ClsError.LogException("frmReportAssesseeWorkStatus - LoadAssesseeReturnStatus()", ex)
            Call ClsError.ReportException(ex)
        End Try
    End Sub
End Class
