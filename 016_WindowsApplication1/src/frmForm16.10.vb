' Handlers on the Form 16 screen that fill employer, receipt and verification fields, keep the
' receipt-number grid in step with the Form16Receipt table, and produce the form as a report, a
' Word document or a PDF. Combo selections are pipe-delimited strings that are split by position
' into text boxes. The "Deductor master" path instead looks the employer up in EmployerDetails by
' id. Several TextChanged handlers form a chain: each one writes a total that raises the next
' handler, ending at txtTotIncome. The handlers share form-level state such as StrSql, strAY,
' blnFormLoad, blnPdf, activeSpread and ReportToPreview.
Imports System.Data.SqlClient
Imports SF = Syncfusion
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared

Partial Public Class frmForm16
    Inherits System.Windows.Forms.Form

    Private Sub ConvertPDF(strFName As String)

        ' The Word file is read with its format detected automatically and rendered to a PDF whose
        ' name is the full input name plus ".pdf", so "X.docx" becomes "X.docx.pdf" and an
        ' extensionless path simply gains ".pdf".
        Dim wdoc As New SF.DocIO.DLS.WordDocument(strFName, SF.DocIO.FormatType.Automatic)
        Dim renderer As New SF.DocToPDFConverter.DocToPDFConverter()
        Dim pdfDoc As SF.Pdf.PdfDocument = renderer.ConvertToPDF(wdoc)


        pdfDoc.Save(strFName & ".pdf")

        ' Both documents are closed before the viewer starts, so the saved PDF is written out and
        ' no longer held open by this code.
        pdfDoc.Close(True)
        wdoc.Close()
        ' A ProcessStartInfo built from a file path opens the PDF in whatever program the shell
        ' associates with .pdf.
        Dim NewProcess As New ProcessStartInfo(strFName & ".pdf")

        Process.Start(NewProcess)

    End Sub
    Private Sub cboEmployerList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboEmployerList.SelectedIndexChanged
        ' Selection changes raised while the form is still loading are ignored.
        If blnFormLoad = True Then Exit Sub

        Dim dtTbl As New DataTable
        Dim strValue As String = cboEmployerList.Text

        ' These three fields are cleared first so that text without a "|" leaves them empty rather
        ' than holding the previous employer's values.
        txtEmployerAddress.Text = ""
        txtEmployerPAN.Text = ""
        txtTAN.Text = ""


        If chkFillfromDeducteeMaster.Checked = True Then
            'fill from deductee master
            If strValue.Contains("|") = True Then

                ' Segments are read by position: 0 name, 1 address, 2 PAN, 3 TAN, 4 to 7 receipt
                ' numbers, so "N|A|P|T|r1|r2|r3|r4" fills all eight boxes; fewer than eight
                ' segments raises IndexOutOfRangeException.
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

                ' Val turns segment 1 into a number, so "Name|12" queries EmpId=12 and a
                ' non-numeric segment queries EmpId=0; Rows(0) then needs at least one matching
                ' row.
                StrSql = "Select * From EmployerDetails Where EmpId=" & Val(strValue.Split("|")(1).ToString) & ""
                dtTbl = Connect.GetTable(StrSql)
                txtEmployerName.Text = dtTbl.Rows(0)("EmpName").ToString
                ' Address, city, state and PIN are joined with single spaces and DBNull becomes
                ' "", so a null city gives "1 Road  S 1" with a double space.
                txtEmployerAddress.Text = IIf(IsDBNull(dtTbl.Rows(0)("EmpAddress")) = True, "", dtTbl.Rows(0)("EmpAddress")) + " " + IIf(IsDBNull(dtTbl.Rows(0)("EmpCity")) = True, "", dtTbl.Rows(0)("EmpCity")) + " " + IIf(IsDBNull(dtTbl.Rows(0)("EmpState")) = True, "", dtTbl.Rows(0)("EmpState")) + " " + IIf(IsDBNull(dtTbl.Rows(0)("PIN")) = True, "", dtTbl.Rows(0)("PIN"))
                txtEmployerPAN.Text = dtTbl.Rows(0)("PAN").ToString
                txtTAN.Text = dtTbl.Rows(0)("TAN").ToString

            End If

        End If

    End Sub
    Private Sub btnFillFrom_Click(sender As Object, e As EventArgs) Handles btnFillFrom.Click
        ' The form is cleared before the salary data is reloaded, so fields that the reload does
        ' not set end up blank.
        ClearForm()
        LoadSalaryData()
        lblMessage.Text = "From Computation "
    End Sub
    Private Sub btnFillFrom_MouseHover(sender As Object, e As EventArgs) Handles btnFillFrom.MouseHover
        Dim b As Button
        b = CType(sender, Button)
        ' Styling is delegated to the shared hover and leave helpers; reassigning the ByVal sender
        ' afterwards does not affect the caller.
        MouseHoverEvent(b)
        sender = CType(b, System.Object)
    End Sub
    Private Sub btnFillFrom_MouseLeave(sender As Object, e As EventArgs) Handles btnFillFrom.MouseLeave
        Dim b As Button
        b = CType(sender, Button)
        MouseLeaveEvent(b)
        sender = CType(b, System.Object)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        ' ReportToPreview and strFormToPrint are set before frmPrint is shown, and the cursor is
        ' reset as soon as Show returns, because Show does not wait for the form to close.
        ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Form16"
        ReportToPreview.Load(Application.StartupPath & "\Report\Form16", OpenReportMethod.OpenReportByDefault)
        strFormToPrint = "Form16"

        frmPrint.Show()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cboReceipt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReceipt.SelectedIndexChanged
        Dim strValue As String = cboReceipt.Text

        If strValue.Contains("|") = True Then
            ' Segment 0 is skipped and segments 1 to 4 become the four receipt numbers, so at
            ' least five segments are needed.
            txtReceiptNumber1.Text = strValue.Split("|")(1).ToString
            txtReceiptNumber2.Text = strValue.Split("|")(2).ToString
            txtReceiptNumber3.Text = strValue.Split("|")(3).ToString
            txtReceiptNumber4.Text = strValue.Split("|")(4).ToString
        End If
    End Sub

    Private Sub cboVerification_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVerification.SelectedIndexChanged
        Dim strValue As String = cboVerification.Text

        If strValue.Contains("|") = True Then
            ' Segments map to responsible person, son/daughter of and capacity, in that order.
            txtPersonResponsibleName.Text = strValue.Split("|")(0).ToString
            txtSonOrDaughterOf.Text = strValue.Split("|")(1).ToString
            txtCapacity.Text = strValue.Split("|")(2).ToString
        End If
    End Sub

    Private Sub btnReceiptNo_Click(sender As Object, e As EventArgs) Handles btnReceiptNo.Click
        Dim dtTable As DataTable
        Dim row As DataRow

        ' The button caption works as a toggle: ">>" opens the panel and loads the grid, "<<"
        ' closes it and writes the grid back.
        If btnReceiptNo.Text = ">>" Then
            grbDeductorMaster.Visible = True
            grbDeductorMaster.Location = New Point(6, 35)
            ' The panel is laid over the tab page, 100 pixels narrower than TabPage1.
            grbDeductorMaster.Size = New Point(TabPage1.Width - 100, 409)
            grbDeductorMaster.BringToFront()
            btnReceiptNo.Text = "<<"

            StrSql = "Select * From Form16Receipt Where AY='" & strAY.ToString.Replace("'", "''") & "' order by DeductorName"
            dtTable = Connect.GetTable(StrSql)
            If dtTable.Rows.Count > 0 Then

                For i As Integer = 0 To dtTable.Rows.Count - 1
                    ' The grid only grows, so if it already had ten rows and three are loaded,
                    ' rows 3 to 9 keep their earlier contents.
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
                ' Only when the current AY has no saved rows, and the deductee option is ticked,
                ' is the grid filled from the deductee master.
                If chkFillfromDeducteeMaster.Checked = True Then

                    FillDeducteeMaster()

                End If

            End If
        Else
            btnReceiptNo.Text = ">>"
            grbDeductorMaster.Visible = False
            ''insert into Form16Receipt table
            Dim dtTable2 As New DataTable
            ' Every row is removed, for all assessment years, so after saving the table holds only
            ' what the grid holds.
            StrSql = "Delete From Form16Receipt"
            Connect.RunSql(StrSql)


            ' Because the table was just emptied, this query returns no rows; it gives dtTable2
            ' its column layout and is passed again to UpdateDataSet with the new rows.
            StrSql = "Select * From Form16Receipt Where AY='" & strAY.ToString.Replace("'", "''") & "'"
            dtTable2 = Connect.GetTable(StrSql)
            For i As Int16 = 0 To sprReceiptDetail_Sheet1.NonEmptyRowCount - 1

                ' Rows whose deductor name is blank are skipped.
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
            Connect.UpdateDataSet(StrSql, dtTable2)
        End If

    End Sub
    Private Sub CreateTable()
        ' With On Error Resume Next any failing statement is passed over, including the SQL Server
        ' CREATE TABLE, which has no IF NOT EXISTS and fails once the table is present.
        On Error Resume Next
        If blnIsMySql = False Then
            Dim cmsql As SqlClient.SqlCommand
            Connect.OpenConnection()
            ' On SQL Server only Form16Receipt is created, with nvarchar(max) text columns.
            StrSql = "CREATE TABLE [dbo].[Form16Receipt]([AY] [nvarchar](20) NULL,[DeductorName] [nvarchar](max) NULL,[DedAddress] [nvarchar](max) NULL,[PAN] [nvarchar](max) NULL,[TAN] [nvarchar](max) NULL,[ReceiptNo1] [nvarchar](50) NULL,[ReceiptNo2] [nvarchar](50) NULL,[ReceiptNo3] [nvarchar](50) NULL,[ReceiptNo4] [nvarchar](50) NULL) ON [PRIMARY] "
            cmsql = New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmsql.ExecuteNonQuery()
            cmsql = Nothing

        Else

            Dim cmsql As MySqlCommand
            Connect.OpenConnection()

            ' On MySQL both Form16Receipt and form16generalinfo are created, each guarded by IF
            ' NOT EXISTS, so repeated calls leave existing tables untouched.
            StrSql = "create table IF NOT EXISTS Form16Receipt(AY nvarchar(20) NULL,DeductorName nvarchar(200) NULL,DedAddress nvarchar(200) NULL,PAN nvarchar(200) NULL,TAN nvarchar(200) NULL,ReceiptNo1 nvarchar(50) NULL,ReceiptNo2 nvarchar(50) NULL,ReceiptNo3 nvarchar(50) NULL,ReceiptNo4 nvarchar(50) NULL)"
            cmsql = New MySqlCommand(StrSql, cnTPITMysql)
            cmsql.ExecuteNonQuery()
            cmsql = Nothing

            StrSql = "CREATE TABLE IF Not EXISTS `form16generalinfo` (`AssesseeNo` BIGINT(20) NULL,`AY` NVARCHAR(10) NULL,`DeductorName` NVARCHAR(200) NULL,`DeductorAddress` NVARCHAR(200) NULL,`DeductorPAN` NVARCHAR(200) NULL,`DeductorTAN` NVARCHAR(200) NULL,`CITName` NVARCHAR(200) NULL,`CITCity` NVARCHAR(200) NULL,`CITPin` NVARCHAR(200) NULL,`PeriodFrom` NVARCHAR(200) NULL,`PeriodTo` NVARCHAR(200) NULL,`DeducteeName` NVARCHAR(200) NULL,`DeducteePAN` NVARCHAR(200) NULL,`DeducteeAddress` NVARCHAR(200) NULL,`Designation` NVARCHAR(200) NULL,`AmtPaid1` FLOAT NULL,`AmtPaid2` FLOAT NULL,`AmtPaid3` FLOAT NULL,`AmtPaid4` FLOAT NULL,`TaxAmtDeducted1` FLOAT NULL,`TaxAmtDeducted2` FLOAT NULL,`TaxAmtDeducted3` FLOAT NULL,`TaxAmtDeducted4` FLOAT NULL,`TaxAmtDeposited1` FLOAT NULL,`TaxAmtDeposited2` FLOAT NULL,`TaxAmtDeposited3` FLOAT NULL,`TaxAmtDeposited4` FLOAT NULL,`ReceiptNo1` NVARCHAR(200) NULL,`ReceiptNo2` NVARCHAR(200) NULL,`ReceiptNo3` NVARCHAR(200) NULL,`ReceiptNo4` NVARCHAR(200) NULL,`TotalTDSDeposited` FLOAT NULL,`AmtToWord` NVARCHAR(200) NULL,`TotalTDSDeducted` FLOAT NULL,`AuthorizePerson` NVARCHAR(200) NULL,`AuthorizePersonFatherName` NVARCHAR(200) NULL,`AuthorizePersonDesignation` NVARCHAR(200) NULL,`UserNote` NVARCHAR(200) NULL,`LastUudatedOn` NVARCHAR(200) NULL,`FormType` NVARCHAR(200) NULL,`CertificateNo` NVARCHAR(200) NULL);"
            cmsql = New MySqlCommand(StrSql, cnTPITMysql)
            cmsql.ExecuteNonQuery()
            cmsql = Nothing


        End If

    End Sub

    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' Rows are deleted from whichever spread last took a mouse-down.
        DeleteRows(activeSpread)
    End Sub

    Private Sub sprAnnexureI_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAnnexureI.MouseDown
        ' Each mouse-down records the active spread and reruns its Change handler with synthetic
        ' arguments for row 0, column 0.
        activeSpread = sprAnnexureI
        sprAnnexureI_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAnnexureI), 0, 0))
    End Sub
    Private Sub sprAnnexureII_MouseDown(sender As Object, e As MouseEventArgs) Handles sprAnnexureII.MouseDown
        activeSpread = sprAnnexureII
        sprAnnexureII_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprAnnexureII), 0, 0))
    End Sub

    Private Sub sprInvestment_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprInvestment.ComboCloseUp
        If e.Column = 0 Then
            ' The text before the first "-" goes into column 1, so picking "80C-Life insurance"
            ' writes "80C"; text without "-" leaves column 1 alone.
            If sprInvestment_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprInvestment_Sheet1.Cells(e.Row, 1).Text = sprInvestment_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
            End If
        End If
        ' A Tab keystroke is sent so the cell edit is committed and focus moves on after the combo
        ' closes.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprDeduction_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduction.ComboCloseUp
        If e.Column = 0 Then
            If sprDeduction_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
                sprDeduction_Sheet1.Cells(e.Row, 1).Text = sprDeduction_Sheet1.Cells(e.Row, 0).Text.Split("-")(0)
            End If
        End If
        SendKeys.Send("{Tab}")
    End Sub
    Private Sub Label62_Click(sender As Object, e As EventArgs) Handles Label62.Click

    End Sub
    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click

    End Sub
    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        ' blnPdf is not set here, so the Word build runs with whatever value the last Word or PDF
        ' click left.
        PopulateWordForm16_PartA()
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs) Handles PicPreview.MouseEnter
        ToolTip2.SetToolTip(PicPreview, "Preview [F8]")
    End Sub


    Private Sub txtTotalGrossSalary_TextChanged(sender As Object, e As EventArgs) Handles txtTotalGrossSalary.TextChanged, txtDeduction10.TextChanged
        ' Val reads leading digits and gives 0 for non-numeric text; gross 500000 minus 20000
        ' gives 480000, and writing it raises the next total in the chain.
        txtTotalSalCurrEmpr.Text = Val(txtTotalGrossSalary.Text) - Val(txtDeduction10.Text)
    End Sub

    Private Sub txtTotal16Deduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotal16Deduction.TextChanged, txtReportedTotsalary.TextChanged, txtTotalSalCurrEmpr.TextChanged
        ' This handler fires again when txtTotalSalCurrEmpr changes; 480000 + 0 - 50000 gives
        ' 430000.
        txtIncomeChargeableToSalary.Text = Val(txtTotalSalCurrEmpr.Text) + Val(txtReportedTotsalary.Text) - Val(txtTotal16Deduction.Text)
    End Sub

    Private Sub picCrystal_Click(sender As Object, e As EventArgs) Handles picCrystal.Click
        Me.Cursor = Cursors.WaitCursor
        ' The form is saved first, so the report is built from the stored values.
        btnSave_Click(sender, e)
        ReportToPreview = Nothing

        ' Margins and the Part B option are stored as application settings; IIf gives the strings
        ' "True" or "False".
        AddUpdateApplicationSetting("Form16Top", CStr(updwnTop.Value))
        AddUpdateApplicationSetting("Form16Left", CStr(updwnLeft.Value))

        AddUpdateApplicationSetting("Form16PartBNext", CStr(IIf(chkPartBPreview.Checked = True, "True", "False")))

        ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass
        ReportToPreview.FileName = Application.StartupPath & "\Report\Form16.rpt"
        ReportToPreview.Load(Application.StartupPath & "\Report\Form16.rpt", OpenReportMethod.OpenReportByDefault)
        ' The report loads from Form16.rpt under the startup folder and PopulateForm16 fills it
        ' before the print options are set.
        PopulateForm16(ReportToPreview)

        ReportToPreview.PrintOptions.PaperOrientation = PaperOrientation.Portrait
        ReportToPreview.PrintOptions.PaperSize = PaperSize.PaperA4
        Dim pgMargins As PageMargins

        ' Each up-down value is scaled by 56.7 and rounded by CInt, so 10 gives 567 and 2.5 gives
        ' 141.75, rounded to 142.
        pgMargins.leftMargin = CInt(Val(updwnLeft.Value) * 56.7)
        pgMargins.topMargin = CInt(Val(updwnTop.Value) * 56.7)
        ReportToPreview.PrintOptions.ApplyPageMargins(pgMargins)


        frmReportPreview.CrystalReportViewer1.ReportSource = ReportToPreview
        frmReportPreview.Show()

        If blnBulkExport = True Then
            ''export pdf
            Dim oDfd As DiskFileDestinationOptions = New DiskFileDestinationOptions()
            Dim oPfo As PdfRtfWordFormatOptions = New PdfRtfWordFormatOptions()


            ' Bulk output goes to strSaveFile as "<PAN>-<first four characters of strAY>.pdf", so
            ' AY "2021-22" gives "…-2021.pdf"; dtAssessee needs a row and strAY needs at least
            ' four characters.
            oDfd.DiskFileName = strSaveFile & "\" & dtAssessee.Rows(0)("PAN").ToString & "-" & strAY.Substring(0, 4).ToString & ".pdf"
            With ReportToPreview.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = oDfd
                .FormatOptions = oPfo
            End With

            ReportToPreview.Export()
            ' In bulk mode the preview opened above is closed again once the PDF has been
            ' exported.
            frmReportPreview.Close()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub picWord_Click(sender As Object, e As EventArgs) Handles picWord.Click
        Me.Cursor = Cursors.WaitCursor
        ' blnPdf is cleared before the Word build, and PicPreview later reuses this value.
        blnPdf = False
        PopulateWordForm16_PartA()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub picPdf_Click(sender As Object, e As EventArgs) Handles picPdf.Click
        Me.Cursor = Cursors.WaitCursor
        blnPdf = True
        PopulateWordForm16_PartA()
        ' ConvertPDF receives "<startup>\ITRWord\<employee PAN>Form16 AY<strAY>" and opens that
        ' path with ".pdf" added.
        ConvertPDF(Application.StartupPath & "\ITRWord\" & txtEmployeePAN.Text & "Form16 AY" & strAY)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtAgrDed_TextChanged(sender As Object, e As EventArgs) Handles txtAgrDed.TextChanged, txtGrossTotIncome.TextChanged
        ' A negative result is clamped to 0, so gross 200000 less deductions of 250000 shows 0.
        txtTotIncome.Text = Val(txtGrossTotIncome.Text) - Val(txtAgrDed.Text)
        If Val(txtTotIncome.Text) < 0 Then txtTotIncome.Text = 0
    End Sub

    Private Sub txtTotalOtherIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherIncome.TextChanged, txtIncomeChargeableToSalary.TextChanged
        ' This is the last step of the salary chain, and its result raises the handler that
        ' computes txtTotIncome.
        txtGrossTotIncome.Text = Val(txtIncomeChargeableToSalary.Text) + Val(txtTotalOtherIncome.Text)

    End Sub

End Class
