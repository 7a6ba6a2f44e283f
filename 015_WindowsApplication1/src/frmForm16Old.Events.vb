' Handles the events of the Form 16 screen: filling from the computation, printing through a
' Crystal report, editing the receipt grid, reading pipe-delimited combo entries into text boxes,
' and working with the spread grids. Screen-wide fields tie the handlers together. StrSql holds
' the statement being run, activeSpread remembers which grid was last clicked, blnFormLoad mutes
' the employer combo while loading, and ReportToPreview and strFormToPrint are set up for
' frmPrint. The receipt panel's open or closed state is kept only in btnReceiptNo's text.
Imports CrystalDecisions.Shared
Imports MySql.Data.MySqlClient
Imports SF = Syncfusion
Imports System.Data.SqlClient
Partial Public Class frmForm16Old
    Inherits System.Windows.Forms.Form

    ' Handlers of this screen's events that its own files do not hold: the same members of
    ' frmForm16, whose screen shares these controls.

    Private Sub btnFillFrom_Click(sender As Object, e As EventArgs) Handles btnFillFrom.Click
        ' ClearForm runs first so no figures from an earlier fill remain. When TaxDetails has no
        ' row for the assessee and strAY, LoadSalaryData exits early, leaving the form cleared.
        ClearForm()
        LoadSalaryData()
        lblMessage.Text = "From Computation "
    End Sub

    ''' <summary>
    ''' The button is passed to the shared MouseHoverEvent, and leaving it goes to MouseLeaveEvent,
    ''' so hover styling matches the other buttons.
    ''' </summary>
    Private Sub btnFillFrom_MouseHover(sender As Object, e As EventArgs) Handles btnFillFrom.MouseHover
        Dim b As Button
        b = CType(sender, Button)
        MouseHoverEvent(b)
        sender = CType(b, System.Object)
    End Sub

    Private Sub btnFillFrom_MouseLeave(sender As Object, e As EventArgs) Handles btnFillFrom.MouseLeave
        Dim b As Button
        b = CType(sender, Button)
        MouseLeaveEvent(b)
        sender = CType(b, System.Object)
    End Sub

    ''' <summary>
    ''' The report is loaded from the Form16 file in the Report folder under the startup path. The
    ''' report and strFormToPrint are both assigned before frmPrint is shown.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Form16"
        ReportToPreview.Load(Application.StartupPath & "\Report\Form16", OpenReportMethod.OpenReportByDefault)
        strFormToPrint = "Form16"

        frmPrint.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnReceiptNo_Click(sender As Object, e As EventArgs) Handles btnReceiptNo.Click
        Dim dtTable As DataTable
        Dim row As DataRow

        ' A button text of ">>" means the panel is closed, so a click opens it and loads the grid.
        ' Otherwise the click closes it and saves the grid back to Form16Receipt.
        If btnReceiptNo.Text = ">>" Then
            grbDeductorMaster.Visible = True
            grbDeductorMaster.Location = New Point(6, 35)
            ' A Point is used as the size: the width is the tab page width minus 100 and the
            ' height is 409.
            grbDeductorMaster.Size = New Point(TabPage1.Width - 100, 409)
            grbDeductorMaster.BringToFront()
            btnReceiptNo.Text = "<<"

            ' Apostrophes in strAY are doubled so the year fits inside the quoted SQL literal.
            StrSql = "Select * From Form16Receipt Where AY='" & strAY.ToString.Replace("'", "''") & "' order by DeductorName"
            dtTable = Connect.GetTable(StrSql)
            If dtTable.Rows.Count > 0 Then

                ' The sheet grows one row at a time only when the result has more rows than the
                ' sheet. Sheet rows past the result count keep their earlier text.
                For i As Integer = 0 To dtTable.Rows.Count - 1
                    If i >= sprReceiptDetail_Sheet1.RowCount Then
                        sprReceiptDetail_Sheet1.RowCount += 1
                    End If
                    sprReceiptDetail_Sheet1.Cells(i, 0).Text = dtTable.Rows(i)("DeductorName").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 1).Text = dtTable.Rows(i)("DedAddress").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 2).Text = dtTable.Rows(i)("PAN").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 3).Text = dtTable.Rows(i)("TAN").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 4).Text = dtTable.Rows(i)("ReceiptNo1").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 5).Text = dtTable.Rows(i)("ReceiptNo2").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 6).Text = dtTable.Rows(i)("ReceiptNo3").ToString
                    sprReceiptDetail_Sheet1.Cells(i, 7).Text = dtTable.Rows(i)("ReceiptNo4").ToString
                Next
            Else
                ' When no receipt rows are saved for the year, the grid is seeded from the
                ' deductee master, but only if that checkbox is ticked.
                If chkFillfromDeducteeMaster.Checked = True Then

                    FillDeducteeMaster()

                End If

            End If
        Else
            btnReceiptNo.Text = ">>"
            grbDeductorMaster.Visible = False
            ''insert into Form16Receipt table
            Dim dtTable2 As New DataTable
            ' The table is emptied before the grid's rows are written.
            StrSql = "Delete From Form16Receipt"
            Connect.RunSql(StrSql)


            ' After the delete this select returns no rows, so it only supplies the schema that
            ' NewRow builds from.
            StrSql = "Select * From Form16Receipt Where AY='" & strAY.ToString.Replace("'", "''") & "'"
            dtTable2 = Connect.GetTable(StrSql)
            ' The loop runs up to NonEmptyRowCount and skips any row whose deductor name is empty.
            ' For example, three non-empty rows where the second has a blank name produce two
            ' rows.
            For i As Int16 = 0 To sprReceiptDetail_Sheet1.NonEmptyRowCount - 1

                If sprReceiptDetail_Sheet1.Cells(i, 0).Text <> "" Then
                    row = dtTable2.NewRow
                    row("AY") = strAY.ToString
                    row("DeductorName") = sprReceiptDetail_Sheet1.Cells(i, 0).Text
                    row("DedAddress") = sprReceiptDetail_Sheet1.Cells(i, 1).Text
                    row("PAN") = sprReceiptDetail_Sheet1.Cells(i, 2).Text
                    row("TAN") = sprReceiptDetail_Sheet1.Cells(i, 3).Text
                    row("ReceiptNo1") = sprReceiptDetail_Sheet1.Cells(i, 4).Text
                    row("ReceiptNo2") = sprReceiptDetail_Sheet1.Cells(i, 5).Text
                    row("ReceiptNo3") = sprReceiptDetail_Sheet1.Cells(i, 6).Text
                    row("ReceiptNo4") = sprReceiptDetail_Sheet1.Cells(i, 7).Text

                    dtTable2.Rows.Add(row)
                End If
            Next
            ' The same select text that fetched the table is passed along with the new rows.
            Connect.UpdateDataSet(StrSql, dtTable2)
        End If

    End Sub

    Private Sub cboEmployerList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEmployerList.SelectedIndexChanged
        ' The combo is filled during load, so selection changes are ignored until blnFormLoad is
        ' cleared.
        If blnFormLoad = True Then Exit Sub

        Dim dtTbl As New DataTable
        Dim strValue As String = cboEmployerList.Text

        ' Address, PAN and TAN are blanked first, so an entry without "|" leaves them empty.
        txtEmployerAddress.Text = ""
        txtEmployerPAN.Text = ""
        txtTAN.Text = ""


        ' A deductee-master entry has the form name|address|PAN|TAN|r1|r2|r3|r4, and PAN and TAN
        ' are trimmed. For example, "A|B| P | T|1|2|3|4" gives the PAN "P". An entry with fewer
        ' than eight fields raises an index exception.
        If chkFillfromDeducteeMaster.Checked = True Then
            'fill from deductee master
            If strValue.Contains("|") = True Then

                txtEmployerAddress.Text = strValue.Split("|")(1).ToString
                txtEmployerPAN.Text = Trim(strValue.Split("|")(2).ToString)
                txtTAN.Text = Trim(strValue.Split("|")(3).ToString)
                txtReceiptNumber1.Text = strValue.Split("|")(4).ToString
                txtReceiptNumber2.Text = strValue.Split("|")(5).ToString
                txtReceiptNumber3.Text = strValue.Split("|")(6).ToString
                txtReceiptNumber4.Text = strValue.Split("|")(7).ToString
                txtEmployerName.Text = strValue.Split("|")(0).ToString
            End If
        Else
            'Fill from deductor master
            If strValue.Contains("|") = True Then

                ' In the deductor-master form, Val reads the second field as EmpId, so "Name|12"
                ' queries EmpId=12. Rows(0) expects a match, and with no matching row it raises an
                ' exception.
                StrSql = "Select * From EmployerDetails Where EmpId=" & Val(strValue.Split("|")(1).ToString) & ""
                dtTbl = Connect.GetTable(StrSql)
                txtEmployerName.Text = dtTbl.Rows(0)("EmpName").ToString
                ' Address, city, state and PIN are joined with single spaces, and null columns
                ' become empty. Missing parts therefore still leave their separating spaces.
                txtEmployerAddress.Text = IIf(IsDBNull(dtTbl.Rows(0)("EmpAddress")) = True, "", dtTbl.Rows(0)("EmpAddress")) + " " + IIf(IsDBNull(dtTbl.Rows(0)("EmpCity")) = True, "", dtTbl.Rows(0)("EmpCity")) + " " + IIf(IsDBNull(dtTbl.Rows(0)("EmpState")) = True, "", dtTbl.Rows(0)("EmpState")) + " " + IIf(IsDBNull(dtTbl.Rows(0)("PIN")) = True, "", dtTbl.Rows(0)("PIN"))
                txtEmployerPAN.Text = dtTbl.Rows(0)("PAN").ToString
                txtTAN.Text = dtTbl.Rows(0)("TAN").ToString

            End If

        End If

    End Sub

    Private Sub cboReceipt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReceipt.SelectedIndexChanged
        Dim strValue As String = cboReceipt.Text

        ' Fields 1 to 4 of the entry are the four receipt numbers, and field 0 is not used.
        If strValue.Contains("|") = True Then
            txtReceiptNumber1.Text = strValue.Split("|")(1).ToString
            txtReceiptNumber2.Text = strValue.Split("|")(2).ToString
            txtReceiptNumber3.Text = strValue.Split("|")(3).ToString
            txtReceiptNumber4.Text = strValue.Split("|")(4).ToString
        End If
    End Sub

    Private Sub cboVerification_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVerification.SelectedIndexChanged
        Dim strValue As String = cboVerification.Text

        ' The entry is read as person name|son or daughter of|capacity.
        If strValue.Contains("|") = True Then
            txtPersonResponsibleName.Text = strValue.Split("|")(0).ToString
            txtSonOrDaughterOf.Text = strValue.Split("|")(1).ToString
            txtCapacity.Text = strValue.Split("|")(2).ToString
        End If
    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' Rows are deleted from the grid that the MouseDown handlers last recorded in
        ' activeSpread.
        DeleteRows(activeSpread)
    End Sub

    Private Sub sprAnnexureI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAnnexureI.MouseDown
        ' Besides marking the grid active, a click calls its Change handler with synthetic
        ' arguments for row 0, column 0.
        activeSpread = sprAnnexureI
        sprAnnexureI_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAnnexureI), 0, 0))
    End Sub

    Private Sub sprAnnexureII_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAnnexureII.MouseDown
        activeSpread = sprAnnexureII
        sprAnnexureII_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAnnexureII), 0, 0))
    End Sub

    Private Sub sprDeduction_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        ' When the combo in column 0 closes, the text before the first "-" is copied into column
        ' 1. For example, "AB-Name" gives "AB", and text without "-" leaves column 1 unchanged.
        If e.Column = 0 Then
            If sprDeduction_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprDeduction_Sheet1.Cells(e.Row, 1).Text = sprDeduction_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
            End If
        End If
        ' Tab is sent after every close-up, whatever the column, so focus moves on to the next
        ' cell.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprInvestment_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        ' This works the same way as the deduction grid: the code before the first "-" in column 0
        ' goes into column 1, then Tab moves focus on.
        If e.Column = 0 Then
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub
End Class
