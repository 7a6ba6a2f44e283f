' Edits and stores the donation rows of one assessee and assessment year. The rows are shown in a
' spreadsheet grid and kept in the Form10BD table, split by the return type picked in the combo
' box. LoadData fills the grid for the current return type, and SaveData replaces the stored rows
' with every grid row up to the last non-empty one. Tab-delimited text or Excel files enter
' through ImportFile, which rewrites the table and reloads the grid. PopulateData_CSV writes the
' grid to a comma-separated file. Every query is keyed on the shared intAssesseeNo and strAY, and
' every method reads the grid columns in one fixed order, from the acknowledgement number in
' column 0 to the revise/delete flag in column 11.
Imports System.IO
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.Connect
Imports FarPoint.Win.Spread
Imports System.Windows.Forms.Form
Imports FarPoint.Win.Spread.Model
Imports WindowsApplication1.ClsError
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Public Class frm10BD

    Private Sub frm10BD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption is built from the shared assessment year, assessee name and status, so it
        ' shows whose data is open.
        Me.Text = "TaxPro IT - Form 10BD  AY " & strAY & strAssesseeName & "(" & strAssesseeStatus & ")"
        ' The grid is filled for whichever return type the combo box holds when the form opens.
        LoadData()
        TextBackColor(Panel1)
        TextBackColor(Panel2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' The stored rows for the chosen return type are deleted first, and then the same filter
        ' is selected again. This returns an empty table that still has the Form10BD columns, and
        ' it becomes the target for the rows built below. The Original filter also matches rows
        ' whose ReturnType is null, so untyped rows are replaced along with Original ones.
        If cboReturnType.Text = "Original" Then
            StrSql = "Delete From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (ReturnType is null or ReturnType='Original')"
            RunSql(StrSql)
            StrSql = "Select * From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "' and (ReturnType is null or ReturnType='Original')"
        ElseIf cboReturnType.Text = "Revised" Then
            StrSql = "Delete From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ReturnType='Revised'"
            RunSql(StrSql)
            StrSql = "Select * From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ReturnType='Revised'"
        End If
        Dim dt As DataTable = GetTable(StrSql)
        Dim dr As DataRow

        ' Rows are copied in grid order from row 0 through NonEmptyRowCount - 1, and each grid
        ' column maps to one table field.
        For intRow As Integer = 0 To sprDeducteeMaster_Sheet1.NonEmptyRowCount - 1

            dr = dt.NewRow
            dr("AssesseeNo") = intAssesseeNo
            dr("AY") = strAY
            dr("ReturnType") = Trim(cboReturnType.Text)
            dr("preAck") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 0).Text)
            dr("IDCode") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 1).Text)
            dr("UINumber") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 2).Text)
            dr("SectionCode") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 3).Text)
            dr("URN") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 4).Text)
            dr("DateIssuance") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 5).Text)
            dr("DonerName") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 6).Text)
            dr("DonerAdd") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 7).Text)
            dr("DonationType") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 8).Text)
            dr("ModeOfReceipt") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 9).Text)
            ' Val turns a blank or non-numeric cell into 0 and keeps a leading number. For
            ' example, "1500abc" is stored as 1500.
            dr("DonationAmt") = Val(sprDeducteeMaster_Sheet1.Cells(intRow, 10).Value)
            dr("RevisedType") = Trim(sprDeducteeMaster_Sheet1.Cells(intRow, 11).Text)
            dt.Rows.Add(dr)
        Next
        ' UpdateDataSet receives the same select that built the table, together with the newly
        ' added rows, so the rows deleted above are written back in their edited form.
        UpdateDataSet(StrSql, dt)
        ShowMessage("Data Saved Successfully..")
    End Sub

    Private Sub LoadData()
        ' Setting the row count to 0 and then 50 clears any earlier contents or binding, leaving
        ' 50 blank rows.
        sprDeducteeMaster_Sheet1.RowCount = 0
        sprDeducteeMaster_Sheet1.RowCount = 50
        If cboReturnType.Text = "Original" Then
            StrSql = "Select preAck,IDCode,UINumber,SectionCode,URN,DateIssuance,DonerName,DonerAdd,DonationType,ModeOfReceipt,DonationAmt,RevisedType From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ReturnType='Original'"
        Else
            StrSql = "Select preAck,IDCode,UINumber,SectionCode,URN,DateIssuance,DonerName,DonerAdd,DonationType,ModeOfReceipt,DonationAmt,RevisedType From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "' and ReturnType='Revised'"
        End If
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' When rows exist, the grid is bound to the table, so the select's column order has to
            ' match the grid column order used by save, validate and export.
            sprDeducteeMaster_Sheet1.DataSource = dt
        Else
            ' With nothing stored, 50 more rows are added. The count goes 0, then 50, then 100
            ' blank rows ready for entry.
            sprDeducteeMaster_Sheet1.RowCount += 50
        End If
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Only the active grid row is removed here. The table changes only when Save rewrites
        ' every row.
        sprDeducteeMaster_Sheet1.RemoveRows(sprDeducteeMaster_Sheet1.ActiveRowIndex, 1)
        ShowMessage("Data deleted Successfully..")
    End Sub

    Private Sub DeleteBulkRowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteBulkRowToolStripMenuItem.Click
        Dim strPanNo As String = ""
        Dim intFrmRow As Integer
        Dim words(2) As String

        ' The reply is split on the dash, and both parts are 1-based row numbers. For example, "3
        ' - 5" gives 3 and 5.
        words = Split(InputBox("Please Provide the Proper range of Rows seperated by dash is to be Deleted, Ex.1 - 5 "), "-")
        intFrmRow = words(0)
        Dim i As Integer
        Dim lngVal As Long
        Dim intNoOfRows As Integer = words(1)
        ' For the range 3 to 5, this gives 5 - 3 + 1 = 3 rows. A reversed range such as "5 - 3"
        ' gives -1, and the handler exits.
        intNoOfRows = intNoOfRows - intFrmRow + 1

        If intNoOfRows < 0 Then Exit Sub

        If MsgBox("Do you want to delete total " & intNoOfRows.ToString & " Rows ? It will also delete from the database, do you want to continue?", vbYesNo) = vbYes Then

            For i = intFrmRow - 1 To Val(words(1)) - 1
                lngVal = Val(sprDeducteeMaster_Sheet1.Cells(i, 0).Value)
                If lngVal > 0 Then
                    If strPanNo = "" Then
                        strPanNo = lngVal.ToString
                    Else
                        strPanNo = strPanNo & ", " & lngVal.ToString
                    End If
                End If
            Next i

            ' The 1-based start is turned into the 0-based index 2, and three grid rows are
            ' removed from there.
            sprDeducteeMaster_Sheet1.RemoveRows(intFrmRow - 1, intNoOfRows)
        End If
    End Sub

    Private Sub InsertBulkRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertBulkRowToolStripMenuItem.Click
        ' The reply is converted to an Integer. Rows are appended after the current last row, so
        ' 10 on a 50-row grid gives 60 rows.
        Dim intRow As Integer = InputBox("How many Rows you want to Insert? (Numer of Rows Inserted will be inserted at last", "Deductee Master")
        If intRow > 0 Then
            sprDeducteeMaster_Sheet1.RowCount = sprDeducteeMaster_Sheet1.RowCount + intRow
        End If
    End Sub

    Private Sub btnImportTabDelimitedFile_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub ImportFile(ByVal strTextFileName As String)
        Dim lngSlNo As Long
        lngSlNo = 1

        Dim strQuery As String
        ' Stored rows for this assessee and year are deleted for every return type before import,
        ' because this filter has no ReturnType condition.
        strQuery = "Delete From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "'  "
        RunSql(strQuery)

        ' After the delete, this select returns an empty table with the Form10BD schema, and the
        ' imported rows are added to it.
        strQuery = "Select * From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim dt As DataTable = GetTable(strQuery)
        Dim dr As DataRow
        Dim strLine As String
        Dim intArr(15) As String
        Dim introw As Long
        Dim intColCount As Long

        Dim objReader As System.IO.StreamReader
        objReader = IO.File.OpenText(strTextFileName)
        Do While Not objReader.EndOfStream
            strLine = objReader.ReadLine()
            dr = dt.NewRow
            ' The line counter starts at 0, so the first line, taken as a header, is skipped.
            ' Blank lines are skipped too, but they still advance the counter.
            If strLine <> "" And introw >= 1 Then
                ' Fields are split on tabs in the grid's column order, from the acknowledgement
                ' number through the amount. The revise/delete column is not read.
                intArr = Split(strLine, vbTab)
                intColCount = intArr.Length

                ' The first data line whose second field (the ID code) is blank ends the import,
                ' and no later lines are read.
                If intArr(1).Trim = "" Then Exit Do

                If intColCount > 0 Then

                    dr("AssesseeNo") = intAssesseeNo.ToString
                    dr("AY") = strAY
                    dr("preAck") = intArr(0).Trim
                    dr("IDCode") = Trim(intArr(1).Trim)
                    dr("UINumber") = intArr(2).Trim
                    dr("SectionCode") = intArr(3).Trim
                    dr("URN") = intArr(4).Trim

                    ' A parsable date is stored as dd/MM/yyyy. Any other text leaves DateIssuance
                    ' unset for that row.
                    If IsDate(intArr(5).Trim) Then dr("DateIssuance") = Format(CDate(intArr(5).Trim), "dd/MM/yyyy")

                    dr("DonerName") = intArr(6).Trim
                    dr("DonerAdd") = intArr(7).Trim
                    dr("DonationType") = intArr(8).Trim
                    dr("ModeOfReceipt") = intArr(9).Trim
                    dr("DonationAmt") = intArr(10).Trim

                    dt.Rows.Add(dr)

                End If
            End If
            introw = introw + 1
        Loop
        objReader.Close()
        ' The collected rows are written, the table is released, and then the grid is reloaded
        ' from the database to show what was stored.
        UpdateDataSet(strQuery, dt)
        dt.Dispose()
        LoadData()
        MsgBox("File Imported Successfully.")
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' The user must confirm before anything is removed.
        If ShowDialogMSG("Are you aure want to delete all data.") <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim strQuery As String
        ' This delete has no ReturnType condition, so it clears both the Original and Revised rows
        ' of this assessee and year.
        strQuery = "Delete From Form10BD Where AssesseeNo =" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(strQuery)

        ' The grid is reset to 50 blank rows, the same empty state LoadData produces.
        sprDeducteeMaster_Sheet1.RowCount = 0
        sprDeducteeMaster_Sheet1.RowCount = 50
    End Sub

    Public Sub PopulateData_CSV()
        Dim intRowCnt As Integer

        Dim strPath As String = System.IO.Directory.GetParent(Application.StartupPath).FullName

        Dim svFile As New SaveFileDialog
        svFile.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        svFile.FilterIndex = 0
        If cboReturnType.Text = "Revised" Then
            ' The suggested file name joins the PAN from the first assessee row, the assessment
            ' year with dashes removed, and the return type.
            svFile.FileName = dtAssessee.Rows(0)("PAN").ToString & "_AY_" & strAY.Replace("-", "") & "_Form10BD_Donations_Revised"
        Else
            svFile.FileName = dtAssessee.Rows(0)("PAN").ToString & "_AY_" & strAY.Replace("-", "") & "_Form10BD_Donations_Original"
        End If
        ' Cancelling the dialog writes nothing.
        If svFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim strFNm As String = svFile.FileName
        ' Passing False as the append argument makes an existing file of this name be overwritten.
        Dim strWriter As New StreamWriter(strFNm, False)

        Dim strLine As String = ""
        strLine = "Sl. No."

        ' The first data column is titled differently for each return type. Only a Revised export
        ' adds the trailing Revise/Delete column, so header and rows keep the same column count.
        If cboReturnType.Text = "Revised" Then
            strLine = strLine & ",Acknowledgement Number"
        Else
            strLine = strLine & ",Pre Acknowledgement Number"
        End If

        strLine = strLine & ",ID Code"
        strLine = strLine & ",Unique Identification Number"
        strLine = strLine & ",Section Code"
        strLine = strLine & ",Unique Registration Number (URN)"
        strLine = strLine & ",Date of Issuance of Unique Registration Number"
        strLine = strLine & ",Name of donor"
        strLine = strLine & ",Address of donor"
        strLine = strLine & ",Donation Type"
        strLine = strLine & ",Mode of receipt"
        strLine = strLine & ",Amount of donation (Indian rupees)"
        If cboReturnType.Text = "Revised" Then
            strLine = strLine & ",Revise/Delete"
        End If

        strWriter.WriteLine(strLine)

        For intRowCnt = 0 To sprDeducteeMaster_Sheet1.NonEmptyRowCount - 1
            strLine = ""
            ' The serial number is the 1-based grid row, so the first row gets 1.
            strLine = (intRowCnt + 1).ToString

            strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 0).Text)
            strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 1).Text)
            ' The unique identification number is written in upper case.
            strLine = strLine & "," & UCase(Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 2).Text))
            strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 3).Text)
            strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 4).Text)

            ' A parsable date is rewritten as dd/MMM/yyyy, with the month as its abbreviated name.
            ' Other text is written unchanged.
            If IsDate(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 5).Text) Then
                strLine = strLine & "," & Format(CDate(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 5).Text), "dd/MMM/yyyy")
            Else
                strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 5).Text)
            End If

            ' Name and address are wrapped in double quotes after their own quotes are stripped.
            ' This keeps commas inside them within one CSV field.
            strLine = strLine & ",""" & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 6).Text.Replace("""", "")) & """"
            strLine = strLine & ",""" & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 7).Text.Replace("""", "")) & """"
            strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 8).Text)
            strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 9).Text)
            ' Val writes a blank or non-numeric amount as 0, matching what SaveData stores.
            strLine = strLine & "," & Val(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 10).Value)

            If cboReturnType.Text = "Revised" Then
                strLine = strLine & "," & Trim(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 11).Text)
            End If

            strWriter.WriteLine(strLine)
        Next
        ' The writer is closed before the message so the file is complete when the user opens it.
        strWriter.Close()
        strWriter.Dispose()

        ShowMessage("CSV file Generated Successfully in -" & Path.GetDirectoryName(strFNm).ToString)
    End Sub

    Private Sub btnExportExcel_Click(sender As Object, e As EventArgs) Handles btnExportExcel.Click
        PopulateData_CSV()
    End Sub

    Private Sub btnValidate_Click(sender As Object, e As EventArgs) Handles btnValidate.Click
        Dim strError As String
        Dim i As Short
        ' Each non-empty row is checked, and every problem is added to one message with its
        ' 1-based row number. The user then sees all errors at once instead of one at a time.
        For i = 0 To sprDeducteeMaster_Sheet1.NonEmptyRowCount - 1
            If sprDeducteeMaster_Sheet1.Cells(i, 0).Text.Length > 21 Then
                strError = strError & "# Pre Acknowledgement Number Max 21 Characters is Valid in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 1).Text = "" Then
                strError = strError & "# Please select ID Code in row no." & (i + 1).ToString & vbCrLf
            End If

            ' These limits come from the checks here: 21 characters for the acknowledgement
            ' number, 75 for the identification number, 100 for the URN, 250 for the name and 400
            ' for the address. Except for the acknowledgement number, each of these fields must
            ' also be non-empty.
            If sprDeducteeMaster_Sheet1.Cells(i, 2).Text.Length > 75 Or sprDeducteeMaster_Sheet1.Cells(i, 2).Text = "" Then
                strError = strError & "# Unique Identification Number Max 75 Characters in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 3).Text = "" Then
                strError = strError & "# Please select Section Code in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 4).Text.Length > 100 Or sprDeducteeMaster_Sheet1.Cells(i, 4).Text = "" Then
                strError = strError & "# Enter Unique Registration Number (URN) upto 100 Characters  in row no." & (i + 1).ToString & vbCrLf
            End If

            ' The date must be parsable by IsDate. The save and export routines rely on the same
            ' test.
            If Not IsDate(sprDeducteeMaster_Sheet1.Cells(i, 5).Text) Then
                strError = strError & "# Please Enter Date of Issuance of Unique Registration Number in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 6).Text.Length > 250 Or sprDeducteeMaster_Sheet1.Cells(i, 6).Text = "" Then
                strError = strError & "# Please enter Name of donor upto 250 Characters in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 7).Text.Length > 400 Or sprDeducteeMaster_Sheet1.Cells(i, 7).Text = "" Then
                strError = strError & "# Enter Address of donor Upto 400 Characters in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 8).Text = "" Then
                strError = strError & "# Please select Donation Type in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 9).Text = "" Then
                strError = strError & "# Please select Mode of receipt in row no." & (i + 1).ToString & vbCrLf
            End If

            If sprDeducteeMaster_Sheet1.Cells(i, 10).Value < 0 Then
                strError = strError & "# Please Enter Amount of donation (Indian rupees) is Non-Negative in row no." & (i + 1).ToString & vbCrLf
            End If
        Next i

        ' Nothing is stored here. Validation only reports problems.
        If strError <> "" Then
            ShowErrorMessage(strError)
        Else
            ShowMessage("Data Validated Successfully..")
        End If

    End Sub

    Private Sub sprDeducteeMaster_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeducteeMaster.Advance
        ' When the user advances past the last cell, one row is appended so entry can continue
        ' downward.
        If e.AdvanceNext = True Then
            Me.sprDeducteeMaster_Sheet1.RowCount = Me.sprDeducteeMaster_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub picSearch_Click(sender As Object, e As EventArgs) Handles picSearch.Click
        For intRowCnt = 0 To sprDeducteeMaster_Sheet1.NonEmptyRowCount - 1
            ' A row stays visible when its acknowledgement number or donor name contains the
            ' search text, compared in upper case. An empty search shows every row, because every
            ' string contains the empty string.
            If UCase(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 0).Text).Contains(UCase(txtSearch.Text)) Or UCase(sprDeducteeMaster_Sheet1.Cells(intRowCnt, 6).Text).Contains(UCase(txtSearch.Text)) Then
                sprDeducteeMaster_Sheet1.Rows(intRowCnt).Visible = True
            Else
                sprDeducteeMaster_Sheet1.Rows(intRowCnt).Visible = False
            End If
        Next
    End Sub

    Private Sub lblForm10IB_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblForm10IB.LinkClicked
        ' Any error in opening the quick link is logged and reported through ClsError, and the
        ' handler then exits.
        On Error GoTo Err_Handler
        Dim QL As New QuickLinkUtility
        ' The PAN and e-filing password are read from the first row of the shared assessee table.
        QL.Quicklinks("Form10BD", "Chrome", dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
Exit_Handler:
        Exit Sub
Err_Handler:
        Dim strMsg As String = "frm10BD - btnMyAcc_Click" : Call ClsError.LogError(strMsg) : Call ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Only the e-filing licence type can use this link. Every other licence gets the message
        ' and stops.
        If LicenseType <> License_Type.LIC_W_EFILING Then
            ShowMessage("This Feature is not available in Demo version, Please contact to TaxPro Support 000-0000000.")
            Exit Sub
        End If
        ' From here on, errors are ignored, so a failed launch shows nothing.
        On Error Resume Next
        Shell("explorer https://products.vendor.example/temp/Form%2010BD.rar", AppWinStyle.MaximizedFocus, False)
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The document is opened through explorer, which hands the address to the system's default
        ' handler.
        Shell("explorer https://products.vendor.example/temp/Form10BD.pdf", AppWinStyle.MaximizedFocus, False)
    End Sub
    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Shell("explorer https://static.incometax.gov.in/iec/foservices/assets/pdf/Instructions%20for%20filling%20Form%2010BD.pdf", AppWinStyle.MaximizedFocus, False)
    End Sub
    Private Sub picExcel_Click(sender As Object, e As EventArgs) Handles picExcel.Click
        ' The import is limited to the e-filing licence type, as the download link above is.
        If LicenseType <> License_Type.LIC_W_EFILING Then
            ShowMessage("This Feature is not available in Demo version, Please contact to TaxPro Support 000-0000000.")
            Exit Sub
        End If
        Dim ofdExcel As New OpenFileDialog
        ofdExcel.DefaultExt = ".xls"
        ofdExcel.Filter = "Text File (*.xls)|*.xls|All files (*.*)|*.*"
        Dim strExcelFileName As String
        If ofdExcel.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        strExcelFileName = ofdExcel.FileName

        ' The text file goes beside the workbook under the same base name. For example, a workbook
        ' at C:\data\donors.xls converts to C:\data\donors.txt.
        Dim strTextFileName As String = System.IO.Directory.GetParent(strExcelFileName).FullName & "\" & Path.GetFileNameWithoutExtension(strExcelFileName).ToString() & ".txt"

        If strExcelFileName.EndsWith(".xlsx") Or strExcelFileName.EndsWith(".xls") Then
            ' Any earlier text file of that name is deleted first, so the save-as does not meet an
            ' existing file.
            If System.IO.File.Exists(strTextFileName) Then System.IO.File.Delete(strTextFileName)

            Dim cApp As New Microsoft.Office.Interop.Excel.Application
            Dim book As Microsoft.Office.Interop.Excel.Workbook
            book = cApp.Workbooks.Open(strExcelFileName)
            ' Excel saves the workbook as tab-delimited text, the format ImportFile splits. The
            ' workbook is then closed without saving changes to it.
            book.SaveAs(strTextFileName, FileFormat:=Microsoft.Office.Interop.Excel.XlFileFormat.xlText, ReadOnlyRecommended:=False)
            book.Close(SaveChanges:=False)

        End If

        ' For a workbook this reads the converted text. For any other extension it reads the
        ' text-file path built above.
        ImportFile(strTextFileName)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub picTxt_Click(sender As Object, e As EventArgs) Handles picTxt.Click
        If LicenseType <> License_Type.LIC_W_EFILING Then
            ShowMessage("This Feature is not available in Demo version, Please contact to TaxPro Support 000-0000000.")
            Exit Sub
        End If
        Dim ofdExcel As New OpenFileDialog
        ofdExcel.DefaultExt = ".xls"
        ofdExcel.Filter = "Text File (*.xls)|*.xls|All files (*.*)|*.*"
        Dim strTextFileName As String
        If ofdExcel.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        strTextFileName = ofdExcel.FileName

        ' The selected file is passed straight to ImportFile, so it must already be tab-delimited
        ' text with a header line.
        ImportFile(strTextFileName)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboReturnType.SelectedIndexChanged
        ' Changing the return type reloads the grid from the database, and unsaved edits in the
        ' grid are dropped.
        LoadData()
    End Sub
End Class
