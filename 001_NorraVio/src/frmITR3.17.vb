' Event handlers for a tax-return entry form built from FarPoint Spread grids, text boxes and
' picture buttons. Every MouseDown handler stores the clicked grid in the shared
' TPITRMod1.activeSpread slot, so the module always holds the last grid the user clicked. Change
' handlers recompute column totals and push them into summary text boxes or into another sheet's
' cell. Advance handlers add rows when the user moves past the end of a grid, and Enter/Leave
' pairs double and then halve a grid's height while it has focus. WordPrint copies a report
' template, opens the copy in Word through Office Interop, runs the PopulateWord routines in a
' fixed order, then saves the copy and shows it.
Imports Microsoft.Office.Interop
Partial Public Class frmITR3
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each MouseDown handler in this class has this one-line shape, overwriting a single shared
	''' slot so the most recently clicked grid wins. A grid added to the form needs its own handler
	''' like this, or clicking it leaves whichever grid was clicked before still recorded.
	''' </summary>
	Private Sub sprBusinessActivity_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBusinessActivity.MouseDown
		TPITRMod1.activeSpread = Me.sprBusinessActivity
	End Sub
	
	Private Sub sprDeduct1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct1.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct1
	End Sub
	
	Private Sub sprDeduct2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct2.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct2
	End Sub
	
	Private Sub sprDeduct31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct31.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct31
	End Sub
	
	Private Sub sprDeduct4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct4.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct4
	End Sub
	
	Private Sub sprDeduct51_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct51.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct51
	End Sub
	
	Private Sub sprDeduct6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct6.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct6
	End Sub
	
	Private Sub sprDeduct7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct7.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct7
	End Sub
	
	Private Sub sprDeduct8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct8
	End Sub
	
	Private Sub sprDeduct9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeduct9.MouseDown
		TPITRMod1.activeSpread = Me.sprDeduct9
	End Sub
	
	Private Sub sprFinishedProduct_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprFinishedProduct.MouseDown
		TPITRMod1.activeSpread = Me.sprFinishedProduct
	End Sub
	
	Private Sub sprGoodsTraded_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGoodsTraded.MouseDown
		TPITRMod1.activeSpread = Me.sprGoodsTraded
	End Sub
	
	Private Sub sprHouseProperty_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprHouseProperty.MouseDown
		TPITRMod1.activeSpread = Me.sprHouseProperty
	End Sub
	
	Private Sub sprIncChargebleIT3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprIncChargebleIT3.MouseDown
		TPITRMod1.activeSpread = Me.sprIncChargebleIT3
	End Sub
	
	Private Sub sprITR2CoOwnerProp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2CoOwnerProp
	End Sub
	
	Private Sub sprITR2SchdTR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdTR.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchdTR
	End Sub
	
	Private Sub sprITR2SchFAB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAB.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchFAB
	End Sub
	
	Private Sub sprITR2SchFAC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAC.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchFAC
	End Sub
	
	Private Sub sprITR2SchFAD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAD.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchFAD
	End Sub
	
	Private Sub sprITR2SchFAE_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAE.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchFAE
	End Sub
	
	Private Sub sprITR2SchFAF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAF.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchFAF
	End Sub
	
	Private Sub sprITR2SchFAG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchFAG.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchFAG
	End Sub
	
	Private Sub sprMinorIncome_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprMinorIncome.MouseDown
		TPITRMod1.activeSpread = Me.sprMinorIncome
	End Sub
	
	Private Sub sprOS2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOS2.MouseDown
		TPITRMod1.activeSpread = Me.sprOS2
	End Sub
	
	Private Sub sprOSOther_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOSOther.MouseDown
		TPITRMod1.activeSpread = Me.sprOSOther
	End Sub
	
	Private Sub sprPLDetails1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails1.MouseDown
		TPITRMod1.activeSpread = Me.sprPLDetails1
	End Sub
	
	Private Sub sprPLDetails2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails2.MouseDown
		TPITRMod1.activeSpread = Me.sprPLDetails2
	End Sub
	
	Private Sub sprPLDetails3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails3.MouseDown
		TPITRMod1.activeSpread = Me.sprPLDetails3
	End Sub
	
	Private Sub sprPLDetails4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLDetails4.MouseDown
		TPITRMod1.activeSpread = Me.sprPLDetails4
	End Sub
	
	Private Sub sprRawmaterial_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprRawmaterial.MouseDown
		TPITRMod1.activeSpread = Me.sprRawmaterial
	End Sub
	
	''' <summary>
	''' Rebuilds every row's total in column 15 and the overall salary figure from scratch on each
	''' edit. Row total = col 6 + col 11 + col 12 + col 13 − col 14. For example 500000, 20000, 0
	''' and 5000 less 50000 gives 475000, and txtSalaryIncome becomes the sum of these row totals.
	''' </summary>
	Private Sub sprSalary_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalary.Change
		Dim intCount As Integer
		
		' Resetting to zero first makes the total a full recount rather than a running increment,
		' so editing the same row twice does not count it twice.
		txtSalaryIncome.Text = 0
		
		For intCount = 0 To sprSalary_Sheet1.NonEmptyRowCount - 1
			sprSalary_Sheet1.Cells(intCount, 15).Value = Val(sprSalary_Sheet1.Cells(intCount, 6).Value) + Val(sprSalary_Sheet1.Cells(intCount, 11).Value) + Val(sprSalary_Sheet1.Cells(intCount, 12).Value) + Val(sprSalary_Sheet1.Cells(intCount, 13).Value) - Val(sprSalary_Sheet1.Cells(intCount, 14).Value)
			' Adds the row total just written back into column 15, so the text box always agrees
			' with the grid after the loop.
			txtSalaryIncome.Text = Val(txtSalaryIncome.Text) + sprSalary_Sheet1.Cells(intCount, 15).Value
		Next 
	End Sub
	
	Private Sub sprSalary_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSalary.MouseDown
		TPITRMod1.activeSpread = Me.sprSalary
	End Sub
	
	Private Sub sprSch10AA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSch10AA.MouseDown
		TPITRMod1.activeSpread = Me.sprSch10AA
	End Sub
	
	Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
		TPITRMod1.activeSpread = Me.sprSchBA
	End Sub
	
	Private Sub sprSchIFPartenerDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchIFPartenerDetail.MouseDown
		TPITRMod1.activeSpread = Me.sprSchIFPartenerDetail
	End Sub
	
	Private Sub sprSchITR2FAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchITR2FAA.MouseDown
		TPITRMod1.activeSpread = Me.sprSchITR2FAA
	End Sub
	
	Private Sub sprSchUD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchUD.MouseDown
		TPITRMod1.activeSpread = Me.sprSchUD
	End Sub
	
	Private Sub sprSTCG1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
		TPITRMod1.activeSpread = Me.sprSTCG1
	End Sub
	
	Private Sub sprSTCG2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
		TPITRMod1.activeSpread = Me.sprSTCG2
	End Sub
	
	Private Sub sprSTCG3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG3.MouseDown
		TPITRMod1.activeSpread = Me.sprSTCG3
	End Sub
	
	''' <summary>
	''' Sums column 4 over the non-empty rows of sprSTCG3 and shows the result at row 63, column 4
	''' of the main sprSTCG sheet. For example, rows of 1000 and 2500 put 3500 there.
	''' </summary>
	Private Sub sprSTCG3_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG3.Change
		' A fresh button cell type is built on every change, so the target cell's caption always
		' shows the latest total.
		Dim Ctl As New FarPoint.Win.Spread.CellType.ButtonCellType
		
		Dim dblAmount As Double
		Dim intCount As Integer
		
		dblAmount = 0
		
		For intCount = 0 To sprSTCG3_Sheet1.NonEmptyRowCount - 1
			dblAmount = dblAmount + Val(sprSTCG3_Sheet1.Cells(intCount, 4).Value)
		Next 
		
		Ctl.Text = dblAmount
		' The cell type is replaced before the value is written, so the cell is displayed as a
		' button whose caption carries the same figure as its value.
		sprSTCG_Sheet1.Cells(63, 4).CellType = Ctl
		sprSTCG_Sheet1.Cells(63, 4).Value = dblAmount
	End Sub
	
	Private Sub sprSTCG4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSTCG4.MouseDown
		TPITRMod1.activeSpread = Me.sprSTCG4
	End Sub
	
	''' <summary>
	''' Although it fires on edits to sprSTCG4, the total is read from column 0 of the sprSTCG2
	''' sheet. The not-chargeable figure is that total minus txtSTCGSpecialRateIndiaDTAA, so 10000 +
	''' 5000 with 4000 at the special rate leaves 11000.
	''' </summary>
	Private Sub sprSTCG4_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG4.Change
		
		Dim intCount As Integer
		
		' Reset to zero so the loop below recounts every row instead of adding to the previous
		' total.
		txtTotalSTCGDTAA.Text = 0
		
		For intCount = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
			txtTotalSTCGDTAA.Text = Val(txtTotalSTCGDTAA.Text) + Val(sprSTCG2_Sheet1.Cells(intCount, 0).Value)
		Next 
		
		txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
		
	End Sub
	
	Private Sub sprTCS_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
		TPITRMod1.activeSpread = Me.sprTCS
	End Sub
	
	Private Sub sprTDS16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16.MouseDown
		TPITRMod1.activeSpread = Me.sprTDS16
	End Sub
	
	Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
		TPITRMod1.activeSpread = Me.sprTDS16A
	End Sub
	
	''' <summary>
	''' Applies only when a choice is made in column 0. "S - Self" or a blank choice opens column 6
	''' and locks columns 7 to 9. "O - Other PAN" does the reverse. Any other text leaves the row's
	''' locking and colours unchanged.
	''' </summary>
	Private Sub sprTDS26QB_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTDS26QB.ComboCloseUp
		If e.Column = 0 Then
			If (sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "S - Self") Or sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "" Then
				sprTDS26QB_Sheet1.Cells(e.Row, 6).Locked = False
				sprTDS26QB_Sheet1.Cells(e.Row, 6).BackColor = System.Drawing.Color.White
				
				sprTDS26QB_Sheet1.Cells(e.Row, 7).Locked = True
				' Locked cells get the light grey 224,224,224 background and editable cells get
				' white, so the colour always mirrors the Locked flag set just above it.
				sprTDS26QB_Sheet1.Cells(e.Row, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
				sprTDS26QB_Sheet1.Cells(e.Row, 8).Locked = True
				sprTDS26QB_Sheet1.Cells(e.Row, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
				sprTDS26QB_Sheet1.Cells(e.Row, 9).Locked = True
				sprTDS26QB_Sheet1.Cells(e.Row, 9).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
				
			ElseIf sprTDS26QB_Sheet1.Cells(e.Row, 0).Text = "O - Other PAN" Then 
				sprTDS26QB_Sheet1.Cells(e.Row, 6).Locked = True
				sprTDS26QB_Sheet1.Cells(e.Row, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
				sprTDS26QB_Sheet1.Cells(e.Row, 7).Locked = False
				sprTDS26QB_Sheet1.Cells(e.Row, 7).BackColor = System.Drawing.Color.White
				sprTDS26QB_Sheet1.Cells(e.Row, 8).Locked = False
				sprTDS26QB_Sheet1.Cells(e.Row, 8).BackColor = System.Drawing.Color.White
				sprTDS26QB_Sheet1.Cells(e.Row, 9).Locked = False
				sprTDS26QB_Sheet1.Cells(e.Row, 9).BackColor = System.Drawing.Color.White
				
			End If
		End If
	End Sub
	
	Private Sub sprTDS26QB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QB.MouseDown
		TPITRMod1.activeSpread = Me.sprTDS26QB
	End Sub
	
	Private Sub sprTenantDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
		TPITRMod1.activeSpread = Me.sprTenantDetails
	End Sub
	
	Private Sub sprITR2SchdFSI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprITR2SchdFSI.MouseDown
		TPITRMod1.activeSpread = Me.sprITR2SchdFSI
	End Sub
	
	''' <summary>
	''' AdvanceNext is true when the user moves forward past the last cell, so adding a row here
	''' gives the grid an empty row to continue into instead of stopping.
	''' </summary>
	Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
		If e.AdvanceNext Then sprSchBA_Sheet1.RowCount += 1
	End Sub
	
	Private Sub txtTotalDeductionAllowable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalDeductionAllowable.TextChanged
		' Keeps the Chapter VI-A deduction box a plain copy of the allowable total; any edit to
		' the total overwrites it.
		txtDeductionChapVIA.Text = txtTotalDeductionAllowable.Text
	End Sub
	
	Private Sub PicUploadReturn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click
		' Passes the PAN, the strefilingPwd value and the date-of-birth mask text straight to the
		' module's login routine; nothing is checked here first.
		TPITRMod1.DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
	End Sub
	
	Private Sub txtRefund_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRefund.TextChanged
		' Assigning Text inside its own TextChanged handler raises the event again, so the handler
		' runs on its own output until the text stops changing. Val reads only the leading numeric
		' part of the text, and non-numeric text becomes 0 before rounding.
		txtRefund.Text = System.Math.Round(TPITRMod1.RoundNumberToNearest10(Val(txtRefund.Text)))
	End Sub
	
	Private Sub txtTaxPayable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaxPayable.TextChanged
		' Same rounding-in-place pattern as the refund box, with the same re-entry through
		' TextChanged.
		txtTaxPayable.Text = System.Math.Round(TPITRMod1.RoundNumberToNearest10(Val(txtTaxPayable.Text)))
	End Sub
	
	Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
		' Tooltips are attached on hover rather than once at load. Each picture button below
		' follows this pattern with its own caption.
		ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
	End Sub
	
	Private Sub PicGenerateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
		ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
	End Sub
	
	Private Sub PicImportXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
		ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
	End Sub
	
	Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
		ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
	End Sub
	
	Private Sub PicPreview_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
		ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
	End Sub
	
	Private Sub PicPrint_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
		ToolTip1.SetToolTip(PicPrint, "Print [F9]")
	End Sub
	
	Private Sub PicSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
		' DBPath is read on every hover, so the tooltip shows the current folder even if the
		' module's value changes while the form is open.
		ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & TPITRMod1.DBPath & "\ITR) [F3]")
	End Sub
	
	Private Sub PicUploadReturn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
		ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
	End Sub
	
	Private Sub PicValidateData_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
		ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
	End Sub
	
	Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
		ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
	End Sub
	
	Private Sub Label16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label16.Click
		
	End Sub
	
	Private Sub rdoYes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged
		' CheckedChanged fires both when rdoYes becomes checked and when it becomes unchecked, and
		' this handler enables the representative fields in both cases.
		txtReprName.Enabled = True
		txtReprAddress.Enabled = True
		mskReprPAN.Enabled = True
	End Sub
	
	Private Sub sprDEP_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
		' The depreciation total at row 13, column 2 is copied into row 28, column 5 of schedule
		' BP only while blnAutoCalculate is set; with it off, depreciation edits leave schedule BP
		' untouched.
		If blnAutoCalculate Then sprSchBP_Sheet1.Cells(28, 5).Value = Val(sprDEP_Sheet1.Cells(13, 2).Value)
	End Sub
	
	Private Sub WordPrint()
		
		' The PAN names the output file below, so without it there would be no file name to write
		' to.
		If txtPAN.Text = "" Then
			MsgBox("Enter PAN of the Assessee after that click here.")
			Exit Sub
		End If
		
		
		Me.Cursor = Cursors.WaitCursor
		
		Dim SourceFile As Object = System.Windows.Forms.Application.StartupPath & "\Report\ITR3-18"
		' The output is a per-PAN copy, so the template file itself is never opened or modified.
		Dim RunFile As Object = System.Windows.Forms.Application.StartupPath & "\ITRWord\" & Me.txtPAN.Text & ".docx"
		
		' File.Copy without the overwrite flag throws if the target already exists, so an earlier
		' report for the same PAN is deleted first.
		If System.IO.File.Exists(RunFile) Then
			System.IO.File.Delete(RunFile)
		End If
		System.IO.File.Copy(SourceFile, RunFile)
		' Each call starts its own Word instance, which is left running for the user afterwards.
		Dim ITRApp As New Word.Application
		
		' ITRDoc is not declared in this method, so it lives at form or module level, where the
		' PopulateWord routines called below can reach the opened document.
		ITRDoc = ITRApp.Documents.Open(FileName:=RunFile, ConfirmConversions:=False, ReadOnly:=False, AddToRecentFiles:=False,  _
		PasswordDocument:=Type.Missing, PasswordTemplate:=Type.Missing, Revert:=Type.Missing, WritePasswordDocument:=Type.Missing,  _
		WritePasswordTemplate:=Type.Missing, Format:=Type.Missing, Encoding:=Type.Missing, Visible:=True, OpenAndRepair:=Type.Missing,  _
		DocumentDirection:=Type.Missing, NoEncodingDialog:=True)
		
		ITRDoc.Activate()
		
		
		' Clearing formatting on both the search and the replacement means formatting criteria
		' from any earlier search are not carried into this one. Wrap set to continue lets a
		' search started mid-document carry on past the end.
		Dim FindObject As Word.Find = ITRApp.ActiveWindow.Selection.Find
		' Set the Find object properties.
		FindObject.ClearFormatting()
		FindObject.Replacement.ClearFormatting()
		FindObject.Forward = True
		FindObject.Wrap = Word.WdFindWrap.wdFindContinue
		
		' Each section routine runs once, in this fixed order, against the single opened document
		' before it is saved.
		Call PopulateWordPL()
		Call PopulateWordBS()
		Call PopulateWordPI()
		Call PopulateWordOI()
		Call PopulateWordTI()
		Call PopulateWordTTI()
		Call PopulateWordBankSchedule()
		Call PopulateWordTDS()
		Call PopulateWordDepriciation()
		Call PopulateWordOS()
		Call PopulateWord5A()
		Call PopulateWordEI()
		Call PopulateWordSPI()
		Call PopulateWordSI()
		Call PopulateWord80GA()
		Call PopulateWord80GB()
		Call PopulateWord80GC()
		Call PopulateWord80GD()
		Call PopulateWordLossese()
		Call PopulateWordVIA()
		Call PopulateWordSchHP()
		Call PopulateWordSchBP()
		Call PopulateWordSalary()
		Call PopulateWordFA()
		Call PopulateWordTR()
		Call PopulateWordFSI()
		Call PopulateWordCG()
		Call PopulateWordICDS()
		Call PopulateWord80()
		Call PopulateWordAMT()
		Call PopulateWordIF()
		Call PopulateWordQDTrading()
		Call PopulateWordQDRawMaterial()
		Call PopulateWordQDByProduct()
		Call PopulateWordPTI()
		
		' Saving writes the filled copy back to its per-PAN .docx path.
		ITRDoc.Save()
		
		' The cursor is moved to the first page so the user starts at the top of the report.
		ITRDoc.ActiveWindow.Selection.GoTo(What:=Word.WdGoToItem.wdGoToPage, Which:=Word.WdGoToDirection.wdGoToFirst)
		
		' Word is made visible and the document map is turned on only after filling and saving are
		' finished.
		ITRApp.Visible = True
		ITRDoc.ActiveWindow.DocumentMap = True
		
		ITRApp.Activate()
		ITRApp.Visible = True
		ITRDoc.ActiveWindow.DocumentMap = True
		ITRApp.Activate()
		Me.Cursor = Cursors.Default
	End Sub
	
	
	''' <summary>
	''' Builds the numeral one decimal digit at a time, from units up, prepending symbols to Rn. Per
	''' takes the values 1, 3 and 5, selecting the one-symbol at Per, the five-symbol at Per + 1 and
	''' the ten-symbol at Per + 2 in c. Whatever remains in Num after three digits becomes leading
	''' M's. For 1994: 4 → IV, 9 → XCIV, 9 → CMXCIV, and the remaining 1 → MCMXCIV. bytCase 1 gives
	''' upper case and any other value lower case; 0 returns "0".
	''' </summary>
	Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
		' prints Roman Numerals between 1 and 9999
		Dim c As String
		Dim Rn As String
		
		Dim TH As String
		Dim Per As Short
		Dim o As Short
		Dim Num As Integer
		
		If n = 0 Then
			FormatRoman = "0"
		Else
			
			If bytCase = 1 Then
				c = "IVXLCDM"
			Else
				c = "ivxlcdm"
			End If
			Rn = ""
			
			' Works on the absolute value, and a minus sign is added at the end for negative
			' input.
			Num = System.Math.Abs(n)
			For Per = 1 To 5 Step 2
				o = Num Mod 10
				Num = Num \ 10
				Select Case o
					Case 0 To 3
						' PadLeft to o plus the current length prepends o copies of the
						' one-symbol; for o = 0 Rn is returned unchanged.
						Rn = Rn.PadLeft(o + Len(Rn), Mid(c, Per, 1))
					Case 4
						Rn = Mid(c, Per, 2) & Rn
					Case 5 To 8
						' Digits 5 to 8 are the five-symbol followed by o − 5 one-symbols, so 7 in
						' the units gives V then II, that is VII.
						Rn = Mid(c, Per + 1, 1) & Rn.PadLeft(o - 5 + Len(Rn), Mid(c, Per, 1))
					Case 9
						Rn = Mid(c, Per, 1) & Mid(c, Per + 2, 1) & Rn
				End Select
			Next Per
			' The thousands remaining after three digits are written as that many M's, so 12000
			' starts with twelve M's.
			Rn = Rn.PadLeft(Num + Len(Rn), "M")
			If (n < 0) Then
				FormatRoman = "-" & Rn
			Else
				FormatRoman = Rn
			End If
		End If
	End Function
	
	
	Private Sub PicDSC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicDSC.Click
		' Shows the default instance of frmITR80C and raises it above other windows, including
		' when it is already open.
		frmITR80C.Show()
		frmITR80C.BringToFront()
	End Sub
	
	Private Sub lblDSCUseManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDSCUseManual.Click
		' Hands the web address to the shell, which opens it with whatever program is registered
		' for it; nothing waits for or checks the result.
		System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
	End Sub
	
	Private Sub Label112_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label112.Click
		System.Diagnostics.Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-3/ITR_3_Rules_AY_2018-19_V1.0.pdf")
	End Sub
	
	Private Sub MaximiseSpread(ByVal sprActiveCintrol As Windows.Forms.Control)
		
		' Doubling the height and bringing the grid to the front lets it overlap the controls
		' below it while it has focus. MinimisedSprad undoes this on Leave: 150 becomes 300 and
		' then 150 again.
		sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2
		sprActiveCintrol.BringToFront()
		
	End Sub
	
	Private Sub MinimisedSprad(ByVal sprActiveCintrol As Windows.Forms.Control)
		
		' Halving restores the exact height because the focused height was produced by doubling
		' and is therefore even. This holds only while every Enter is matched by exactly one
		' Leave.
		sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2
		
	End Sub
	
	Private Sub sprSchITR2FAA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Enter
		' The foreign-asset grids and sprSchBA each pair an Enter handler that grows the grid with
		' a Leave handler that shrinks it back.
		MaximiseSpread(sprSchITR2FAA)
	End Sub
	
	Private Sub sprSchITR2FAA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchITR2FAA.Leave
		
		MinimisedSprad(sprSchITR2FAA)
	End Sub
	
	Private Sub sprITR2SchFAB_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Enter
		MaximiseSpread(sprITR2SchFAB)
	End Sub
	
	Private Sub sprITR2SchFAB_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAB.Leave
		MinimisedSprad(sprITR2SchFAB)
	End Sub
	
	Private Sub sprITR2SchFAC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Enter
		MaximiseSpread(sprITR2SchFAC)
	End Sub
	
	Private Sub sprITR2SchFAC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAC.Leave
		MinimisedSprad(sprITR2SchFAC)
	End Sub
	
	Private Sub sprITR2SchFAD_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Enter
		MaximiseSpread(sprITR2SchFAD)
	End Sub
	
	Private Sub sprITR2SchFAD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAD.Leave
		MinimisedSprad(sprITR2SchFAD)
	End Sub
	
	Private Sub sprITR2SchFAE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Enter
		MaximiseSpread(sprITR2SchFAE)
	End Sub
	
	Private Sub sprITR2SchFAE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAE.Leave
		MinimisedSprad(sprITR2SchFAE)
	End Sub
	
	Private Sub sprITR2SchFAF_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Enter
		MaximiseSpread(sprITR2SchFAF)
	End Sub
	
	Private Sub sprITR2SchFAF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprITR2SchFAF.Leave
		MinimisedSprad(sprITR2SchFAF)
	End Sub
	
	Private Sub sprSchBA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchBA.Enter
		MaximiseSpread(sprSchBA)
	End Sub
	
	Private Sub sprSchBA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprSchBA.Leave
		MinimisedSprad(sprSchBA)
	End Sub
	
	Private Sub sprPTI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
		' The new row is inserted directly after the last filled row rather than at the bottom of
		' the sheet, so it stays next to the entered data.
		If e.AdvanceNext Then sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
	End Sub
	
	
	''' <summary>
	''' Both totals are rebuilt from zero on every edit: column 4 is summed into the income box and
	''' column 5 into the TDS box, so rows of 1000/100 and 2000/200 give 3000 and 300.
	''' </summary>
	Private Sub sprPTI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
		Dim i As Short
		
		txtSchPTIIncome.Text = 0
		txtSchPTITDS.Text = 0
		
		For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
			
			txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(i, 4).Value)
			txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(i, 5).Value)
		Next 
	End Sub
	
	Private Sub sprPTI_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
		TPITRMod1.activeSpread = Me.sprPTI
	End Sub
	
	Private Sub sprSchICDS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
		' Same row-growing behaviour as sprSchBA: moving forward past the end adds one row to the
		' sheet.
		If e.AdvanceNext Then sprSchICDS_Sheet1.RowCount += 1
	End Sub
	
End Class
