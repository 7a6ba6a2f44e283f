Imports System.Data.DataTable
Imports System.Drawing.Color
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Data
Imports VB = Microsoft.VisualBasic

Partial Public Class frmReportChallanDetails
    Dim dr As DataRow
    Dim ds As DataSet
    ''' <summary>
    ''' Holds the most recent query result and is replaced by each loader; LoadChallan280 and
    ''' LoadChallan281 bind it to the sheet directly, while LoadAllChallanEntries copies it into
    ''' cells.
    ''' </summary>
    Dim dt As DataTable
    Dim blnAddNew, blnYes As Boolean

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit inside a quoted SQL
    ''' literal. For example, O'Neil becomes O''Neil. Every query in this form routes user or grid
    ''' text through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Recomputes the total amount from column 11 (Total) after the user applies an auto-filter, so
    ''' the textbox reflects only rows the filter leaves visible.
    ''' </summary>
    Private Sub sprChallanDetails_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprChallanDetails.AutoFilteredColumn

        Dim rowfltr As HideRowFilter = CType(sprChallanDetails_Sheet1.RowFilter, HideRowFilter)
        ' Gives the indexes of rows that pass every active filter. It is Nothing when no filter is
        ' in force, which is why the next branch falls back to summing all non-empty rows.
        Dim shownIdx() As Integer = CType(rowfltr, DefaultRowFilter).GetIntersectedFilteredInRows
        Dim intRowCnt As Integer = Nothing

        txtTotalAmt.Text = 0

        If shownIdx Is Nothing Then
            For intRowCnt = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
                ' Val reads the leading number and ignores the rest, so blank or non-numeric cells
                ' add 0. For example, totals of 100 and 250.5 leave "350.5" in the textbox.
                txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(intRowCnt, 11).Value)
            Next intRowCnt
        Else
            For intRowCnt = 0 To shownIdx.Length - 1
                txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(shownIdx(intRowCnt), 11).Value)
            Next intRowCnt
        End If

    End Sub

    Private Sub sprChallanDetails_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprChallanDetails.EditChange
        ' Marks the row as edited by tagging its first cell. SaveChallan writes back only rows
        ' carrying this "Y" tag, so an edit made any other way is not saved.
        sprChallanDetails_Sheet1.Cells(e.Row, 0).Tag = "Y"
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Saving runs before the form closes. Closing the window by other means reaches only
        ' FormClosed, which does not call SaveChallan.
        SaveChallan()

        Me.Close()
        frmReport.BringToFront()
        frmReport.Show()

    End Sub
    Private Sub SaveChallan()
        ' This local shadows the class field of the same name, so the field is left untouched. It
        ' only records whether at least one row was written.
        Dim blnYes As Boolean = False
        For r As Short = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            ' A row is written back only if its AssesseeNo cell is non-blank and EditChange has
            ' tagged it.
            If Trim(sprChallanDetails_Sheet1.Cells(r, 0).Text) <> "" And sprChallanDetails_Sheet1.Cells(r, 0).Tag = "Y" Then
                ' Val converts to a number before the value is stored as a string, so leading
                ' zeros and trailing text drop out. For example, "00123" becomes "123" and "12abc"
                ' becomes "12". The WHERE clause then matches on that normalised text.
                Dim AssesseeNo As String = Val(sprChallanDetails_Sheet1.Cells(r, 0).Value)
                Dim AY As String = Trim(sprChallanDetails_Sheet1.Cells(r, 2).Text)
                Dim ChallanId As String = Val(sprChallanDetails_Sheet1.Cells(r, 1).Value)
                Dim File_No As String = Val(sprChallanDetails_Sheet1.Cells(r, 4).Value)
                Dim PAN As String = sprChallanDetails_Sheet1.Cells(r, 5).Text
                Dim ChallanNo As String = sprChallanDetails_Sheet1.Cells(r, 6).Text
                Dim DateOfPayment As String = sprChallanDetails_Sheet1.Cells(r, 15).Text
                Dim BankBranchName As String = sprChallanDetails_Sheet1.Cells(r, 16).Text
                Dim BSRCode As String = sprChallanDetails_Sheet1.Cells(r, 17).Text
                Dim ChallanSrNo As String = sprChallanDetails_Sheet1.Cells(r, 18).Text
                ' Only the four payment columns (15–18) are updated. The row is located by
                ' assessee number, assessment year, challan number and challan id taken from the
                ' grid.
                StrSql = "UPDATE Challan SET DateOfPayment='" & SqlText(DateOfPayment) & "', BankBranchName='" & SqlText(BankBranchName) & "', BSRCode='" & SqlText(BSRCode) & "', ChallanSrNo='" & SqlText(ChallanSrNo) & "' WHERE AssesseeNo='" & SqlText(AssesseeNo) & "' and AY='" & SqlText(AY) & "' and  ChallanNo='" & SqlText(ChallanNo) & "' and  ChallanId='" & SqlText(ChallanId) & "'"
                Connect.RunSql(StrSql)
                blnYes = True
            End If
        Next
        ' The confirmation appears once per save, and only if at least one tagged row was updated.
        If blnYes Then
            ShowMessage("Data Updated Successfully.")
        End If
    End Sub

    Private Sub LoadChallan280()
        ' Any runtime error jumps to L1, which logs and reports it and then resumes at L0 to leave
        ' the sub. The grid and total keep whatever state they had reached.
        On Error GoTo L1
        dt = New DataTable
        ' Fetches every 280 challan for the selected year across all assessees. The column order
        ' matches the fixed cell indexes used elsewhere: 11 is Total, 15–18 are the editable
        ' payment fields.
        StrSql = "Select AssesseeNo,ChallanId,AY,AssesseeName,File_No,PAN,ChallanNo,ChallanDate,InstallmentNo,TaxApplicable,TypeOfPayment,Total,ChqNo,ChqDate,DrawnOnBank,DateOfPayment,BankBranchName,BSRCode,ChallanSrNo from challan where AY='" & SqlText(cboAY.Text) & "' AND ChallanNo='280'"
        dt = Connect.GetTable(StrSql)

        sprChallanDetails_Sheet1.DataAutoSizeColumns = False
        ' Binding through DataSource replaces the sheet's contents with the table's rows, unlike
        ' LoadAllChallanEntries, which writes cells one by one.
        sprChallanDetails_Sheet1.DataSource = dt

        sprChallanDetails_Sheet1.Columns(1).Visible = True

        ' Resets the total and then sums column 11 over the bound rows, the same way the filter
        ' handler does.
        txtTotalAmt.Text = 0
        For r As Integer = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(r, 11).Value)
        Next

L0:     Exit Sub
L1:     ClsError.LogError("frmReportChallanDetails - LoadChallan280()") : ClsError.ReportErrors() : Resume L0
    End Sub

    Private Sub LoadChallan281()
        On Error GoTo L1
        dt = New DataTable
        ' Limited to one assessee, whose number comes from intAssesseeNo via ToString rather than
        ' through SqlText, and to the 281 challan for the selected year.
        StrSql = "Select AssesseeNo,ChallanId,AY,AssesseeName,File_No,PAN,ChallanNo,ChallanDate,InstallmentNo,TaxApplicable,TypeOfPayment,Total,ChqNo,ChqDate,DrawnOnBank,DateOfPayment,BankBranchName,BSRCode,ChallanSrNo from challan where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & SqlText(cboAY.Text) & "' AND ChallanNo='281'"
        dt = Connect.GetTable(StrSql)

        sprChallanDetails_Sheet1.DataAutoSizeColumns = False
        sprChallanDetails_Sheet1.DataSource = dt

        sprChallanDetails_Sheet1.Columns(1).Visible = True

        txtTotalAmt.Text = 0
        For r As Integer = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(r, 11).Value)
        Next

L0:     Exit Sub
L1:     ClsError.LogError("frmReportChallanDetails - LoadChallan281()") : ClsError.ReportErrors() : Resume L0
    End Sub

    Private Sub frmReportChallanDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the report form back whenever this form closes, by any route.
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    Private Sub frmChallanDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        Call MouseLeaveEvent(btnClose)
        Call MouseLeaveEvent(btnPrint)
        Call TextBackColor(Panel1)
        ' The year list and default year come from shared values set elsewhere. The initial load
        ' uses whatever text cboAY holds at this point.
        cboAY.Items.AddRange(strAYList)
        cboAY.Text = strAY
        Call LoadAllChallanEntries()
        ' Keeps a 20-pixel margin between the grid and the panel edge.
        sprChallanDetails.Width = Panel1.Width - 20
    End Sub

    Private Sub LoadAllChallanEntries()
        On Error GoTo L1
        dt = New DataTable

        dt = Connect.GetTable(StrSql)

        ' Joins to AssesseeInfo so File_No and PAN come from the assessee record rather than the
        ' challan row. Only challans whose assessee exists in AssesseeInfo appear.
        StrSql = "Select c.AssesseeNo, c.ChallanId, c.AY, c.AssesseeName, A.File_No, A.PAN , c.ChallanNo, c.ChallanDate, c.InstallmentNo, c.TaxApplicable, c.TypeOfPayment, c.Total, c.ChqNo, c.ChqDate, c.DrawnOnBank, c.DateOfPayment, c.BankBranchName, c.BSRCode, c.ChallanSrNo FROM  AssesseeInfo A " & _
                    " INNER JOIN challan c ON c.AssesseeNo = A.AssesseeNo " & _
                    "WHERE c.AY='" & SqlText(cboAY.Text) & "'"

        dt = Connect.GetTable(StrSql)

        sprChallanDetails_Sheet1.Columns(1).Visible = True

        txtTotalAmt.Text = 0

        ' The Int16 counter limits the loop to 32767 rows. A larger result overflows, and the
        ' error handler then ends the load.
        For intRowCnt As Int16 = 0 To dt.Rows.Count - 1

            ' Existing sheet rows are reused and the sheet only grows, one row at a time, when the
            ' result has more rows than the sheet. Rows beyond the result are not removed here;
            ' the caller clears them.
            If intRowCnt >= sprChallanDetails_Sheet1.RowCount Then
                sprChallanDetails_Sheet1.RowCount += 1
            End If
            sprChallanDetails_Sheet1.Cells(intRowCnt, 0).Text = dt.Rows(intRowCnt).Item("AssesseeNo").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 1).Text = dt.Rows(intRowCnt).Item("ChallanId").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 2).Text = dt.Rows(intRowCnt).Item("AY").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 3).Text = dt.Rows(intRowCnt).Item("AssesseeName").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 4).Text = dt.Rows(intRowCnt).Item("File_No").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 5).Text = dt.Rows(intRowCnt).Item("PAN").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 6).Text = dt.Rows(intRowCnt).Item("ChallanNo").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 7).Text = dt.Rows(intRowCnt).Item("ChallanDate").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 8).Text = dt.Rows(intRowCnt).Item("InstallmentNo").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 9).Text = dt.Rows(intRowCnt).Item("TaxApplicable").ToString
            ' Translates the stored tax code for display: 0 shows "Corporation Tax" and 1 shows
            ' "Income Tax". Any other value is shown unchanged.
            If Trim(sprChallanDetails_Sheet1.Cells(intRowCnt, 9).Text) = "0" Then
                sprChallanDetails_Sheet1.Cells(intRowCnt, 9).Text = "Corporation Tax"
            ElseIf Trim(sprChallanDetails_Sheet1.Cells(intRowCnt, 9).Text) = "1" Then
                sprChallanDetails_Sheet1.Cells(intRowCnt, 9).Text = "Income Tax"
            End If
            sprChallanDetails_Sheet1.Cells(intRowCnt, 10).Text = dt.Rows(intRowCnt).Item("TypeOfPayment").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 11).Text = dt.Rows(intRowCnt).Item("Total").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 12).Text = dt.Rows(intRowCnt).Item("ChqNo").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 13).Text = dt.Rows(intRowCnt).Item("ChqDate").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 14).Text = dt.Rows(intRowCnt).Item("DrawnOnBank").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 15).Text = dt.Rows(intRowCnt).Item("DateOfPayment").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 16).Text = dt.Rows(intRowCnt).Item("BankBranchName").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 17).Text = dt.Rows(intRowCnt).Item("BSRCode").ToString
            sprChallanDetails_Sheet1.Cells(intRowCnt, 18).Text = dt.Rows(intRowCnt).Item("ChallanSrNo").ToString
        Next intRowCnt

        ' Sums column 11 over the non-empty rows, which after a reload are the rows just written.
        For r As Integer = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(r, 11).Value)
        Next

L0:     Exit Sub
L1:     ClsError.LogError("frmReportChallanDetails - LoadAllChallanEntries()") : ClsError.ReportErrors() : Resume L0
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Call PrintSpr(sprChallanDetails, "", "TaxPro IT")
    End Sub

    Private Sub cboAY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAY.SelectedIndexChanged
        ' Clears data only (the final True), not formatting, over the filled block, so a year with
        ' fewer challans does not leave stale rows from the previous year before the reload.
        sprChallanDetails_Sheet1.ClearRange(0, 0, sprChallanDetails_Sheet1.NonEmptyRowCount, sprChallanDetails_Sheet1.NonEmptyColumnCount, True)
        Call LoadAllChallanEntries()
    End Sub

    ''' <summary>
    ''' Hover and leave handlers pass the button to shared routines that change its appearance.
    ''' </summary>
    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        Call MouseHoverEvent(sender)
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        Call MouseLeaveEvent(sender)
    End Sub

    Private Sub txtChnSearch_Leave(sender As Object, e As EventArgs) Handles txtChnSearch.Leave
    End Sub

    ''' <summary>
    ''' Search runs only on this click, not while typing; TextChanged handles only the cleared-box
    ''' case.
    ''' </summary>
    Private Sub PicPanSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        PerformChallanSearch()
    End Sub

    Private Sub txtChnSearch_TextChanged(sender As Object, e As EventArgs) Handles txtChnSearch.TextChanged
        ' Clearing the search box undoes a previous search by showing every row again and
        ' resetting every cell to white.
        If Trim(txtChnSearch.Text) = "" Then
            For Row As Integer = 0 To sprChallanDetails_Sheet1.RowCount - 1 Step 1
                sprChallanDetails_Sheet1.Rows(Row).Visible = True
                For Col As Integer = 0 To sprChallanDetails_Sheet1.ColumnCount - 1 Step 1
                    sprChallanDetails_Sheet1.Cells(Row, Col).BackColor = Color.White
                Next
            Next
            sprChallanDetails.Refresh()
        End If
    End Sub
    Private Sub PerformChallanSearch()
        Dim strText As String
        Dim dblValue As Double
        Try
            ' The text is uppercased for the substring tests. The type checks below parse the raw
            ' box text instead.
            strText = Trim(UCase(txtChnSearch.Text))
            Dim dtValue As Date
            Dim isDate As Boolean = False
            Dim isNumeric As Boolean = False
            Dim rowCount As Integer = sprChallanDetails_Sheet1.RowCount
            Dim colCount As Integer = sprChallanDetails_Sheet1.ColumnCount

            ' Reset all highlights first (cells and rows)
            If strText = "" Then
                For rowIndex As Integer = 0 To rowCount - 1
                    sprChallanDetails_Sheet1.Rows(rowIndex).Visible = True
                    For colIndex As Integer = 0 To colCount - 1
                        sprChallanDetails_Sheet1.Cells(rowIndex, colIndex).BackColor = Color.White
                    Next
                Next
                Exit Sub
            End If

            ' Reset all highlights before search
            For rowIndex As Integer = 0 To rowCount - 1
                For colIndex As Integer = 0 To colCount - 1
                    sprChallanDetails_Sheet1.Cells(rowIndex, colIndex).BackColor = Color.White
                Next
            Next

            ' Determine search type
            If DateTime.TryParse(txtChnSearch.Text, dtValue) Then
                isDate = True
            ElseIf Double.TryParse(txtChnSearch.Text, dblValue) Then
                isNumeric = True
            End If

            ' Search through cells for highlighting
            For rowIndex As Integer = 0 To rowCount - 1
                Dim panValue As String = UCase(Trim(sprChallanDetails_Sheet1.Cells(rowIndex, 5).Text))
                Dim amtValue As String = Trim(sprChallanDetails_Sheet1.Cells(rowIndex, 11).Text)
                Dim dateValue As String = Trim(sprChallanDetails_Sheet1.Cells(rowIndex, 15).Text)
                Dim srNoValue As String = UCase(Trim(sprChallanDetails_Sheet1.Cells(rowIndex, 18).Text))

                Dim amtDouble As Double
                Dim dateParsed As Date
                Dim rowMatch As Boolean = False

                ' Parse values for checking
                Double.TryParse(amtValue, amtDouble)
                Date.TryParse(dateValue, dateParsed)

                ' Perform the search and highlight
                If isDate Then
                    ' Compare includes the time part, so a stored date only matches if its parsed
                    ' value is exactly equal to the search date.
                    If Date.Compare(dateParsed, dtValue) = 0 Then
                        sprChallanDetails_Sheet1.Cells(rowIndex, 15).BackColor = Color.LightBlue
                        rowMatch = True
                    End If
                ElseIf isNumeric Then
                    ' Numeric search matches the amount exactly first; if that fails, it falls
                    ' back to a substring match on the challan serial number.
                    If amtDouble = dblValue Then
                        sprChallanDetails_Sheet1.Cells(rowIndex, 11).BackColor = Color.LightBlue
                        rowMatch = True
                    ElseIf srNoValue.Contains(strText) Then
                        sprChallanDetails_Sheet1.Cells(rowIndex, 18).BackColor = Color.LightBlue
                        rowMatch = True
                    End If
                Else
                    ' For plain text, the first matching column wins, in the order PAN, then
                    ' serial number, then the payment date text, so at most one cell per row is
                    ' highlighted.
                    If panValue.Contains(strText) Then
                        sprChallanDetails_Sheet1.Cells(rowIndex, 5).BackColor = Color.LightBlue
                        rowMatch = True
                    ElseIf srNoValue.Contains(strText) Then
                        sprChallanDetails_Sheet1.Cells(rowIndex, 18).BackColor = Color.LightBlue
                        rowMatch = True
                    ElseIf UCase(dateValue).Contains(strText) Then
                        sprChallanDetails_Sheet1.Cells(rowIndex, 15).BackColor = Color.LightBlue
                        rowMatch = True
                    End If
                End If

                ' Show/hide rows based on search results
                sprChallanDetails_Sheet1.Rows(rowIndex).Visible = rowMatch
            Next

            sprChallanDetails.Refresh()

        Catch ex As Exception
            ' Any exception during the search is shown to the user and not logged through
            ' ClsError. Highlights and visibility may be left partly updated.
            MsgBox("Error while searching challan details: " & ex.Message, MsgBoxStyle.Critical, "Search Error")
        End Try
    End Sub
End Class
