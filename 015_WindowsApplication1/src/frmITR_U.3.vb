' Saves an updated income-tax return (ITR-U) for the current assessee and assessment year, checks
' the entered values and produces a Word or PDF printout. Saving clears and rewrites three tables
' (ITRU, ITRUDep, ITRUTaxDetails) from the form's fields and grids, all keyed by intAssesseeNo and
' strAY. After the save it calls CheckValidationError, which rebuilds the message grid through
' WriteErrorFile. Preview fills a Word template and saves it by PAN and year, and ConvertPDF then
' reopens that saved file when a PDF is wanted.
Imports DocManager
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocToPDFConverter
Imports Syncfusion.Pdf

Partial Public Class frmITR_U
    Inherits System.Windows.Forms.Form

    'SAVE RECORD 
    Private Sub PicSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.Click
        ' The status label reads "Data Saved" before any database call. Saving also goes ahead
        ' whatever CheckValidationError later reports.
        lblFillFrom.Text = "Data Saved"
        lblFillFrom.Visible = True
        ' The row is replaced rather than edited: the existing row for this assessee and year is
        ' deleted first. The Select uses the same filter, so the table it returns holds no rows
        ' and serves only as the shape for the new row.
        StrSql = "Delete from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from ITRU where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        Dim DT As DataTable = GetTable(StrSql)
        Dim DRow As DataRow = DT.NewRow
        DRow("AssesseeNo") = intAssesseeNo.ToString
        DRow("AY") = strAY
        DRow("Pan") = txtPAN.Text
        DRow("AssName") = txtAssesseeName.Text
        DRow("PreFiledRet") = cboITRUAssyr.Text
        DRow("AdhaarNo") = txtAadharNo.Text
        DRow("AadharId") = txtAadharId.Text
        DRow("Wfield") = cboITRUField139.Text
        DRow("Revretu") = cboITRUITRType.Text
        DRow("Ackno") = txtITRUAck.Text
        DRow("OriginalDate") = mskITRUDate.Text
        DRow("secthprov") = cboITRUfill139.Text
        DRow("Itr") = cboITRUpdatingInc.Text
        DRow("Taxcre") = cboITRUTaxcredit.Text
        DRow("Updretu") = cboITRUTaxReturn.Text
        ' Val turns blank or non-numeric text into 0 and reads only a leading number, so "12abc"
        ' is stored as 12.
        DRow("Incsal") = Val(txtITRUSal.Text)
        DRow("Inchp") = Val(txtITRUHP.Text)
        DRow("IncBp") = Val(txtITRUBP.Text)
        DRow("Inccg") = Val(txtITRUCG.Text)
        DRow("Incothe") = Val(txtITRUOS.Text)
        DRow("TotaddInc") = Val(txtITRUTotHead.Text)
        DRow("Totinc") = Val(txtITRUtotInconLastValidRet.Text)
        DRow("TotBTI") = Val(txtITRUTotIncPartBTI.Text)
        DRow("Amtpay") = Val(txtITRUAmtPayable.Text)
        DRow("Amtref") = Val(txtITRUAmtRefundable.Text)
        DRow("Amtvalidret") = Val(txtITRUAmtPayableonLastValidRet.Text)
        DRow("Refuclaime") = Val(txtITRURefundClaimed.Text)
        DRow("Totrefissue") = Val(txtITRURefundIssue.Text)
        DRow("Retofinc") = Val(txtITRU234F.Text)
        DRow("Regasstax") = Val(txtITRURegularSA.Text)
        DRow("Refuissue") = Val(txtITRUAggTaxLiaRefundIssue.Text)
        DRow("Refunotissue") = Val(txtITRUAggTaxLiaRefundNotIssue.Text)
        DRow("Addinc") = Val(txtITRUAddiTaxLia.Text)
        DRow("Netmt") = Val(txtITRUNetAmtPayable.Text)
        DRow("Taxpaid") = Val(txtITRUTax140B.Text)
        DRow("Taxdue") = Val(txtITRUTaxDue.Text)
        DRow("Relief89") = Val(txtITRURelifamt.Text)
        ' Each checkbox is stored as the text "True" or "False", not as a Boolean value.
        If ChkRet.Checked = True Then DRow("Retpreviously") = "True" Else DRow("Retpreviously") = "False"
        If ChkIncnotRep.Checked = True Then DRow("IncnotRep") = "True" Else DRow("IncnotRep") = "False"
        If ChkHeadInc.Checked = True Then DRow("wrongHeadInc") = "True" Else DRow("wrongHeadInc") = "False"
        If ChkReducarfwd.Checked = True Then DRow("Reducarfwd") = "True" Else DRow("Reducarfwd") = "False"
        If ChkReduDepr.Checked = True Then DRow("ReduunabsDepr") = "True" Else DRow("ReduunabsDepr") = "False"
        If ChkRedTaxcredit.Checked = True Then DRow("RedTaxcredit") = "True" Else DRow("RedTaxcredit") = "False"
        If ChkRateofTax.Checked = True Then DRow("wrongRateTax") = "True" Else DRow("wrongRateTax") = "False"
        If ChkOtherRate.Checked = True Then DRow("OtherRate") = "True" Else DRow("OtherRate") = "False"
        If chkLossNotReported.Checked = True Then DRow("chkLossNotReported") = "True" Else DRow("chkLossNotReported") = "False"
        If Chk148.Checked Then DRow("Chk148") = "True" Else DRow("Chk148") = "False"
        ' If the notice date is not a valid date, the MskDate148 column is left unset on the new
        ' row.
        If IsDate(MskDate148.Text) Then
            DRow("MskDate148") = MskDate148.Text
        End If
        DRow("txtDIN148") = txtDIN148.Text

        ' When no valid filing date is entered, today's date is stored as text in dd/MM/yyyy form.
        If IsDate(mskITRUFilingDate.Text) Then
            DRow("ITRUFilingDate") = mskITRUFilingDate.Text
        Else
            DRow("ITRUFilingDate") = Date.Today.ToString("dd/MM/yyyy")
        End If
        DRow("IntUS234B") = Val(txtTot234B.Text)
        DRow("TDRefundAmt") = Val(txtTDBalTaxPay.Text)
        DT.Rows.Add(DRow)
        ' StrSql still holds the Select for ITRU, so the new row is passed with the same query
        ' that produced the table's shape.
        UpdateDataSet(StrSql, DT)


        ' Year-wise return rows are handled the same way: all old rows are deleted, then one row
        ' is added per grid row. If the grid has no rows, the loop does not run and the old rows
        ' remain deleted.
        StrSql = "Delete from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from ITRUDep where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        DT = New DataTable
        DT = GetTable(StrSql)
        For ctr = 0 To sprITRUReturn_Sheet1.NonEmptyRowCount - 1
            DRow = DT.NewRow
            DRow("AssesseeNo") = intAssesseeNo.ToString
            DRow("AY") = strAY
            ' Grid columns 0, 1 and 2 map to DepYear, RevRet and UpdRet in that order.
            DRow("DepYear") = sprITRUReturn_Sheet1.Cells(ctr, 0).Text
            DRow("RevRet") = sprITRUReturn_Sheet1.Cells(ctr, 1).Text
            DRow("UpdRet") = sprITRUReturn_Sheet1.Cells(ctr, 2).Text
            DT.Rows.Add(DRow)
        Next
        UpdateDataSet(StrSql, DT)

        StrSql = "Delete from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from ITRUTaxDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        DT = New DataTable
        DT = GetTable(StrSql)
        ' Both payment grids feed one table and are saved with a single UpdateDataSet call. The
        ' PaymentType value "140B(1)" or "140B(2)" records which grid each row came from.
        For ctr = 0 To sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1
            DRow = DT.NewRow
            DRow("AssesseeNo") = intAssesseeNo.ToString
            DRow("AY") = strAY
            DRow("PaymentType") = "140B(1)"
            DRow("Bsrcode") = sprITRUTxPayment_Sheet1.Cells(ctr, 0).Text
            DRow("Paymdate") = sprITRUTxPayment_Sheet1.Cells(ctr, 1).Text
            DRow("Challanno") = sprITRUTxPayment_Sheet1.Cells(ctr, 2).Text
            ' The amount is read from the cell's Value rather than its Text. Val turns an empty
            ' cell into 0.
            DRow("Amt") = Val(sprITRUTxPayment_Sheet1.Cells(ctr, 3).Value)
            DT.Rows.Add(DRow)
        Next
        For ctr = 0 To sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1
            DRow = DT.NewRow
            DRow("AssesseeNo") = intAssesseeNo.ToString
            DRow("AY") = strAY
            DRow("PaymentType") = "140B(2)"
            DRow("Bsrcode") = sprITRUTxPayment2_Sheet1.Cells(ctr, 0).Text
            DRow("Paymdate") = sprITRUTxPayment2_Sheet1.Cells(ctr, 1).Text
            DRow("Challanno") = sprITRUTxPayment2_Sheet1.Cells(ctr, 2).Text
            DRow("Amt") = Val(sprITRUTxPayment2_Sheet1.Cells(ctr, 3).Value)
            DT.Rows.Add(DRow)
        Next
        UpdateDataSet(StrSql, DT)
        ' Runs only after all three tables have been written, so the checks apply to what was just
        ' saved.
        CheckValidationError()
    End Sub
    Private Sub CheckValidationError()
        Dim Str As String
        Dim IntRow As Integer
        Dim ValError As Double
        Dim flag As Boolean = True

        ' Setting the row count to 0 and then to 50 clears earlier messages. IntRow then counts
        ' how many findings have been written.
        sprValidation_Sheet1.RowCount = 0
        sprValidation_Sheet1.RowCount = 50
        sprValidation_Sheet1.ColumnCount = 2
        IntRow = 0
        ' This check only shows a message box. It writes nothing to the grid and does not advance
        ' IntRow.
        If Val(txtRefundByDIT.Text) > 0 Then
            ShowWarningMessage("Please verify Interest u/s 234B on 9(i) in case refund has been issued.")

        End If
        If Val(txtITRURefundIssue.Text) > 0 And Val(txtITRUAggTaxLiaRefundIssue.Text) > 0 Then
            If Val(txtTot234B.Text) = 0 Then
                Str = "Part B-ATI-Please check Interest u/s 234B on 9(i) in case refund has been issued"
                ' Each finding stores a 0 or 1 tag in column 0 and the name of the related control
                ' in column 1, next to the message text.
                sprValidation_Sheet1.Cells(IntRow, 0).Tag = 1
                sprValidation_Sheet1.Cells(IntRow, 1).Tag = "txtITRUAggTaxLiaRefundIssue"
                WriteErrorFile(IntRow, Str)
                IntRow = IntRow + 1
            End If
        End If
        ' SelectedIndex is zero-based, so indexes 2 and 3 are the third and fourth options the
        ' message refers to.
        If cboITRUTaxReturn.SelectedIndex = 2 Or cboITRUTaxReturn.SelectedIndex = 3 Then
            Dim dtToday As String = Date.Today.ToString("dd/MM/yyyy")
            ' Today's date is formatted as text and parsed again with CDate, so the comparison
            ' depends on the machine's date settings reading dd/MM/yyyy.
            If CDate(dtToday) < CDate("01/04/2025") Then
                Str = "General Info-At Sr.No.11- option 3 and 4 will be effective from April 1, 2025"
                sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(IntRow, 1).Tag = "cboITRUTaxReturn"
                WriteErrorFile(IntRow, Str)
                IntRow = IntRow + 1
            End If
        End If

        'ITR U forms not selected
        If cboReturn.Text = "" Then
            Str = "Please select applicable ITRU after that click here."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "cboReturn"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If
        If (Chk148.Checked) Then
            ' The notice check fails if either the date is invalid or the DIN is blank.
            If Not IsDate(MskDate148.Text) Or txtDIN148.Text = "" Then
                Str = "If filed, in response to a notice u/s 148 enter Document Identification Number (DIN) and date of such notice."
                sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(IntRow, 1).Tag = "MskDate148"
                WriteErrorFile(IntRow, Str)
                IntRow = IntRow + 1
            End If
        End If
        Dim cboReturn_U As String
        ' Replace removes every "U", so for example "ITR2U" becomes "ITR2". That result must equal
        ' the form chosen in cboITRUpdatingInc.
        cboReturn_U = cboReturn.Text.Replace("U", "")
        If cboITRUpdatingInc.Text <> cboReturn_U Then
            Str = "Please select  correct  ITRU Form after that click here."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "cboReturn"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If
        If cboITRUAssyr.Text = "Yes" Then
            ' A blank box and a value that Val reads as 0 are treated the same way.
            If txtITRUtotInconLastValidRet.Text = "" Or Val(txtITRUtotInconLastValidRet.Text) = 0 Then
                Str = "In General Since 'Yes is selected for A5' then 'Total income as per last Valid return'is required to be filled mandatory."
                sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(IntRow, 1).Tag = "cboITRUAssyr"
                WriteErrorFile(IntRow, Str)
                IntRow = IntRow + 1

            End If
            If cboITRUField139.Text = "" Then
                Str = "In General Please select option in Whether u/s at pt no. 6."
                sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(IntRow, 1).Tag = "cboITRUField139"
                WriteErrorFile(IntRow, Str)
                IntRow = IntRow + 1
            End If
            ' The acknowledgement number must be numeric and exactly 15 characters long, and the
            ' date box must not be empty.
            If txtITRUAck.Text = "" Or Not IsNumeric(txtITRUAck.Text) Or Len(txtITRUAck.Text) < 15 _
                    Or Len(txtITRUAck.Text) > 15 Or mskITRUDate.Text = "" Then
                Str = "General info-Please enter the valid Date of filing and Ack no. of last valid return is mandatory."
                sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
                sprValidation_Sheet1.Cells(IntRow, 1).Tag = "txtITRUAck"
                WriteErrorFile(IntRow, Str)
                IntRow = IntRow + 1
            End If
        End If
        ' A blank choice is flagged just like an explicit "No".
        If cboITRUfill139.Text = "" Or cboITRUfill139.Text = "No" Then
            Str = "In General If 'No' selected at pt. no. 8 then You will not be " _
                & "able to proceed to file Updated return u/s 139(8A)."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 0
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "cboITRUfill139"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If

        If Val(txtITRUTotHead.Text) = 0 Then
            Str = "Return Is filed u/s 139(8A),but no additional income Is disclosed In Part B-ATI."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "txtITRUTotHead"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If
        'Net Amt Payable is greater than 0 
        If Val(txtITRUNetAmtPayable.Text) <= 0 Then
            Str = "Part B-ATI-Net Amount Payable at SI.no.11 Should be more than '0' to file ITR u/s 139(8A)."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "txtITRUNetAmtPayable"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If
        If Val(txtITRUTax140B.Text) = 0 Then
            Str = "Part B-ATI-Tax Paid u/s 140B at SI.no.12 should be more than '0' to file ITR u/s 139(8A)."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "txtITRUTax140B"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If
        If Val(txtITRUTaxDue.Text) > 0 Then
            Str = "Return Showing Tax Payable."
            sprValidation_Sheet1.Cells(IntRow, 0).Tag = 1
            sprValidation_Sheet1.Cells(IntRow, 1).Tag = "txtITRUTaxDue"
            WriteErrorFile(IntRow, Str)
            IntRow = IntRow + 1
        End If

        ' Switches to the tab at index 5 after the checks, whether or not any message was written.
        ITRTab.SelectTab(5)
    End Sub
    ''' <summary>
    ''' CheckValidationError sets the row count to 50 first, so the count is never below 50 here.
    ''' Each call therefore adds one row before writing the text into column 0 of row IntRowNum.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
    Private Sub PicPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        Dim DocPath As String
        ' Any run-time error jumps to L1, which logs the error under this handler's name, reports
        ' it and resumes at L0 to leave the method.
        On Error GoTo L1
        Cursor.Current = Cursors.WaitCursor
        ' The PAN is part of the output file name, so nothing is generated without it.
        If txtPAN.Text = "" Then
            ShowErrorMessage("Enter PAN Number.")
            Exit Sub
        End If

        ' The template is opened from the Report folder under the application's startup path.
        DocPath = Application.StartupPath & "\Report\ITRU-22"
        Dim wordDocument = New WordDocument(DocPath, FormatType.Docx)


        Dim Bookmarknavigator As BookmarksNavigator = New BookmarksNavigator(wordDocument)
        ' One bold, 9-point Times New Roman character format is built here and passed, along with
        ' the bookmark navigator, to WordGeneralInfo to fill the template.
        Dim CharFormat As WCharacterFormat = New WCharacterFormat(wordDocument)
        CharFormat.Bold = True
        CharFormat.FontSize = 9
        CharFormat.FontName = "Times New Roman"

        WordGeneralInfo(Bookmarknavigator, CharFormat, wordDocument)

        ' With PAN P and year A, the file is saved as ITRWord\ITRU-P AY A.docx under the startup
        ' path. The template file itself is not changed.
        wordDocument.Save(Application.StartupPath & "\ITRWord\ITRU-" & txtPAN.Text & " AY " & strAY.ToString & ".docx")

        If chkPdf.Checked = True Then
            ' The path is passed without an extension because ConvertPDF adds ".docx" to read the
            ' file and ".pdf" to write it.
            ConvertPDF(Application.StartupPath & "\ITRWord\ITRU-" & txtPAN.Text & " AY " & strAY.ToString)
        Else
            ' Opens the saved .docx with the program the system has registered for that file type.
            System.Diagnostics.Process.Start(Application.StartupPath & "\ITRWord\ITRU-" & txtPAN.Text & " AY " & strAY.ToString & ".docx")
        End If
        Cursor.Current = Cursors.Default
L0:
        Exit Sub
L1:
        ClsError.LogError("ITRU-22 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub ConvertPDF(ByVal strFName As String)
        ' Reopens the .docx that PicPreview_Click just saved, so that save must run first.
        Dim Worddoc As New WordDocument(strFName & ".docx", FormatType.Docx)
        Dim converter As DocToPDFConverter = New DocToPDFConverter
        ' Syncfusion's DocToPDFConverter renders the Word document to a PDF, which is saved next
        ' to the .docx under the same base name.
        Dim pdfDocument As PdfDocument = converter.ConvertToPDF(Worddoc)
        pdfDocument.Save(strFName & ".pdf")
        ' Both documents are closed before the PDF is opened, so the viewer is started on a
        ' finished file.
        pdfDocument.Close(True)
        Worddoc.Close()

        ' Starts the PDF through the shell, which opens it in the system's default PDF viewer.
        System.Diagnostics.Process.Start(New ProcessStartInfo(strFName & ".pdf"))

    End Sub
End Class
