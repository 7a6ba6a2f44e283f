' Part of the return form's class: it exports, previews and imports the return and runs
' consistency checks across its grid sheets. Generating XML shows a save dialog, writes the file
' through GenerateXML, runs CheckXMLFileForValidation(1), then adds up many fixed grid cells and
' form fields to build one combined warning message. Importing first clears the form, then fills
' it from the chosen XML file. The handlers share form-level state such as dtOption, strITRFile,
' filePath, blnSaveReturn and the grid sheets, so the other parts of the class must already have
' filled those grids before export.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.io
Imports System.Runtime.InteropServices
Imports System.IO.Directory
Imports FarPoint.Win.Spread
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "-----------Validation for ITR-3 "
    ''' <summary>
    ''' Writes a message into column 0 of the validation grid at the given row. While the grid has
    ''' fewer than 50 rows nothing is added, so the caller's row must already exist; from 50 rows
    ''' on, each call adds one row first, so 50 rows become 51 before the text is written.
    ''' </summary>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        If sprValidation_Sheet1.RowCount < 50 Then
        Else
            sprValidation_Sheet1.RowCount += 1
        End If
        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText
    End Sub
#End Region
   
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        Dim strmesg As String
        Dim Salary As Double
        Dim strAssName As String

        ' Any runtime error in the handler jumps to the logging block at the end, which reports
        ' the error and leaves through the exit label.
        On Error GoTo PicGenerateXML_Click_Error

        ' Clears the saved flag before a new export starts.
        blnSaveReturn = False
        Dim saveFileDialog1 As New SaveFileDialog

        ' The dialog opens in the XMLFolder option folder only if that option row exists and the
        ' folder is on disk; otherwise the dialog uses its default folder.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If IO.Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString) Then
                    saveFileDialog1.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString
                End If

            End If
        End If

        saveFileDialog1.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 0
        ' Suggested file name: when the ERI box is checked it is the PAN text, "_ITR-3_", the
        ' first four characters of the AY text and "_Y_0001" or "_N_0001", depending on the
        ' accountant combo. Otherwise return type index 1, 2 or 3 adds 3R, 3T or 3C before the AY
        ' prefix, and any other index adds just 3.
        If chkERI.Checked = True Then
            If cboAccountant.Text = "Yes" Then
                saveFileDialog1.FileName = txtPAN.Text & "_ITR-3_" & Strings.Left(txtAY.Text, 4) & "_Y_0001"
            Else
                saveFileDialog1.FileName = txtPAN.Text & "_ITR-3_" & Strings.Left(txtAY.Text, 4) & "_N_0001"
            End If
        Else
            If cboReturnType.SelectedIndex = 1 Then
                saveFileDialog1.FileName = txtPAN.Text & "3R" & Strings.Left(txtAY.Text, 4)
            Else
                If cboReturnType.SelectedIndex = 2 Then
                    saveFileDialog1.FileName = txtPAN.Text & "3T" & Strings.Left(txtAY.Text, 4)
                Else
                    If cboReturnType.SelectedIndex = 3 Then
                        saveFileDialog1.FileName = txtPAN.Text & "3C" & Strings.Left(txtAY.Text, 4)
                    Else
                        saveFileDialog1.FileName = txtPAN.Text & "3" & Strings.Left(txtAY.Text, 4)
                    End If
                End If
            End If
        End If

        ' Cancelling clears filePath and leaves before any XML is generated or checked.
        If saveFileDialog1.ShowDialog = DialogResult.Cancel Then
            filePath = ""
            Exit Sub
        End If

        strITRFile = saveFileDialog1.FileName

        ' The file is written and validated before the warnings below are built, so none of those
        ' warnings stops the export.
        GenerateXML(saveFileDialog1.FileName)

        CheckXMLFileForValidation(1)
        strmesg = "" : Salary = 0
        Dim ShortSum As Short
        ' When the sheet has no non-empty rows the loop runs from 0 to -1 and adds nothing.
        For ShortSum = 0 To CShort(sprSchAlMobable_Sheet1.NonEmptyRowCount - 1)
            Salary = Salary + Val(sprSchAlMobable_Sheet1.Cells(ShortSum, 1).Value)
        Next

        ' This warning needs four things at once: the Schedule AL total, the summed movable asset
        ' values and the immovable and AOP row counts are all zero, and total income is over
        ' 5000000.
        If Val(txtScheduleAL.Text) = 0 And Salary = 0 And sprImmovableAsset_Sheet1.NonEmptyRowCount = 0 And sprAOPDetails_Sheet1.NonEmptyRowCount = 0 And Val(txtBalanceTotalIncome.Text) > 5000000 Then
            strmesg = "* Total Income is greater than 50 Lakhs,but Schedule AL is not filled." & vbCrLf
        End If

        ' The bank account is looked up only when its text is longer than 5 characters. The query
        ' returns the name of another assessee (the current number is excluded) who has the same
        ' account number in Bank, and the input is escaped before it goes into the SQL text.
        If Len(txtBankAcNumber.Text) > 5 Then
            strsql = "Select AssesseeName from AssesseeInfo " & _
                    "where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtBankAcNumber.Text)) & "'" & _
                    " and AssesseeNo <>" & intAssesseeNo.ToString & ")"

            strAssName = Connect.Getsqlvalue(strsql, Nothing).ToString

            If strAssName <> "" Then
                strmesg = strmesg & "* Bank A/C entered for Refund Details is also assign to Assessee.'" & strAssName.ToString & "' please check." & vbCrLf
            End If
        End If

        If txtAadharId.Text = "" And txtAadharNo.Text = "" And cboStatus.Text = "Individual" And cboResStatus.Text = "Resident" Then
            strmesg = strmesg & "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No."

        End If

        ' Salary is reused here as a flag: it becomes 1 as soon as a business activity row has
        ' code text 00001, and that flag turns off the three checks that follow.
        Dim BShortSum As Short : Salary = 0
        For BShortSum = 0 To CShort(sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)
            If sprBusinessActivity_Sheet1.Cells(BShortSum, 0).Text = "00001" Then
                Salary = 1
                Exit For
            End If
        Next

        ' The Balance Sheet warning appears only when all six listed Balance Sheet cells are zero
        ' and no 00001 activity was found.
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(80, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(82, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) = 0 And _
            Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) = 0 And Salary = 0 Then
            strmesg = strmesg & "* Please ensure that the relevant fields of Balance Sheet (if account not maintained then point no.6) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbCrLf
        End If

        If Val(sprPLAccount_Sheet1.Cells(36, 6).Value) = 0 And Val(sprPLAccount_Sheet1.Cells(137, 6).Value) = 0 _
        And Val(sprPLAccount_Sheet1.Cells(150, 6).Value) = 0 And Val(sprPLAccount_Sheet1.Cells(155, 6).Value) = 0 And Salary = 0 Then
            strmesg = strmesg & "Profit and Loss A/c : It is mandatory to fill Profit & Loss accounts particulars for 'Regular books of accounts' or particulars for 'No accounts case'."
        End If

        ' Example: business income of 300000, with the P&L cell and the three BP cells all zero
        ' and no 00001 activity, adds this message.
        If Val(txtBusinessIncome.Text) > 250000 And Val(sprPLAccount_Sheet1.Cells(36, 6).Value) = 0 And Val(sprSchBP_Sheet1.Cells(55, 5).Value) = 0 And Val(sprSchBP_Sheet1.Cells(56, 5).Value) = 0 And Val(sprSchBP_Sheet1.Cells(57, 5).Value) = 0 And Salary = 0 Then
            strmesg = strmesg & "Schedule BP : Income from 'Profits and Gains from Business or Profession' is greater than 2.5 lakhs but 'Balance sheet/Profit & Loss Account' is not filled."
        End If

        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprPLAccount_Sheet1.Cells(36, 6).Value) > 0 Then
            strmesg = strmesg & "* You have filled Profit & Loss a/c but Balance Sheet is not filled." & vbCrLf
        End If
        ' The same pair of Gross Receipts checks runs twice: first on P&L cells 150 and 147, then
        ' on cells 155 and 154.
        If Val(sprPLAccount_Sheet1.Cells(150, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(147, 6).Value) = 0 Then
            strmesg = strmesg & "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(150, 6).Value) > Val(sprPLAccount_Sheet1.Cells(147, 6).Value) Then
            strmesg = strmesg & "* Gross Receipts should be greater than the Gross Profit entered." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(155, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(154, 6).Value) = 0 Then
            strmesg = strmesg & "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(155, 6).Value) > Val(sprPLAccount_Sheet1.Cells(154, 6).Value) Then
            strmesg = strmesg & "* Gross Receipts should be greater than the Gross Profit entered." & vbCrLf
        End If

        ' Warns only when the six Schedule BP cells add up to more than zero and the P&L
        ' credited-income cell is below that sum. Example: BP cells adding to 1000 against a P&L
        ' value of 800 triggers it.
        If Val(sprPLAccount_Sheet1.Cells(30, 6).Value) < Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value) And Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value) > 0 Then
            strmesg = strmesg & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(30, 6).Value).ToString & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value)).ToString & vbCrLf
        End If
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            strmesg = strmesg & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbCrLf
        End If

        ' Salary is reset and now holds the total of column 6 over all salary rows, which is the
        ' limit for the salary amount reduced in Schedule BP.
        Salary = 0
        For ShortSum = 0 To CShort(sprSalary_Sheet1.NonEmptyRowCount - 1)
            Salary = Salary + Val(sprSalary_Sheet1.Cells(ShortSum, 6).Value)
        Next

        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(Salary) Then
            strmesg = strmesg & "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString & "  should be fully offered in Schedule Salary Rs. " & Val(Salary).ToString & vbCrLf
        End If

        ' Builds the limit for the capital-gains amount in BP from fixed cells of the STCG, LTCG,
        ' DPM and DOA sheets.
        Salary = Val(sprSTCG_Sheet1.Cells(3, 4).Value) + Val(sprSTCG_Sheet1.Cells(14, 4).Value) + Val(sprSTCG_Sheet1.Cells(18, 4).Value) + Val(sprSTCG_Sheet1.Cells(32, 4).Value) + Val(sprSTCG_Sheet1.Cells(47, 4).Value)
        Salary = Salary + Val(sprLTCG_Sheet1.Cells(2, 4).Value) + Val(sprLTCG_Sheet1.Cells(14, 4).Value) + Val(sprLTCG_Sheet1.Cells(20, 4).Value) + Val(sprLTCG_Sheet1.Cells(30, 4).Value) + Val(sprLTCG_Sheet1.Cells(46, 4).Value) + Val(sprLTCG_Sheet1.Cells(61, 4).Value) + Val(sprLTCG_Sheet1.Cells(69, 4).Value) + Val(sprLTCG_Sheet1.Cells(72, 4).Value)
        Salary = Salary + Val(sprDPM_Sheet1.Cells(3, 1).Value) + Val(sprDPM_Sheet1.Cells(3, 2).Value) + Val(sprDPM_Sheet1.Cells(3, 3).Value)
        Salary = Salary + Val(sprDPM_Sheet1.Cells(6, 1).Value) + Val(sprDPM_Sheet1.Cells(6, 2).Value) + Val(sprDPM_Sheet1.Cells(6, 3).Value)
        Salary = Salary + Val(sprDOA_Sheet1.Cells(2, 2).Value) + Val(sprDOA_Sheet1.Cells(2, 3).Value) + Val(sprDOA_Sheet1.Cells(2, 4).Value) + Val(sprDOA_Sheet1.Cells(2, 5).Value) + Val(sprDOA_Sheet1.Cells(2, 6).Value) + Val(sprDOA_Sheet1.Cells(2, 7).Value)
        Salary = Salary + Val(sprDOA_Sheet1.Cells(5, 2).Value) + Val(sprDOA_Sheet1.Cells(5, 3).Value) + Val(sprDOA_Sheet1.Cells(5, 4).Value) + Val(sprDOA_Sheet1.Cells(5, 5).Value) + Val(sprDOA_Sheet1.Cells(5, 6).Value) + Val(sprDOA_Sheet1.Cells(5, 7).Value)
        If Val(sprSchBP_Sheet1.Cells(6, 5).Value) > Salary Then
            strmesg = strmesg & "* Income/Receipts, that have been reduced at Sr.No.3 Capital Gains of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(6, 5).Value).ToString & "  should be fully offered in Schedule CG, Schedule DPM and DOA  Rs. " & Salary.ToString & vbCrLf
        End If

        If Val(sprSchBP_Sheet1.Cells(7, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) + Val(txtReceiptRaceHorse.Text) Then
            strmesg = strmesg & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " & (Val(txtTotalOtherSourcesIncome.Text) + Val(txtReceiptRaceHorse.Text)).ToString & vbCrLf
        End If

        ' The allowance total counts toward the exempt-income limit only when a salary amount was
        ' reduced in BP.
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Then
            Salary = Val(txtTotalOtherAllowance.Text) + Val(txtISchEITotal.Text)
        Else
            Salary = Val(txtISchEITotal.Text)
        End If

        If Val(sprSchBP_Sheet1.Cells(15, 5).Value) > Salary Then
            strmesg = strmesg & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(15, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " & Salary.ToString & vbCrLf
        End If

        ' Applies only to original returns with no receipt number when both dates parse. Only the
        ' two-digit months are compared, so dates in the same month of different years raise no
        ' warning.
        If IsDate(strVerDate) = True And cboReturnType.Text.StartsWith("O") = True And txtReceiptNo.Text.Trim = "" And IsDate(mskFormDate.Text) = True Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                strmesg = strmesg & "* Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text
            End If
        End If

        If Val(sprSchBP_Sheet1.Cells(55, 5).Value) > 0 And Val(sprPLAccount_Sheet1.Cells(6, 6).Value) + Val(sprPLAccount_Sheet1.Cells(152, 6).Value) = 0 Then
            strmesg = strmesg & "Schedule BP: Opted Deemed Sec 44AD but Gross Receipt not entered in Profit & Loss A/c."
        End If

        ' The late-fee notice is shown right away in its own box, not added to the combined
        ' message, so it appears before the other warnings.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtGrossTotalIncome.Text) > 250000 And Val(txtInt234F.Text) = 0 Then
            MessageBox.Show("Return Filed after due date and Fee u/s 234F is not paid.")
        End If

        ' All collected warnings appear together in one information box, and only when at least
        ' one check added text.
        If strmesg <> "" Then
            MsgBox(strmesg, MsgBoxStyle.Information)
        End If

PicGenerateXML_Click_Exit:
        Exit Sub

' Logs under a fixed procedure name, reports the error, then resumes at the exit label, so the
' handler never continues after an error.
PicGenerateXML_Click_Error:

        Dim strProcName As String
        strProcName = "frmITR317 - PicGenerateXML_Click"
        ClsError.LogError(strProcName)
        ClsError.ReportErrors()
        Resume PicGenerateXML_Click_Exit

    End Sub

#Region "Word File Creatation -- ITR-3"

    ''' <summary>
    ''' Builds the preview through WordPrint, then puts the cursor back to default in case it was
    ''' changed while printing.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        WordPrint()
        Me.Cursor = Cursors.Default

    End Sub
#End Region

    ''' <summary>
    ''' The wait cursor is set before the dialog, so both the cancel path and the normal path must
    ''' restore it.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        Me.Cursor = Cursors.WaitCursor
        Dim opnfile As New OpenFileDialog

        opnfile.DefaultExt = ".xml"
        opnfile.Filter = "XML File (*.xml)|*.xml"
        If opnfile.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The form is cleared before the import so values from the previous return do not mix with
        ' the imported ones.
        ClearForm()
        ImportFromXML(opnfile.FileName)

        ' Marks the form as filled from XML and shows the button that saves the imported data to
        ' the computation.
        lblFillFrom.Text = "From Import XML"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
        btnSaveToComputation.Visible = True
    End Sub


    ''' <summary>
    ''' Selecting the tab at index 27 reruns the file validation with argument 0 instead of the 1
    ''' used after generating XML.
    ''' </summary>
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        If TabControl1.SelectedIndex = 27 Then
            CheckXMLFileForValidation(0)
        End If
    End Sub

End Class
