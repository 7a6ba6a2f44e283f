' Shows and edits the income-tax refund register for one assessment year in a Spread grid, and can
' fill parts of it by driving a browser through the e-filing portal and a refund-status site.
' LoadTaxRefundRegister builds one grid row per assessee that has a negative TaxOrRefund for the
' chosen year, and SaveData writes those same columns back to TaxRefundDetails. The browser
' handlers read a PAN from column 2 and a stored password from column 14, then copy fields from
' the site's tables into columns 6, 8 to 12, and 13. RefundStatusAllAY turns the same grid into a
' different layout: fixed description rows, with one column per year for a single assessee. The
' column positions are shared by the loader, SaveData, the search filter and every browser
' routine, so moving a column means changing all of them.
Imports Microsoft.VisualBasic.FileIO
Imports BriteRex.MainModule
Imports FarPoint.Win.Spread
Imports BriteRex
Imports System.IO


''' <summary>
''' In the per-year layout the grid columns are: 0 assessee number, 1 name, 2 PAN, 3 group, 4 refund
''' claimed, 6 refund received, 7 interest, 8 payment mode, 9 reference number, 10 remark, 11
''' account number, 12 received date, 13 date the refund was last checked, and 14 the stored
''' e-filing password, kept hidden.
''' </summary>
Public Class frmReportRefundRegister
    ''' <summary>
    ''' Button styling runs before the year list is filled. Filling the list first is what makes the
    ''' first grid load happen.
    ''' </summary>
    Private Sub frmTaxRefundRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MaximizeBox = False
        TextBackColor(Panel1)
        MouseLeaveEvent(btnSave)
        MouseLeaveEvent(btnPreview)
        MouseLeaveEvent(btnPrint)
        MouseLeaveEvent(btnExportReport)
        MouseLeaveEvent(btnClose)

        cboAY.Items.AddRange(strAYList)
        ' Copying the index from frmReport raises cboAY_SelectedIndexChanged, which loads the
        ' grid. Example: if frmReport has index 2 selected, the index here changes from -1 to 2
        ' and the register loads when the form opens. If frmReport has nothing selected (-1), no
        ' change event fires and the grid stays empty.
        cboAY.SelectedIndex = frmReport.cboAY.SelectedIndex
        ' The grid is sized from Panel1 once, at load, leaving a 50-pixel margin on each axis.
        sprTaxRefundRegister.Height = Panel1.Height - 50
        sprTaxRefundRegister.Width = Panel1.Width - 50
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' frmReport is shown again here and also in FormClosed, so closing with this button runs
        ' both handlers.
        Me.Close()
        frmReport.BringToFront()
        frmReport.Show()
    End Sub
    Private Sub frmTaxRefundRegister_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        frmReport.BringToFront()
        frmReport.Show()
    End Sub
    ''' <summary>
    ''' Each change of year reloads the whole grid. The alternating row colours are applied after
    ''' the reload because the reload clears and rebuilds the rows.
    ''' </summary>
    Private Sub cboAY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAY.SelectedIndexChanged
        Me.Text = "TaxPro IT - Tax Refund Status Details for A.Y.: " & cboAY.Text
        LoadTaxRefundRegister()
        SetSpreadAlternatingRowColor(sprTaxRefundRegister_Sheet1)
    End Sub
    ''' <summary>
    ''' Clears the grid and fills it from two queries. One query gives the assessees due a refund
    ''' for the year. The other gives the 'Refund Checked' work records, which only feed column 13.
    ''' </summary>
    Private Sub LoadTaxRefundRegister()

        sprTaxRefundRegister_Sheet1.RowCount = 0
        ' Setting RowCount to 0 first throws away the previous year's cell contents. The grid then
        ' restarts with 50 blank rows.
        sprTaxRefundRegister_Sheet1.RowCount = 50
        '====================================Refund Status ==============================
        StrSql = "Select * From WorkDoneOn Where AY ='" & cboAY.Text & "' and WorkDesc ='Refund Checked'"
        Dim dt_RefundChecked As DataTable = GetTable(StrSql)

        ' Only TaxDetails rows with TaxOrRefund below zero count as refunds. The left join keeps
        ' assessees that have no TaxRefundDetails row for the year, and their received, interest,
        ' mode and date cells come out blank.
        StrSql = "Select A.AssesseeNo, A.AssesseeName,A.PAN,A.eFilePwd,A.Assessee_Group,B.TaxOrRefund, C.*  " &
                 "From TaxDetails B join AssesseeInfo A ON B.AssesseeNo=A.AssesseeNo left join TaxRefundDetails C " &
                 "on B.AssesseeNo=C.AssesseeNo and C.AY='" & cboAY.Text & "' Where B.AY='" & cboAY.Text & "' AND B.TaxOrRefund < 0 " &
                 "order by A.AssesseeName"
        Dim DtRefundStatus = GetTable(StrSql)

        Dim ColSno As Int16, Row As Int32
        Dim lngAssessee As Int64
        Dim dr() As DataRow
        For i As Int32 = 0 To DtRefundStatus.Rows.Count - 1
            ' Rows with the same AssesseeNo that come one after another are collapsed into one
            ' grid row, and the first of them wins. Example: AssesseeNo values 12, 12, 15 give two
            ' grid rows. Because the query orders by name and not by number, the same number only
            ' repeats back to back.
            If Not lngAssessee = Val(DtRefundStatus.Rows(i)("AssesseeNo").ToString) Then
                lngAssessee = Val(DtRefundStatus.Rows(i)("AssesseeNo").ToString)

                ' Keeps at least one spare row below the one being written. Example: with 50 rows,
                ' Row 49 meets 49 >= 49, so a 51st row is added before row 49 is filled.
                If Row >= sprTaxRefundRegister_Sheet1.Rows.Count - 1 Then sprTaxRefundRegister_Sheet1.Rows.Count += 1
                sprTaxRefundRegister_Sheet1.Cells(Row, 0).Text = DtRefundStatus.Rows(i)("AssesseeNo").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 1).Text = DtRefundStatus.Rows(i)("AssesseeName").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 2).Text = DtRefundStatus.Rows(i)("PAN").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 3).Text = DtRefundStatus.Rows(i)("Assessee_Group").ToString
                ' Refunds are stored as negative numbers, and negating the text turns it back into
                ' a number. Example: "-1500" is shown as 1500.
                sprTaxRefundRegister_Sheet1.Cells(Row, 4).Text = -DtRefundStatus.Rows(i)("TaxOrRefund").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 6).Text = DtRefundStatus.Rows(i)("RefundReceivedAmt").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 7).Text = DtRefundStatus.Rows(i)("Interest").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 8).Text = DtRefundStatus.Rows(i)("PaymentMode").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 9).Text = DtRefundStatus.Rows(i)("ReferenceNo").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 10).Text = DtRefundStatus.Rows(i)("RefundRemark").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 11).Text = DtRefundStatus.Rows(i)("AccountNo").ToString
                sprTaxRefundRegister_Sheet1.Cells(Row, 12).Text = DtRefundStatus.Rows(i)("RefundReceivedDate").ToString
                Dim txt As New CellType.TextCellType

                sprTaxRefundRegister_Sheet1.Cells(Row, 14).Text = DtRefundStatus.Rows(i)("eFilePwd").ToString
                ' Column 14 is hidden again on every row, so the stored password never stays on
                ' screen after a reload.
                sprTaxRefundRegister_Sheet1.Columns(14).Visible = False

                ' The filter string looks like "AssesseeNo=12". Val removes any padding or leading
                ' zeros. Only the first matching work record supplies the check date.
                dr = dt_RefundChecked.Select("AssesseeNo=" & Val(DtRefundStatus.Rows(i)("AssesseeNo").ToString).ToString & "")
                If dr.Length > 0 Then
                    sprTaxRefundRegister_Sheet1.Cells(Row, 13).Text = dr(0)("WorkDate").ToString
                End If
                ' The row height is set to the preferred height of its content, so long names or
                ' remarks wrap into view. ColSno is only used to hold that height.
                ColSno = sprTaxRefundRegister_Sheet1.Rows(Row).GetPreferredHeight
                sprTaxRefundRegister_Sheet1.Rows(Row).Height = ColSno
                Row += 1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the grid as a fixed 9-row layout for one assessee. Column 1 holds labels and there
    ''' is one further column per TaxRefundDetails row, newest year first. The year controls and the
    ''' save, print and export buttons are hidden because this layout has nothing to do with the
    ''' single-year register.
    ''' </summary>
    Private Sub RefundStatusAllAY()
        Dim dt As New DataTable
        ' The assessee list is only filled when it is empty, so calls made from its own
        ' SelectedIndexChanged do not bind the list again.
        If cboAssesseeList.Items.Count = 0 Then
            StrSql = "select (AssesseeName+'-'+PAN) as AssesseeName,AssesseeNo from AssesseeInfo where " &
                "AssesseeNo in (select distinct(AssesseeNo) from TaxRefundDetails)"
            dt = GetTable(StrSql)
            If dt.Rows.Count > 0 Then
                cboAssesseeList.DataSource = dt
                cboAssesseeList.DisplayMember = "AssesseeName"
                cboAssesseeList.ValueMember = "AssesseeNo"
                ' Clearing the selection right after binding means the first pass only draws the
                ' labels. An assessee is loaded only when the user makes a choice.
                cboAssesseeList.SelectedIndex = -1
            End If
        End If
        btnExportReport.Visible = False
        btnPreview.Visible = False
        btnPrint.Visible = False
        btnSave.Visible = False
        cboAY.Visible = False
        ' Setting ColumnCount to 2 removes the year columns left from a previous assessee before
        ' the new ones are added.
        sprTaxRefundRegister_Sheet1.RowCount = 9
        sprTaxRefundRegister_Sheet1.ColumnCount = 2

        sprTaxRefundRegister_Sheet1.Columns(1).Locked = True
        sprTaxRefundRegister_Sheet1.Columns(1).BackColor = Color.Transparent
        sprTaxRefundRegister_Sheet1.Columns(1).Label = "Descriptions"

        sprTaxRefundRegister_Sheet1.Cells(0, 1).Text = "Refund Claimed"
        sprTaxRefundRegister_Sheet1.Cells(1, 1).Text = "Refund Received Rs."
        sprTaxRefundRegister_Sheet1.Cells(2, 1).Text = "Interest u/s 244-A Rs."
        sprTaxRefundRegister_Sheet1.Cells(3, 1).Text = "Mode of Payment"
        sprTaxRefundRegister_Sheet1.Cells(4, 1).Text = "Reference Number"
        sprTaxRefundRegister_Sheet1.Cells(5, 1).Text = "Status / Remark"
        sprTaxRefundRegister_Sheet1.Cells(6, 1).Text = "Account Number"
        sprTaxRefundRegister_Sheet1.Cells(7, 1).Text = "Refund Claimed Date"
        sprTaxRefundRegister_Sheet1.Cells(8, 1).Text = "Refund Received Date"
        SetSpreadAlternatingRowColor(sprTaxRefundRegister_Sheet1)

        ' With no assessee chosen, the method stops here and leaves only the label column.
        If cboAssesseeList.SelectedIndex < 0 Then
            Exit Sub
        End If
        lblChrome.Text = cboAssesseeList.Text
        StrSql = "select * from TaxRefundDetails where AssesseeNo=" & cboAssesseeList.SelectedValue.ToString & " order by AY desc"
        dt = New DataTable
        dt = GetTable(StrSql)
        ' One column is added per record, at index i + 2. Example: three records for years in
        ' descending order fill columns 2, 3 and 4, and each column's header is "AY " followed by
        ' that record's year.
        For i As Int32 = 0 To dt.Rows.Count - 1
            sprTaxRefundRegister_Sheet1.Columns.Count += 1
            sprTaxRefundRegister_Sheet1.Columns(i + 2).Width = 90
            sprTaxRefundRegister_Sheet1.Columns(i + 2).Label = "AY " & dt.Rows(i)("AY").ToString

            sprTaxRefundRegister_Sheet1.Cells(0, i + 2).Text = dt.Rows(i)("RefundClaimedAmt").ToString
            sprTaxRefundRegister_Sheet1.Cells(1, i + 2).Text = dt.Rows(i)("RefundReceivedAmt").ToString
            sprTaxRefundRegister_Sheet1.Cells(2, i + 2).Text = dt.Rows(i)("Interest").ToString
            sprTaxRefundRegister_Sheet1.Cells(3, i + 2).Text = dt.Rows(i)("PaymentMode").ToString
            sprTaxRefundRegister_Sheet1.Cells(4, i + 2).Text = dt.Rows(i)("ReferenceNo").ToString
            sprTaxRefundRegister_Sheet1.Cells(5, i + 2).Text = dt.Rows(i)("RefundRemark").ToString
            sprTaxRefundRegister_Sheet1.Cells(6, i + 2).Text = dt.Rows(i)("AccountNo").ToString
            sprTaxRefundRegister_Sheet1.Cells(7, i + 2).Text = dt.Rows(i)("RefundClaimedDate").ToString
            sprTaxRefundRegister_Sheet1.Cells(8, i + 2).Text = dt.Rows(i)("RefundReceivedDate").ToString
        Next
    End Sub
    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim str As String = ""
        str = "Assessee Refund Details for A.Y. " & cboAY.Text.ToString
        ' Prints the grid as currently laid out, with the year from cboAY in the title.
        PrintSpr(sprTaxRefundRegister, str, "TaxPro IT")
    End Sub
    Private Sub btnExportReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportReport.Click
        ' Any error jumps to L1, where it is logged and reported, and then Resume L0 leaves the
        ' handler.
        On Error GoTo L1
        Dim objExceptionNote As New SaveFileDialog
        objExceptionNote.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        ' FilterIndex 2 selects "All files". The ".xls" suffix is always added to the chosen name,
        ' so the default name becomes "Refund Details " plus strAY plus ".xls".
        objExceptionNote.FilterIndex = 2
        objExceptionNote.RestoreDirectory = True
        objExceptionNote.FileName = "Refund Details " & strAY.ToString
        If objExceptionNote.ShowDialog = DialogResult.OK Then
            ' BothCustomOnly includes the custom row and column headers in the saved workbook.
            sprTaxRefundRegister.SaveExcel(objExceptionNote.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.BothCustomOnly)
            BriteRexMain.ShowMessage("File Exported Successfully")
        End If
L0:
        Exit Sub
L1:
        LogError("frmTaxRefundRegister - btnExportReport_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The success message is shown once SaveData returns. SaveData handles its own errors.
        SaveData()
        BriteRexMain.ShowMessage("Data Saved Successfully...")
    End Sub
    ''' <summary>
    ''' Replaces every TaxRefundDetails row for the selected year with the current grid contents.
    ''' The order matters: the delete runs first, so the select that follows returns an empty table
    ''' whose columns are used as the template for the new rows.
    ''' </summary>
    Private Sub SaveData()
        On Error GoTo L1

        StrSql = "Delete from TaxRefundDetails where AY='" & cboAY.Text.ToString & "'"
        RunSql(StrSql)

        StrSql = "Select * from TaxRefundDetails where AY='" & cboAY.Text.ToString & "'"

        Dim myRow As DataRow
        Dim dt As DataTable = GetTable(StrSql)
        ' NonEmptyRowCount stops at the last row that has content. Rows hidden by the search box
        ' are still inside that range and are saved too.
        For i As Int32 = 0 To sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1
            myRow = dt.NewRow
            ' Val turns an empty cell into 0, so blank amount or number cells are saved as 0 and
            ' not as nulls.
            myRow("AssesseeNo") = Val(sprTaxRefundRegister_Sheet1.Cells(i, 0).Value)
            myRow("AY") = cboAY.Text.ToString
            myRow("PAN") = sprTaxRefundRegister_Sheet1.Cells(i, 2).Text
            myRow("AssesseeName") = sprTaxRefundRegister_Sheet1.Cells(i, 1).Text
            ' Column 4 holds the refund claimed, already converted to a positive figure by the
            ' loader. Columns 3, 13 and 14 are not written back.
            myRow("RefundClaimedAmt") = Val(sprTaxRefundRegister_Sheet1.Cells(i, 4).Value)
            myRow("RefundReceivedAmt") = Val(sprTaxRefundRegister_Sheet1.Cells(i, 6).Value)
            myRow("Interest") = Val(sprTaxRefundRegister_Sheet1.Cells(i, 7).Value)
            myRow("PaymentMode") = sprTaxRefundRegister_Sheet1.Cells(i, 8).Text
            myRow("ReferenceNo") = sprTaxRefundRegister_Sheet1.Cells(i, 9).Text
            myRow("RefundRemark") = sprTaxRefundRegister_Sheet1.Cells(i, 10).Text
            myRow("AccountNo") = sprTaxRefundRegister_Sheet1.Cells(i, 11).Text
            myRow("RefundReceivedDate") = sprTaxRefundRegister_Sheet1.Cells(i, 12).Text
            dt.Rows.Add(myRow)
        Next
        ' The new rows are sent with the same select text so that the table can be matched to
        ' TaxRefundDetails for the year.
        UpdateDataSet(StrSql, dt)

L0:
        Exit Sub
L1:
        LogError("frmRefundDetail - btnSave_Click")
        ReportErrors()
        Resume L0

    End Sub
    ''' <summary>
    ''' The hover and leave handlers for all five buttons send the button to the shared
    ''' MouseHoverEvent and MouseLeaveEvent helpers.
    ''' </summary>
    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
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
    Private Sub btnExportReport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnExportReport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExportReport.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Logs one assessee, the active row, into the e-filing portal and copies the first row of the
    ''' AIS refund table back into that grid row. Any state the portal does not expect ends the
    ''' handler through the Exit Sub checks.
    ''' </summary>
    Private Sub sprTaxRefundRegister_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprTaxRefundRegister.CellDoubleClick
        Dim strAssessee As String
        Dim pwd As String
        Dim Iecount As Integer
        Dim Chrome As DriverforAutomation
        ' The PAN and password are read before any browser work starts, so the active row can
        ' change while the browser runs without changing which assessee is used.
        strAssessee = sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 2).Text
        pwd = sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 14).Text
        Chrome = New DriverforAutomation("Chrome")
        Chrome.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        ' DoEvents and the fixed sleeps run on the UI thread. The sleeps give the page time to
        ' render before the next element lookup.
        Application.DoEvents()
        Threading.Thread.Sleep(400)
        Chrome.WaitForElementById("panAdhaarUserId", 30)
        Threading.Thread.Sleep(100)
        Chrome.ClickById("panAdhaarUserId")
        Chrome.PerformsendKeysById("panAdhaarUserId", strAssessee)
        Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' Waits for the portal to move to the password step. The known error texts for an unknown,
        ' locked or deactivated account, a closed driver, or an empty URL all end the handler
        ' instead of looping forever.
        Do
            If Chrome.DriverClose Then Exit Sub
            If blnChromeNothing = True Then Exit Sub
            If Chrome.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
            If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
            If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
            If Chrome.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until Chrome.Url.Contains("password")
        ' Ticks the page's password checkbox before the password is typed in.
        Chrome.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        Threading.Thread.Sleep(500)
        sprTaxRefundRegister_Sheet1.Columns(14).Visible = True
        Chrome.PerformsendKeysById("loginPasswordField", pwd)
        Threading.Thread.Sleep(1500)
        Chrome.SelectAndSendEnterkey("loginPasswordField")
        Threading.Thread.Sleep(500)
        ' Clicks the second button of the login-attempts popup. If no popup is present this click
        ' finds nothing.
        Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
        Threading.Thread.Sleep(500)
        ' Waits until the dashboard loads, with the same exits on a closed driver or an empty URL.
        Do
            If Chrome.DriverClose Then Exit Sub
            If blnChromeNothing = True Then Exit Sub
            If Chrome.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until Chrome.Url.Contains("dashboard")

        Threading.Thread.Sleep(1500)
        ' The AIS link opens in a new browser tab. SwitchToTab(1) moves the driver to that second
        ' tab before the page is read.
        Chrome.ClickByXpath("//*[@id='AIS']")
        Threading.Thread.Sleep(500)
        Chrome.ClickByXpath("//*[@id='AIS']/span")
        Threading.Thread.Sleep(500)
        Chrome.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
        Threading.Thread.Sleep(1000)
        Chrome.SwitchToTab(1)
        Threading.Thread.Sleep(2000)
        ' The AIS tab is ready once its URL contains "instructions".
        Do
            If Chrome.DriverClose Then Exit Sub
            If Chrome.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop Until Chrome.Url.Contains("instructions")
        Threading.Thread.Sleep(500)
        ' Moves through the AIS tabs to the fourth item of the Form 26 view, which the next reads
        ' take their data from.
        Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
        Threading.Thread.Sleep(500)
        Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[1]")
        Threading.Thread.Sleep(500)
        Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[1]/app-tab-items/ul/li[4]/a/span")
        Threading.Thread.Sleep(500)
        Dim strData As String = Chrome.GetStringbyPath("//*[@id='demand-And-refund-content']")

        ' Copies cells 3, 5 and 6 of the first table row into columns 8 (mode), 6 (received) and
        ' 12 (date).
        sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 8).Text = Chrome.GetStringbyPath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[2]/div/div/div[2]/div/div[2]/div/app-single-grid-table/div[1]/table/tbody/tr/td[3]/span")
        Threading.Thread.Sleep(200)
        sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 6).Text = Chrome.GetStringbyPath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[2]/div/div/div[2]/div/div[2]/div/app-single-grid-table/div[1]/table/tbody/tr/td[5]/span")
        Threading.Thread.Sleep(200)
        sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 12).Text = Chrome.GetStringbyPath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[2]/div/div/div[2]/div/div[2]/div/app-single-grid-table/div[1]/table/tbody/tr/td[6]/span")
        Threading.Thread.Sleep(200)
        ' A received amount above zero marks the whole row light green. Example: "2500" gives 2500
        ' > 0, so the row is green, while an empty cell gives Val 0 and leaves the row as it was.
        If Val(sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 6).Text) > 0 Then
            sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 1).Row.BackColor = Color.LightGreen
        End If


        Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
        Chrome.QuitForDriver()

        ' Column 14 is hidden again once the session has been closed.
        sprTaxRefundRegister_Sheet1.Columns(14).Visible = False
        Threading.Thread.Sleep(200)

    End Sub
    Private Sub sprTaxRefundRegister_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles sprTaxRefundRegister.TextTipFetch
        ' The tip only appears over column 2, the PAN column that the double-click handler reads.
        If e.Column = 2 Then

            e.ShowTip = True
            e.TipText = "To check Refund Process Status,double click on the PAN Number."
            e.View.TextTipAppearance.Font = New Font("Times New Roman", 10, FontStyle.Regular)
        End If

    End Sub

    ''' <summary>
    ''' Shows only the rows whose column 0 or column 1 contains the search text, ignoring case, and
    ''' numbers the shown rows 1, 2, 3 in the row header. Example: if "sh" matches rows 0 and 3,
    ''' they are labelled 1 and 2 and rows 1 and 2 are hidden. Empty text matches every row.
    ''' </summary>
    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click
        Dim myCount As Int16 = 1

        For i As Int32 = 0 To sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1
            ' Or evaluates both sides, so both cells are always read. A cell that is not a match
            ' on one side can still be kept by the other.
            If UCase(sprTaxRefundRegister_Sheet1.Cells(i, 0).Text).Contains(UCase(txtChnSearch.Text)) Or
                UCase(sprTaxRefundRegister_Sheet1.Cells(i, 1).Text).Contains(UCase(txtChnSearch.Text)) Then
                sprTaxRefundRegister_Sheet1.Rows(i).Visible = True
                sprTaxRefundRegister_Sheet1.RowHeader.Cells(i, 0).Text = myCount
                myCount += 1
            Else
                sprTaxRefundRegister_Sheet1.Rows(i).Visible = False
            End If

        Next
    End Sub

    Private Sub txtChnSearch_TextChanged(sender As Object, e As EventArgs) Handles txtChnSearch.TextChanged
        ' Re-runs the filter on every keystroke. The click handler does not use sender or e, so
        ' passing Nothing is fine.
        PicPanSearch_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Goes through grid rows that have a 10-character PAN and an empty remark, and for each one
    ''' reads the refund-status site's result table into columns 8 to 12. It then records a 'Refund
    ''' Checked' entry, which LoadTaxRefundRegister later shows in column 13.
    ''' </summary>
    Private Sub lblChrome_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChrome.LinkClicked
        ' With Resume Next, a failed element lookup or click is skipped and processing continues,
        ' so a page layout the code does not expect can leave cells blank without stopping the
        ' loop.
        On Error Resume Next
        Dim inDriverRowCount As Integer
        Dim Chrome As New DriverforAutomation("Chrome")
        Dim strAY As String = Mid(cboAY.Text, 1, 4)
        Dim strReqDetailNSDL As String = "https://tin.tin.nsdl.com/oltas/refund-status-home.html"
        Threading.Thread.Sleep(100)
        Chrome.ClickByXpath("/html/body/div/div[2]/div[2]/div[1]/div[1]/section/div/div/form/input[2]")
        Threading.Thread.Sleep(300)
        ' Builds the year range from the first four characters of cboAY. Example: "2023-24" gives
        ' "2023", and "2023" plus "-" plus 2024 gives "2023-2024". The + runs before the &, so the
        ' addition is done on a number.
        strAY = strAY & "-" & Val(strAY) + 1

        For inDriverRowCount = 0 To sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1
            ' A row is skipped once column 10 has text, so running the routine again only retries
            ' assessees that have no remark yet.
            If Trim(sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 10).Text) = "" And Len(sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 2).Text) = 10 Then
                Application.DoEvents()

                Chrome.Navigate(strReqDetailNSDL)
                Chrome.ClickByXpath("/html/body/div/div[2]/div[2]/div[1]/div[1]/section/div/div/form/input[2]")
                Chrome.PerformsendKeysById("pannum", sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 2).Text)
                Chrome.PerformsendKeysById("year", strAY)

                Chrome.PerformScript("$('#HID_IMG_TXT1').focus();")
                ' The loop only ends when the URL reaches the result servlet, so the form has to
                ' be submitted in the browser before the table is read. An empty URL ends the
                ' whole handler.
                Do Until Chrome.Url.Contains("https://tin.tin.nsdl.com/oltas/servlet/TaxRefundStatusmobile")
                    If Chrome.Url = "" Then Exit Sub
                    Application.DoEvents()
                Loop
                ' The fixed pause gives the result table time to fill before its cells are read.
                Threading.Thread.Sleep(3000)
                Dim strHead As String = Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[4]")
                Dim strSeqNo As String = Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/thead/tr/th[3]")
                ' Cells 1 to 4 of the result row go into columns 8, 9, 10 and 11 in that order.
                ' Filling column 10 is what makes the row be skipped on later runs.
                sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 8).Text = Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[1]")
                sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 9).Text = Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[2]")
                sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 10).Text = Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[3]")
                sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 11).Text = Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[4]")
                ' The fifth cell is only stored in column 12 when it parses as a date, and it is
                ' then formatted as a short date.
                If IsDate(Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[5]")) = True Then
                    sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 12).Text = FormatDateTime(Chrome.GetStringbyPath("//*[@id='basic-form']/section/div/div/section/div[2]/table/tbody/tr/td[5]"), DateFormat.ShortDate)
                End If

                ' The entry uses the same "Refund Checked" description and year that
                ' LoadTaxRefundRegister looks for in WorkDoneOn.
                WorkDoneTriggered("Refund Checked", Val(sprTaxRefundRegister_Sheet1.Cells(inDriverRowCount, 0).Value), cboAY.Text)

                Chrome.PerformScript("$('#HID_IMG_TXT1').focus();")

            End If
        Next
    End Sub

    Private Sub chkAllAY_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllAY.CheckedChanged

        ' Runs on either change of the check box. It shows the assessee list and switches the grid
        ' to the per-year layout.
        cboAssesseeList.Visible = True
        RefundStatusAllAY()
    End Sub

    Private Sub cboAssesseeList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAssesseeList.SelectedIndexChanged
        ' Binding a DataTable to the list raises this event before DisplayMember is set, and at
        ' that point Text reads "System.Data.DataRowView". That case is ignored, and so is the -1
        ' selection that RefundStatusAllAY sets.
        If cboAssesseeList.SelectedIndex = -1 Then Exit Sub
        If cboAssesseeList.Text = "System.Data.DataRowView" Then Exit Sub
        If Not cboAssesseeList.Text = "" Then RefundStatusAllAY()
    End Sub

    Private Sub sprTaxRefundRegister_AutoFilteredColumn(sender As Object, e As AutoFilteredColumnEventArgs) Handles sprTaxRefundRegister.AutoFilteredColumn
        ' Renumbers the rows that stay visible after an auto-filter, the same way the search box
        ' does.
        setFilteredRowNumber(sprTaxRefundRegister_Sheet1)

    End Sub

    Private Sub sprTaxRefundRegister_CellClick(sender As Object, e As CellClickEventArgs) Handles sprTaxRefundRegister.CellClick

    End Sub

    Private Sub sprTaxRefundRegister_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTaxRefundRegister.MouseDown
        ' Records this grid in activeSpread before the context menu opens, so the menu actions
        ' work on this grid.
        activeSpread = sprTaxRefundRegister
        If e.Button = MouseButtons.Right Then
            ContextMenuStrip1.Show(sprTaxRefundRegister, e.X, e.Y)
        End If

    End Sub

    Private Sub HideColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideColumnToolStripMenuItem.Click
        ' Hides whichever column holds the active cell.
        sprTaxRefundRegister_Sheet1.Columns(sprTaxRefundRegister_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub UnhideColumnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnhideColumnToolStripMenuItem.Click
        ' Makes every column visible, including column 14 with the stored password.
        For i As Int32 = 0 To sprTaxRefundRegister_Sheet1.ColumnCount - 1
            sprTaxRefundRegister_Sheet1.Columns(i).Visible = True
        Next
    End Sub

    ''' <summary>
    ''' Shows column 14 and gives it a text cell type whose PasswordChar is the null character, so
    ''' the stored value is shown as it was typed.
    ''' </summary>
    Private Sub ShowEfilingPwdToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowEfilingPwdToolStripMenuItem.Click
        sprTaxRefundRegister_Sheet1.Columns(14).Visible = True
        Dim txt As New CellType.TextCellType
        txt.PasswordChar = Nothing
        sprTaxRefundRegister_Sheet1.Columns(14).CellType = txt
    End Sub


    ''' <summary>
    ''' For each row from index 1 onward, logs into the e-filing portal, opens AIS and starts a
    ''' download from the download dialog. The password comes from the Tag of column 14, not from
    ''' its Text.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        Dim InDriverRowCount As Integer
        Dim Chrome As New DriverforAutomation("Chrome")
        Dim strReqDetailCPC As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        For InDriverRowCount = 1 To sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1

            Chrome.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
            Application.DoEvents()
            Threading.Thread.Sleep(400)
            Chrome.WaitForElementById("panAdhaarUserId", 30)
            Threading.Thread.Sleep(100)
            Chrome.ClickById("panAdhaarUserId")
            Chrome.PerformsendKeysById("panAdhaarUserId", sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 2).Text)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            Do
                If Chrome.DriverClose Then Exit Sub
                If blnChromeNothing Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("password")
            Chrome.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
            Threading.Thread.Sleep(500)
            sprTaxRefundRegister_Sheet1.Columns(14).Visible = True
            ' Tag.ToString throws if no Tag was set, and Resume Next then moves on without typing
            ' a password.
            Chrome.PerformsendKeysById("loginPasswordField", sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 14).Tag.ToString)
            Threading.Thread.Sleep(1500)
            Chrome.SelectAndSendEnterkey("loginPasswordField")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button/span")
            Threading.Thread.Sleep(300)
            ' Stays on the login pages until the dashboard appears. On the way it dismisses the
            ' "session is currently active" popup and the welcome screen, either of which can
            ' appear between login and dashboard.
            Do Until Chrome.Url.Contains("dashboard")
                If blnChromeNothing = True Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
                If Chrome.GetContent("body").ToString.Contains("session is currently active") Then
                    Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                End If
                If Chrome.Url.Contains("welcomeScreen") Then
                    Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If
            Loop
            Threading.Thread.Sleep(100)
            ' Waits until the word "Loading" is gone from the page body before scrolling to the
            ' top and clicking on.
            Do Until Chrome.GetContent("body").ToString.Contains("Loading") = False
                If blnChromeNothing Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
                If Chrome.DriverClose() Then Exit Sub
            Loop

            Chrome.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Threading.Thread.Sleep(100)
            Do
                If Chrome.DriverClose Then Exit Sub
                If blnChromeNothing Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("dashboard")

            Threading.Thread.Sleep(400)
            Chrome.ClickByXpath("//*[@id='AIS']/span")
            Threading.Thread.Sleep(300)
            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
            Threading.Thread.Sleep(1000)
            ' AIS opens in a second tab. The driver switches to it and waits for the instructions
            ' URL.
            Chrome.SwitchToTab(1)
            Threading.Thread.Sleep(2000)
            Do
                If Chrome.DriverClose Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("instructions")
            Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
            Threading.Thread.Sleep(300)
            Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn/div/button/span")
            Threading.Thread.Sleep(400)
            Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn/div/div/button[2]")
            Threading.Thread.Sleep(500)
            ' Waits until the AIS home page shows, after choosing the second item of the dropdown.
            Do
                If Chrome.DriverClose Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("home")
            ''=======================form 26 as download===================
            Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[2]/div[2]/div/img[2]")

            ' Waits until the dialog header text reads exactly "Download" before clicking its
            ' download button.
            Do
                If Chrome.DriverClose Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.getInnerTextbyXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[1]") = "Download"
            Chrome.ClickByXpath("/html/body/div/div[2]/div/mat-dialog-container/app-download/div[2]/div[2]/div/div[2]/button")
            Threading.Thread.Sleep(500)
            sprTaxRefundRegister_Sheet1.Columns(14).Visible = False
            Chrome.DisposeForDriver()
        Next
    End Sub

    ''' <summary>
    ''' For every non-empty row, starts a fresh browser, logs in with the PAN from column 2 and the
    ''' password from column 14, and copies the first row of the AIS refund table into columns 8, 6
    ''' and 12. A wrong password skips to the next row. A closed driver ends the loop and still
    ''' shows the completion message.
    ''' </summary>
    Private Sub lblChrome1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblChrome1.LinkClicked
        On Error Resume Next
        Dim InDriverRowCount As Integer

        For InDriverRowCount = 0 To sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1
            ' A new driver is created for each assessee and quit at the end of that pass, so no
            ' session carries over from one assessee to the next.
            Dim Chrome As New DriverforAutomation("Chrome")
            Chrome.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Chrome.WaitForElementById("panAdhaarUserId", 30)
            Threading.Thread.Sleep(100)
            Chrome.ClickById("panAdhaarUserId")
            Chrome.PerformsendKeysById("panAdhaarUserId", sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 2).Text)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            Do
                If Chrome.DriverClose Then Exit Sub
                If blnChromeNothing Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("password")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
            Threading.Thread.Sleep(500)
            sprTaxRefundRegister_Sheet1.Columns(14).Visible = True
            Chrome.PerformsendKeysById("loginPasswordField", sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 14).Text)

            Threading.Thread.Sleep(1500)
            Chrome.SelectAndSendEnterkey("loginPasswordField")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
            Threading.Thread.Sleep(500)
            ' Watches the login result. Password errors quit the driver and jump to L1, the next
            ' row. A closed driver jumps to L0, after the loop. The session-active popup, the
            ' welcome screen and the not-authenticated error are each clicked through until the
            ' dashboard URL appears.
            Do
                If Chrome.DriverClose Then GoTo L0
                If Chrome.GetContent("body").ToString.Contains("Invalid Password") Then Chrome.QuitForDriver() : GoTo L1
                If Chrome.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then Chrome.QuitForDriver() : GoTo L1
                If Chrome.GetContent("body").ToString.Contains(" Invalid Password, Please retry") Then Chrome.QuitForDriver() : GoTo L1
                If Chrome.GetContent("body").ToString.Contains("session is currently active") Then
                    Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                Else

                    If Chrome.Url.Contains("welcomeScreen") Then
                        Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                    Else
                        If Chrome.GetContent("body").ToString.Contains("Error : Request is not authenticated") Then
                            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")

                        End If
                    End If
                End If
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("dashboard")
            ' This check and the dashboard and "Loading" waits that follow repeat the
            ' login-completion checks, so the AIS clicks only start once the dashboard is settled.
            Do Until Chrome.GetContent("body").ToString.Contains("Loading") = False
                If Chrome.DriverClose Then GoTo L0
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop
            Do Until Chrome.Url.Contains("dashboard")
                If blnChromeNothing = True Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
                If Chrome.GetContent("body").ToString.Contains("session is currently active") Then
                    Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                End If
                If Chrome.Url.Contains("welcomeScreen") Then
                    Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If
            Loop
            Threading.Thread.Sleep(100)
            Do Until Chrome.GetContent("body").ToString.Contains("Loading") = False
                If blnChromeNothing Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
                If Chrome.DriverClose() Then Exit Sub
            Loop

            Chrome.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Threading.Thread.Sleep(100)

            Threading.Thread.Sleep(1600)

            Chrome.ClickByXpath("//*[@id='AIS']")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='AIS']/span")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[3]/div/div/div[3]/button[2]")
            Threading.Thread.Sleep(1000)
            Chrome.SwitchToTab(1)
            Threading.Thread.Sleep(2000)
            Do
                If Chrome.DriverClose Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("instructions")
            Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-instructions/div/app-ais-dash-tabs/nav/a[2]/span")
            Threading.Thread.Sleep(300)
            Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[1]/div[2]/app-dropdown-btn")
            Threading.Thread.Sleep(900)
            Chrome.ClickById("dropdownMenuButton")
            Threading.Thread.Sleep(500)
            Dim z As Integer = 1
            Do
                ' The dropdown item is matched by its exact visible text, "F.Y. " followed by
                ' strAY. This is the module-level strAY, not the year in cboAY.
                Dim ss As String = "F.Y. " & strAY
                Chrome.ClickById("dropdownMenuButton")
                Threading.Thread.Sleep(600)
                Chrome.PerformXPath("//div[contains(@class,'dropdown-menu') and contains(@class,'show')]//button[contains(@class,'dropdown-item') and normalize-space()='" & ss & "']")
                Threading.Thread.Sleep(500)
                Chrome.ClickByXpath("//*[@id='content-page']/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[1]")
                Threading.Thread.Sleep(500)
                Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais/div/div/div[2]/div[2]/app-ais-card/div/div[1]")
                Threading.Thread.Sleep(500)
                Chrome.ClickByXpath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[1]/app-tab-items/ul/li[4]/a")
                Threading.Thread.Sleep(500)
                Dim strData As String = Chrome.GetStringbyPath("//*[@id='demand-And-refund-content']")
                Threading.Thread.Sleep(1000)
                ' Reads the nested span of cells 3, 5 and 6, one level deeper than the
                ' double-click handler reads, into columns 8, 6 and 12.
                sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 8).Text = Chrome.GetStringbyPath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[2]/div/div/div[2]/div/div[2]/div/app-single-grid-table/div[1]/table/tbody/tr/td[3]/span/span")
                Threading.Thread.Sleep(200)
                sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 6).Text = Chrome.GetStringbyPath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[2]/div/div/div[2]/div/div[2]/div/app-single-grid-table/div[1]/table/tbody/tr/td[5]/span/span")
                Threading.Thread.Sleep(200)
                sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 12).Text = Chrome.GetStringbyPath("/html/body/app-root/app-index/div/div/div/app-ais-form26/div/div/div[4]/div/div/div[2]/div/div[2]/div/div/div[2]/div/div[2]/div/app-single-grid-table/div[1]/table/tbody/tr/td[6]/span/span")
                Threading.Thread.Sleep(200)
                If Val(sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 6).Text) > 0 Then
                    sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 1).Row.BackColor = Color.LightGreen
                End If
                ' The block ends with Exit Do, so it runs once per assessee.
                Exit Do
                z += 1
            Loop While z <= 6

            Chrome.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
            Chrome.QuitForDriver()
            Threading.Thread.Sleep(200)
' The password-error branches jump here, which goes straight on to the next row.
L1:
        Next
' A closed driver jumps here. The password column is hidden again and the completion message is
' shown.
L0:

        sprTaxRefundRegister_Sheet1.Columns(14).Visible = False
        ShowMessage("Refund Status has been updated Successfully...")
    End Sub

    ''' <summary>
    ''' Logs each row's assessee into the e-filing portal, opens the filed-returns status list, and
    ''' reads the status text of the card for the year in cboAY. A credited refund goes into columns
    ''' 12 and 8, and any other status goes into the remark column 10.
    ''' </summary>
    Private Sub LlblEfiling_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LlblEfiling.LinkClicked
        On Error Resume Next
        Dim InDriverRowCount As Integer
        Dim Chrome As DriverforAutomation
        Dim strReqDetailCPC As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        For InDriverRowCount = 0 To sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1
            Chrome = New DriverforAutomation("Chrome")
            Chrome.Navigate(strReqDetailCPC)
            Application.DoEvents()
            Threading.Thread.Sleep(100)
            Chrome.WaitForElementById("panAdhaarUserId", 30)
            Threading.Thread.Sleep(100)
            Chrome.ClickById("panAdhaarUserId")
            Chrome.PerformsendKeysById("panAdhaarUserId", sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 2).Text)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            Do
                If Chrome.DriverClose Then Exit Sub
                If blnChromeNothing Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
                If Chrome.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("password")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
            Threading.Thread.Sleep(500)
            sprTaxRefundRegister_Sheet1.Columns(14).Visible = True
            Chrome.PerformsendKeysById("loginPasswordField", sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 14).Text)

            Threading.Thread.Sleep(1500)
            Chrome.SelectAndSendEnterkey("loginPasswordField")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
            Threading.Thread.Sleep(500)
            Do
                ' Here the labels are the other way round from lblChrome1: a closed driver goes to
                ' L1, after the loop, and password errors go to L0, the next row.
                If Chrome.DriverClose Then GoTo L1
                If Chrome.GetContent("body").ToString.Contains("Invalid Password") Then Chrome.QuitForDriver() : GoTo L0
                If Chrome.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then Chrome.QuitForDriver() : GoTo L0
                If Chrome.GetContent("body").ToString.Contains(" Invalid Password, Please retry") Then Chrome.QuitForDriver() : GoTo L0
                If Chrome.GetContent("body").ToString.Contains("session is currently active") Then
                    Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                Else

                    If Chrome.Url.Contains("welcomeScreen") Then
                        Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                    Else
                        If Chrome.GetContent("body").ToString.Contains("Error : Request is not authenticated") Then
                            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
                        End If
                    End If
                End If
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop Until Chrome.Url.Contains("dashboard")
            Do Until Chrome.Url.Contains("dashboard")
                If blnChromeNothing Then Exit Sub
                If Chrome.Url = "" Then Exit Sub
                Application.DoEvents()
                If Chrome.GetContent("body").ToString.Contains("session is currently active") Then
                    Chrome.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                End If
                If Chrome.Url.Contains("welcomeScreen") Then
                    Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If
            Loop


            ' Walks the e-File menu to the returns status page. The last two clicks rely on the
            ' generated mat-menu-panel ids the portal gives these menus.
            Chrome.ClickByXpath("//*[@id='e-File']/span")

            Chrome.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='mat-menu-panel-22']/div/span[1]/span/div/button")

            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='mat-menu-panel-29']/div/span[2]/span/button")
            Threading.Thread.Sleep(500)

            ' This local strAY hides the module-level one for the rest of the loop body. Example:
            ' cboAY "2023-24" gives "A.Y. 2023-24", and the XPath then looks for the mat-card
            ' whose text contains that label.
            Dim strAY As String = "A.Y. " & cboAY.Text.Trim
            Dim strSearchAY As String = "//div[contains(text(),'" & strAY & "')]/ancestor::mat-card"
            ' Reads the matStepStatus text inside that year's card, trimmed on the next line
            ' before it is compared.
            Dim strData As String = Chrome.getInnerTextbyXpath(strSearchAY & "//div[contains(@class,'matStepStatus')]")

            strData = strData.Trim
            ' Column 2 of the row receives the "A.Y. ..." label.
            sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 2).Text = strAY
            Threading.Thread.Sleep(500)
            Chrome.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/section/div[1]/div/mat-card/div/div[4]/div[1]/span")

            ' Only the exact phrase "Refund credited to your Bank A/c" counts as credited. The
            ' green highlight still depends on the amount already in column 6, which this routine
            ' does not fill.
            If strData.Contains("Refund credited to your Bank A/c") Then
                sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 12).Text = strData
                sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 8).Text = Chrome.getInnerTextbyXpath(strSearchAY & "//div[contains(@class,'matStepDate')]")
                If Val(sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 6).Text) > 0 Then
                    sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 1).Row.BackColor = Color.LightGreen
                End If
            Else
                ' Any other status text, including an empty one when the card is not found, goes
                ' into the remark column.
                sprTaxRefundRegister_Sheet1.Cells(InDriverRowCount, 10).Text = strData
            End If
L0:
        Next

' Reached after the last row or when the driver is closed. The password column is hidden and the
' message is shown in both cases.
L1:
        sprTaxRefundRegister_Sheet1.Columns(14).Visible = False
        ShowMessage("Refund Status has been updated Successfully...")

    End Sub

    Private Sub DeleteSelectedAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteSelectedAssesseeToolStripMenuItem.Click
        ' Deletes only after the user answers Yes. Any other answer leaves the table as it is.
        If ShowDialogMSG("Are you Sure want to Delete Selected Assessee...") = System.Windows.Forms.DialogResult.Yes Then
            ' Deletes by the active row's assessee number and the module-level strAY. The grid row
            ' stays on screen until the register is reloaded.
            StrSql = "Delete from TaxRefundDetails where AssesseeNo=" & Val(sprTaxRefundRegister_Sheet1.Cells(sprTaxRefundRegister_Sheet1.ActiveRowIndex, 0).Text.ToString) & " and AY='" & strAY & "'"
            RunSql(StrSql)
            ShowMessage("Refund Status Assessee Deleted Successfully...")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub DeleteAllAssesseeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteAllAssesseeToolStripMenuItem.Click
        ' Removes every TaxRefundDetails row for strAY after the same Yes prompt.
        If ShowDialogMSG("Are you Sure want to Delete Selected Assessee...") = System.Windows.Forms.DialogResult.Yes Then
            StrSql = "DELETE FROM TaxRefundDetails WHERE AY='" & strAY.ToString & "'"
            RunSql(StrSql)
            ' Clears the grid and restores the 50 blank rows, the same starting state
            ' LoadTaxRefundRegister uses.
            sprTaxRefundRegister_Sheet1.RowCount = 0
            sprTaxRefundRegister_Sheet1.RowCount = 50
            ShowMessage("All Refund Status Assessee Deleted Successfully...")
        Else
            Exit Sub
        End If
    End Sub
End Class
