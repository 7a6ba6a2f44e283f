' Lets the user manage UDIN detail rows for one assessment year (strAY) in the sprUdin grid, and
' exchange that data with the database, spreadsheets, CSV files and the UDIN website. Grid columns
' act as a shared layout that several handlers rely on: 0 RowId, 2 client PAN, 3 CA name, 4
' membership number, 5 UDIN, 6 form code, 7 filed date, 8 acknowledgement number and 9 CA PAN.
' Button1 fills these columns from audit-report tables, and picExportExcel writes them to the
' upload CSV. picExport reads a tab-delimited sheet back into UdinDetails, and then re-runs the
' tab click handler so the grid shows the new data. SQL goes through the shared strSql, RunSql and
' GetTable helpers, and blnIsMySql picks the MySQL or SQL Server path where it matters.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports OpenQA.Selenium
Imports System.Web

Partial Public Class frmUDIN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo items carry several values joined by "|". After a pick, the first part stays in the
    ''' edited cell and the rest go to the neighbouring columns. For example, "A | B | C" chosen in
    ''' column 3 leaves A in column 3, B in column 4 and C in column 9. Column 3 items are expected
    ''' to hold three parts, while column 1 items need two.
    ''' </summary>
    Private Sub sprUdin_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUdin.ComboCloseUp
        Dim strAudResPAN As String
        If e.Column = 1 Then
            strAudResPAN = sprUdin_Sheet1.Cells(e.Row, 1).Text
            If strAudResPAN.Contains("|") Then
                sprUdin_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strAudResPAN, "|")(0))
                sprUdin_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strAudResPAN, "|")(1))
            End If
        ElseIf e.Column = 3 Then
            strAudResPAN = sprUdin_Sheet1.Cells(e.Row, 3).Text
            If strAudResPAN.Contains("|") Then
                sprUdin_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strAudResPAN, "|")(0))
                sprUdin_Sheet1.Cells(e.Row, 4).Text = Trim(Split(strAudResPAN, "|")(1))
                sprUdin_Sheet1.Cells(e.Row, 9).Text = Trim(Split(strAudResPAN, "|")(2))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drives Chrome through DriverforAutomation to log in to the UDIN website with the membership
    ''' number and password from the form. It dismisses a pop-up when the page body contains
    ''' "Cancel", and waits for the user to finish the login.
    ''' </summary>
    Private Sub btnSearchUdin_Click(sender As Object, e As EventArgs) Handles btnSearchUdin.Click
        Dim driver As New DriverforAutomation("Chrome")
        driver.Navigate("https://udin.icai.org/")
        If driver.GetContent("body").ToString.Contains("Cancel") Then
            driver.ClickByXpath("/html/body/div[5]/div[2]/div/div/div[3]/button[2]")
        End If
        ' Application.DoEvents keeps the form responsive while the browser works, both here and
        ' inside the wait loop.
        Application.DoEvents()
        driver.PerformsendKeysById("username", txtMembershipNo.Text)
        driver.PerformsendKeysById("exampleInputPassword1", txtPwd.Text)
        ' Polls the browser URL until it reaches the generate-udin page. An empty URL ends the
        ' handler at once, so the menu click and DisposeForDriver below run only after a
        ' successful login.
        Do While Not driver.Url.Contains("generate-udin")
            If driver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        driver.ClickByXpath("/html/body/div[4]/div/ul/li[3]/a")
        driver.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Runs exactly the same browser steps as btnSearchUdin_Click: open the site, dismiss the
    ''' pop-up, log in, wait for generate-udin, then click the same menu link.
    ''' </summary>
    Private Sub btnUdinListOnline_Click(sender As Object, e As EventArgs) Handles btnUdinListOnline.Click
        Dim driver As New DriverforAutomation("Chrome")
        driver.Navigate("https://udin.icai.org/")
        If driver.GetContent("body").ToString.Contains("Cancel") Then
            driver.ClickByXpath("/html/body/div[5]/div[2]/div/div/div[3]/button[2]")
        End If
        Application.DoEvents()
        driver.PerformsendKeysById("username", txtMembershipNo.Text)
        driver.PerformsendKeysById("exampleInputPassword1", txtPwd.Text)
        Do While Not driver.Url.Contains("generate-udin")
            If driver.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        driver.ClickByXpath("/html/body/div[4]/div/ul/li[3]/a")
        driver.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' Escapes text for SQL string literals built by concatenation by doubling single quotes. On
    ''' MySQL it also doubles backslashes, for example O'Neil\X becomes O''Neil\\X. A Nothing input
    ''' returns an empty string.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        If strValue Is Nothing Then Return ""
        If blnIsMySql = True Then strValue = strValue.Replace("\", "\\")
        Return strValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Saves the UDIN generation details for the current assessee and AY. The first save inserts a
    ''' row, and blnSavedUdin then switches later clicks to an UPDATE keyed on AssesseeNo and AY.
    ''' The success message is shown after either path.
    ''' </summary>
    Private Sub btnSaveGebUdin_Click(sender As Object, e As EventArgs) Handles btnSaveGebUdin.Click
        'Insert Into UdinGenInfo
        'AssesseeNo,
        'AY,
        'CAName,
        'DocumentType,
        'CetificateType,
        'SigningDate,
        'UnderAct,
        'DocumentDescription,
        'UdinRemarks
        Dim strDocType As String
        ' Radio buttons map to the stored DocumentType, and TaxAudit is the fallback when neither
        ' of the other two is checked.
        If rdoCertificates.Checked = True Then
            strDocType = "Certificates"
        ElseIf rdoAuditAssurance.Checked = True Then
            strDocType = "AuditAssurance"
        Else
            strDocType = "TaxAudit"
        End If
        If blnSavedUdin = True Then
            ' The update path builds a literal SQL string, so each free-text value goes through
            ' SqlText. The insert paths below use parameters instead.
            strSql = "Update UdinGenInfo set CAName='" & SqlText(cboCAName.Text) & "', DocumentType='" & strDocType & "' , CetificateType='" & SqlText(cboCetificateType.Text) & "', SigningDate='" & SqlText(mskSigningDate.Text) & "', UnderAct='" & SqlText(cboUnderAct.Text) & "', DocumentDescription='" & SqlText(txtDocumentDescription.Text) & "', UdinRemarks='" & SqlText(txtRemarks.Text) & "' where AssesseeNo=" & intAssesseeNo.ToString() & " and AY='" & strAY & "'"
            RunSql(strSql)
        Else
            ' Both insert branches use the same parameterised statement. They differ only in the
            ' command and connection type, which blnIsMySql selects.
            If blnIsMySql = False Then
                strSql = "Insert Into UdinGenInfo (AssesseeNo,AY,CAName,DocumentType,CetificateType,SigningDate,UnderAct,DocumentDescription,UdinRemarks) values (@AssesseeNo,@AY,@CAName,@DocumentType,@CetificateType,@SigningDate,@UnderAct,@DocumentDescription,@UdinRemarks)"
                Dim cmd As SqlCommand = New SqlCommand(strSql, cnTPIT)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                cmd.Parameters.AddWithValue("@AY", strAY)
                cmd.Parameters.AddWithValue("@CAName", cboCAName.Text)
                cmd.Parameters.AddWithValue("@DocumentType", strDocType)
                cmd.Parameters.AddWithValue("@CetificateType", cboCetificateType.Text)
                cmd.Parameters.AddWithValue("@SigningDate", mskSigningDate.Text)
                cmd.Parameters.AddWithValue("@UnderAct", cboUnderAct.Text)
                cmd.Parameters.AddWithValue("@DocumentDescription", txtDocumentDescription.Text)
                cmd.Parameters.AddWithValue("@UdinRemarks", txtRemarks.Text)
                cmd.ExecuteNonQuery()
                ' Marks the record as saved so that the next click takes the update branch rather
                ' than inserting a duplicate.
                blnSavedUdin = True
            Else
                strSql = "Insert Into UdinGenInfo (AssesseeNo,AY,CAName,DocumentType,CetificateType,SigningDate,UnderAct,DocumentDescription,UdinRemarks) values (@AssesseeNo,@AY,@CAName,@DocumentType,@CetificateType,@SigningDate,@UnderAct,@DocumentDescription,@UdinRemarks)"
                Dim cmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, cnTPITMysql)
                cmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString())
                cmd.Parameters.AddWithValue("@AY", strAY)
                cmd.Parameters.AddWithValue("@CAName", cboCAName.Text)
                cmd.Parameters.AddWithValue("@DocumentType", strDocType)
                cmd.Parameters.AddWithValue("@CetificateType", cboCetificateType.Text)
                cmd.Parameters.AddWithValue("@SigningDate", mskSigningDate.Text)
                cmd.Parameters.AddWithValue("@UnderAct", cboUnderAct.Text)
                cmd.Parameters.AddWithValue("@DocumentDescription", txtDocumentDescription.Text)
                cmd.Parameters.AddWithValue("@UdinRemarks", txtRemarks.Text)
                cmd.ExecuteNonQuery()
                blnSavedUdin = True
            End If
        End If
        ShowMessage("Data Saved Successfully.")
    End Sub

    Private Sub sprFinParticulars_MouseDown(sender As Object, e As MouseEventArgs) Handles sprFinParticulars.MouseDown
        ' A mouse press on sprFinParticulars hands keyboard focus to sprUdin.
        Me.ActiveControl = sprUdin
    End Sub

    Private Sub btnGroup_Click(sender As Object, e As EventArgs) Handles btnGroup.Click
        frmMaster.Show()
        frmMaster.BringToFront()
    End Sub

    Private Sub sprUdin_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUdin.ButtonClicked
        If e.Column = 7 Then
            ' The column 7 button starts BackgroundWorker1 with the row index as its argument. A
            ' BackgroundWorker raises InvalidOperationException if RunWorkerAsync is called while
            ' it is still busy.
            BackgroundWorker1.RunWorkerAsync(e.Row)
        End If
    End Sub

    Private Sub btnValidateUDIN_Click(sender As Object, e As EventArgs) Handles btnValidateUDIN.Click
        frmUDINValidation.Show()
        frmUDINValidation.BringToFront()
        ' The validation form is shown before this form closes.
        Me.Close()
    End Sub

    Private Sub chkPwd_CheckedChanged(sender As Object, e As EventArgs) Handles chkPwd.CheckedChanged
        If chkPwd.Checked = True Then
            ' Clearing the mask character reveals the typed password, and "*" masks it again.
            txtPwd.PasswordChar = ""
        Else
            txtPwd.PasswordChar = "*"
        End If
    End Sub

    ''' <summary>
    ''' Fills CA details for each grid row from audit data for the same AY. All four lookup tables
    ''' are loaded once before the row loop, and each row is then matched in memory with
    ''' DataTable.Select.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ShowDialogMSG("Are you sure want to fill from Audit Report") = DialogResult.Yes Then
            Dim dtFilledForm3CA As DataTable
            strSql = "Select txtCAFirstName,txtCAMiddleName,txtCALastName,txtMemberShipNo,CompPAN,AssesseeNo From FormNo3CANew Where AY ='" & strAY & "'"

            dtFilledForm3CA = GetTable(strSql)

            Dim dtFilledForm3CB As DataTable
            strSql = "Select txtCAFirstName,txtCAMiddleName,txtCALastName,txtCAMemNo,txtCompPAN,AssesseeNo From FormNo3CBNew Where AY ='" & strAY & "'"

            dtFilledForm3CB = GetTable(strSql)

            Dim dtCAUDIN As DataTable
            strSql = "select distinct Col11, col18 From Master WHERE Description='Auditor'"

            dtCAUDIN = GetTable(strSql)

            Dim dtForm10CA As DataTable
            strSql = "select FilledOn,Form,AckNo,AssesseeNo from AuditReportInfo Where AY ='" & strAY & "'"

            dtForm10CA = GetTable(strSql)

            Dim drFilteredRows() As DataRow
            Dim intAssesseeNo As Long = 0
            ' Only rows whose column 2 PAN is at least 10 characters long are filled. Rows with a
            ' shorter or empty PAN are left unchanged.
            For intRowCounter As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1 Step 1
                If Len(sprUdin_Sheet1.Cells(intRowCounter, 2).Text) >= 10 Then
                    ' Form 3CA is searched first, and Form 3CB only when 3CA has no row for the
                    ' PAN. When several rows match, each one overwrites the cells, so the last
                    ' match wins. The AssesseeNo found here drives the AuditReportInfo lookup
                    ' below.
                    drFilteredRows = dtFilledForm3CA.Select("CompPAN='" & sprUdin_Sheet1.Cells(intRowCounter, 2).Text & "'")
                    If drFilteredRows.Length > 0 Then
                        For Each dr In drFilteredRows
                            sprUdin_Sheet1.Cells(intRowCounter, 3).Text = Trim(dr("txtCAFirstName").ToString & " " & dr("txtCAMiddleName").ToString & " " & dr("txtCALastName").ToString)
                            sprUdin_Sheet1.Cells(intRowCounter, 4).Text = dr("txtMemberShipNo").ToString
                            intAssesseeNo = dr("AssesseeNo").ToString
                        Next
                    Else
                        drFilteredRows = dtFilledForm3CB.Select("txtCompPAN='" & sprUdin_Sheet1.Cells(intRowCounter, 2).Text & "'")
                        If drFilteredRows.Length > 0 Then
                            For Each dr In drFilteredRows
                                sprUdin_Sheet1.Cells(intRowCounter, 3).Text = Trim(dr("txtCAFirstName").ToString & " " & dr("txtCAMiddleName").ToString & " " & dr("txtCALastName").ToString)
                                sprUdin_Sheet1.Cells(intRowCounter, 4).Text = dr("txtCAMemNo").ToString
                                intAssesseeNo = dr("AssesseeNo").ToString
                            Next
                        End If
                    End If

                    ' Looks up the CA PAN (col18) in the Master auditor rows by the membership
                    ' number just written to column 4.
                    drFilteredRows = dtCAUDIN.Select("Col11='" & sprUdin_Sheet1.Cells(intRowCounter, 4).Text & "'")
                    If drFilteredRows.Length > 0 Then
                        For Each dr In drFilteredRows
                            sprUdin_Sheet1.Cells(intRowCounter, 9).Text = dr("col18").ToString
                        Next
                    End If

                    If dtForm10CA.Rows.Count > 0 Then
                        ' Copies form, filed date and acknowledgement number from AuditReportInfo
                        ' into columns 6 to 8, matched on the AssesseeNo taken from the Form 3CA
                        ' or 3CB row.
                        drFilteredRows = dtForm10CA.Select("AssesseeNo=" & intAssesseeNo.ToString & "")
                        If drFilteredRows.Length > 0 Then
                            For Each dr In drFilteredRows
                                sprUdin_Sheet1.Cells(intRowCounter, 6).Text = dr("Form").ToString
                                sprUdin_Sheet1.Cells(intRowCounter, 7).Text = dr("FilledOn").ToString
                                sprUdin_Sheet1.Cells(intRowCounter, 8).Text = dr("AckNo").ToString
                            Next
                        End If
                    End If
                End If
            Next
        End If
        ShowMessage("CA name updated successfully..")
    End Sub

    ''' <summary>
    ''' Replaces "/" with "-" in column 6 before export, so "A/B" becomes "A-B". This changes the
    ''' grid cells themselves, not only the CSV output.
    ''' </summary>
    Private Sub picExportExcel_Click(sender As Object, e As EventArgs) Handles picExportExcel.Click
        If sprUdin_Sheet1.NonEmptyRowCount > 0 Then
            For i As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1 Step 1
                If sprUdin_Sheet1.Cells(i, 6).Text.Contains("/") Then
                    sprUdin_Sheet1.Cells(i, 6).Text = sprUdin_Sheet1.Cells(i, 6).Text.Replace("/", "-")
                End If
            Next
        End If
        GenerateCSV()
    End Sub

    ''' <summary>
    ''' Writes the grid to a user-chosen CSV file in the eight-column upload layout described by the
    ''' header line. Only visible rows within NonEmptyRowCount are written, so rows hidden by the
    ''' auto filter are left out.
    ''' </summary>
    Private Sub GenerateCSV()
        Dim strPath As String = Directory.GetParent(Application.StartupPath).FullName
        Dim SaveFileDlg As New SaveFileDialog()
        SaveFileDlg.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        SaveFileDlg.FilterIndex = 0
        SaveFileDlg.FileName = "UDIN"
        If SaveFileDlg.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim ExpFName As String = SaveFileDlg.FileName
        Dim sw As New StreamWriter(ExpFName)
        Dim strLine As String = ""
        strLine = "PAN/ TAN of the Client[Mandatory Field]"
        strLine = strLine & ",CA Membership Number[Mandatory Field]" & "Enter only 6 digit number"
        strLine = strLine & ",PAN of CA[Non Mandatory Field]"
        strLine = strLine & ",Form Code [Mandatory Field]" & "Enter as per insturction sheet"
        strLine = strLine & ",Filed Date[Mandatory Field]" & "Enter date in format dd-Mon-yyyy or dd-Mon-yy"
        strLine = strLine & ",A.Y./ F.Y.[Mandatory Field]" & "Enter year in format yyyy-yy (example 2021-22)"
        strLine = strLine & ",Acknowledgement Number[Mandatory Field]"
        strLine = strLine & ",UDIN[Mandatory Field]"
        sw.WriteLine(strLine)
        Dim strWrite As String = ""

        For intRowCounter = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1 Step 1
            If sprUdin_Sheet1.GetRowVisible(intRowCounter) Then
                strLine = Trim(sprUdin_Sheet1.Cells(intRowCounter, 2).Text)
                strLine = strLine & "," & Trim(sprUdin_Sheet1.Cells(intRowCounter, 4).Text)
                strLine = strLine & "," & Trim(sprUdin_Sheet1.Cells(intRowCounter, 9).Text)
                ' Form codes containing "Form" are shortened and upper-cased. For example,
                ' "Form10CA" becomes "F10CA" and "Form 3CB" becomes "F3CB". Any other value is
                ' quoted, with embedded quotes removed, so commas inside it do not split the
                ' field.
                If sprUdin_Sheet1.Cells(intRowCounter, 6).Text.Contains("Form") Then
                    '"Form10CA", "Form10CB"
                    strLine = strLine & "," & UCase("F" & Trim(sprUdin_Sheet1.Cells(intRowCounter, 6).Text.Replace("Form", "")))
                Else
                    strLine = strLine & ",""" & Trim(sprUdin_Sheet1.Cells(intRowCounter, 6).Text.Replace("""", "")) & """"
                End If
                ' Dates the current culture can parse are rewritten as dd-MMM-yyyy (for example
                ' 05-Jul-2022). Text that cannot be parsed produces an empty field.
                If IsDate(sprUdin_Sheet1.Cells(intRowCounter, 7).Text) Then
                    strLine = strLine & "," & CDate(sprUdin_Sheet1.Cells(intRowCounter, 7).Text).ToString("dd-MMM-yyyy")
                Else
                    strLine = strLine & "," & ""
                End If
                ' Every row gets the form's current strAY, not a value from the grid.
                strLine = strLine & "," & Trim(strAY.ToString)
                strLine = strLine & "," & Trim(sprUdin_Sheet1.Cells(intRowCounter, 8).Text).ToString()
                strLine = strLine & "," & sprUdin_Sheet1.Cells(intRowCounter, 5).Text
                sw.WriteLine(strLine)
            End If
        Next

        sw.Close()
        sw.Dispose()
        ShowMessage("CSV file Generated Successfully in -" & Path.GetDirectoryName(ExpFName).ToString())
    End Sub

    ''' <summary>
    ''' Imports UDIN rows from a tab-delimited file. A chosen .xlsx file is first converted with
    ''' Excel into a .txt file of the same name in the same folder, and any other file is read
    ''' as-is. Lines are matched on their first field against Col2 of the AY's existing UdinDetails
    ''' rows.
    ''' </summary>
    Private Sub picExport_Click(sender As Object, e As EventArgs) Handles picExport.Click
        Dim openFile As New OpenFileDialog()
        openFile.DefaultExt = ".xlsx"
        openFile.Filter = "Text File (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        If openFile.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        Dim FileName As String = openFile.FileName
        Dim TextName = Directory.GetParent(FileName).FullName & "\" & Path.GetFileNameWithoutExtension(FileName).ToString & ".txt"
        Dim intRowId As Short = 0
        If FileName.EndsWith(".xlsx") = True Then
            ' Deletes an earlier .txt file of the same name before Excel's SaveAs writes the new
            ' one.
            If File.Exists(TextName) = True Then
                File.Delete(TextName)
            End If
            Dim xlApp As Microsoft.Office.Interop.Excel.Application
            Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
            xlApp = New Microsoft.Office.Interop.Excel.Application()
            xlWorkBook = xlApp.Workbooks.Open(FileName)
            ' xlCurrentPlatformText saves the active sheet as tab-separated text, which is why
            ' lines are split on vbTab below.
            xlWorkBook.SaveAs(TextName, Microsoft.Office.Interop.Excel.XlFileFormat.xlCurrentPlatformText, , , False)
            xlWorkBook.Close(False)
        Else
            TextName = FileName
        End If
        Dim dt As DataTable
        strSql = "Select * From UdinDetails where col7='" & strAY & "'"

        dt = GetTable(strSql)

        Dim dt1 As DataTable
        Dim strNewRowsSql As String
        ' The RowId -1 query is used to get UdinDetails' columns into dt1. New rows collect there
        ' and UpdateDataSet writes them back with the same query.
        strNewRowsSql = "Select * From UdinDetails where Rowid=-1"

        dt1 = GetTable(strNewRowsSql)

        Dim dr As DataRow
        Dim str As String
        Dim fields(20) As String

        Dim sr As StreamReader = File.OpenText(TextName)
        Dim intMod As Long = 0
        Do While sr.EndOfStream <> True

            str = sr.ReadLine()
            ' intMod counts every line read, so the first line (the header) is skipped. Blank
            ' lines are skipped too but still counted.
            If str <> "" And intMod >= 1 Then
                fields = Split(str, vbTab)
                Dim strLength As Long = fields.Length
                ' The import stops at the first line whose second field is blank, and rows after
                ' it are not read.
                If fields(1).Trim = "" Then
                    Exit Do
                End If
                If strLength > 0 Then
                    ' An unknown first field adds a new row. A known one updates the first
                    ' matching row by its RowId.
                    If Not dt.Select("Col2 ='" & Trim(fields(0)).ToString & "'").Length > 0 Then
                        dr = dt1.NewRow
                        dr.Item("col4") = Trim(fields(1)).ToString
                        dr.Item("col11") = Trim(fields(2)).ToString
                        dr.Item("col8") = Trim(fields(3)).ToString
                        ' Only dates that parse are stored in col9, rewritten as dd/MM/yyyy. The
                        ' update branch below likewise leaves col9 alone when the date does not
                        ' parse.
                        If IsDate(fields(4).Trim()) Then
                            dr.Item("col9") = Format(CDate(fields(4).Trim()), "dd/MM/yyyy")
                        End If
                        dr.Item("col7") = Trim(fields(5)).ToString
                        dr.Item("col10") = Trim(fields(6)).ToString
                        If Trim(fields(7)).ToString <> "" Then
                            dr.Item("col5") = Trim(fields(7)).ToString
                        End If
                        dt1.Rows.Add(dr)
                    Else
                        Dim drFilteredRows() As DataRow
                        drFilteredRows = dt.Select("Col2 ='" & Trim(fields(0)).ToString & "'")
                        ' There are four UPDATE variants, chosen by whether fields(4) is a valid
                        ' date and whether fields(7) is non-blank. A blank or unparseable cell
                        ' therefore leaves the stored col9 or col5 as it is instead of blanking
                        ' it.
                        If IsDate(fields(4).Trim()) Then
                            If Trim(fields(7)).ToString <> "" Then
                                strSql = "update UdinDetails set col11 = '" & SqlText(Trim(fields(2)).ToString) & "', col5 ='" & SqlText(Trim(fields(7)).ToString) & "', col8='" & SqlText(Trim(fields(3)).ToString) & "',col9='" & Format(CDate(fields(4).Trim()), "dd/MM/yyyy") & "',col10='" & SqlText(Trim(fields(6)).ToString) & "' where ROwId='" & drFilteredRows(0)("RowId").ToString & "'"
                            Else
                                strSql = "update UdinDetails set col11 = '" & SqlText(Trim(fields(2)).ToString) & "', col8='" & SqlText(Trim(fields(3)).ToString) & "',col9='" & Format(CDate(fields(4).Trim()), "dd/MM/yyyy") & "',col10='" & SqlText(Trim(fields(6)).ToString) & "' where ROwId='" & drFilteredRows(0)("RowId").ToString & "'"
                            End If
                        Else
                            If Trim(fields(7)).ToString <> "" Then
                                strSql = "update UdinDetails set col11 = '" & SqlText(Trim(fields(2)).ToString) & "',col5 ='" & SqlText(Trim(fields(7)).ToString) & "', col8='" & SqlText(Trim(fields(3)).ToString) & "',col10='" & SqlText(Trim(fields(6)).ToString) & "' where ROwId='" & drFilteredRows(0)("RowId").ToString & "'"
                            Else
                                strSql = "update UdinDetails set col11 = '" & SqlText(Trim(fields(2)).ToString) & "', col8='" & SqlText(Trim(fields(3)).ToString) & "',col10='" & SqlText(Trim(fields(6)).ToString) & "' where ROwId='" & drFilteredRows(0)("RowId").ToString & "'"
                            End If
                        End If
                        RunSql(strSql)
                    End If
                End If
            End If
            intMod += 1
        Loop
        sr.Close()
        ' New rows are written in one batch only after the whole file has been read, whereas
        ' updates ran one by one inside the loop.
        UpdateDataSet(strNewRowsSql, dt1)
        dt.Dispose()
        dt1.Dispose()
        MsgBox("File Imported Successfully.")
        ' Calls the tab click handler directly to reload the grid with the imported data.
        TabControl1_Click(Nothing, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuDeleteSelectedRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteSelectedRow.Click
        If ShowDialogMSG("Are you sure want to Delete row") = DialogResult.Yes Then
            ' Takes the database RowId from hidden column 0 of the active row. Val turns a blank
            ' or non-numeric cell into 0. The database row is deleted first, and then the grid row
            ' is removed.
            strSql = "Delete from UdinDetails where RowId=" & Val(sprUdin_Sheet1.Cells(sprUdin_Sheet1.ActiveRowIndex, 0).Value).ToString() & ""
            RunSql(strSql)
            sprUdin_Sheet1.RemoveRows(sprUdin_Sheet1.ActiveRowIndex, 1)
        End If
    End Sub

    Private Sub mnuDeleteAllRows_Click(sender As Object, e As EventArgs) Handles mnuDeleteAllRows.Click
        If ShowDialogMSG("Are you sure want to Delete All Data") = DialogResult.Yes Then
            ' Removes every UdinDetails row for the current AY, not just the rows shown in the
            ' grid.
            strSql = "Delete from UdinDetails where Col7='" & strAY & "'"
            RunSql(strSql)
            ' Setting RowCount to 0 and then back to 20 clears the grid and leaves 20 empty rows
            ' for new entry.
            sprUdin_Sheet1.RowCount = 0
            sprUdin_Sheet1.RowCount = 20
        End If
    End Sub

    Private Sub sprUdin_AutoFilteredColumn(sender As Object, e As FarPoint.Win.Spread.AutoFilteredColumnEventArgs) Handles sprUdin.AutoFilteredColumn
        ' Renumbers the visible rows after the auto filter changes which rows are shown.
        setFilteredRowNumber(sprUdin_Sheet1)
    End Sub

    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click
        ' The picture button re-runs the search text handler, using the current text in the search
        ' box.
        txtSearch_TextChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Saves the grid through the FarPoint SaveHtml method, which writes HTML content under the
    ''' .xls name the user picked. Any error is logged and reported by ClsError, and execution then
    ''' resumes at ExitHandler.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        On Error GoTo ErrHandler
        Dim SaveFileDlg As New SaveFileDialog()
        SaveFileDlg.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        SaveFileDlg.FilterIndex = 1
        SaveFileDlg.RestoreDirectory = True
        SaveFileDlg.FileName = "UDIN Report for AY-" & strAY
        If SaveFileDlg.ShowDialog() = DialogResult.OK Then
            sprUdin_Sheet1.SaveHtml(SaveFileDlg.FileName)
            ShowMessage("File Exported Successfully.")
        End If
ExitHandler:
        Exit Sub
ErrHandler:
        Dim strFilepath As String = "frmUDIN - ExportToExcelToolStripMenuItem_Click"
        ClsError.LogError(strFilepath)
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' Loads an Excel file into a DataTable and normalises its column names. It then adds a PAN
    ''' column and binds only the rows where a PAN was found to the sprICAIUDIN grid.
    ''' </summary>
    Private Sub btnImportData_Click(sender As Object, e As EventArgs) Handles btnImportData.Click

        Dim ofd As New OpenFileDialog()
        ofd.Filter = "Excel Files|*.xlsx;*.xls"
        ofd.Title = "Select Excel File"

        If ofd.ShowDialog() = DialogResult.OK Then
            Dim filePath As String = ofd.FileName

            Dim dt As DataTable = LoadExcelToDataTable(filePath)

            RenameColumns(dt)

            ' Add PAN column dynamically
            dt.Columns.Add("PAN", GetType(String))

            ExtractPAN(dt)

            ' Rows where ExtractPAN found no PAN have a null or empty PAN value, and this filter
            ' drops them.
            Dim rows() As DataRow = dt.Select("PAN IS NOT NULL AND PAN <> ''")

            ' Clone structure
            Dim filteredDT As DataTable = dt.Clone()

            For Each r As DataRow In rows
                filteredDT.ImportRow(r)
            Next

            sprICAIUDIN_Sheet1.DataSource = filteredDT
        End If

        ' The grid is made visible only when it has rows, and the check also runs when the file
        ' dialog was cancelled.
        If sprICAIUDIN_Sheet1.NonEmptyRowCount > 0 Then
            sprICAIUDIN_Sheet1.Visible = True
            ShowMessage("Data Imported Successfully.")
        End If
    End Sub

    ''' <summary>
    ''' Reads the sheet as label/value column pairs: even-indexed columns whose name contains
    ''' "particulars" hold labels, and the next column holds the value. For example, if Particulars1
    ''' in a row says "PAN of the Assessee/ Auditee", that row's PAN comes from the column after
    ''' Particulars1.
    ''' </summary>
    Private Sub ExtractPAN(ByVal dt As DataTable)
        For Each row As DataRow In dt.Rows
            For colIndex As Integer = 0 To dt.Columns.Count - 1 Step 2
                Dim columnName As String = dt.Columns(colIndex).ColumnName

                If columnName.ToLower().Contains("particulars") Then
                    Dim particularValue As String = row(columnName).ToString().Trim()

                    ' Any label containing "PAN of the Assessee" matches, so the equality test is
                    ' already covered. The first match in a row wins because of the Exit For.
                    If particularValue = "PAN of the Assessee/ Auditee" OrElse particularValue.Contains("PAN of the Assessee") Then
                        Dim amountValueColumnName As String = dt.Columns(colIndex + 1).ColumnName
                        row("PAN") = row(amountValueColumnName).ToString().Trim()
                        Exit For ' Exit the loop once the PAN is found
                    End If
                End If
            Next
        Next
    End Sub

End Class
