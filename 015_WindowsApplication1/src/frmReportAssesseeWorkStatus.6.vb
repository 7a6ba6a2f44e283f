' Fills the work-status spreadsheet with one of three assessee reports: audited-return filers,
' assessees whose books are maintained but not audited, and assessees whose return data points to
' specific audit forms. Each loader is an Async Sub that waits one second, reuses the shared
' StrSql field for its query text, and writes its results into sprWorkStatus_Sheet1. While
' filling, each loader updates lblMsg with a running count. Year values pass through
' EscapeSqlValue before going into single-quoted SQL literals. Errors are logged and reported
' through ClsError instead of being rethrown, and callers get no completion signal to wait on.
Imports System.Threading.Tasks
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports System.Drawing.Color
Partial Public Class frmReportAssesseeWorkStatus
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns an empty string for Nothing so callers can concatenate it directly; otherwise
    ''' MySqlHelper.EscapeString escapes quote and backslash characters so the value stays inside
    ''' the quoted literal.
    ''' </summary>
    Private Function EscapeSqlValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function
    ''' <summary>
    ''' chkAuditedReturn picks the mode: unchecked lists audited assessees for the year in cboAY and
    ''' shows only name and PAN, while checked lists audited entries for every year with book type
    ''' and AY.
    ''' </summary>
    Private Async Sub LoadAuditedReturnFileReport()
        Try
            ' The delay yields to the UI thread before the grid is cleared; execution resumes on
            ' the form's thread, so the sheet and labels are touched from the UI context.
            Await Task.Delay(1000)
            sprWorkStatus_Sheet1.RowCount = 0
            Dim f As FarPoint.Win.Spread.SheetView
            If chkAuditedReturn.Checked = False Then
                Dim dt As DataTable
                ' DISTINCT on name, PAN and book type makes an assessee with several audited
                ' business lines in one AY appear once; rows whose nature is 'Income from Firm'
                ' are left out.
                StrSql = "Select DISTINCT A.AssesseeName,A.PAN,B.BookOfAccount from AssesseeInfo A " _
                & "Inner Join BusinessProfessionDetails B ON A.AssesseeNo=B.AssesseeNo Where B.AY='" & EscapeSqlValue(cboAY.Text) & "' " _
                & "and B.BusOrProfNature<>'Income from Firm' AND B.BookOfAccount='Audited'"
                dt = Connect.GetTable(StrSql)

                Dim i As Integer
                sprWorkStatus_Sheet1.RowCount = 0
                For i = 0 To dt.Rows.Count - 1
                    With sprWorkStatus_Sheet1
                        ' Because RowCount was reset to zero, i always equals RowCount here, so
                        ' exactly one row is added before writing: i=0 makes RowCount 1, and i=1
                        ' makes it 2.
                        If i >= sprWorkStatus_Sheet1.RowCount Then
                            f = sprWorkStatus_Sheet1
                            f.RowCount += 1
                        End If
                        .Cells(i, 0).Text = dt.Rows(i)("AssesseeName").ToString
                        .Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
                    End With
                Next i
                Dim s As FarPoint.Win.Spread.SheetView
                s = sprWorkStatus_Sheet1
                SetSpreadAlternatingRowColor(s)
                sprWorkStatus_Sheet1 = s
                Dim j As Integer
                ' Only name and PAN stay visible; every column from index 2 upward is hidden,
                ' including the BookOfAccount column, which this branch fetches but never writes.
                For j = 2 To sprWorkStatus_Sheet1.ColumnCount - 1
                    sprWorkStatus_Sheet1.SetColumnVisible(j, False)
                Next
            Else

                Dim dt As DataTable
                ' With no AY filter, the same assessee can appear once per year; DISTINCT only
                ' collapses identical name, PAN, book type and AY combinations.
                StrSql = "Select DISTINCT A.AssesseeName,A.PAN,B.BookOfAccount,B.AY from AssesseeInfo A " _
                & "Inner Join BusinessProfessionDetails B ON A.AssesseeNo=B.AssesseeNo Where B.BusOrProfNature<>'Income from Firm' " _
                & "AND B.BookOfAccount='Audited'"
                dt = Connect.GetTable(StrSql)
                Dim dv As New DataView(dt)
                ' ToTable copies the view's order into a new table, so grid row i matches row i of
                ' dtSorted in PAN-descending order.
                dv.Sort = " PAN DESC"
                Dim dtSorted As DataTable = dv.ToTable()
                Dim i As Integer = 0
                Dim j As Integer
                ' With no rows, the grid stays empty and lblMsg is left unchanged.
                If dtSorted.Rows.Count > 0 Then
                    lblMsg.Visible = True
                    For i = 0 To dtSorted.Rows.Count - 1
                        With sprWorkStatus_Sheet1
                            If i >= sprWorkStatus_Sheet1.RowCount Then
                                f = sprWorkStatus_Sheet1
                                f.RowCount += 1
                            End If
                            .Cells(i, 0).Text = dtSorted.Rows(i)("AssesseeName").ToString
                            .Cells(i, 1).Text = dtSorted.Rows(i)("PAN").ToString
                            .Cells(i, 2).Text = dtSorted.Rows(i)("BookOfAccount").ToString
                            .Cells(i, 3).Text = dtSorted.Rows(i)("AY").ToString
                            ' The label is rewritten on every row and ends at the total; 25 rows
                            ' leave "Total Records 25".
                            lblMsg.Text = "Total Records " & CStr(i + 1).ToString
                        End With
                    Next i
                    ' Unhides columns up to NonEmptyColumnCount, undoing the hiding done by the
                    ' unchecked branch for the columns this branch fills.
                    For j = 0 To sprWorkStatus_Sheet1.NonEmptyColumnCount - 1
                        sprWorkStatus_Sheet1.SetColumnVisible(j, True)
                    Next
                    ' Re-sorts the grid on the AY column after the PAN-ordered fill, so the final
                    ' on-screen order comes from this sort.
                    sprWorkStatus_Sheet1.AutoSortColumn(3)
                End If
            End If
        Catch ex As Exception
            ' The method name is passed as context, and ReportException receives the same
            ' exception; nothing is rethrown, so the Async Sub ends quietly.
            ClsError.LogException("frmReportAssesseeWorkStatus - LoadAuditedReturnFileReport()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as the unchecked audited report, but filtered on 'Maintained (Not-Audited)'
    ''' books for the AY in cboAY; lblMsg is shown only when rows exist.
    ''' </summary>
    Private Async Sub LoadBooksOfAcMaintainedReport()
        Try
            Await Task.Delay(1000)
            sprWorkStatus_Sheet1.RowCount = 0
            Dim dt As DataTable
            StrSql = "Select DISTINCT A.AssesseeName,A.PAN,B.BookOfAccount from AssesseeInfo A " _
            & "Inner Join BusinessProfessionDetails B ON A.AssesseeNo=B.AssesseeNo Where B.AY='" & EscapeSqlValue(cboAY.Text) & "' " _
            & "and B.BusOrProfNature<>'Income from Firm' AND B.BookOfAccount='Maintained (Not-Audited)'"
            dt = Connect.GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                lblMsg.Visible = True
                sprWorkStatus_Sheet1.RowCount = 0
                Dim i As Integer
                Dim f As FarPoint.Win.Spread.SheetView
                For i = 0 To dt.Rows.Count - 1
                    With sprWorkStatus_Sheet1
                        If i >= sprWorkStatus_Sheet1.RowCount Then
                            f = sprWorkStatus_Sheet1
                            f.RowCount += 1
                        End If
                        .Cells(i, 0).Text = dt.Rows(i)("AssesseeName").ToString
                        .Cells(i, 1).Text = dt.Rows(i)("PAN").ToString
                        ' DoEvents lets the grid and label repaint during the loop, but it also
                        ' processes pending input, so other handlers can run before the loop
                        ' finishes.
                        Application.DoEvents()
                        lblMsg.Text = "Total Records " & CStr(i + 1).ToString
                    End With
                Next i
            End If
            ' Styling and column hiding run even when no rows came back, leaving only the name and
            ' PAN columns visible in either case.
            Dim s As FarPoint.Win.Spread.SheetView
            s = sprWorkStatus_Sheet1
            SetSpreadAlternatingRowColor(s)
            sprWorkStatus_Sheet1 = s
            Dim k As Integer
            For k = 2 To sprWorkStatus_Sheet1.ColumnCount - 1
                sprWorkStatus_Sheet1.SetColumnVisible(k, False)
            Next
        Catch ex As Exception
            ClsError.LogException("frmReportAssesseeWorkStatus - LoadBooksOfAcMaintainedReport()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Collects AssesseeNo values for strAY from four queries, loads those assessees, and sets a
    ''' Yes flag per source: sections 10A/10AA set Form56, 80IA/IB/IC set Form10CCB, 44DA/92E set
    ''' Form3CE, and slump sale sets Form3CEA. It then binds the result and appends fixed note rows.
    ''' </summary>
    Private Async Sub LoadAssesseeRequiredFillAuditReport()
        Try
            Await Task.Delay(1000)
            StrSql = "select AssesseeNo from BussAdjDetails where AY='" & EscapeSqlValue(strAY) & "' and SectionName in ('10A','10AA') order by AssesseeNo"
            Dim Dt As DataTable
            Dt = Connect.GetTable(StrSql)
            Dim J As Int16 = 0
            Dim strAdd As String
            Dim MaxRow As Int16
            Dim MinRow As Int16
            ' An empty table gives MaxRow = -1, so the loop body never runs; Fix of an integer
            ' returns it unchanged.
            MaxRow = Dt.Rows.Count - 1
            For MinRow = 0 To Fix(MaxRow)
                ' strAdd starts as Nothing, which VB treats as equal to "", so the first id gets
                ' no leading comma. Ids 4 and 7 followed by 9 from the next query give "4,7,9".
                ' Repeats across sources are kept, and the IN list accepts them.
                If strAdd = "" Then
                    strAdd = Dt.Rows(MinRow)("AssesseeNo").ToString
                Else
                    strAdd = strAdd + "," + Dt.Rows(MinRow)("AssesseeNo").ToString
                End If
            Next
            StrSql = "select AssesseeNo from Deduction where AY='" & EscapeSqlValue(strAY) & "' and Deduction in ('80IA', '80IB', '80IC')"
            Dim Dt1 As DataTable
            Dt1 = Connect.GetTable(StrSql)
            MaxRow = Dt1.Rows.Count - 1
            For MinRow = 0 To Fix(MaxRow)
                If strAdd = "" Then
                    strAdd = Dt1.Rows(MinRow)("AssesseeNo").ToString
                Else
                    strAdd = strAdd + "," + Dt1.Rows(MinRow)("AssesseeNo").ToString
                End If
            Next
            StrSql = "Select AssesseeNo from OtherAuditDetail where  AY='" & EscapeSqlValue(strAY) & "' and AuditSection in ('44DA','92E')"
            Dim Dt2 As DataTable
            Dt2 = Connect.GetTable(StrSql)
            MaxRow = Dt2.Rows.Count - 1
            For MinRow = 0 To Fix(MaxRow)
                If strAdd = "" Then
                    strAdd = Dt2.Rows(MinRow)("AssesseeNo").ToString
                Else
                    strAdd = strAdd + "," + Dt2.Rows(MinRow)("AssesseeNo").ToString
                End If
            Next
            StrSql = "Select AssesseeNo from capitalGain where  AY='" & EscapeSqlValue(strAY) & "' and AssetType='Slump Sale'"
            Dim Dt3 As DataTable
            Dt3 = Connect.GetTable(StrSql)
            MaxRow = Dt3.Rows.Count - 1
            For MinRow = 0 To Fix(MaxRow)
                If strAdd = "" Then
                    strAdd = Dt3.Rows(MinRow)("AssesseeNo").ToString
                Else
                    strAdd = strAdd + "," + Dt3.Rows(MinRow)("AssesseeNo").ToString
                End If
            Next
            Dim Dt4 As New DataTable
            ' A non-empty strAdd compares unequal to Nothing, so when all four queries return
            ' nothing, the lookup and binding are skipped and only the labels and notes below run.
            If strAdd <> Nothing Then
                ' The ids go in without quotes, so the IN list is read as numeric values.
                StrSql = "Select AssesseeNo,PAN,AssesseeName from AssesseeInfo where AssesseeNo in (" & strAdd & ") order by AssesseeNo"
                Dt4 = Connect.GetTable(StrSql)
                ' The four added columns start as DBNull; only matched assessees get "Yes", and
                ' the rest show blank.
                Dt4.Columns.Add("Form56", GetType(String))
                Dt4.Columns.Add("Form10CCB", GetType(String))
                Dt4.Columns.Add("Form3CE", GetType(String))
                Dt4.Columns.Add("Form3CEA", GetType(String))
                If Dt4.Rows.Count > 0 Then
                    lblMsg.Visible = True
                    MaxRow = Dt4.Rows.Count - 1
                    For MinRow = 0 To Fix(MaxRow)
                        If Dt.Rows.Count > 0 Then
                            ' A filter such as "AssesseeNo=12" checks whether assessee 12 came
                            ' from the 10A/10AA query; any match sets the flag.
                            If Dt.Select("AssesseeNo=" + Dt4.Rows(MinRow)("AssesseeNo").ToString).Length > 0 Then
                                Dt4.Rows(MinRow)("Form56") = "Yes"
                            End If
                        End If
                        If Dt1.Rows.Count > 0 Then
                            If Dt1.Select("AssesseeNo=" + Dt4.Rows(MinRow)("AssesseeNo").ToString).Length > 0 Then
                                Dt4.Rows(MinRow)("Form10CCB") = "Yes"
                            End If
                        End If
                        If Dt2.Rows.Count > 0 Then
                            If Dt2.Select("AssesseeNo=" + Dt4.Rows(MinRow)("AssesseeNo").ToString).Length > 0 Then
                                Dt4.Rows(MinRow)("Form3CE") = "Yes"
                            End If
                        End If
                        If Dt3.Rows.Count > 0 Then
                            If Dt3.Select("AssesseeNo=" + Dt4.Rows(MinRow)("AssesseeNo").ToString).Length > 0 Then
                                Dt4.Rows(MinRow)("Form3CEA") = "Yes"
                            End If
                        End If
                        lblMsg.Text = "Total Records " & CStr(MinRow + 1).ToString
                    Next
                End If
                ' Binding makes the sheet columns follow the table order: AssesseeNo, PAN,
                ' AssesseeName, then the four form columns. That is why column 0 is hidden and
                ' indices 2 to 6 are relabelled.
                sprWorkStatus_Sheet1.DataSource = Dt4
            End If
            sprWorkStatus_Sheet1.Columns(0).Visible = False
            sprWorkStatus_Sheet1.Columns(2).Label = "Assessee Name"
            sprWorkStatus_Sheet1.Columns(3).Label = "Form 56"
            sprWorkStatus_Sheet1.Columns(4).Label = "Form 10CCB"
            sprWorkStatus_Sheet1.Columns(5).Label = "Form 3CE"
            sprWorkStatus_Sheet1.Columns(6).Label = "Form 3CEA"

            ' Notes go below the data. With 10 data rows, J=10 and Rows.Add inserts 12 rows at
            ' index 10. "Note -" then lands in row 12, and items 1 to 8 fill rows 13 to 20, each
            ' spanning six columns from column 1.
            J = sprWorkStatus_Sheet1.NonEmptyRowCount
            sprWorkStatus_Sheet1.Rows.Add(J, 12)
            J = J + 3
            sprWorkStatus_Sheet1.Cells.Item(J - 1, 1).Text = "Note -"
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "1. Deduction u/s 80-I(7) or u/s 80-IA(7) or u/s 80-IB or u/s. 80 IC/80IE is claimed but Form 10CCB is not filed/ Form 10CCB is not filed within due date."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "2. Deduction u/s 80-IB(11B) is claimed in the Income Tax Return but Form 10CCBC is not filed/ Form 10CCBC is not filed within due date for the AY 2020-21."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "3. Deduction u/s 80-IB(11C) is claimed but Form 10CCBD is not filed/ Form 10CCBD is not filed within due date."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "4. Deduction u/s 10AA is claimed in the Income Tax Return but Form 56F is not filed for the AY 2020-21."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "5. Audit report u/s 44DA is mentioned but Form 3CE is not filed."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "6. Capital Gain in case of Slump Sale is but Form 3CEA is not filed."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "7. Liable to audit u/s 92E but Form 3CEB is not filed."
            J = J + 1
            sprWorkStatus_Sheet1.AddSpanCell(J, 1, 1, 6)
            sprWorkStatus_Sheet1.Cells.Item(J, 1).Text = "8. Liable to pay AMT u/s 115JC but Form 29C is not filed."
        Catch ex As Exception
            ' Logged under this method's name and reported the same way as the other loaders, with
            ' no rethrow.
            ClsError.LogException("frmReportAssesseeWorkStatus - LoadAssesseeRequiredFillAuditReport()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub
End Class
