''' <summary>
''' Edits the bank challan rows for one advance-tax installment of the current assessee and year in
''' a spread grid, and keeps a running total in txtTotalChallan. Load fills a bank combo for column
''' 0 from master rows and loads any saved AdvTaxDetails rows for the installment. Edits set
''' blnFormChange and recompute the total, and a date typed in column 4 is checked against the
''' installment's cutoff. Save deletes and rewrites the installment's rows, pushes the total into
''' frmTaxDetail, runs its recalculations in a fixed order, and closes the form. Closing with
''' unsaved edits offers to run Save first.
''' </summary>
Public Class frmAdvChallan
    ''' <summary>
    ''' Set by any in-cell edit and cleared on load and after a successful save; FormClosing reads
    ''' it to decide whether to prompt.
    ''' </summary>
    Dim blnFormChange As Boolean
    Dim dtDate As Date
    Private Sub sprAdvanceTax_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAdvanceTax.Change
        Dim i As Short
        ' The total is rebuilt from zero on every change by summing column 5 over the non-empty
        ' rows. Val turns blank or non-numeric cells into 0, so amounts 5000 and blank give 5000.
        txtTotalChallan.Text = 0
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalChallan.Text = Val(txtTotalChallan.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 5).Value)
        Next i
        ' Only a committed edit in column 4, the challan date, triggers the cutoff check.
        If e.Column = 4 Then
            SetDateCellType(sprAdvanceTax_Sheet1.Cells(e.Row, 4).Text)
        End If
    End Sub

    Private Sub sprAdvanceTax_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAdvanceTax.EditChange
        ' EditChange fires while the user is still typing, so unsaved work is flagged before
        ' Change commits the cell.
        blnFormChange = True
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' activeSpread is set by the grid's MouseDown handler, so the menu actions act on the grid
        ' last clicked.
        InsertRows(activeSpread)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim i As Integer
        DeleteRows(activeSpread)
        ' Recomputed after deletion so removed rows no longer count toward the total.
        txtTotalChallan.Text = 0
        For i = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            txtTotalChallan.Text = Val(txtTotalChallan.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 5).Value)
        Next i
    End Sub
   
    Private Sub frmAdvChallan_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnFormChange = True Then
            If MsgBox("Do you want to save changes", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.Yes Then
                ' Answering No lets the form close and discards the edits.
                btnSave_Click(sender, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub frmAdvChallan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim dtData As DataTable
        Dim strBank() As String
        Dim objComboCT As FarPoint.Win.Spread.CellType.ComboBoxCellType

        ' Any error jumps to PROC_ERR, which logs and reports it under this procedure name and
        ' leaves the form partly loaded.
        On Error GoTo PROC_ERR
        TextBackColor(Me.pnlMain)
        MouseLeaveEvent(btnSave)
        blnFormChange = False

        ' For companies the heading shows the installment number as stored. For other statuses
        ' before "2017-18" it shows one less, so a stored 2 displays as 1. The year test compares
        ' strings, which orders years correctly while they share one width.
        Select Case strAssesseeStatus
            Case "Public Company", "Private Company", "Foreign Company"
                Label1.Text = "Advance Tax Payment for A.Y. " & strAY & " Installment No. " & lblInstallmentNo.Text
            Case Else
                If strAY < "2017-18" Then
                    Label1.Text = "Advance Tax Payment for A.Y. " & strAY & " Installment No. " & (Val(lblInstallmentNo.Text) - 1).ToString
                Else
                    Label1.Text = "Advance Tax Payment for A.Y. " & strAY & " Installment No. " & lblInstallmentNo.Text
                End If
        End Select

        '-- Bank Name
        objComboCT = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' Each combo item is col1, col2 and col4 joined by pipes, and ComboCloseUp later splits it
        ' into columns 0 to 2. Both branches build the same text with each database's
        ' concatenation syntax.
        If blnIsMySql = False Then
            StrSql = "select col1 +'|'+ col2 +'|'+ col4 from master where Description='" & "Bank" & "'"
        Else
            StrSql = "select CONCAT (col1 ,'|', col2 ,'|', col4) from master where Description='" & "Bank" & "'"
        End If

        dtData = Connect.GetTable(StrSql)
        ' With no bank rows the array gets upper bound -1, so the combo list is empty.
        ReDim strBank(dtData.Rows.Count - 1)
        For i = 0 To dtData.Rows.Count - 1
            strBank(i) = dtData.Rows(i).Item(0).ToString
        Next
        objComboCT.Items = strBank
        objComboCT.Editable = True
        objComboCT.ListOffset = 0
        objComboCT.MaxDrop = 10
        objComboCT.ListWidth = 0
        sprAdvanceTax_Sheet1.Columns(0).CellType = objComboCT

        '-- Advance Tax details
        dtData = New DataTable
        dtData.Clear()
        ' Rows are keyed by assessee, year and installment; only the year is quote-escaped,
        ' because the other two are numbers.
        StrSql = "Select * From AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.Replace("'", "''") & "' and InstallmentNo=" & Val(lblInstallmentNo.Text) & " "
        dtData = Connect.GetTable(StrSql)
        For i = 0 To dtData.Rows.Count - 1
            ' The grid grows by one row once loading reaches its last row, which leaves a blank
            ' row for new entries. With RowCount 3 and three saved rows, i = 2 raises RowCount to
            ' 4.
            If i >= sprAdvanceTax_Sheet1.RowCount - 1 Then
                sprAdvanceTax_Sheet1.RowCount += 1
            End If
            sprAdvanceTax_Sheet1.Cells(i, 0).Text = dtData.Rows(i).Item("BankBranchName").ToString
            sprAdvanceTax_Sheet1.Cells(i, 1).Text = dtData.Rows(i).Item("BankBranch").ToString
            sprAdvanceTax_Sheet1.Cells(i, 2).Text = dtData.Rows(i).Item("BSRCode").ToString
            sprAdvanceTax_Sheet1.Cells(i, 3).Text = dtData.Rows(i).Item("ChallanNo").ToString
            sprAdvanceTax_Sheet1.Cells(i, 4).Text = dtData.Rows(i).Item("ChallanDate").ToString
            sprAdvanceTax_Sheet1.Cells(i, 5).Value = Val(dtData.Rows(i).Item("ChallanAmount").ToString)
            txtTotalChallan.Text = Val(txtTotalChallan.Text) + Val(sprAdvanceTax_Sheet1.Cells(i, 5).Value)
        Next i
        sprAdvanceTax.Focus()
        sprAdvanceTax_Sheet1.SetActiveCell(0, 0)

        Exit Sub
PROC_ERR:
        Dim strProcName As String
        strProcName = "frmAdvChallan - Form_Load"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()

    End Sub
    ''' <summary>
    ''' Shows a message when the given date falls after the installment's cutoff date and changes no
    ''' cell type. Companies, and any status from "2017-18", use five cutoffs: 15 Jun, 15 Sep and 15
    ''' Dec of the year in strFinancialYear's first four characters, then 15 Mar and 31 Mar of
    ''' strAYLeft + 1. Other statuses use four. For example, installment 2 with a financial year
    ''' starting 2018 gives "15/09/2018".
    ''' </summary>
    Private Sub SetDateCellType(ByVal strCdate As String)
        Dim strSetDate As String
        strSetDate = ""

        If strAssesseeStatus = "Private Company" Or strAssesseeStatus = "Public Company" Or strAssesseeStatus = "Foreign Company" Or strAY >= "2017-18" Then
            Select Case lblInstallmentNo.Text
                Case "1"
                    strSetDate = "15/06/" & Microsoft.VisualBasic.Left(strFinancialYear, 4)
                Case "2"
                    strSetDate = "15/09/" & Microsoft.VisualBasic.Left(strFinancialYear, 4)
                Case "3"
                    strSetDate = "15/12/" & Microsoft.VisualBasic.Left(strFinancialYear, 4)
                Case "4"
                    strSetDate = "15/03/" & (CInt(strAYLeft) + 1).ToString
                Case "5"
                    strSetDate = "31/03/" & (CInt(strAYLeft) + 1).ToString
            End Select
        Else
            Select Case lblInstallmentNo.Text
                Case 1
                    strSetDate = "15/09/" & Microsoft.VisualBasic.Left(strFinancialYear, 4)
                Case 2
                    ' CDate turns this text into a Date, which is stored back as a string in the
                    ' current culture's format before the comparison below parses it again.
                    strSetDate = CDate("18/12/" & Microsoft.VisualBasic.Left(strFinancialYear, 4))
                Case 3
                    strSetDate = "15/03/" & (CInt(strAYLeft) + 1).ToString
                Case 4
                    strSetDate = "31/03/" & (CInt(strAYLeft) + 1).ToString
            End Select
        End If
        ' Both sides are parsed with CDate under the current culture, and an unmatched installment
        ' leaves strSetDate empty. The check only warns; the entered date stays in the cell.
        If CDate(strCdate) > CDate(strSetDate) Then
            ShowErrorMessage("Challan Date Should be within Quarter.")
        End If
    End Sub

    Private Sub sprAdvanceTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprAdvanceTax.MouseDown
        activeSpread = sprAdvanceTax
    End Sub

    Private Sub sprAdvanceTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAdvanceTax.KeyDown
        ' The Delete key removes the selected rows through the shared DeleteRows helper.
        If e.KeyValue = Keys.Delete Then
            DeleteRows(activeSpread)
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        PrintSpr(activeSpread, "", "TaxPro IT")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim intRow As Short
        Dim dr As DataRow
        Dim dtDetails As DataTable

        On Error GoTo PROC_ERR
        ' Save replaces the rows rather than updating them: it deletes all rows for this
        ' installment and reloads the now-empty table only for its schema. It then adds one row
        ' per grid line and writes them back with UpdateDataSet.
        StrSql = "DELETE  From AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.Replace("'", "''") & "' and InstallmentNo=" & Val(lblInstallmentNo.Text) & " "
        Connect.RunSql(StrSql)

        StrSql = "Select * From AdvTaxDetails where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.Replace("'", "''") & "' and InstallmentNo=" & Val(lblInstallmentNo.Text) & " "

        dtDetails = Connect.GetTable(StrSql)
        For intRow = 0 To sprAdvanceTax_Sheet1.NonEmptyRowCount - 1
            ' Lines with a zero or blank amount are not saved, even when their bank columns are
            ' filled.
            If Val(sprAdvanceTax_Sheet1.Cells(intRow, 5).Value) = 0 Then Continue For
            dr = dtDetails.NewRow
            dr.Item("AY") = strAY
            dr.Item("AssesseeNo") = intAssesseeNo
            dr.Item("InstallmentNo") = Val(lblInstallmentNo.Text)
            dr.Item("BankBranchName") = sprAdvanceTax_Sheet1.Cells(intRow, 0).Text
            dr.Item("BankBranch") = sprAdvanceTax_Sheet1.Cells(intRow, 1).Text
            dr.Item("BSRCode") = sprAdvanceTax_Sheet1.Cells(intRow, 2).Text
            dr.Item("ChallanNo") = sprAdvanceTax_Sheet1.Cells(intRow, 3).Text
            dr.Item("ChallanDate") = sprAdvanceTax_Sheet1.Cells(intRow, 4).Text
            dr.Item("ChallanAmount") = Val(sprAdvanceTax_Sheet1.Cells(intRow, 5).Value)
            dtDetails.Rows.Add(dr)
        Next

        Connect.UpdateDataSet(StrSql, dtDetails)
        ' The installment total goes to column 3 of frmTaxDetail's grid at row installment minus
        ' one, so installment 3 writes row 2.
        frmTaxDetail.sprAdvanceTax_Sheet1.Cells(Val(lblInstallmentNo.Text) - 1, 3).Value = Val(txtTotalChallan.Text)
        ' The recalculations run in this order: 234C, then the sheet total, then 234B, 234A and
        ' 234F; keep this order when changing them.
        frmTaxDetail.CalculateInterest234C()
        frmTaxDetail.CalculateAdvTaxSheetTotal()
        frmTaxDetail.CalculateInterest234B()
        frmTaxDetail.CalculateInterest234A()
        frmTaxDetail.CalculateInterest234F()
        ' Cleared before Close so FormClosing does not prompt again.
        blnFormChange = False
        Me.Close()
        Exit Sub
' On error the form stays open with the grid intact, though the delete above may already have run.
PROC_ERR:
        Dim strProcName As String
        strProcName = "frmAdvChallan - TsbSave_Click"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
    End Sub

    Private Sub sprAdvanceTax_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAdvanceTax.ComboCloseUp
        ' A picked combo entry containing pipes is split into bank name, branch and BSR code in
        ' columns 0 to 2. The three Tabs then move focus on toward the challan number column.
        If sprAdvanceTax_Sheet1.Cells(e.Row, e.Column).Text.Contains("|") Then
            Dim strtxt As String
            strtxt = sprAdvanceTax_Sheet1.Cells(e.Row, 0).Text
            sprAdvanceTax_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strtxt, "|")(0))
            sprAdvanceTax_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strtxt, "|")(1))
            sprAdvanceTax_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strtxt, "|")(2))
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' These two handlers have no Handles clause, so they run only if attached elsewhere with
    ''' AddHandler.
    ''' </summary>
    Private Sub btnChallanDetails_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MouseHoverEvent(CType(sender, System.Windows.Forms.Button))
    End Sub

    Private Sub btnChallanDetails_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MouseLeaveEvent(CType(sender, System.Windows.Forms.Button))
    End Sub

    ''' <summary>
    ''' Shared helpers set the hover look, and Load calls MouseLeaveEvent to set the button's
    ''' initial look.
    ''' </summary>
    Private Sub btnSave_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(CType(sender, System.Windows.Forms.Button))
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(CType(sender, System.Windows.Forms.Button))
    End Sub
End Class
