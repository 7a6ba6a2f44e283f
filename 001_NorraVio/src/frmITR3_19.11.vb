' Handlers for an ITR-3 return form: writing the return to an XML file, previewing it, importing
' one, and reacting to tab clicks. Export asks for a path with a save dialog, calls GenerateXML,
' then CheckXMLFileForValidation(1), and then runs a long series of cross-schedule checks. Those
' checks read spread sheets and text boxes, collect warnings in one string and show it at the end.
' Import must run ClearForm, FillITRDetails("") and ImportFromXML in that order. The handlers
' share form-level state such as dtOption, dtAssesseeInfo, strITRFile, blnSaveReturn and
' intAssesseeNo.
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a validation message into the validation sheet at the given row.
    ''' </summary>
    ''' <param name="IntRowNum"></param>
    ''' <param name="strText"></param>
    ''' <remarks></remarks>
    Private Sub WriteErrorFile(ByVal IntRowNum As Integer, ByVal strText As String)
        ' The sheet grows by one row only once RowCount has reached 50, whatever IntRowNum is.
        ' Below 50 the row must already exist. At 50 the count becomes 51 before the text goes
        ' into column 0.
        If sprValidation_Sheet1.RowCount >= 50 Then sprValidation_Sheet1.RowCount += 1

        sprValidation_Sheet1.Cells(IntRowNum, 0).Text = strText

    End Sub
    ''' <summary>
    ''' The XML file is written before any check runs, so the warnings below only inform the user
    ''' and never stop or undo the export.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        ' One scratch value serves four unrelated totals in turn: the movable-asset sum, a
        ' business-code flag, the capital-gains total and the Schedule EI base. It is reset to 0
        ' before each reuse except the first, which relies on a Double starting at 0.
        Dim dblTotalSchALMov As Double
        ' Any runtime error jumps to L1 and skips every remaining check, including the final
        ' message box.
        On Error GoTo L1

        Dim strMessage As String
        ' Cleared on every click, even when the dialog is later cancelled.
        blnSaveReturn = False

        Dim saveFileDialog1 As New SaveFileDialog()
        If dtOption.Rows.Count > 0 Then
            ' The initial folder is set only when an XMLFolder option row exists and its KeyValue
            ' names an existing directory. The Select is repeated for each use, and only the first
            ' matching row counts.
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If System.IO.Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString) = True Then
                    saveFileDialog1.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString
                End If
            End If
        End If
        saveFileDialog1.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        saveFileDialog1.FilterIndex = 0

        If chkERI.Checked = True Then
            If cboAccountant.Text = "Yes" Then
                ' Strings.Left takes the first four characters of the AY text, or the whole text
                ' if it is shorter. The Y or N marker follows cboAccountant.
                saveFileDialog1.FileName = txtPAN.Text & "_ITR-3_" & Strings.Left(txtAY.Text, 4) & "_Y_0001"
            Else
                saveFileDialog1.FileName = txtPAN.Text & "_ITR-3_" & Strings.Left(txtAY.Text, 4) & "_N_0001"
            End If
        Else
            ' Index 1 gives PAN, "3R" and the AY prefix with no name. Indexes 2 and 3 put the
            ' trimmed assessee name and an underscore in front and use 3T or 3C. Any other index
            ' uses plain "3". These branches read row 0 of dtAssesseeInfo, so an empty table
            ' raises an error that goes to L1.
            If cboReturnType.SelectedIndex = 1 Then
                saveFileDialog1.FileName = txtPAN.Text & "3R" & Strings.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 2 Then
                saveFileDialog1.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "3T" & Strings.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 3 Then
                saveFileDialog1.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "3C" & Strings.Left(txtAY.Text, 4)
            Else
                saveFileDialog1.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "3" & Strings.Left(txtAY.Text, 4)
            End If
        End If
        If saveFileDialog1.ShowDialog() = DialogResult.Cancel Then
            ' Cancelling exits before strITRFile is assigned, so strITRFile keeps its previous
            ' value.
            filePath = ""
            Exit Sub
        End If
        strITRFile = saveFileDialog1.FileName

        GenerateXML(saveFileDialog1.FileName)

        ' Argument 1 is used after export, while the tab handler passes 0.
        CheckXMLFileForValidation(1)
        strMessage = ""

        ' Val turns blank or non-numeric cells into 0, so empty rows add nothing.
        For i As Int16 = 0 To sprSchAlMobable_Sheet1.NonEmptyRowCount - 1
            dblTotalSchALMov = dblTotalSchALMov + Val(sprSchAlMobable_Sheet1.Cells(i, 1).Value)
        Next

        ' The warning appears only when every Schedule AL source is zero or empty and the balance
        ' total income exceeds 5,000,000.
        If Val(txtScheduleAL.Text) = 0 And dblTotalSchALMov = 0 And sprImmovableAsset_Sheet1.NonEmptyRowCount = 0 And sprAOPDetails_Sheet1.NonEmptyRowCount = 0 And Val(txtBalanceTotalIncome.Text) > 5000000 Then
            strMessage = "* Total Income is greater than 50 Lakhs, but Schedule AL is not filled." & vbCrLf
        End If
        Dim strAccountOf As String
        For i As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If CStr(sprSchBA_Sheet1.Cells(i, 3).Text) = "Yes" Then
                ' Each row whose column 3 is "Yes" is looked up for other assessees holding the
                ' same account number. Backslashes and single quotes in the number are doubled
                ' before it goes into the SQL text. A non-empty result adds a warning that names
                ' that assessee.
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Replace(Trim(sprSchBA_Sheet1.Cells(i, 2).Text), "\", "\\"), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                strAccountOf = Getsqlvalue(strsql, Nothing).ToString
                If strAccountOf.ToString <> "" Then
                    strMessage = strMessage & "#. Bank A/C entered for Refund Details is also assign to Assessee.'" & strAccountOf.ToString & "' please check."
                End If
            End If
        Next

        ' Applies only to a resident individual when both Aadhaar fields are blank.
        If txtAadharId.Text = "" And txtAadharNo.Text = "" And cboStatus.Text = "Individual" And cboResStatus.Text = "Resident" Then
            strMessage = strMessage & "Part A Personal Information  --  Enter 28 digit Aadhaar Enrolment Id or 12 digit Aadhar No."
        End If

        dblTotalSchALMov = 0
        ' The flag becomes 1 if any business activity row has code "00001" in column 0, and that
        ' suppresses the balance-sheet warning below.
        For i As Int16 = 0 To sprBusinessActivity_Sheet1.NonEmptyRowCount - 1
            If sprBusinessActivity_Sheet1.Cells(i, 0).Text = "00001" Then
                dblTotalSchALMov = 1
                Exit For
            End If
        Next

        ' Fires only when all six listed balance-sheet cells in column 6 are zero and no such
        ' activity row was found.
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(80, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(82, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(83, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(84, 6).Value) = 0 And Val(sprBalanceSheet_Sheet1.Cells(85, 6).Value) = 0 And dblTotalSchALMov = 0 Then
            strMessage = strMessage & "* Please ensure that the relevant fields of Balance Sheet (if account not maintained then point no.6) are filled, else Return of Income may be treated as defective u/s 139(9)." & vbCrLf
        End If
        ' Balance sheet row 23 and P&L row 14 must be both zero or both non-zero; otherwise
        ' exactly one of the next two warnings is added.
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) = 0 And Val(sprPLAccount_Sheet1.Cells(14, 6).Value) <> 0 Then
            strMessage = strMessage & "* You have filled Profit & Loss a/c but Balance Sheet is not filled." & vbCrLf
        End If
        If Val(sprBalanceSheet_Sheet1.Cells(23, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(14, 6).Value) = 0 Then
            strMessage = strMessage & "* You have filled Balance Sheet  but Profit & Loss a/c is not filled." & vbCrLf
        End If
        ' The P&L checks pair row 110 with 106, 108 with 104, 109 with 105, and 113 with 112. For
        ' example, 500 in row 110 and 0 in row 106 trigger both this warning and the next one.
        If Val(sprPLAccount_Sheet1.Cells(110, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(106, 6).Value) = 0 Then
            strMessage = strMessage & "* Gross receipts to be entered in the Profit and loss A/c if Gross Profit entered in SrNo 61." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(110, 6).Value) > Val(sprPLAccount_Sheet1.Cells(106, 6).Value) Then
            strMessage = strMessage & "* Gross Receipts should be greater than the Gross Profit entered SrNo 61." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(108, 6).Value) > Val(sprPLAccount_Sheet1.Cells(104, 6).Value) Then
            strMessage = strMessage & "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 6%." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(109, 6).Value) > Val(sprPLAccount_Sheet1.Cells(105, 6).Value) Then
            strMessage = strMessage & "* Gross Receipts should be greater than the Gross Profit entered SrNo 61 @ 8%." & vbCrLf
        End If
        If Val(sprPLAccount_Sheet1.Cells(113, 6).Value) <> 0 And Val(sprPLAccount_Sheet1.Cells(112, 6).Value) = 0 Then
            strMessage = strMessage & "* Gross Receipts to be entered in the Profit and Loss A/c if Gross Profit entered SrNo 62." & vbCrLf
        End If
        ' Warns when P&L row 13 is below the sum of BP rows 4 to 8 and 15, and BP rows 4 to 9 plus
        ' 28 add up to more than zero. For example, 100 against a sum of 150 warns.
        If Val(sprPLAccount_Sheet1.Cells(13, 6).Value) < (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value)) _
        And (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(8, 5).Value) + Val(sprSchBP_Sheet1.Cells(9, 5).Value) + Val(sprSchBP_Sheet1.Cells(28, 5).Value)) > 0 Then
            strMessage = strMessage & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(13, 6).Value).ToString & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value)).ToString & vbCrLf
        End If
        ' Each BP amount reduced at Sr.No.3 is compared with the schedule it came from: row 5
        ' against house property and, next, row 4 against gross salary.
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            strMessage = strMessage & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbCrLf
        End If
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtTotalGrossSalary.Text) Then
            strMessage = strMessage & "* Income/Receipts, that have been reduced at Sr.No.3 Salary of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString & "  should be fully offered in Schedule Salary Rs. " & Val(txtTotalGrossSalary.Text).ToString & vbCrLf
        End If
        dblTotalSchALMov = 0
        ' Row 4 of the land sheets is summed from column 4 to the last non-empty column. If
        ' NonEmptyColumnCount is 4 or less, the loop adds nothing.
        For i = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            dblTotalSchALMov = dblTotalSchALMov + Val(sprSTCGLand_Sheet1.Cells(4, i).Value)
        Next
        For i = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            dblTotalSchALMov = dblTotalSchALMov + Val(sprLTCGLand_Sheet1.Cells(4, i).Value)
        Next

        ' Fixed STCG, LTCG, DPM and DOA cells are added to the land totals to form the base that
        ' BP row 6 must not exceed.
        dblTotalSchALMov = dblTotalSchALMov + Val(sprSTCG_Sheet1.Cells(1, 4).Value) + Val(sprSTCG_Sheet1.Cells(5, 4).Value) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(23, 4).Value) + Val(sprSTCG_Sheet1.Cells(38, 4).Value)
        dblTotalSchALMov = dblTotalSchALMov + Val(sprLTCG_Sheet1.Cells(1, 4).Value) + Val(sprLTCG_Sheet1.Cells(7, 4).Value) + Val(sprLTCG_Sheet1.Cells(17, 4).Value) + Val(sprLTCG_Sheet1.Cells(27, 4).Value) + Val(sprLTCG_Sheet1.Cells(42, 4).Value) + Val(sprLTCG_Sheet1.Cells(61, 4).Value) + Val(sprLTCG_Sheet1.Cells(76, 4).Value) + Val(sprLTCG_Sheet1.Cells(88, 4).Value)
        dblTotalSchALMov = dblTotalSchALMov + Val(sprDPM_Sheet1.Cells(3, 1).Value) + Val(sprDPM_Sheet1.Cells(3, 2).Value) + Val(sprDPM_Sheet1.Cells(3, 3).Value)
        dblTotalSchALMov = dblTotalSchALMov + Val(sprDPM_Sheet1.Cells(6, 1).Value) + Val(sprDPM_Sheet1.Cells(6, 2).Value) + Val(sprDPM_Sheet1.Cells(6, 3).Value)
        dblTotalSchALMov = dblTotalSchALMov + Val(sprDOA_Sheet1.Cells(2, 2).Value) + Val(sprDOA_Sheet1.Cells(2, 3).Value) + Val(sprDOA_Sheet1.Cells(2, 4).Value) + Val(sprDOA_Sheet1.Cells(2, 5).Value) + Val(sprDOA_Sheet1.Cells(2, 6).Value) + Val(sprDOA_Sheet1.Cells(2, 7).Value)
        dblTotalSchALMov = dblTotalSchALMov + Val(sprDOA_Sheet1.Cells(5, 2).Value) + Val(sprDOA_Sheet1.Cells(5, 3).Value) + Val(sprDOA_Sheet1.Cells(5, 4).Value) + Val(sprDOA_Sheet1.Cells(5, 5).Value) + Val(sprDOA_Sheet1.Cells(5, 6).Value) + Val(sprDOA_Sheet1.Cells(5, 7).Value)
        If Val(sprSchBP_Sheet1.Cells(6, 5).Value) > dblTotalSchALMov Then
            strMessage = strMessage & "* Income/Receipts, that have been reduced at Sr.No.3 Capital Gains of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(6, 5).Value).ToString & "  should be fully offered in Schedule CG, Schedule DPM and DOA  Rs. " & dblTotalSchALMov.ToString & vbCrLf
        End If
        ' BP row 7 is compared with other gross income, race-horse receipts and OS special income
        ' added together.
        If Val(sprSchBP_Sheet1.Cells(7, 5).Value) > (Val(txtOtherGrossIncome.Text) + Val(txtReceiptRaceHorse.Text) + Val(txtOSTotSI.Text)) Then
            strMessage = strMessage & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(7, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " & (Val(txtOtherGrossIncome.Text) + Val(txtReceiptRaceHorse.Text) + Val(txtOSTotSI.Text)).ToString & vbCrLf
        End If
        ' The Schedule EI total is the base, and the other-allowance total is added only when BP
        ' salary row 4 is positive.
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Then
            dblTotalSchALMov = Val(txtTotalOtherAllowance.Text) + Val(txtISchEITotal.Text)
        Else
            dblTotalSchALMov = Val(txtISchEITotal.Text)
        End If

        If Val(sprSchBP_Sheet1.Cells(28, 5).Value) > dblTotalSchALMov Then
            strMessage = strMessage & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(28, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " & dblTotalSchALMov.ToString & vbCrLf
        End If


        ' The comparison is strict, so exactly 10,000,001 does not warn, and the warning is
        ' skipped whenever the audit combo reads "Yes".
        If Val(sprTrading_Sheet1.Cells(5, 6).Value) > 10000001 And cboSec44ABabYesNo.Text <> "Yes" Then
            strMessage = strMessage & "* Tax Payer has claimed gross receipt or income under the head 'Profits and gains of Business or Profession' more than Rs. 1 crore; however, he has not got the books of account audited."
        End If
        ' Runs only when both dates parse, the return type text begins with "O" and the receipt
        ' number is blank.
        If IsDate(strVerDate) = True And cboReturnType.Text.StartsWith("O") = True And txtReceiptNo.Text.Trim = "" And IsDate(mskFormDate.Text) = True Then
            ' Only the two-digit month is compared, so the year plays no part.
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                strMessage = strMessage & "* Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text
            End If
        End If
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") = True And Val(txtGrossTotalIncome.Text) > 250000 And Val(txtInt234F.Text) = 0 Then
            ' This message appears on its own, before the combined warnings.
            MessageBox.Show("Return Filed after due date and Fee u/s 234F is not paid.")
        End If

        ' The collected warnings are shown together with a critical icon, and only if at least one
        ' was added.
        If strMessage <> "" Then
            MsgBox(strMessage, MsgBoxStyle.Critical)
        End If
L0:
        Exit Sub
L1:
        ' The error is logged under the form label and reported, then Resume L0 leaves the handler
        ' without showing warnings gathered so far.
        Call LogError("frmITR3 - PicGenerateXML_Click")
        Call ReportErrors()
        Resume L0
    End Sub
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click

        On Error GoTo L1

        ' If WordPrint raises an error, control skips the cursor reset and goes straight to the
        ' handler.
        WordPrint()

        Me.Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        Call LogError("frmITR3 - PicPreview_Click")
        Call ReportErrors()
        Resume L0

    End Sub
    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click

        ' Cancelling restores the cursor and leaves the form untouched.
        Me.Cursor = Cursors.WaitCursor

        Dim OFD As New OpenFileDialog
        OFD.DefaultExt = ".xml"
        OFD.Filter = "XML File (*.xml)|*.xml"
        If (OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel) Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The form is cleared and its details refilled before the import, so the imported values
        ' are not mixed with earlier entries.
        Call ClearForm()
        Call FillITRDetails("")
        Call ImportFromXML(OFD.FileName)

        ' Marks the data source and shows the save button so the imported return can be stored.
        lblFillFrom.Text = "From Import XML"
        lblFillFrom.ForeColor = Color.Blue

        Me.Cursor = Cursors.Default
        btnSaveToComputation.Visible = True

    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click

        ' Tab index 30 rebuilds the validation list with argument 0. Every other tab goes to
        ' SetSpreadWidth with its index, so tab 30 never reaches that call.
        If TabControl1.SelectedIndex = 30 Then
            Call CheckXMLFileForValidation(0)
        Else
            Call SetSpreadWidth(TabControl1.SelectedIndex)
        End If

    End Sub

End Class
