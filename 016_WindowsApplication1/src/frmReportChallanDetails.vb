' Shows the challan records for the assessment year picked in cboAY in a FarPoint Spread grid,
' keeps the sum of column 9 (Total) in txtTotalAmt, and writes edited payment details back to the
' Challan table when the Close button is clicked. Rows load when the form opens and again on every
' year change, which empties the grid first. An edit tags the row's column 0 cell with "Y", and
' SaveChallan updates only rows carrying that tag. Column auto-filters recompute the total over
' the rows that pass them, while the text search only hides rows. However the form closes,
' frmReport is brought forward.
Imports System.Data.OleDb
Public Class frmReportChallanDetails
    Dim dr As DataRow
    Dim ds As DataSet
    Dim dt As DataTable
    Dim blnAddNew As Boolean
    Dim blnYes As Boolean

    ''' <summary>
    ''' Recomputes the total over the filtered rows only. GetIntersectedFilteredInRows gives the
    ''' indexes of rows passing every active column filter, and when it returns Nothing all
    ''' non-empty rows are summed instead. For example, a filter leaving rows 2 and 5 with totals
    ''' 100 and 250 gives 350.
    ''' </summary>
    Private Sub sprChallanDetails_AutoFilteredColumn(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprChallanDetails.AutoFilteredColumn
        Dim i As Integer
        Dim rf As FarPoint.Win.Spread.HideRowFilter = _
            DirectCast(sprChallanDetails_Sheet1.RowFilter, FarPoint.Win.Spread.HideRowFilter)
        Dim inRows As Integer() = _
            DirectCast(rf, FarPoint.Win.Spread.DefaultRowFilter). _
            GetIntersectedFilteredInRows()

        ' Val reads only leading numeric text, so a blank or non-numeric Total cell adds 0 instead
        ' of raising an error.
        txtTotalAmt.Text = 0
        If inRows Is Nothing Then
            For i = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
                txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(i, 9).Value)
            Next
            Exit Sub
        End If

        For i = 0 To inRows.Length - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(inRows(i), 9).Value)
        Next

    End Sub

    ''' <summary>
    ''' SaveChallan writes back only rows whose column 0 cell carries this tag, so unedited rows
    ''' produce no UPDATE.
    ''' </summary>
    Private Sub sprChallanDetails_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprChallanDetails.EditChange
        sprChallanDetails_Sheet1.Cells(e.Row, 0).Tag = "Y"
    End Sub

    ''' <summary>
    ''' Saving comes before Close so grid edits are committed. FormClosed also brings frmReport
    ''' forward, so the two calls after Close repeat that step.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Call SaveChallan()
        Me.Close()
        frmReport.BringToFront()
        frmReport.Show()
    End Sub
    ''' <summary>
    ''' For each tagged row with a non-blank column 0, writes the four payment-detail columns (13 to
    ''' 16) to the row matching assessee, year, challan number and challan id. Single quotes in text
    ''' values are doubled so they stay inside the SQL literals. The success message appears only if
    ''' at least one row was updated.
    ''' </summary>
    Private Sub SaveChallan()
        Dim intRow As Short
        Dim blnFlag As Boolean = False
        With sprChallanDetails_Sheet1
            For intRow = 0 To .NonEmptyRowCount - 1
                If Trim(.Cells(intRow, 0).Text) <> "" And .Cells(intRow, 0).Tag = "Y" Then
                    ' Val turns the assessee and challan id cells into numbers before they go into
                    ' the WHERE clause as text, so a blank cell becomes "0".
                    Dim strAssesseeNo As String = Val(.Cells(intRow, 0).Value)
                    Dim strAY As String = Trim(.Cells(intRow, 2).Text)
                    Dim intChallanId As String = Val(.Cells(intRow, 1).Value)
                    Dim strChallanNo As String = .Cells(intRow, 4).Text
                    Dim strDateOfPayment As String = .Cells(intRow, 13).Text
                    Dim strBankBranchName As String = .Cells(intRow, 14).Text
                    Dim strBSRCode As String = .Cells(intRow, 15).Text
                    Dim strChallanSrNo As String = .Cells(intRow, 16).Text
                    StrSql = "UPDATE Challan SET DateOfPayment='" & Replace(strDateOfPayment, "'", "''") & "', BankBranchName='" & Replace(strBankBranchName, "'", "''") & "', BSRCode='" & Replace(strBSRCode, "'", "''") & "', ChallanSrNo='" & Replace(strChallanSrNo, "'", "''") & "' WHERE AssesseeNo='" & strAssesseeNo & "' and AY='" & Replace(strAY, "'", "''") & "' and  ChallanNo='" & Replace(strChallanNo, "'", "''") & "' and  ChallanId='" & intChallanId & "'"
                    Call RunSql(StrSql)
                    blnFlag = True
                End If
            Next
        End With
        If blnFlag = True Then Call ShowMessage("Data Updated Successfully.")
    End Sub
    ''' <summary>
    ''' Binds the year's challans numbered 280 straight to the sheet through DataSource instead of
    ''' copying cells, then sums column 9. Any error jumps to ErrPart, is logged and reported, and
    ''' Resume Skip leaves the method without a second failure.
    ''' </summary>
    Private Sub LoadChallan280()
        ' START : ERROR HANDLING
        On Error GoTo ErrPart
        Dim intRow As Integer
        dt = New DataTable
        StrSql = "Select AssesseeNo,ChallanId,AY,AssesseeName,ChallanNo,ChallanDate,InstallmentNo,TaxApplicable,TypeOfPayment,Total,ChqNo,ChqDate,DrawnOnBank,DateOfPayment,BankBranchName,BSRCode,ChallanSrNo from challan where AY='" & cboAY.Text & "' AND ChallanNo='280'"
        dt = GetTable(StrSql)
        With sprChallanDetails_Sheet1
            .DataAutoSizeColumns = False
            .DataSource = dt
            .Columns(1).Visible = True
        End With
        txtTotalAmt.Text = 0
        For intRow = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(intRow, 9).Value)
        Next
Skip:
        Exit Sub
ErrPart:
        ClsError.LogError("frmReportChallanDetails - LoadChallan280()")
        ClsError.ReportErrors()
        Resume Skip
        ' END : ERROR HANDLING
    End Sub
    ''' <summary>
    ''' Same as LoadChallan280, but narrowed to the assessee in intAssesseeNo and to challan number
    ''' 281.
    ''' </summary>
    Private Sub LoadChallan281()
        ' START : ERROR HANDLING
        On Error GoTo ErrPart
        Dim intRow As Integer
        dt = New DataTable
        StrSql = "Select AssesseeNo,ChallanId,AY,AssesseeName,ChallanNo,ChallanDate,InstallmentNo,TaxApplicable,TypeOfPayment,Total,ChqNo,ChqDate,DrawnOnBank,DateOfPayment,BankBranchName,BSRCode,ChallanSrNo from challan where AssesseeNo='" & intAssesseeNo.ToString & "' AND AY='" & cboAY.Text & "' AND ChallanNo='281'"
        dt = GetTable(StrSql)
        With sprChallanDetails_Sheet1
            .DataAutoSizeColumns = False
            .DataSource = dt
            .Columns(1).Visible = True
        End With
        txtTotalAmt.Text = 0
        For intRow = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(intRow, 9).Value)
        Next
Skip:
        Exit Sub
ErrPart:
        ClsError.LogError("frmReportChallanDetails - LoadChallan281()")
        ClsError.ReportErrors()
        Resume Skip
        ' END : ERROR HANDLING
    End Sub
    Private Sub frmReportChallanDetails_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    ''' <summary>
    ''' The year list and current year come from strAYList and strAY before the first load, so the
    ''' initial query uses that year.
    ''' </summary>
    Private Sub frmChallanDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        MouseLeaveEvent(btnClose)
        MouseLeaveEvent(btnPrint)
        TextBackColor(Panel1)
        cboAY.Items.AddRange(strAYList)
        cboAY.Text = strAY
        LoadAllChallanEntries()
        sprChallanDetails.Width = Panel1.Width - 20
    End Sub

    ''' <summary>
    ''' Copies each field of the query result into its fixed sheet column by position. These
    ''' positions are the ones SaveChallan, the filter total and the search read back. TaxApplicable
    ''' codes "0" and "1" are shown as Corporation Tax and Income Tax, and other values stay as
    ''' stored. The total is summed from column 9 once all rows are copied.
    ''' </summary>
    Private Sub LoadAllChallanEntries()
        ' START : ERROR HANDLING
        On Error GoTo ErrPart
        dt = New DataTable
        StrSql = "Select AssesseeNo,ChallanId,AY,AssesseeName,ChallanNo,ChallanDate,InstallmentNo,TaxApplicable,TypeOfPayment,Total,ChqNo,ChqDate,DrawnOnBank,DateOfPayment,BankBranchName,BSRCode,ChallanSrNo from challan where AY='" & cboAY.Text & "'"
        dt = GetTable(StrSql)
        sprChallanDetails_Sheet1.Columns(1).Visible = True
        txtTotalAmt.Text = 0
        For i As Short = 0 To dt.Rows.Count - 1
            ' The sheet only grows here and never shrinks, so rows beyond a smaller result keep
            ' old contents unless cleared first, as the year-change handler does.
            If i >= sprChallanDetails_Sheet1.RowCount Then
                sprChallanDetails_Sheet1.RowCount += 1
            End If
            sprChallanDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i)("AssesseeNo").ToString
            sprChallanDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i)("ChallanId").ToString
            sprChallanDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i)("AY").ToString
            sprChallanDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i)("AssesseeName").ToString
            sprChallanDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i)("ChallanNo").ToString
            sprChallanDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i)("ChallanDate").ToString
            sprChallanDetails_Sheet1.Cells(i, 6).Text = dt.Rows(i)("InstallmentNo").ToString
            sprChallanDetails_Sheet1.Cells(i, 7).Text = dt.Rows(i)("TaxApplicable").ToString
            If Trim(sprChallanDetails_Sheet1.Cells(i, 7).Text) = "0" Then
                sprChallanDetails_Sheet1.Cells(i, 7).Text = "Corporation Tax"
            ElseIf Trim(sprChallanDetails_Sheet1.Cells(i, 7).Text) = "1" Then
                sprChallanDetails_Sheet1.Cells(i, 7).Text = "Income Tax"
            End If
            sprChallanDetails_Sheet1.Cells(i, 8).Text = dt.Rows(i)("TypeOfPayment").ToString
            sprChallanDetails_Sheet1.Cells(i, 9).Text = dt.Rows(i)("Total").ToString
            sprChallanDetails_Sheet1.Cells(i, 10).Text = dt.Rows(i)("ChqNo").ToString
            sprChallanDetails_Sheet1.Cells(i, 11).Text = dt.Rows(i)("ChqDate").ToString
            sprChallanDetails_Sheet1.Cells(i, 12).Text = dt.Rows(i)("DrawnOnBank").ToString
            sprChallanDetails_Sheet1.Cells(i, 13).Text = dt.Rows(i)("DateOfPayment").ToString
            sprChallanDetails_Sheet1.Cells(i, 14).Text = dt.Rows(i)("BankBranchName").ToString
            sprChallanDetails_Sheet1.Cells(i, 15).Text = dt.Rows(i)("BSRCode").ToString
            sprChallanDetails_Sheet1.Cells(i, 16).Text = dt.Rows(i)("ChallanSrNo").ToString
        Next
        Dim intRow As Integer
        For intRow = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            txtTotalAmt.Text = Val(txtTotalAmt.Text) + Val(sprChallanDetails_Sheet1.Cells(intRow, 9).Value)
        Next
Skip:
        Exit Sub
ErrPart:
        ClsError.LogError("frmReportChallanDetails - LoadAllChallanEntries()")
        ClsError.ReportErrors()
        Resume Skip
        ' END : ERROR HANDLING
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintSpr(sprChallanDetails, "", "TaxPro IT")
    End Sub

    Private Sub cboAY_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAY.SelectedIndexChanged
        ' Clears data, but not formatting, over the whole non-empty area before reloading. Without
        ' this, rows from a year with more challans would linger below the new ones and be counted
        ' in the total.
        sprChallanDetails_Sheet1.ClearRange(0, 0, sprChallanDetails_Sheet1.NonEmptyRowCount, sprChallanDetails_Sheet1.NonEmptyColumnCount, True)
        LoadAllChallanEntries()
    End Sub

    Private Sub btnPrint_MouseHover(sender As Object, e As EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnPrint_MouseLeave(sender As Object, e As EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Shows a row when the search text appears, ignoring case, in the assessee name (3), challan
    ''' number (4) or challan date (5), or when the Total (9) contains Val of the text. Every other
    ''' row is hidden. Empty text matches everything, so all rows show. Non-numeric text such as
    ''' "abc" gives Val 0, which also matches any total containing "0". Hiding rows leaves
    ''' txtTotalAmt unchanged.
    ''' </summary>
    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click
        Dim Row As Integer
        For Row = 0 To sprChallanDetails_Sheet1.NonEmptyRowCount - 1
            Dim blnFound As Object = UCase(sprChallanDetails_Sheet1.Cells(Row, 3).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprChallanDetails_Sheet1.Cells(Row, 4).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprChallanDetails_Sheet1.Cells(Row, 5).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(sprChallanDetails_Sheet1.Cells(Row, 9).Value).Contains(Val(txtChnSearch.Text))
            If blnFound Then
                sprChallanDetails_Sheet1.Rows(Row).Visible = True
            Else
                sprChallanDetails_Sheet1.Rows(Row).Visible = False
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs the search on every keystroke. Nothing is passed for both arguments because the click
    ''' handler ignores them.
    ''' </summary>
    Private Sub txtChnSearch_TextChanged(sender As Object, e As EventArgs) Handles txtChnSearch.TextChanged
        PicPanSearch_Click(Nothing, Nothing)
    End Sub

End Class
