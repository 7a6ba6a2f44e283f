' Event handlers of the ITR-1 return form for XML generation and checks, data validation, preview
' and printing of grid schedules, XML import, upload, and running totals of the donation grids.
' The generate handler picks a save folder from the option table and builds a file name from the
' PAN, assessment year and return type. It then calls GenerateXML, then CheckXMLFileForValidation,
' and collects soft warnings into one message box. Grid MouseDown handlers store the last clicked
' grid in the shared activeSpread field, which the preview and print menus read to choose the
' sheet and its footer total. Each donation grid keeps a row total in column 8 as the user edits,
' and its Change handler rebuilds the form-level totals from columns 6 to 9.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.IO
Imports System.Math
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports MySql.Data.MySqlClient
Imports NorraVio.clsProcessData
Imports NorraVio.clsitr1
Imports NorraVio.ClsXML
Imports NorraVio.Connect
Imports NorraVio.GalreRen19

Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears blnSaveReturn first. The XML is written before any warning is gathered, so the
    ''' warnings below never stop the file from being created.
    ''' </summary>
    Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs) Handles PicGenerateXML.Click
        Dim strMsg As String
        blnSaveReturn = False
        Dim dlgSave As New SaveFileDialog
        If dtOption.Rows.Count > 0 Then
            ' UBound of the Select result is -1 when no XMLFolder option row exists. The saved
            ' folder is used only when the row exists and the directory is still on disk;
            ' otherwise the dialog opens at its default location.
            If UBound(dtOption.Select("KeyName = 'XMLFolder'")) > -1 Then
                If Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString) = True Then
                    dlgSave.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString
                End If
            End If
        End If
        dlgSave.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        dlgSave.FilterIndex = 0

        ' With chkERI checked the name is PAN_ITR-1_year_N_0001. Otherwise it is assessee name,
        ' underscore, PAN, then "1" with R, C or T for return type indexes 1 to 3, then the first
        ' four characters of the assessment year. For example, index 2 and AY "2019-20" give
        ' Name_PAN1C2019.
        If chkERI.Checked = True Then
            dlgSave.FileName = txtPAN.Text & "_ITR-1_" & Microsoft.VisualBasic.Left(txtAY.Text, 4) & "_N_0001"
        ElseIf cboReturnType.SelectedIndex = 1 Then
            dlgSave.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & _
                                          txtPAN.Text & "1R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)

        ElseIf cboReturnType.SelectedIndex = 2 Then
            dlgSave.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & _
                                          txtPAN.Text & "1C" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 3 Then
            dlgSave.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & _
                                          txtPAN.Text & "1T" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        Else
            ' Unlike the typed branches above, this one uses the assessee name untrimmed.
            dlgSave.FileName = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString & "_" & _
                                          txtPAN.Text & "1" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        End If

        If dlgSave.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The chosen path is kept in the form-level strITRFile field before generation starts.
        strITRFile = dlgSave.FileName
        GenerateXML(dlgSave.FileName)
        ' Validation runs here with argument 1, while the Validate Data button passes 0.
        CheckXMLFileForValidation(1)
        strMsg = ""
        ' From here on, warnings are only appended to strMsg. Val reads leading digits, so a blank
        ' or non-numeric total counts as 0 and raises no warning.
        If Val(txtTotalIncome.Text) > 5000000 Then strMsg = "This ITR Applicable if Taxable Income upto Rs. 50 lakh." & vbNewLine
        ' Applies only when the return type starts with "O", there is no acknowledgement number,
        ' and both dates are valid. Only the months are compared: July against August triggers the
        ' note, but the same month in different years does not.
        If IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtAcknowNo.Text.Trim = "" And IsDate(mskFormDate.Text) Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then strMsg = strMsg & "Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text & vbNewLine
        End If
        ' The 234F fee warning needs all four conditions: an Original return, a return code
        ' starting with "12-", total income above 250000, and a zero 234F amount.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtTotalIncome.Text) > 250000 And Val(txtInterest234F.Text) = 0 Then
            strMsg = strMsg & "Return Filed after due date and Fee u/s 234F is not paid." & vbNewLine
        End If
        ' The Aadhaar warning appears only when both Aadhaar fields are empty.
        If txtAadharId.Text = "" And txtAadharNo.Text = "" Then
            strMsg = strMsg & "Part A Personal Information  --  Aadhaar No. not provided" & vbNewLine
        End If
        Dim intRowCnt As Int16
        ' Each bank row marked "Yes" in column 3 has its account number from column 2 looked up
        ' among other assessees' bank records. EscapeString escapes the value for the SQL literal,
        ' and any non-empty name returned is reported as a shared account.
        For intRowCnt = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If sprSchBA_Sheet1.Cells(intRowCnt, 3).Text = "Yes" Then
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & MySqlHelper.EscapeString(Trim(sprSchBA_Sheet1.Cells(intRowCnt, 2).Text)) & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                Dim strAssName As String = Getsqlvalue(strsql, Nothing).ToString
                If strAssName.ToString <> "" Then
                    strMsg = strMsg & "Bank A/C entered for Refund Details is also assign to Assessee.'" & strAssName.ToString & "'" & vbNewLine
                End If
            End If
        Next
        ' Sums column 2 of the salary TDS grid and warns when the three salary boxes together are
        ' smaller. For example, 300000 in salary against grid rows of 200000 and 150000 (350000)
        ' gives the warning.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            Dim lngTotAmt As Long = 0
            Dim intRCnt As Int16
            For intRCnt = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                lngTotAmt = lngTotAmt + Val(sprTDS16AB_Sheet1.Cells(intRCnt, 2).Value)
            Next
            If Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) < lngTotAmt Then
                strMsg = strMsg & "Total Salary in Salary head Rs. " & (Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)).ToString & " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." & lngTotAmt.ToString
            End If
        End If
        ' All collected warnings are shown in one box; when there are none, nothing is shown.
        If strMsg <> "" Then
            MessageBox.Show(strMsg, "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        ' Puts the default cursor back.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub

    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        ' Any error jumps to L1. It logs the handler name, reports the error, and resumes at L0 so
        ' the handler exits quietly.
        On Error GoTo L1
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The license type is compared case-insensitively. Only "P" and "F" build the Word
        ' preview; every other type gets FreeMessage instead.
        If UCase(LicenseType) = "P" Or UCase(LicenseType) = "F" Then
            PopulateWordPartA()
        Else
            FreeMessage()
        End If
        Cursor = System.Windows.Forms.Cursors.Default
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR1 - PicPreview_Click()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        On Error GoTo L1
        Dim frmVal As New XMLValidation
        ' Opens the validator with ITR type "1" and an empty second argument.
        frmVal.ITRSelection("1", "")
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR1 - picValidateXML_Click()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
        On Error GoTo L1
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.DefaultExt = ".xml"
        dlgOpen.Filter = "XML File (*.xml)|*.xml"
        If dlgOpen.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The form is cleared before import so values from the previous return do not mix with
        ' imported ones. The label and button then mark the data as filled from an XML file.
        ClearForm()
        ImportITRReturn(dlgOpen.FileName)
        lblFillFrom.Text = "Form XML File"
        lblFillFrom.ForeColor = Color.Blue
        btnSaveToComputation.Visible = True
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR1 - PicImportXML_Click()")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(sender As Object, e As EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' Each MouseEnter handler sets the button's tooltip, including the shortcut key shown in
        ' brackets.
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As Object, e As EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As Object, e As EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As Object, e As EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As Object, e As EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(sender As Object, e As EventArgs) Handles PicSave.MouseEnter
        ' The tooltip text is built on each hover, so it reflects the DBPath current at that
        ' moment.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As Object, e As EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As Object, e As EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(sender As Object, e As EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        ' Validation rows carry navigation targets in cell tags. The column 0 tag names the tab to
        ' select, and the column 1 tag names a control, which is searched for through all nested
        ' child controls and then focused. Rows with an empty column 1 tag do nothing.
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            ITRTab.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim ctrlActive As New Control
            ctrlActive = Me.Controls.Find(sprValidation_Sheet1.Cells(e.Row, 1).Tag, True).FirstOrDefault
            ctrlActive.Focus()
        End If
    End Sub

    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        ' Advancing past the last cell adds a row to the bank grid, so entry can continue without
        ' a fixed row count.
        If e.AdvanceNext Then sprSchBA_Sheet1.RowCount += 1
    End Sub

    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        ' The upload runs on a BackgroundWorker so the form stays responsive. DoWork runs on a
        ' worker thread, and RunWorkerCompleted is raised back on the UI thread that started it.
        Dim bw As New System.ComponentModel.BackgroundWorker
        AddHandler bw.DoWork, AddressOf Me.bwDitLogin_DoWork
        AddHandler bw.RunWorkerCompleted, AddressOf Me.bwDitLogin_RunWorkerCompleted
        bw.RunWorkerAsync()
    End Sub

    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        ' The four boxes are reset to 0 and then rebuilt from every non-empty row. Column 6 adds
        ' into the cash box, 7 into other, 8 into amount, and 9 into eligible amount. Each step
        ' reparses the box with Val, so the box text itself holds the running sum.
        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0
        Dim rowCnt As Int16
        For rowCnt = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(rowCnt, 9).Value
        Next
    End Sub

    Private Sub spr80GA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GA.EditChange
        ' On each edit, column 8 of that row becomes column 6 plus column 7; for example, 1000 and
        ' 500 give 1500. The Change handler then adds this value into txtAmtDonationA.
        spr80GA_Sheet1.Cells(e.Row, 8).Value = Val(spr80GA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GA_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GA.MouseDown
        ' Stores this grid in activeSpread so the preview and print menus know which sheet to
        ' output.
        activeSpread = spr80GA
    End Sub

    Private Sub mnuPreview_Click(sender As Object, e As EventArgs) Handles mnuPreview.Click
        Dim strfoot, strHead As String
        ' With no grid clicked yet there is nothing to print, so the user is asked to click a
        ' sheet first.
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' The header uses the spread print code /n between its parts and ends with the active
        ' control's Tag.
        strHead = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-1 /n /n" + ActiveControl.Tag + "/n"
        ' The footer codes prefix the total from the matching text box. The 80GB to 80GD grids
        ' print only when their eligible total is above zero, the bank grid only when it has rows,
        ' and unlisted grids print nothing.
        Select Case activeSpread.Name
            Case "sprTDS16AB"
                strfoot = "/fz""9""/fb1/rTotal: " & txtTotTaxDeductedFrmSal.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "sprTxPayment"
                strfoot = "/fz""9""/fb1/rTotal: " & txtTotAdvTxAmt.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "sprTDS16A"
                strfoot = "/fz""9""/fb1/rTotal:" & txtTotAmtClaimed.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "spr80GA"
                strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationA.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "spr80GB"
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case Else
        End Select
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        Dim strfoot, strHead As String

        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        strHead = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-1 /n /n" + ActiveControl.Tag + "/n"
        ' Chooses the same footer and applies the same conditions as the preview menu; both hand
        ' the sheet to PrintSpreadSheet.
        Select Case activeSpread.Name
            Case "sprTDS16AB"
                strfoot = "/fz""9""/fb1/rTotal: " & txtTotTaxDeductedFrmSal.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "sprTxPayment"
                strfoot = "/fz""9""/fb1/rTotal: " & txtTotAdvTxAmt.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "sprTDS16A"
                strfoot = "/fz""9""/fb1/rTotal:" & txtTotAmtClaimed.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "spr80GA"
                strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationA.Text
                PrintSpreadSheet(activeSpread, strHead, strfoot)
            Case "spr80GB"
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strfoot = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strfoot)
                End If
            Case Else
        End Select
    End Sub

    Private Sub sprTDS16A_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16A.MouseDown
        ' Stores the grid for the preview and print menus, as the other MouseDown handlers do.
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS16AB_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS16AB.MouseDown
        activeSpread = sprTDS16AB
    End Sub

    Private Sub mnuPreview_MouseDown(sender As Object, e As MouseEventArgs) Handles mnuPreview.MouseDown

    End Sub

    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        ' Same rebuild as the 80GA grid, summing columns 6 to 9 into the B boxes.
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0
        Dim rowCnt As Integer
        For rowCnt = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(rowCnt, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(rowCnt, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(rowCnt, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(rowCnt, 9).Value
        Next
    End Sub

    Private Sub spr80GB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GB.EditChange
        ' Keeps the row total in column 8 as column 6 plus column 7, as in the other donation
        ' grids.
        spr80GB_Sheet1.Cells(e.Row, 8).Value = Val(spr80GB_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GB_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GB_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GB.MouseDown
        ' Marks 80GB as the grid for the preview and print menus.
        activeSpread = spr80GB
    End Sub

    Private Sub spr80GC_Change(sender As Object, e As ChangeEventArgs) Handles spr80GC.Change
        ' Same rebuild for the C boxes; an empty grid leaves all four at 0.
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0
        Dim rowCnt As Integer
        For rowCnt = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(rowCnt, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(rowCnt, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(rowCnt, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(rowCnt, 9).Value
        Next
    End Sub

    Private Sub spr80GC_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GC.EditChange
        ' Row total for 80GC, the same rule as the A and B grids.
        spr80GC_Sheet1.Cells(e.Row, 8).Value = Val(spr80GC_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GC_Sheet1.Cells(e.Row, 7).Value)
    End Sub

End Class
