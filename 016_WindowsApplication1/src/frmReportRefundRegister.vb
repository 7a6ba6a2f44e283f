' Lists every assessee whose tax figures for the chosen assessment year give a refund (negative
' TaxOrRefund), merged with any saved refund details and the date a "Refund Checked" entry was
' last recorded. Changing the year combo retitles the form, refills the sheet through
' LoadTaxRefundRegister and recolours its rows. Refund status can be fetched by driving a Chrome
' session to the online refund status page, either for one double-clicked PAN or for every row
' still lacking a remark. Each fetch records a work entry. Saving replaces the stored refund rows
' for the year with the grid's contents. The all-years mode reshapes the same sheet into one
' column per year for a single assessee.
Imports FarPoint.Win
Public Class frmReportRefundRegister

    ''' <summary>
    ''' The year list must be filled before SelectedIndex is copied from frmReport, because setting
    ''' the index raises cboAY_SelectedIndexChanged (when it differs from the current one), and that
    ''' handler performs the first load of the sheet.
    ''' </summary>
    Private Sub frmTaxRefundRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        TextBackColor(Me.Panel1)
        MouseLeaveEvent(Me.btnSave)
        MouseLeaveEvent(Me.btnPreview)
        MouseLeaveEvent(Me.btnPrint)
        MouseLeaveEvent(Me.btnExportReport)
        MouseLeaveEvent(Me.btnClose)
        cboAY.Items.AddRange(strAYList)
        Me.cboAY.SelectedIndex = frmReport.cboAY.SelectedIndex
        ' The grid is kept 50 pixels smaller than the panel in each direction.
        Me.sprTaxRefundRegister.Height = Me.Panel1.Height - 50
        Me.sprTaxRefundRegister.Width = Me.Panel1.Width - 50

    End Sub

    ''' <summary>
    ''' Closing also raises FormClosed, which shows frmReport again, so the close box and this
    ''' button both return the user to frmReport.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        frmReport.BringToFront()
        frmReport.Show()

    End Sub

    Private Sub frmTaxRefundRegister_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        frmReport.BringToFront()
        frmReport.Show()
    End Sub

    Private Sub cboAY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAY.SelectedIndexChanged

        ' The caption carries the selected year text, so it always names the year whose rows are
        ' shown.
        Me.Text = "TaxPro IT - Tax Refund Status Details for A.Y.: " & Me.cboAY.Text
        LoadTaxRefundRegister()
        SetSpreadAlternatingRowColor(Me.sprTaxRefundRegister_Sheet1)
    End Sub


    ''' <summary>
    ''' Fills the sheet for the selected year. Only the year text feeds the two queries, and any
    ''' single quotes in it are doubled before it is embedded in SQL.
    ''' </summary>
    Private Sub LoadTaxRefundRegister()

        With Me.sprTaxRefundRegister_Sheet1
            ' Setting the row count to 0 and then to 50 discards every cell from the previous year
            ' before the new rows are written.
            .RowCount = 0
            .RowCount = 50
            Dim rsWork As DataTable
            ' All "Refund Checked" work rows for the year are fetched once here and then searched
            ' in memory for each assessee, instead of issuing one query per row.
            StrSql = "Select * From WorkDoneOn Where AY ='" & Replace(cboAY.Text, "'", "''") & "' and WorkDesc ='Refund Checked'"
            rsWork = GetTable(StrSql)

            ' The inner join keeps only assessees with tax details for the year. The left join on
            ' TaxRefundDetails, limited to the same year, still returns assessees with no saved
            ' refund record; their columns 6 to 12 come out blank.
            StrSql = "Select A.AssesseeNo, A.AssesseeName,A.PAN,A.Assessee_Group,B.TaxOrRefund, C.* " & _
                     " From TaxDetails B join AssesseeInfo A ON B.AssesseeNo=A.AssesseeNo left join TaxRefundDetails C on B.AssesseeNo=C.AssesseeNo and C.AY='" & Replace(cboAY.Text, "'", "''") & "'" & _
                    " Where B.AY='" & Replace(cboAY.Text, "'", "''") & "' AND B.TaxOrRefund < 0 order by A.AssesseeName"
            Dim rst As DataTable
            rst = GetTable(StrSql)
            Dim intRow As Integer
            Dim LngAssesseeNo As Long
            intRow = 0
            LngAssesseeNo = 0
            Dim RowHeight As Short
            For i = 0 To rst.Rows.Count - 1

                ' Rows are ordered by name, so repeated rows for one assessee (for example, from
                ' several refund records) arrive together. Only the first row of each consecutive
                ' run of the same AssesseeNo is written to the sheet.
                If LngAssesseeNo <> Val(rst.Rows(i)("AssesseeNo").ToString) Then
                    LngAssesseeNo = Val(rst.Rows(i)("AssesseeNo").ToString)
                    ' Keeps one spare row at the bottom. With 50 rows, writing at intRow 49 first
                    ' grows the sheet to 51.
                    If intRow >= Me.sprTaxRefundRegister_Sheet1.Rows.Count - 1 Then
                        .Rows.Count += 1
                    End If

                    .Cells(intRow, 0).Text = rst.Rows(i)("AssesseeNo").ToString
                    .Cells(intRow, 1).Text = rst.Rows(i)("AssesseeName").ToString
                    .Cells(intRow, 2).Text = rst.Rows(i)("PAN").ToString
                    .Cells(intRow, 3).Text = rst.Rows(i)("Assessee_Group").ToString
                    ' TaxOrRefund is negative for a refund, so negating it shows the claimed
                    ' amount as positive: -1500 is shown as 1500. Column 5 is never written by
                    ' this load.
                    .Cells(intRow, 4).Text = -rst.Rows(i)("TaxOrRefund").ToString
                    .Cells(intRow, 6).Text = rst.Rows(i)("RefundReceivedAmt").ToString
                    .Cells(intRow, 7).Text = rst.Rows(i)("Interest").ToString
                    .Cells(intRow, 8).Text = rst.Rows(i)("PaymentMode").ToString
                    .Cells(intRow, 9).Text = rst.Rows(i)("ReferenceNo").ToString
                    .Cells(intRow, 10).Text = rst.Rows(i)("RefundRemark").ToString
                    .Cells(intRow, 11).Text = rst.Rows(i)("AccountNo").ToString
                    .Cells(intRow, 12).Text = rst.Rows(i)("RefundReceivedDate").ToString
                    Dim drWork() As DataRow
                    ' Val normalises the number before it is used in the DataTable filter
                    ' expression. Column 13 takes the WorkDate of the first matching work row, or
                    ' stays blank when there is none.
                    drWork = rsWork.Select("AssesseeNo=" & Val(rst.Rows(i)("AssesseeNo").ToString).ToString & "")
                    If drWork.Length > 0 Then
                        .Cells(intRow, 13).Text = drWork(0)("WorkDate").ToString
                    End If
                    ' Each row's height is set to fit its content, so long remarks are not
                    ' clipped.
                    RowHeight = .Rows(intRow).GetPreferredHeight()
                    .Rows(intRow).Height = RowHeight
                    intRow = intRow + 1

                End If
            Next i

        End With

    End Sub


    ''' <summary>
    ''' Switches the sheet to a per-assessee view with one row per refund field and one column per
    ''' assessment year.
    ''' </summary>
    Private Sub RefundStatusAllAY()
        Dim rs As New DataTable
        ' The assessee list is bound only once, from assessees that have any refund record. It is
        ' left with no selection so that nothing is loaded until the user picks one.
        If cboAssesseeList.Items.Count = 0 Then
            strSql = "select (AssesseeName+'-'+PAN) as AssesseeName,AssesseeNo from AssesseeInfo where AssesseeNo in (select distinct(AssesseeNo) from TaxRefundDetails)"
            rs = GetTable(strSql)

            If rs.Rows.Count > 0 Then
                cboAssesseeList.DataSource = rs
                cboAssesseeList.DisplayMember = "AssesseeName"
                cboAssesseeList.ValueMember = "AssesseeNo"
                cboAssesseeList.SelectedIndex = -1
            End If
        End If
        ' Save, export, print, preview and the year combo are hidden because this layout no longer
        ' matches the year-based columns they work with.
        btnExportReport.Visible = False
        btnPreview.Visible = False
        btnPrint.Visible = False
        btnSave.Visible = False
        cboAY.Visible = False
        With sprTaxRefundRegister_Sheet1
            ' Resetting the sheet to 9 rows and 2 columns also removes any year columns added for
            ' a previously chosen assessee, so columns do not pile up on reselection.
            .RowCount = 9
            .ColumnCount = 2
            .Columns(1).Locked = True
            .Columns(1).BackColor = Color.Transparent
            .Columns(1).Label = "Descriptions"
            .Cells(0, 1).Text = "Refund Claimed"
            .Cells(1, 1).Text = "Refund Received Rs."
            .Cells(2, 1).Text = "Interest u/s 244-A Rs."
            .Cells(3, 1).Text = "Mode of Payment"
            .Cells(4, 1).Text = "Reference Number"
            .Cells(5, 1).Text = "Status / Remark"
            .Cells(6, 1).Text = "Account Number"
            .Cells(7, 1).Text = "Refund Claimed Date"
            .Cells(8, 1).Text = "Refund Received Date"
        End With

        SetSpreadAlternatingRowColor(sprTaxRefundRegister_Sheet1)
        With sprTaxRefundRegister_Sheet1
            If cboAssesseeList.SelectedIndex > 0 Then
                lblChrome.Text = cboAssesseeList.Text
                StrSql = "select * from TaxRefundDetails where AssesseeNo=" & cboAssesseeList.SelectedValue.ToString & " order by AY desc"
                rs = New DataTable
                rs = GetTable(strSql)

                ' One column is appended per refund record, starting at index 2, newest year first
                ' because of the descending sort. For example, three records fill columns 2, 3 and
                ' 4, each labelled "AY" plus the year.
                For i = 0 To rs.Rows.Count - 1
                    .Columns.Count += 1
                    .Columns(i + 2).Width = 90
                    .Columns(i + 2).Label = "AY " & rs.Rows(i)("AY").ToString
                    .Cells(0, i + 2).Text = rs.Rows(i)("RefundClaimedAmt").ToString
                    .Cells(1, i + 2).Text = rs.Rows(i)("RefundReceivedAmt").ToString
                    .Cells(2, i + 2).Text = rs.Rows(i)("Interest").ToString
                    .Cells(3, i + 2).Text = rs.Rows(i)("PaymentMode").ToString
                    .Cells(4, i + 2).Text = rs.Rows(i)("ReferenceNo").ToString
                    .Cells(5, i + 2).Text = rs.Rows(i)("RefundRemark").ToString
                    .Cells(6, i + 2).Text = rs.Rows(i)("AccountNo").ToString
                    .Cells(7, i + 2).Text = rs.Rows(i)("RefundClaimedDate").ToString
                    .Cells(8, i + 2).Text = rs.Rows(i)("RefundReceivedDate").ToString
                Next
            End If
        End With


    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim str As String = ""

        str = "Assessee Refund Details for A.Y. " & Me.cboAY.Text.ToString
        ' PrintSpr receives the whole spread plus a title built from the selected year.
        Call PrintSpr(Me.sprTaxRefundRegister, str, "TaxPro IT")
    End Sub

    ''' <summary>
    ''' Exports the spread to an Excel file. The default name uses strAY, not the combo text, and
    ''' filter index 2 selects "All files".
    ''' </summary>
    Private Sub btnExportReport_Click(sender As Object, e As EventArgs) Handles btnExportReport.Click
        On Error GoTo L1

        Dim FileDlg As New SaveFileDialog
        FileDlg.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        FileDlg.FilterIndex = 2
        FileDlg.RestoreDirectory = True
        FileDlg.FileName = "Refund Details " & strAY.ToString
        If FileDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' ".xls" is appended to whatever name the dialog returns. BothCustomOnly writes the
            ' custom row and column headers along with the cells.
            Me.sprTaxRefundRegister.SaveExcel(FileDlg.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            ShowMessage("File Exported Successfully")
        End If
L0:
        Exit Sub
' Any error is logged under this handler's name and reported, then execution resumes at L0 and
' leaves without the success message.
L1:
        LogError("frmTaxRefundRegister - btnExportReport_Click")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Rewrites the year's refund records from the grid. All stored rows for the year are deleted
    ''' first. The select that follows then returns an empty table with the right schema, so every
    ''' added row is treated as an insert by UpdateDataSet.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        StrSql = "Delete from TaxRefundDetails where AY='" & Replace(Me.cboAY.Text.ToString, "'", "''") & "'"
        RunSql(StrSql)
        StrSql = "Select * from TaxRefundDetails where AY='" & Replace(Me.cboAY.Text.ToString, "'", "''") & "'"
        Dim rst As DataTable
        rst = GetTable(StrSql)
        Dim RowToAdd As DataRow
        With Me.sprTaxRefundRegister_Sheet1
            ' Only rows up to the last non-empty one are saved. Val turns blank amount cells into
            ' 0. The group, status-date and check-date columns are not written back.
            For i = 0 To .NonEmptyRowCount - 1

                RowToAdd = rst.NewRow

                RowToAdd("AssesseeNo") = Val(.Cells(i, 0).Value)
                RowToAdd("AY") = Me.cboAY.Text.ToString
                RowToAdd("PAN") = .Cells(i, 2).Text
                RowToAdd("AssesseeName") = .Cells(i, 1).Text
                RowToAdd("RefundClaimedAmt") = Val(.Cells(i, 4).Value)
                RowToAdd("RefundReceivedAmt") = Val(.Cells(i, 6).Value)
                RowToAdd("Interest") = Val(.Cells(i, 7).Value)
                RowToAdd("PaymentMode") = .Cells(i, 8).Text
                RowToAdd("ReferenceNo") = .Cells(i, 9).Text
                RowToAdd("RefundRemark") = .Cells(i, 10).Text
                RowToAdd("AccountNo") = .Cells(i, 11).Text
                RowToAdd("RefundReceivedDate") = .Cells(i, 12).Text
                rst.Rows.Add(RowToAdd)
            Next
            ' The same select text is passed with the table so that UpdateDataSet can build its
            ' commands against TaxRefundDetails.
            UpdateDataSet(StrSql, rst)
            ShowMessage("Data Saved Successfully..")
        End With
L0:
        Exit Sub
L1:
        LogError("frmRefundDetail - btnSave_Click")
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Each hover and leave handler passes its sender, cast to Button, to the shared helper that
    ''' changes the button's appearance.
    ''' </summary>
    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnPrint_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnPrint_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnPreview_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnPreview_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    Private Sub btnExportReport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnExportReport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(CType(sender, Button))
    End Sub

    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(CType(sender, Button))
    End Sub

    ''' <summary>
    ''' Only a double-click on the PAN column does anything. When the Chrome option is checked, the
    ''' status is fetched in the browser; otherwise frmUtility is opened in refund-check mode.
    ''' </summary>
    Private Sub sprTaxRefundRegister_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTaxRefundRegister.CellDoubleClick
        If e.Column <> 2 Then Exit Sub

        If chkChrome.Checked = True Then
            Dim strPan As String = sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 2).Text
            ' The year field is built from the first four characters of the year text, so
            ' "2023-24" becomes "2023-2024".
            Dim FY As String = Microsoft.VisualBasic.Left(cboAY.Text, 4)
            FY = FY & "-" & (Val(FY) + 1)
            If sprTaxRefundRegister_Sheet1.Cells(e.Row, 2).Text = "" Then Exit Sub
            Dim WD As New DriverforAutomation("Chrome")
            WD.Navigate("https://tin.tin.nsdl.com/oltas/refund-status-home.html")
            System.Threading.Thread.Sleep(100)
            WD.ClickByXpath("/html/body/div/div[2]/div[2]/div[1]/div[1]/section/div/div/form/input[2]")
            System.Threading.Thread.Sleep(200)
            WD.PerformsendKeysById("pannum", strPan)
            WD.PerformsendKeysById("year", FY)
            ' After the PAN and year are entered, focus is moved to the page's HID_IMG_TXT1 field.
            ' The loop below then keeps the UI responsive until the browser URL reaches the result
            ' servlet. An empty URL ends the handler immediately.
            WD.PerformScript("$('#HID_IMG_TXT1').focus();")

            Do Until WD.Url.Contains("https://tin.tin.nsdl.com/oltas/servlet/TaxRefundStatusmobile")
                If WD.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop

            ' Result cells 1 to 4 go to columns 8 to 11 of the active row. Cell 5 fills column 12
            ' only when it parses as a date, and is then written in short date form.
            sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 8).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[1]")
            sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 9).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[2]")
            sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 10).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[3]")
            sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 11).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[4]")

            If IsDate(WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[5]")) Then
                sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 12).Text = FormatDateTime(CDate(WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[5]")), DateFormat.ShortDate)
            End If
            ' Records the check against the assessee number in column 0, so the next load shows it
            ' in column 13.
            Call WorkDoneTriggered("Refund Checked", Val(sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 0).Value), cboAY.Text)
            WD.PerformScript("$('#HID_IMG_TXT1').focus();")

            WD.DisposeForDriver()
        Else
            If sprTaxRefundRegister_Sheet1.Cells(e.Row, 2).Text = "" Then Exit Sub
            ' An open frmUtility is closed first so that it is shown again with blnCheckRefund
            ' already set.
            If frmUtility.IsHandleCreated = True Then
                frmUtility.Close()
            End If
            frmUtility.blnCheckRefund = True
            frmUtility.Show()
            frmUtility.btnUpdate.Visible = True
            Call WorkDoneTriggered("Refund Checked", Val(sprTaxRefundRegister_Sheet1.Cells(e.Row, 0).Value), cboAY.Text)
        End If

    End Sub


    ''' <summary>
    ''' Shows a hint on the PAN column explaining that a double-click fetches the refund status.
    ''' </summary>
    Private Sub sprTaxRefundRegister_TextTipFetch(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprTaxRefundRegister.TextTipFetch
        If e.Column = 2 Then
            e.ShowTip = True
            e.TipText = "To check Refund Process Status,double click on the PAN Number."
            e.View.TextTipAppearance.Font = New Font("Times New Roman", 10, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Filters rows with a case-insensitive substring match on the assessee number or name.
    ''' Matching rows get contiguous header numbers: if only rows 0 and 3 match, they are labelled 1
    ''' and 2. Empty search text matches every row, which restores the full list.
    ''' </summary>
    Private Sub PicPanSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPanSearch.Click
        Dim ii As Short
        ii = 1
        With Me.sprTaxRefundRegister_Sheet1
            For i As Integer = 0 To .NonEmptyRowCount - 1
                If UCase(.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Or UCase(.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Then
                    .Rows(i).Visible = True
                    .RowHeader.Cells(i, 0).Text = ii
                    ii = ii + 1
                Else
                    .Rows(i).Visible = False
                End If
            Next
        End With
    End Sub

    Private Sub txtChnSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChnSearch.TextChanged
        ' Filters live as the user types by reusing the search button handler.
        PicPanSearch_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fetches status in one Chrome session for each row whose remark column is blank and whose PAN
    ''' has exactly 10 characters, so rows already filled are skipped on a rerun. On Error Resume
    ''' Next makes a failing step continue with the next statement.
    ''' </summary>
    Private Sub lblChrome_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblChrome.LinkClicked
        On Error Resume Next
        Dim i As Integer
        Dim WD As New DriverforAutomation("Chrome")
        Dim strStartFY As String = Microsoft.VisualBasic.Left(cboAY.Text, 4)
        Dim strLink As String = "https://tin.tin.nsdl.com/oltas/refund-status-home.html"

        System.Threading.Thread.Sleep(100)
        WD.ClickByXpath("/html/body/div/div[2]/div[2]/div[1]/div[1]/section/div/div/form/input[2]")
        System.Threading.Thread.Sleep(300)

        ' Built the same way as in the double-click handler: "2023-24" becomes "2023-2024".
        Dim strEndFY As String = strStartFY & "-" & (Val(strStartFY) + 1).ToString
        With Me.sprTaxRefundRegister_Sheet1
            For i = 0 To .NonEmptyRowCount - 1
                If Trim(.Cells(i, 10).Text) = "" And Len(.Cells(i, 2).Text) = 10 Then
                    Application.DoEvents()
                    WD.Navigate(strLink)

                    WD.ClickByXpath("/html/body/div/div[2]/div[2]/div[1]/div[1]/section/div/div/form/input[2]")

                    WD.PerformsendKeysById("pannum", .Cells(i, 2).Text)
                    WD.PerformsendKeysById("year", strEndFY)
                    WD.PerformScript("$('#HID_IMG_TXT1').focus();")

                    ' The loop waits for the result page while keeping the UI responsive. An empty
                    ' URL exits the whole handler, leaving the remaining rows unfetched.
                    Do Until WD.Url.Contains("https://tin.tin.nsdl.com/oltas/servlet/TaxRefundStatusmobile")
                        If WD.Url = "" Then
                            Exit Sub
                        End If
                        Application.DoEvents()
                    Loop
                    ' A three-second pause gives the result table time to render before its cells
                    ' are read.
                    System.Threading.Thread.Sleep(3000)
                    Dim RefHeader As String = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[4]")
                    Dim ModeHeader As String = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/thead/tr/th[3]")

                    ' Result cells map to the same columns as in the double-click handler: cells 1
                    ' to 4 go to columns 8 to 11, and cell 5 goes to column 12 only when it is a
                    ' date.
                    .Cells(i, 8).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[1]")
                    .Cells(i, 9).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[2]")
                    .Cells(i, 10).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[3]")
                    .Cells(i, 11).Text = WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[4]")

                    If IsDate(WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[5]")) Then
                        .Cells(i, 12).Text = FormatDateTime(CDate(WD.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[5]")), DateFormat.ShortDate)
                    End If
                    Call WorkDoneTriggered("Refund Checked", Val(.Cells(i, 0).Value), cboAY.Text)
                    WD.PerformScript("$('#HID_IMG_TXT1').focus();")
                End If
            Next i
        End With


    End Sub

    ''' <summary>
    ''' Any change of the check box, checked or unchecked, shows the assessee list and switches to
    ''' the all-years layout.
    ''' </summary>
    Private Sub chkAllAY_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllAY.CheckedChanged
        cboAssesseeList.Visible = True
        RefundStatusAllAY()
    End Sub

    ''' <summary>
    ''' Binding a DataSource can raise this event before DisplayMember is set, when the text reads
    ''' "System.Data.DataRowView", or with no selection. Both cases are ignored so that the view is
    ''' not rebuilt for a half-bound list.
    ''' </summary>
    Private Sub cboAssesseeList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAssesseeList.SelectedIndexChanged
        If cboAssesseeList.SelectedIndex = -1 Then Exit Sub
        If cboAssesseeList.Text = "System.Data.DataRowView" Then Exit Sub
        If cboAssesseeList.Text <> "" Then
            RefundStatusAllAY()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Renumbers the visible rows after the auto-filter changes which rows are shown.
    ''' </summary>
    Private Sub sprTaxRefundRegister_AutoFilteredColumn(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprTaxRefundRegister.AutoFilteredColumn
        setFilteredRowNumber(Me.sprTaxRefundRegister_Sheet1)
    End Sub

    Private Sub sprTaxRefundRegister_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTaxRefundRegister.CellClick

    End Sub


End Class
