' Lists the assessees from AssesseeInfo in a spread grid with a checkbox column, lets the user
' tick rows one by one or all at once, filters rows by number, name or PAN, and deletes the ticked
' assessees. Deletion first checks a stored deletion password. It then finds each table with an
' AssesseeNo column through INFORMATION_SCHEMA and deletes the assessee's rows from it; outside
' MySQL it also removes matching files in the shared folder. StrSelectedAssessee is the selection
' count shared by the tick, select-all and delete handlers. Delete refuses to run while that count
' is zero.
Imports System.IO
Imports FarPoint.Win.Spread
Public Class frmDeleteAssessee
    ''' <summary>
    ''' Holds a count of ticked rows, not an assessee number. The tick and select-all handlers keep
    ''' it in step, and a completed deletion sets it back to 0.
    ''' </summary>
    Dim StrSelectedAssessee As Integer = 0
    Private Sub frmDeleteAssessee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call MouseLeaveEvent(btndelete)
        Call TextBackColor(Panel1)
        Call TextBackColor(Panel2)
        Call SetSpreadAlternatingRowColor(sprDeleteAssesseeReport_Sheet1)
        LoadAssesseeDetails()
    End Sub

    Private Sub btndelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndelete.Click
        DeleteAssesseeData()
        ' The grid is reloaded whether or not the deletion went through, so refused or cancelled
        ' attempts also clear every tick.
        LoadAssesseeDetails()
    End Sub

    Private Sub loadAssesseeDetails()
        Dim dt As DataTable
        Dim i As Short

        StrSql = "select AssesseeNo,AssesseeName,PAN from AssesseeInfo"
        dt = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Setting RowCount to 0 drops the old rows, and then 10 gives at least ten blank rows
            ' even when there are fewer assessees.
            sprDeleteAssesseeReport_Sheet1.RowCount = 0
            sprDeleteAssesseeReport_Sheet1.RowCount = 10
            For i = 0 To dt.Rows.Count - 1
                ' Keeps one spare blank row below the data. With 12 assessees, RowCount grows from
                ' 10 to 11 at i=9, to 12 at i=10 and to 13 at i=11, which leaves row 12 empty.
                If i >= sprDeleteAssesseeReport_Sheet1.RowCount - 1 Then
                    sprDeleteAssesseeReport_Sheet1.RowCount += 1
                End If
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = False
                sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text = Val(dt.Rows(i)("AssesseeNo").ToString)
                sprDeleteAssesseeReport_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AssesseeName").ToString
                sprDeleteAssesseeReport_Sheet1.Cells(i, 3).Text = dt.Rows(i)("PAN").ToString
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = System.Drawing.Color.White
            Next
        Else
            sprDeleteAssesseeReport_Sheet1.RowCount = 0
            sprDeleteAssesseeReport_Sheet1.RowCount = 10
        End If
        lblmsg.Text = "Total Assessee : " + dt.Rows.Count.ToString
    End Sub


    Private Sub DeleteAssesseeData()

        Dim dt As DataTable
        Dim intSNo As Double = 0
        Dim bln As Boolean = False
        Dim strDbTPITPWD As String
        Dim strPWD As String
        Dim ireply As Integer
        ' The password is a single value read from AssesseeDelPwd. An empty stored value blocks
        ' deletion entirely.
        StrSql = "Select assPwd from AssesseeDelPwd"
        strDbTPITPWD = GetSqlvalue(StrSql, Nothing).ToString
        If strDbTPITPWD = "" Then
            ShowWarningMessage("You do not have a permission to delete Assessee,Kindly set the Assessee Deletion Password in user management " + "to delete assessee.")
            Exit Sub
        End If
        strPWD = InputBox("Enter Assessee Deletion Password", "TaxPro IT", "", -1, -1)
        ' Only the typed value is trimmed before it is compared with the stored password.
        If strDbTPITPWD = Trim(strPWD) Then
            bln = True
        Else
            bln = False
            ShowErrorMessage("Password does not match, Please enter correct password")
        End If
        If bln = True Then
            ' The selection check comes after the password prompt, so an empty selection is
            ' reported only after a correct password.
            If StrSelectedAssessee = 0 Then
                ShowMessage("Please select Assesee to delete")
                Exit Sub
            End If

            ireply = ShowDialogMSG("Are you sure want to delete Assessee (with all the data for the Assesee)")
            If ireply = DialogResult.No Then Exit Sub
            lblmsg.Text = StrSelectedAssessee.ToString() + " Data Deleting Please wait....."
            TableTriggered("Deleted")

            ' The non-MySQL query skips table names that are blank once CR and LF are stripped.
            ' The MySQL query uses DISTINCT and is limited to the schema of the current
            ' connection.
            If Not blnIsMySql Then
                StrSql = "Select TABLE_NAME from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='AssesseeNo' and " _
                         + "REPLACE(REPLACE(TABLE_NAME, CHAR(13), ''), CHAR(10), '') <>''"
            Else
                StrSql = "SELECT DISTINCT TABLE_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE COLUMN_NAME ='AssesseeNo' AND " _
                         + "TABLE_SCHEMA='" + cnTPITMysql.Database + "';"
            End If
            dt = GetTable(StrSql)
            ' Only rows up to NonEmptyRowCount are scanned. Ticked rows that the search filter has
            ' hidden are still deleted.
            For i As Short = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                If sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True Then
                    intSNo = intSNo + 1
                    ' If no table has an AssesseeNo column, nothing is deleted, but the row still
                    ' counts toward the progress figure.
                    If dt.Rows.Count > 0 Then
                        For j As Short = 0 To dt.Rows.Count - 1
                            ' Passing the grid's AssesseeNo through Val puts a numeric literal
                            ' into the statement.
                            StrSql = "delete from " + "" + dt.Rows(j)("TABLE_NAME").ToString + " where " + "AssesseeNo=" + Val(sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Value.ToString).ToString + ""
                            Call RunSql(StrSql)
                        Next
                        If Not blnIsMySql Then
                            Dim dr As String = strSharedFolderPath + "\e-Return Ack\"
                            If Directory.Exists(dr) Then
                                ' Matches files named with the assessee number followed by a
                                ' space. For example, assessee 25 matches "25 *.pdf".
                                For Each FoundFile As String In Directory.GetFiles(dr, sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text & " *.pdf")
                                    My.Computer.FileSystem.DeleteFile(FoundFile)
                                Next
                                ' The ITR folder is searched only inside the existence check on
                                ' the e-Return Ack folder.
                                dr = strSharedFolderPath + "\ITR\"
                                ' This pattern has a space on each side of the assessee number, so
                                ' the number must stand as a separate word in the file name.
                                For Each FoundFile As String In Directory.GetFiles(dr, "* " & sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text & " * ")
                                    My.Computer.FileSystem.DeleteFile(FoundFile)
                                Next
                            End If
                        End If
                    End If
                    lblmsg.Text = intSNo.ToString() + "/" + StrSelectedAssessee.ToString() + "  Data Deleting Please wait.."
                    ' DoEvents lets the progress label repaint between assessees during the long
                    ' delete loop.
                    Application.DoEvents()
                End If
            Next
            ' Refreshes the list on the assessee index form so that it no longer shows the deleted
            ' assessees.
            frmAssesseeIndex.LoadAssesseeList()
            Dim str As String = StrSelectedAssessee.ToString() + " Assessee Deleted Successfully...."
            ShowMessage(str)
            StrSelectedAssessee = 0
        End If
    End Sub

    Private Sub sprDeleteAssesseeReport_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeleteAssesseeReport.ButtonClicked
        If e.Column = 0 Then
            ' Reads the checkbox as it stands after the click. True counts as a new selection and
            ' turns the row pink; anything else lowers the count and turns the row white.
            If sprDeleteAssesseeReport_Sheet1.Cells(e.Row, 0).Value = True Then
                StrSelectedAssessee = StrSelectedAssessee + 1
                sprDeleteAssesseeReport_Sheet1.Rows(e.Row).BackColor = System.Drawing.Color.LightPink
            Else
                sprDeleteAssesseeReport_Sheet1.Rows(e.Row).BackColor = System.Drawing.Color.White
                StrSelectedAssessee = StrSelectedAssessee - 1
            End If
            lblmsg.Text = "Total Selected Assessee : " + StrSelectedAssessee.ToString
        End If
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        'Seach option for AssesseeNo,AssesseeName,PAN
        On Error GoTo L1
        Dim i As Short
        If txtSearch.Text <> "" Then

            For i = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                ' The assessee number must match as a whole, ignoring case. The name and PAN match
                ' on any substring.
                If (UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 1).Text) = UCase(txtSearch.Text)) Or UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 2).Text).
                    Contains(UCase(txtSearch.Text)) Or UCase(sprDeleteAssesseeReport_Sheet1.Cells(i, 3).Text).Contains(UCase(txtSearch.Text)) Then
                    sprDeleteAssesseeReport_Sheet1.Rows(i).Visible = True
                Else
                    sprDeleteAssesseeReport_Sheet1.Rows(i).Visible = False
                End If
            Next
        Else
            For i = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
                sprDeleteAssesseeReport_Sheet1.Rows(i).Visible = True
            Next
        End If
L0:     Exit Sub
' Any error in the filter is logged and reported, and then control resumes at L0 to leave the
' handler.
L1:     LogError("frmDeleteAssessee - txtSearch_TextChanged") : ReportErrors() : Resume L0
    End Sub

    Private Sub chkSelectALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectALL.CheckedChanged

        ' The count is reset first. Each row then sets it to either the full non-empty row count
        ' or zero, including rows hidden by the search filter.
        StrSelectedAssessee = 0

        For i As Integer = 0 To sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount - 1
            If chkSelectALL.Checked = True Then
                lblmsg.Text = "Total Selected Assessee : " + sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount.ToString
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = True
                StrSelectedAssessee = sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = System.Drawing.Color.LightPink
            Else
                lblmsg.Text = "Total Assessee : " + sprDeleteAssesseeReport_Sheet1.NonEmptyRowCount.ToString
                sprDeleteAssesseeReport_Sheet1.Cells(i, 0).Value = False
                StrSelectedAssessee = 0
                sprDeleteAssesseeReport_Sheet1.Rows(i).BackColor = System.Drawing.Color.White
            End If
        Next
    End Sub
End Class
