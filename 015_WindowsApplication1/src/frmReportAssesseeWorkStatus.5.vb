' Fills two spreadsheet grids with assessee work-status registers for the assessment year selected
' in cboAY: the return-filing register on sprAssesseeWorkStatus, and audit-report registers on
' sprWorkStatus. Each loader is an Async Sub that waits one second and then builds SQL text with
' the year passed through EscapeSqlText. It puts the query in StrSql, fetches a DataTable through
' GetTable and writes spreadsheet cells row by row. While filling, it pumps messages and shows a
' running count in lblMsg. Any exception is logged and then reported through ClsError.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO.File
Imports System.Data.SqlClient
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support.UI
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports Font = iTextSharp.text.Font
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf


Partial Public Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value fit between single quotes in the SQL strings below. Nothing becomes an empty
    ''' string, each backslash is doubled and each single quote is doubled, so it's becomes it''s.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds one grid row per visible assessee, with identity data in columns 0-8, return details
    ''' in columns 9-20 and pending-work details in columns 21-25. Column 0 holds the numeric
    ''' AssesseeNo, which the loop reads back as its lookup key.
    ''' </summary>
    Private Async Sub LoadReturnFileRegister()
        sprAssesseeWorkStatus_Sheet1.Columns(10).Visible = False
        ' This is a string comparison done character by character, so "2022-23" shows the tax
        ' regime column and "2020-21" does not.
        If cboAY.Text >= "2021-22" Then
            sprAssesseeWorkStatus_Sheet1.Columns(10).Visible = True
        End If
        Try
            ' Awaiting hands control back to the message loop for one second; the rest of the
            ' method then resumes on the UI thread, where touching the grid is allowed.
            Await Task.Delay(1000)
            sprAssesseeWorkStatus_Sheet1.RowCount = 0

            StrSql = "Select AssesseeNo,TaxRegimeApp,AY from NewTaxRegimeInc Where AY = '" & EscapeSqlText(cboAY.Text) & "' order by AssesseeNo "
            Dim TblNewTaxRegime As DataTable = GetTable(StrSql)

            ' UNION combines returns from both tables for the year and drops rows that are
            ' identical in every selected column.
            StrSql = "SELECT ri.AssesseeNo,ri.Type,ri.FilledOn,ri.AckNo,ri.Status,ri.WithinDueDate,ri.ITR FROM ReturnInfo ri WHERE ri.AY = '" & EscapeSqlText(cboAY.Text) & "' UNION SELECT ri25.AssesseeNo,ri25.Type,ri25.FilledOn,ri25.AckNo,ri25.Status,ri25.WithinDueDate,ri25.ITR FROM ReturnInfo25 ri25 WHERE ri25.AY = '" & EscapeSqlText(cboAY.Text) & "' "
            Dim AllReturnInfo As DataTable = GetTable(StrSql)

            ' The left join keeps assessees that have no pending-details row, whose B columns then
            ' read as empty text. An assessee with several matching B rows comes back once per
            ' row.
            StrSql = "Select A.AssesseeNo,A.AssesseeName,A.PAN,A.Assessee_Group,A.PATown,A.PAMobileNo,A.File_No,A.Status,A.AadharNo,A.AadharLinkStatus,A.HideStatus,B.* FROM AssesseeInfo As  A Left Outer Join ReturnInfoPendingDetails As B ON A.AssesseeNo=B.AssesseeNo and B.AY='" & EscapeSqlText(cboAY.Text) & "' order by A.AssesseeName"
            Dim GetAssesseeITRStatus As DataTable = GetTable(StrSql)

            Dim i As Int16 = 0
            Dim FirstLoop As Boolean = True

            If GetAssesseeITRStatus.Rows.Count > 0 Then
                lblMsg.Visible = True
                ' Starts with ten spare rows, and the check inside the loop adds more when the
                ' writing position nears the end.
                sprAssesseeWorkStatus_Sheet1.RowCount = GetAssesseeITRStatus.Rows.Count + 10
                For aa As Int16 = 0 To GetAssesseeITRStatus.Rows.Count - 1
                    ' Rows whose HideStatus is 1 are skipped, and i does not advance for them. An
                    ' empty HideStatus gives Val 0, so that assessee is shown.
                    If Val(GetAssesseeITRStatus.Rows(aa)("HideStatus").ToString) <> 1 Then
                        If i >= sprAssesseeWorkStatus_Sheet1.Rows.Count - 1 Then sprAssesseeWorkStatus_Sheet1.Rows.Count += 1
                        FirstLoop = True
                        ' i counts rows already written, so only the row just written is compared.
                        ' Repeated rows for one assessee from the left join are adjacent when they
                        ' share a name, and only the first of them is kept.
                        If aa > 0 And i > 0 Then
                            If Val(sprAssesseeWorkStatus_Sheet1.Cells(i - 1, 0).Value) = Val(GetAssesseeITRStatus.Rows(aa)("AssesseeNo").ToString) Then
                                FirstLoop = False
                            End If
                        End If
                        If FirstLoop = True Then
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 0).Value = Val(GetAssesseeITRStatus.Rows(aa)("AssesseeNo").ToString)
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 1).Text = (GetAssesseeITRStatus.Rows(aa)("AssesseeName").ToString)
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 2).Text = GetAssesseeITRStatus.Rows(aa)("PAN").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 3).Text = GetAssesseeITRStatus.Rows(aa)("Assessee_Group").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 4).Text = GetAssesseeITRStatus.Rows(aa)("Status").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 5).Text = GetAssesseeITRStatus.Rows(aa)("AadharNo").ToString
                            If GetAssesseeITRStatus.Rows(aa)("AadharLinkStatus").ToString = "True" Then
                                sprAssesseeWorkStatus_Sheet1.Cells(i, 5).BackColor = Color.GreenYellow
                            End If
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 6).Text = GetAssesseeITRStatus.Rows(aa)("PATown").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 7).Text = GetAssesseeITRStatus.Rows(aa)("PAMobileNo").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 8).Text = GetAssesseeITRStatus.Rows(aa)("File_No").ToString

                            ' These come from the ReturnInfoPendingDetails columns, which are
                            ' empty for assessees without such a row.
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 21).Text = GetAssesseeITRStatus.Rows(aa)("ITRVStatus").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 22).Text = GetAssesseeITRStatus.Rows(aa)("SendingDate").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 23).Text = GetAssesseeITRStatus.Rows(aa)("WhetherYesNo").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 24).Text = GetAssesseeITRStatus.Rows(aa)("ReceivedDate").ToString
                            sprAssesseeWorkStatus_Sheet1.Cells(i, 25).Text = GetAssesseeITRStatus.Rows(aa)("BillRaised").ToString

                            ' Filters the combined return rows down to this assessee by the number
                            ' just stored in column 0.
                            For Each objRow As DataRow In AllReturnInfo.Select("AssesseeNo=" & Val(sprAssesseeWorkStatus_Sheet1.Cells(i, 0).Value).ToString & "")
                                ' The tests run in this order, so a Type containing both ORIGINAL
                                ' and REVISED fills only the original columns. Status in column 16
                                ' ends up holding whichever original or revised row comes last.
                                If UCase(objRow("Type").ToString).Contains("ORIGINAL") Then
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 11).Text = objRow("FilledOn").ToString
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 12).Text = objRow("AckNo").ToString
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 16).Text = objRow("Status").ToString
                                ElseIf UCase(objRow("Type").ToString).Contains("UPDATED RETURN") Then
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 18).Text = "Updated Return"
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 19).Text = objRow("FilledOn").ToString
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 20).Text = objRow("AckNo").ToString
                                ElseIf UCase(objRow("Type").ToString).Contains("REVISED") Then
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 14).Text = objRow("FilledOn").ToString
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 15).Text = objRow("AckNo").ToString
                                    sprAssesseeWorkStatus_Sheet1.Cells(i, 16).Text = objRow("Status").ToString
                                End If
                                ' These two cells are overwritten by every return row, so the last
                                ' matching row sets them. For example, with an original row
                                ' followed by a revised row, the revised row's ITR stays.
                                sprAssesseeWorkStatus_Sheet1.Cells(i, 17).Text = objRow("WithinDueDate").ToString
                                sprAssesseeWorkStatus_Sheet1.Cells(i, 9).Text = objRow("ITR").ToString
                            Next

                            If cboAY.Text >= "2021-22" Then
                                For Each objrowsTR As DataRow In TblNewTaxRegime.Rows
                                    ' Every row of the year's regime table is scanned for each
                                    ' assessee. Only the value NewRegime marks the cell; a
                                    ' matching row with any other value leaves it blank.
                                    If sprAssesseeWorkStatus_Sheet1.Cells(i, 0).Value = Val(objrowsTR("AssesseeNo").ToString) Then
                                        If objrowsTR("TaxRegimeApp").ToString = "NewRegime" Then
                                            sprAssesseeWorkStatus_Sheet1.Cells(i, 10).Text = "New Tax Regime"
                                        End If

                                    End If
                                Next
                            End If

                            ' Advances only when a row was actually written, so hidden and
                            ' repeated assessees leave no gaps.
                            i = i + 1
                        End If
                    End If

                    ' Lets the form repaint and show the count while the loop keeps the UI thread
                    ' busy.
                    Application.DoEvents()
                    lblMsg.Text = "Total Records " & CStr(i + 1).ToString
                Next
            End If
            ' Column 0 is hidden only after the loop, because the loop reads it back for the
            ' repeat check and the return lookup.
            sprAssesseeWorkStatus_Sheet1.Columns(0).Visible = False
        Catch ex As Exception
            ClsError.LogException("frmReportAssesseeWorkStatus - LoadReturnFileRegister()", ex)
            ClsError.ReportException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Lists assessees with an audit report for the year, then appends those marked Report Filed in
    ''' AuditReportFiled that had no row in the first list.
    ''' </summary>
    Private Async Sub LoadAuditReportFiledRegister()

        Try
            Await Task.Delay(1000)

            ' Blanks every existing cell but keeps the row count, so rows from a longer earlier
            ' load remain as empty rows.
            sprWorkStatus_Sheet1.ClearRange(0, 0, sprWorkStatus_Sheet1.RowCount, sprWorkStatus_Sheet1.ColumnCount, False)
            ' The AY in the WHERE clause is unqualified, so the database resolves it against
            ' whichever joined table has that column.
            StrSql = "Select A.AssesseeNo,A.AssesseeName,A.PAN,A.Status as PANStatus,A.Assessee_Group,A.File_No,B.FilledBy,B.FilledOn,B.Form,B.AckNo,B.status FROM AssesseeInfo A Inner Join AuditReportInfo B ON A.AssesseeNo=B.AssesseeNo Where AY='" & EscapeSqlText(cboAY.Text) & "' order by A.AssesseeName"
            Dim TblAvailableReturn As DataTable = GetTable(StrSql)

            Dim avlitrlist As String = ""
            Dim j As Integer = 0
            If TblAvailableReturn.Rows.Count > 0 Then
                lblMsg.Visible = True
                ' When the loop ends, j equals the row count. For example, three audit rows leave
                ' j at 3, so the second block starts writing at row 3, straight after them.
                For j = 0 To TblAvailableReturn.Rows.Count - 1
                    If j >= sprWorkStatus_Sheet1.Rows.Count - 1 Then sprWorkStatus_Sheet1.Rows.Count += 1
                    sprWorkStatus_Sheet1.Cells(j, 0).Text = TblAvailableReturn.Rows(j)("AssesseeName").ToString
                    sprWorkStatus_Sheet1.Cells(j, 1).Text = TblAvailableReturn.Rows(j)("PAN").ToString
                    sprWorkStatus_Sheet1.Cells(j, 2).Text = TblAvailableReturn.Rows(j)("Assessee_Group").ToString
                    sprWorkStatus_Sheet1.Cells(j, 3).Text = TblAvailableReturn.Rows(j)("PANStatus").ToString
                    sprWorkStatus_Sheet1.Cells(j, 4).Text = TblAvailableReturn.Rows(j)("Form").ToString
                    sprWorkStatus_Sheet1.Cells(j, 5).Text = TblAvailableReturn.Rows(j)("FilledBy").ToString
                    sprWorkStatus_Sheet1.Cells(j, 6).Text = TblAvailableReturn.Rows(j)("FilledOn").ToString
                    sprWorkStatus_Sheet1.Cells(j, 7).Text = TblAvailableReturn.Rows(j)("AckNo").ToString()
                    sprWorkStatus_Sheet1.Cells(j, 8).Text = TblAvailableReturn.Rows(j)("status").ToString
                    sprWorkStatus_Sheet1.Cells(j, 9).Text = TblAvailableReturn.Rows(j)("File_No").ToString

                    ' Builds a comma-separated list of AssesseeNo values, such as 12,15,40, that
                    ' is put unquoted into the NOT IN clause below.
                    If avlitrlist = "" Then
                        avlitrlist = TblAvailableReturn.Rows(j)("AssesseeNo").ToString
                    Else
                        avlitrlist = avlitrlist & "," & TblAvailableReturn.Rows(j)("AssesseeNo").ToString
                    End If
                    Application.DoEvents()
                    lblMsg.Text = "Total Records " & CStr(j + 1).ToString
                Next
            End If

            If avlitrlist <> "" Then
                ' This query filters on strAY, not on cboAY.Text. It runs only when the first
                ' query returned rows, so an empty first list means no Report Filed rows are
                ' added.
                StrSql = "select AssesseeName,PAN,Assessee_Group,Status,File_No from AssesseeInfo where AssesseeNo in( select Assesseeno from AuditReportFiled where AY='" & EscapeSqlText(strAY) & "' and AuditStatus='Report Filed' and AssesseeNo not in (" & avlitrlist & "))"
                TblAvailableReturn = New DataTable
                TblAvailableReturn = GetTable(StrSql)
                If TblAvailableReturn.Rows.Count > 0 Then
                    lblMsg.Visible = True
                    For i As Int16 = 0 To TblAvailableReturn.Rows.Count - 1
                        ' These rows fill only the name, PAN, group, status and file-number
                        ' columns; columns 4 to 8 stay blank.
                        If j >= sprWorkStatus_Sheet1.Rows.Count - 1 Then sprWorkStatus_Sheet1.Rows.Count += 1
                        sprWorkStatus_Sheet1.Cells(j, 0).Text = TblAvailableReturn.Rows(i)("AssesseeName").ToString
                        sprWorkStatus_Sheet1.Cells(j, 1).Text = TblAvailableReturn.Rows(i)("PAN").ToString
                        sprWorkStatus_Sheet1.Cells(j, 2).Text = TblAvailableReturn.Rows(i)("Assessee_Group").ToString
                        sprWorkStatus_Sheet1.Cells(j, 3).Text = TblAvailableReturn.Rows(i)("Status").ToString
                        sprWorkStatus_Sheet1.Cells(j, 9).Text = TblAvailableReturn.Rows(i)("File_No").ToString
                        j = j + 1
                        Application.DoEvents()
                        lblMsg.Text = "Total Records " & CStr(j + 1).ToString
                    Next
                End If

            End If

            ' Colours alternate rows only after both blocks have written their rows, so every
            ' filled row gets the colouring.
            BriteRexMain.SetSpreadAlternatingRowColor(Me.sprWorkStatus_Sheet1)

        Catch ex As Exception
            ClsError.LogException("frmReportAssesseeWorkStatus - LoadAuditReportFiledRegister()", ex)
            ClsError.ReportException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Writes name, PAN, group and audit status from row 0, and grows the grid one row at a time
    ''' when the results outnumber its rows.
    ''' </summary>
    Private Async Sub LoadAssesseeAuditStatus()


        Try
            Await Task.Delay(1000)

            ' The inner join lists only assessees with an AuditReportFiled row for the selected
            ' year.
            StrSql = "Select A.AssesseeName,A.PAN,A.Assessee_Group,B.AuditStatus from AssesseeInfo A Inner Join AuditReportFiled B ON A.AssesseeNo=B.AssesseeNo Where B.AY='" & EscapeSqlText(cboAY.Text) & "'"
            Dim tblTDS2 As DataTable = GetTable(StrSql)

            If tblTDS2.Rows.Count > 0 Then
                lblMsg.Visible = True
                For j As Integer = 0 To tblTDS2.Rows.Count - 1
                    ' The grid is not cleared first. Rows past the result count, and columns after
                    ' column 3, keep whatever they already held.
                    If j >= sprWorkStatus_Sheet1.RowCount Then sprWorkStatus_Sheet1.RowCount += 1
                    sprWorkStatus_Sheet1.Cells(j, 0).Text = tblTDS2.Rows(j)("AssesseeName").ToString
                    sprWorkStatus_Sheet1.Cells(j, 1).Text = tblTDS2.Rows(j)("PAN").ToString
                    sprWorkStatus_Sheet1.Cells(j, 2).Text = tblTDS2.Rows(j)("Assessee_Group").ToString
                    sprWorkStatus_Sheet1.Cells(j, 3).Text = tblTDS2.Rows(j)("AuditStatus").ToString

                    Application.DoEvents()
                    lblMsg.Text = "Total Records " & CStr(j + 1).ToString
                Next
            End If

            BriteRexMain.SetSpreadAlternatingRowColor(Me.sprWorkStatus_Sheet1)

        Catch ex As Exception
            ClsError.LogException("frmReportAssesseeWorkStatus - LoadAssesseeAuditStatus()", ex)
            ClsError.ReportException(ex)
        End Try

    End Sub

End Class
