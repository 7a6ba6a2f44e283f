' Handles the return form's toolbar buttons and two spreadsheet grids. Generate XML proposes a
' file name and folder, writes the file through GenerateXML, and validates it. It then compares
' figures across several grids and text boxes and shows every mismatch in one message box. Preview
' and Print both go through WordPrint, and Import XML clears the form before loading a file. The
' grid Change handlers rebuild their totals into text boxes. Setting those text boxes fires their
' TextChanged handlers, which copy the values into further boxes, so one cell edit spreads across
' several fields.
Imports System.Xml
Imports System.Data.OleDb
Imports Word = Microsoft.Office.Interop.Word
Imports ElvaTec
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.IO

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form


#Region " Control Events "

    Private Sub PicGenerateXML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click

        ' Cleared before any file is chosen, even if the dialog is then cancelled.
        blnSaveReturn = False
        Dim dlg As New SaveFileDialog
        ' The dialog only opens in the configured XMLFolder when the option table has that key and
        ' the folder still exists; otherwise it keeps its default location.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If IO.Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString()) Then
                    dlg.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString()
                End If
            End If
        End If

        dlg.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        dlg.FilterIndex = 0
        ' The proposed name is PAN, then "6", then R, T or C for return type index 1, 2 or 3
        ' (nothing for any other index), then the first four characters of the AY. For example,
        ' PAN "P", AY "2018-19" and index 1 give "P6R2018".
        If cboReturnType.SelectedIndex = 1 Then
            dlg.FileName = txtPAN.Text & "6R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 2 Then
            dlg.FileName = txtPAN.Text & "6T" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 3 Then
            dlg.FileName = txtPAN.Text & "6C" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        Else
            dlg.FileName = txtPAN.Text & "6" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        End If
        ' Cancelling leaves strITRFile and any existing file untouched.
        If dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' Kept in form state so other code in the class can use the path just chosen.
        strITRFile = dlg.FileName

        ' The file is written first, then CheckXMLFileForValidation(1) runs. The cross-checks
        ' below only warn and never stop or undo the write.
        GenerateXML(dlg.FileName)
        CheckXMLFileForValidation(1)
        ' Despite its name, this collects every warning line from the checks below, not just the
        ' bank one.
        Dim strBankAccount As String = ""
        ' Account numbers of five characters or fewer skip the lookup. Otherwise the query looks
        ' for other assessees (different AssesseeNo) with the same account, doubling single quotes
        ' so the text stays a valid SQL literal.
        If Len(Me.txtBankAcNumber.Text) > 5 Then
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Trim(txtBankAcNumber.Text), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            strBankAccount = Connect.Getsqlvalue(strsql, Nothing).ToString()
            If strBankAccount <> "" Then
                strBankAccount = "* Bank A/C entered for Refund Details is also assign to Assessee.'" & strBankAccount.ToString() & "' please check." & vbNewLine
            End If
        End If
        ' Adds only the positive values in column 5, rows 20 to 29, of the P&L grid. For example,
        ' 100, -50 and 200 give 300.
        Dim dblAmount As Double = 0
        For intRow As Int16 = 20 To 29
            If Val(sprPLAccount_Sheet1.Cells(intRow, 5).Value) > 0 Then
                dblAmount += Val(sprPLAccount_Sheet1.Cells(intRow, 5).Value)
            End If
        Next
        ' The credited receipts plus IndPL cell (30,6) must reach the sum of Schedule BP column 5,
        ' rows 4, 5, 6, 7 and 15. For example, 300 + 0 against a BP sum of 400 adds a warning.
        If dblAmount + Val(sprIndPL_Sheet1.Cells(30, 6).Value) < Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value) Then
            strBankAccount = strBankAccount & "* Income/Receipts credited to P and L A/c have been Rs." & (Val(sprPLAccount_Sheet1.Cells(30, 5).Value) + Val(sprIndPL_Sheet1.Cells(30, 6).Value)).ToString & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(15, 5).Value)).ToString & vbNewLine & vbNewLine
        End If
        ' The BP row 4 amount reduced as house property cannot exceed the total annual letable
        ' value.
        If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
            strBankAccount = strBankAccount & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString & "  should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbNewLine & vbNewLine
        End If
        ' Builds the capital-gains total. It takes column 4 of STCG rows 2, 14, 18, 32 and 47, and
        ' of LTCG rows 2, 14, 20, 30, 46, 61 and 64. It adds DPM rows 3 and 6 (columns 1 to 3) and
        ' DOA rows 2 and 5 (columns 2 to 7). BP row 5 is then checked against this sum.
        dblAmount = Val(sprSTCG_Sheet1.Cells(2, 4).Value) + Val(sprSTCG_Sheet1.Cells(14, 4).Value) + Val(sprSTCG_Sheet1.Cells(18, 4).Value) + Val(sprSTCG_Sheet1.Cells(32, 4).Value) + Val(sprSTCG_Sheet1.Cells(47, 4).Value)
        dblAmount = dblAmount + Val(sprLTCG_Sheet1.Cells(2, 4).Value) + Val(sprLTCG_Sheet1.Cells(14, 4).Value) + Val(sprLTCG_Sheet1.Cells(20, 4).Value) + Val(sprLTCG_Sheet1.Cells(30, 4).Value) + Val(sprLTCG_Sheet1.Cells(46, 4).Value) + Val(sprLTCG_Sheet1.Cells(61, 4).Value) + Val(sprLTCG_Sheet1.Cells(64, 4).Value)
        dblAmount = dblAmount + Val(sprDPM_Sheet1.Cells(3, 1).Value) + Val(sprDPM_Sheet1.Cells(3, 2).Value) + Val(sprDPM_Sheet1.Cells(3, 3).Value) + Val(sprDPM_Sheet1.Cells(6, 1).Value) + Val(sprDPM_Sheet1.Cells(6, 2).Value) + Val(sprDPM_Sheet1.Cells(6, 3).Value)
        dblAmount = dblAmount + Val(sprDOA_Sheet1.Cells(2, 2).Value) + Val(sprDOA_Sheet1.Cells(2, 3).Value) + Val(sprDOA_Sheet1.Cells(2, 4).Value) + Val(sprDOA_Sheet1.Cells(2, 5).Value) + Val(sprDOA_Sheet1.Cells(2, 6).Value) + Val(sprDOA_Sheet1.Cells(2, 7).Value)
        dblAmount = dblAmount + Val(sprDOA_Sheet1.Cells(5, 2).Value) + Val(sprDOA_Sheet1.Cells(5, 3).Value) + Val(sprDOA_Sheet1.Cells(5, 4).Value) + Val(sprDOA_Sheet1.Cells(5, 5).Value) + Val(sprDOA_Sheet1.Cells(5, 6).Value) + Val(sprDOA_Sheet1.Cells(5, 7).Value)
        If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > dblAmount Then
            strBankAccount = strBankAccount & "* Income/Receipts, that have been reduced at Sr.No.3 Capital Gains of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString & "  should be fully offered in Schedule CG, Schedule DPM and DOA  Rs. " & dblAmount.ToString & vbNewLine
        End If
        ' The BP row 6 amount is checked against the total other sources income, and BP row 15
        ' against the Schedule EI total below.
        If Val(sprSchBP_Sheet1.Cells(6, 5).Value) > Val(txtTotalOtherSourcesIncome.Text) Then
            strBankAccount = strBankAccount & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(6, 5).Value).ToString & "  should be fully offered in Schedule Other Sources Rs. " & Val(txtTotalOtherSourcesIncome.Text).ToString & vbNewLine & vbNewLine
        End If
        If Val(sprSchBP_Sheet1.Cells(15, 5).Value) > Val(txtISchEITotal.Text) Then
            strBankAccount = strBankAccount & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(15, 5).Value).ToString & "  should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString & vbNewLine & vbNewLine
        End If
        ' The GST break-up warning fires only when the accountant choice is "No" and all three GST
        ' boxes are exactly empty. A box holding "0" does not trigger it.
        If cboAccountant.Text = "No" And txtTotAmtExpenditure.Text = "" And txtTotPaymntRegEntities.Text = "" And txtPaymntMadeNotRegUndGST.Text = "" Then
            strBankAccount = strBankAccount & "* Schdule GST: Break-up of total expenditure with entities registered or not registered under the GST(Details in respect of expenditure on or after 01st July, 2017 to be filled up by the assessee who is not liable to get accounts audited u/s 44AB)"
        End If
        ' Late-fee check: an original return whose return code text starts with "12-" and whose
        ' 234F fee is zero.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtInt234F.Text) = 0 Then
            strBankAccount = strBankAccount & " * Return Filed after due date and Fee u/s 234F is not paid." & vbNewLine
        End If
        ' Shown only when at least one check added text; all warnings appear together in one
        ' critical box.
        If strBankAccount <> "" Then
            MsgBox(strBankAccount, MsgBoxStyle.Critical)
        End If


    End Sub

    Private Sub PicPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        ' Any error inside WordPrint is logged and reported, then control resumes at Exit_Handler.
        On Error GoTo Err_Handler
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
Exit_Handler:
        Exit Sub
Err_Handler:
        ClsError.LogError("frmITR6 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Does the same as Preview: both buttons call WordPrint.
    ''' </summary>
    Private Sub PicPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.Click
        On Error GoTo Err_Handler
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
Exit_Handler:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR6 - PicPrint_Click")
        ClsError.ReportErrors()
        Resume Exit_Handler
    End Sub

    Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dlg As New OpenFileDialog
        dlg.DefaultExt = ".xml"
        dlg.Filter = "XML File (*.xml)|*.xml"
        ' The cursor is reset here because this early exit skips the reset at the end.
        If dlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Clearing first stops values from a previous return surviving when the imported XML lacks
        ' those fields.
        ClearForm()
        ImportFromXML(dlg.FileName)
        ' The label marks that the current data came from an XML import.
        lblFillFrom.Text = "Fill From Import XML"
        lblFillFrom.ForeColor = Color.Blue
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        Me.Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' The tooltip is reassigned on every mouse entry. Each button's text names its shortcut
        ' key.
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs) Handles PicSave.MouseEnter
        ToolTip1.SetToolTip(PicSave, "Save [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, a blank row is appended so entry can continue.
    ''' </summary>
    Private Sub sprDeduction_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDeduction.Advance
        If e.AdvanceNext Then
            sprDeduction_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds all totals from scratch on each change, over the NonEmptyRowCount rows only. Column
    ''' 0 holds the section code, column 1 the claimed amount and column 2 the allowable amount.
    ''' </summary>
    Private Sub sprDeduction_Change(sender As Object, e As ChangeEventArgs) Handles sprDeduction.Change
        txtDeductVIAI.Text = ""
        txtDeductVIAII.Text = ""
        txtTotalDeduction.Text = 0
        txtTotalDedcuctionAllowable.Text = 0
        For intRow As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount() - 1
            Select Case sprDeduction_Sheet1.Cells(intRow, 0).Text.Trim()
                ' Only the allowable amount goes to the two subgroup boxes, and codes outside both
                ' lists count only toward the grand totals. For example, rows "80G" 1000/500 and
                ' "80C" 2000/1500 give VIA I 500, VIA II blank, total 3000 and allowable 2000.
                Case "80G", "80GGC", "80GGA", "80GGB"
                    txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
                Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80LA", "80JJAA"
                    txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(intRow, 2).Value)
            End Select
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(intRow, 1).Value
            txtTotalDedcuctionAllowable.Text = Val(txtTotalDedcuctionAllowable.Text) + sprDeduction_Sheet1.Cells(intRow, 2).Value
        Next
    End Sub

    Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged

    End Sub

    ''' <summary>
    ''' Works the same way as the deduction grid: advancing past the end adds a row.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Advance(sender As Object, e As AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
        If e.AdvanceNext Then
            sprIncChargebleIT3_Sheet1.RowCount = sprIncChargebleIT3_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Both totals are blanked and then rebuilt from the NonEmptyRowCount rows.
    ''' </summary>
    Private Sub sprIncChargebleIT3_Change(sender As Object, e As ChangeEventArgs) Handles sprIncChargebleIT3.Change
        Me.txtSchdSITotal.Text = ""
        Me.txtSITAXTotal.Text = ""
        For intRow As Integer = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is column 2 times column 1, rounded to a whole number. Math.Round uses
            ' banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4. For example, 5000 × 0.1 gives
            ' 500.
            sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value = Math.Round(sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value * (sprIncChargebleIT3_Sheet1.Cells(intRow, 1).Value), 0)
            ' Each assignment fires the TextChanged handlers below, so the mirrored boxes update
            ' on every row of the loop.
            Me.txtSchdSITotal.Text = Val(Me.txtSchdSITotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 2).Value
            Me.txtSITAXTotal.Text = Val(Me.txtSITAXTotal.Text) + sprIncChargebleIT3_Sheet1.Cells(intRow, 3).Value
        Next
    End Sub

    Private Sub txtSchdSITotal_TextChanged(sender As Object, e As EventArgs) Handles txtSchdSITotal.TextChanged
        ' Copies the special-income total into both the income summary box and the schedule total
        ' box.
        Me.txtSplIncome.Text = Me.txtSchdSITotal.Text
        Me.txtSchSITotalIncome.Text = Me.txtSchdSITotal.Text
    End Sub

    Private Sub txtSITAXTotal_TextChanged(sender As Object, e As EventArgs) Handles txtSITAXTotal.TextChanged
        ' Copies the special-rate tax total into the summary's tax box.
        Me.txtSplRateTax.Text = Me.txtSITAXTotal.Text
    End Sub


#End Region
End Class
