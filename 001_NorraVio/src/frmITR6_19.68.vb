' Event handlers for the form's toolbar picture buttons and two of its spreadsheet grids. Generate
' XML asks for a file path (starting in the saved XML folder when it exists), passes it to
' GenerateXML and then CheckXMLFileForValidation(1), and then cross-checks schedule totals across
' several sheets, collecting every mismatch into one warning box. Preview and Print both call
' WordPrint, Import XML clears the form before ImportFromXML fills it, and the grid handlers add
' rows on Advance and recompute deduction totals. Handlers that use On Error send failures to
' ClsError for logging and reporting, then return normally.
Imports System.Xml
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Drawing.Color
Imports System.Security.Cryptography
Partial Public Class frmITR6_19
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Builds the return XML and then warns about inconsistencies; the warnings are advisory, so
	''' the file is already written by the time they are shown.
	''' </summary>
	Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs) Handles PicGenerateXML.Click
		'==============Program For Generating XML
		On Error GoTo PicGenerateXML_Click_Error
		blnSaveReturn = False 'don't save the return automatically as it will reset the mnu default directory

		Dim dlg1 As New SaveFileDialog
		' The dialog starts in the XMLFolder option only if the options table has that key and the
		' folder still exists; otherwise the dialog keeps its own default directory.
		If dtOption.Rows.Count > 0 Then
			If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
				If Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString) Then
					dlg1.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString
				End If
			End If
		End If

		dlg1.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
		dlg1.FilterIndex = 0
		' The suggested file name is the PAN, a return-type code and the first four characters of
		' the AY text; index 1 uses "6R" with no assessee name, indexes 2 and 3 use "6T" and "6C"
		' with the name and an underscore in front, and any other index uses plain "6" with the
		' name.
		If cboReturnType.SelectedIndex = 1 Then
			dlg1.FileName = txtPAN.Text & "6R" & Strings.Left(txtAY.Text, 4)
		ElseIf cboReturnType.SelectedIndex = 2 Then
			dlg1.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "6T" & Strings.Left(txtAY.Text, 4)
		ElseIf cboReturnType.SelectedIndex = 3 Then
			dlg1.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "6C" & Strings.Left(txtAY.Text, 4)
		Else
			dlg1.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "6" & Strings.Left(txtAY.Text, 4)
		End If

		' On cancel the method leaves before strITRFile changes and before anything is generated.
		If dlg1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

		strITRFile = dlg1.FileName

		GenerateXML(dlg1.FileName)
		' Validation runs only after the XML is written, and the warning checks below run whatever
		' it finds.
		CheckXMLFileForValidation(1)

		Dim strMSG, strBankInfo As String
		strMSG = ""
		' For each refund bank row marked "Yes" in column 3, the account number from column 2 is
		' escaped and searched for under any other assessee number, so an account shared with
		' another assessee adds a warning naming them.
		For intRowCnt As Short = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
			If sprSchBA_Sheet1.Cells(intRowCnt, 3).Text = "Yes" Then
				strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(sprSchBA_Sheet1.Cells(intRowCnt, 2).Text)) & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
				strBankInfo = Connect.Getsqlvalue(strsql, Nothing).ToString
				If strBankInfo.ToString <> "" Then strMSG = strMSG & "*. Bank A/C entered for Refund Details is also assign to Assessee.'" & strBankInfo.ToString & "' please check."
			End If
		Next

		' Only positive amounts in rows 2 to 12 of column 6 are added, so a negative row is left
		' out; for 500, -200 and 300 the sum is 800, before the individual P and L cell is added.
		Dim dblTotPLAmount As Double = 0
		For intRow As Short = 2 To 12
			If Val(sprPLAccount_Sheet1.Cells(intRow, 6).Value) > 0 Then
				dblTotPLAmount = dblTotPLAmount + Val(sprPLAccount_Sheet1.Cells(intRow, 6).Value)
			End If
		Next
		dblTotPLAmount = dblTotPLAmount + Val(sprIndPL_Sheet1.Cells(13, 5).Value)
		' Schedule BP rows 4 to 7 and row 30 in column 5 make up the total to compare; a warning
		' appears only when the P and L figure is lower, not when it is higher.
		If dblTotPLAmount < Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(30, 5).Value) Then
			strMSG = strMSG & "* Income/Receipts credited to P and L A/c have been Rs." & Val(dblTotPLAmount).ToString() & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(30, 5).Value)).ToString & vbNewLine & vbNewLine
		End If

		' The same comparison is repeated with the total cell in row 13 instead of the row-by-row
		' sum, so both warnings can appear together.
		If Val(sprPLAccount_Sheet1.Cells(13, 6).Value) + Val(sprIndPL_Sheet1.Cells(13, 5).Value) < Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(30, 5).Value) Then
			strMSG = strMSG & "* Income/Receipts credited to P and L A/c have been Rs." & Val(sprPLAccount_Sheet1.Cells(13, 6).Value).ToString() & " should be same as Schedule BP Sr.No (3 + 5) Rs." & (Val(sprSchBP_Sheet1.Cells(4, 5).Value) + Val(sprSchBP_Sheet1.Cells(5, 5).Value) + Val(sprSchBP_Sheet1.Cells(6, 5).Value) + Val(sprSchBP_Sheet1.Cells(7, 5).Value) + Val(sprSchBP_Sheet1.Cells(30, 5).Value)).ToString & vbNewLine & vbNewLine
		End If
		' BP row 4 (house property) must not exceed the total annual letable value.
		If Val(sprSchBP_Sheet1.Cells(4, 5).Value) > Val(txtTotalAnnualLetableValue.Text) Then
			strMSG = strMSG & "* Income/Receipts, that have been reduced at Sr.No.3 House Property of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(4, 5).Value).ToString() & " " & " should be fully offered in Schedule HP Rs. " & Val(txtTotalAnnualLetableValue.Text).ToString & vbNewLine & vbNewLine
		End If

		Dim dblCapitalGain As Double = 0
		' Row 4 of each land sheet is summed from column 4 up to the last non-empty column; with
		' four or fewer non-empty columns the loop adds nothing.
		For i = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
			dblCapitalGain = dblCapitalGain + Val(sprSTCGLand_Sheet1.Cells(4, i).Value)
		Next
		For i = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
			dblCapitalGain = dblCapitalGain + Val(sprLTCGLand_Sheet1.Cells(4, i).Value)
		Next
		' The remaining gains come from fixed cells of the STCG, LTCG, DPM and DOA sheets, so
		' moving a total row on any of those sheets needs a matching change here.
		dblCapitalGain = dblCapitalGain + Val(sprSTCG_Sheet1.Cells(1, 4).Value) + Val(sprSTCG_Sheet1.Cells(5, 4).Value) + Val(sprSTCG_Sheet1.Cells(15, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(23, 4).Value) + Val(sprSTCG_Sheet1.Cells(38, 4).Value)
		dblCapitalGain = dblCapitalGain + Val(sprLTCG_Sheet1.Cells(1, 4).Value) + Val(sprLTCG_Sheet1.Cells(7, 4).Value) + Val(sprLTCG_Sheet1.Cells(17, 4).Value) + Val(sprLTCG_Sheet1.Cells(27, 4).Value) + Val(sprLTCG_Sheet1.Cells(42, 4).Value) + Val(sprLTCG_Sheet1.Cells(61, 4).Value) + Val(sprLTCG_Sheet1.Cells(76, 4).Value) + Val(sprLTCG_Sheet1.Cells(88, 4).Value)
		dblCapitalGain = dblCapitalGain + Val(sprDPM_Sheet1.Cells(3, 1).Value) + Val(sprDPM_Sheet1.Cells(3, 2).Value) + Val(sprDPM_Sheet1.Cells(3, 3).Value)
		dblCapitalGain = dblCapitalGain + Val(sprDPM_Sheet1.Cells(6, 1).Value) + Val(sprDPM_Sheet1.Cells(6, 2).Value) + Val(sprDPM_Sheet1.Cells(6, 3).Value)
		dblCapitalGain = dblCapitalGain + Val(sprDOA_Sheet1.Cells(2, 2).Value) + Val(sprDOA_Sheet1.Cells(2, 3).Value) + Val(sprDOA_Sheet1.Cells(2, 4).Value) + Val(sprDOA_Sheet1.Cells(2, 5).Value) + Val(sprDOA_Sheet1.Cells(2, 6).Value) + Val(sprDOA_Sheet1.Cells(2, 7).Value)
		dblCapitalGain = dblCapitalGain + Val(sprDOA_Sheet1.Cells(5, 2).Value) + Val(sprDOA_Sheet1.Cells(5, 3).Value) + Val(sprDOA_Sheet1.Cells(5, 4).Value) + Val(sprDOA_Sheet1.Cells(5, 5).Value) + Val(sprDOA_Sheet1.Cells(5, 6).Value) + Val(sprDOA_Sheet1.Cells(5, 7).Value)

		' BP row 5 (capital gains) is checked against the combined capital gains total built
		' above.
		If Val(sprSchBP_Sheet1.Cells(5, 5).Value) > dblCapitalGain Then
			strMSG = strMSG & "* Income/Receipts, that have been reduced at Sr.No.3 Capital Gains of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(5, 5).Value).ToString() & " " & " should be fully offered in Schedule CG, Schedule DPM and DOA  Rs. " & dblCapitalGain.ToString & vbNewLine
		End If

		' BP row 6 is compared with other-sources gross income plus txtOSTotSI.
		If Val(sprSchBP_Sheet1.Cells(6, 5).Value) > Val(txtOtherGrossIncome.Text) + Val(txtOSTotSI.Text) Then
			strMSG = strMSG & "* Income/Receipts, that have been reduced at Sr.No.3 Other Sources of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(6, 5).Value).ToString() & " " & " should be fully offered in Schedule Other Sources Rs. " & (Val(txtOtherGrossIncome.Text) + Val(txtOSTotSI.Text)).ToString & vbNewLine & vbNewLine
		End If

		' BP row 30 is compared with the Schedule EI total.
		If Val(sprSchBP_Sheet1.Cells(30, 5).Value) > Val(txtISchEITotal.Text) Then
			strMSG = strMSG & "* Income/Receipts, that have been reduced at Sr.No.5 of schedule BP Rs. " & Val(sprSchBP_Sheet1.Cells(30, 5).Value).ToString() & " " & " should be fully offered in Schedule EI Rs. " & Val(txtISchEITotal.Text).ToString() & vbNewLine & vbNewLine
		End If
		' An original return whose return code starts with "12-" and whose 234F fee is zero gets a
		' late-fee warning.
		If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtInt234F.Text) = 0 Then
			strMSG = strMSG & " * Return Filed after due date and Fee u/s 234F is not paid." & vbNewLine
		End If
		' All warnings are shown in one critical box, and nothing is shown when none were found.
		If strMSG <> "" Then MsgBox(strMSG, MsgBoxStyle.Critical)
PicGenerateXML_Click_Exit:
		Exit Sub
' Logs the failure with the form and method name, reports it, and resumes at the exit label so the
' click handler ends normally.
PicGenerateXML_Click_Error:
		ClsError.LogError("frmITR6 - PicGenerateXML_Click")
		ClsError.ReportErrors()
		Resume PicGenerateXML_Click_Exit
	End Sub

	''' <summary>
	''' Preview and Print run the same WordPrint call, with a wait cursor while it works.
	''' </summary>
	Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
		On Error GoTo PicPreview_Click_Error
		Me.Cursor = Cursors.WaitCursor
		WordPrint()
		Me.Cursor = Cursors.Default
PicPreview_Click_Exit:
		Exit Sub
PicPreview_Click_Error:
		ClsError.LogError("frmITR6 - PicPreview_Click")
		ClsError.ReportErrors()
		Resume PicPreview_Click_Exit

	End Sub

	Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
		On Error GoTo PicPrint_Click_Error
		Me.Cursor = Cursors.WaitCursor
		WordPrint()
		Me.Cursor = Cursors.Default
PicPrint_Click_Exit:
		Exit Sub
PicPrint_Click_Error:
		ClsError.LogError("frmITR6 - PicPrint_Click")
		ClsError.ReportErrors()
		Resume PicPrint_Click_Exit

	End Sub

	''' <summary>
	''' Has no error handler of its own; on cancel it restores the cursor and leaves before
	''' ClearForm, so the current entries stay.
	''' </summary>
	Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
		Me.Cursor = Cursors.WaitCursor
		Dim dlg1 As New OpenFileDialog()
		dlg1.DefaultExt = ".xml"
		dlg1.Filter = "XML File (*.xml)|*.xml"
		If dlg1.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then Me.Cursor = Cursors.Default : Exit Sub
		' Clearing first keeps values from the previous return from mixing with the imported ones.
		ClearForm()
		ImportFromXML(dlg1.FileName)
		lblFillFrom.Text = "Fill From Import XML"
		lblFillFrom.ForeColor = System.Drawing.Color.Blue
		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Shows a wait cursor while the acknowledgement is built.
	''' </summary>
	Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
		'Print acknowlegement for non electronic paper filing
		Me.Cursor = Cursors.WaitCursor
		PopulateWordAcknowledgement16()
		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Each button's tooltip text, including its shortcut key, is set again every time the mouse
	''' enters it.
	''' </summary>
	Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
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
	''' When the user advances past the last row, one more row is added so entry can continue
	''' without a separate insert.
	''' </summary>
	Private Sub sprDeduction_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeduction.Advance
		If e.AdvanceNext = True Then
			sprDeduction_Sheet1.RowCount += 1
		End If
	End Sub

	''' <summary>
	''' Recomputes all four totals from scratch on every change: column 0 holds the section code,
	''' column 1 the claimed amount and column 2 the allowable amount. For rows 80G 1000/500 and
	''' 80IA 2000/2000 this gives VI-A part I 500, part II 2000, total 3000 and allowable 2500.
	''' </summary>
	Private Sub sprDeduction_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change

		txtDeductVIAI.Text = ""
		txtDeductVIAII.Text = ""
		txtTotalDeduction.Text = 0
		txtTotalDedcuctionAllowable.Text = 0
		'------------------------------------------------------------------------
		For intRowCnt As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
			' Sections not named in either list still count towards both overall totals but
			' towards neither part total.
			Select Case sprDeduction_Sheet1.Cells(intRowCnt, 0).Text.Trim()
				Case "80G", "80GGC", "80GGA", "80GGB"
					txtDeductVIAI.Text = Val(txtDeductVIAI.Text) + Val(sprDeduction_Sheet1.Cells(intRowCnt, 2).Value)
				Case "80IA", "80IAB", "80IB", "80IC", "80IC/80IE", "80ID", "80JJA", "80JJAA", "80LA", "80IAC", "80PA"
					txtDeductVIAII.Text = Val(txtDeductVIAII.Text) + Val(sprDeduction_Sheet1.Cells(intRowCnt, 2).Value)
			End Select
			txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(intRowCnt, 1).Value
			txtTotalDedcuctionAllowable.Text = Val(txtTotalDedcuctionAllowable.Text) + sprDeduction_Sheet1.Cells(intRowCnt, 2).Value

		Next
	End Sub

	Private Sub txtTotalDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction.TextChanged

	End Sub

	''' <summary>
	''' Same row-adding behaviour as the deductions grid, for the chargeable income grid.
	''' </summary>
	Private Sub sprIncChargebleIT3_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIncChargebleIT3.Advance
		If e.AdvanceNext = True Then
			sprIncChargebleIT3_Sheet1.RowCount += 1
		End If
	End Sub

End Class
