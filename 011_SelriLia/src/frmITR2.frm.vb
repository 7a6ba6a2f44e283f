' Backs the ITR-2 return form's toolbar, grids and pop-up panels. The toolbar handlers generate,
' import, validate and print the return, and choose between the Crystal report and Word output by
' comparing the assessment year string strAY. cboFormType picks which saved XML file for the
' assessee and year is reloaded, using one path per return kind. The capital-gains sub-grids add
' up their own rows and write each total back into a button cell of the main STCG or LTCG grid.
' Deleting a row from whichever grid activeSpread names then reruns that grid's Change handler so
' its totals are recomputed.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        ' Any runtime error jumps to L1, which logs the procedure name, reports the error, and
        ' resumes at L0 to leave the handler.
        On Error GoTo L1
        ' strAY is compared as a string, so the ordering only holds while every year value keeps
        ' the same fixed-width format. Years at or after the cut-off get the message and no XML.
        If strAY >= "2017-18" Then
            MsgBox("Retun form in Old Format of AY 2016-17. New ITR form for AY 2017-18 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' XML generation and the refund bank check run only for licence type "P". Any other
        ' licence gets only the subscription message.
        If LicenseType = "P" Then
            ' The save-return flag is cleared before GenerateXML runs. The generated file is then
            ' checked through CheckXMLFileForValidation(1).
            blnSaveReturn = False
            GenerateXML("")
            CheckXMLFileForValidation(1)
            ' The warning needs all three tests to hold. For example, a balance total of 5000001
            ' with cell (8,5) of the Schedule AL grid still 0 and a qualifying year shows it,
            ' while 5000000 exactly does not.
            If Val(txtBalanceTotalIncome.Text) > 5000000 And Val(sprSchAL_Sheet1.Cells(8, 5).Value) = 0 And strAY >= "2016-17" Then
                MessageBox.Show("Total Income is greater than 50 Lakhs, but Schedule AL is not filled.")
            End If

            ' The duplicate-account check is skipped for account numbers of five characters or
            ' fewer.
            If Len(Me.txtBankAcNumber.Text) > 5 Then
                Dim Assno As String = ""
                ' Finds names of other assessees whose Bank rows carry the same account number,
                ' leaving out the current assessee. Doubling single quotes stops a quote in the
                ' typed number from ending the SQL literal.
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Trim(txtBankAcNumber.Text), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                ' A DBNull result becomes an empty string, so a non-empty name means another
                ' assessee shares the account.
                Assno = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)) = True, "", Getsqlvalue(strsql, Nothing))
                If Assno <> "" Then
                    MsgBox("Bank A/C entered for Refund Details is also assign to Assessee.'" & Assno.ToString & "' please check.", MsgBoxStyle.Critical)
                End If
            End If

        Else
            MsgBox("Contact BradeVex Pvt. Ltd. to subscriber e-Return Support.", vbInformation)
        End If

L0:
        Exit Sub
L1:
        Dim strProcName As String
        strProcName = "frmITR2 - PicGenerateXML_Click"
        LogError(strProcName)
        ReportErrors()
        Resume L0
    End Sub

    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        On Error GoTo L1
        Dim ofPath As New OpenFileDialog
        ofPath.DefaultExt = ".xml"
        ofPath.Filter = "XML File (*.xml)|*.xml"
        ' Cancelling leaves the current form data untouched. ClearForm runs only once a file has
        ' been chosen, so imported values don't mix with old ones.
        If ofPath.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ClearForm()
        ImportFromXML(ofPath.FileName)
L0:
        Exit Sub
L1:
        Dim strProcName As String
        strProcName = "frmITR2 - PicImportXML_Click"
        LogError(strProcName)
        ReportErrors()
        Resume L0
    End Sub

    Private Sub PicNonEReturnAckno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.Click
        On Error GoTo L1
        ' The wait cursor is reset at the end of the normal path only.
        Cursor = Cursors.WaitCursor
        ' Earlier years use the Crystal acknowledgement report. Later years go through
        ' PopulateWordAcknowledgement16.
        If strAY < "2016-17" Then
            ' The shared ReportToPreview object is replaced before the report file is loaded into
            ' it.
            ReportToPreview = Nothing
            ReportToPreview = New ReportClass
            ReportToPreview.FileName = Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt"
            ' The report is loaded, filled and shown only if the .rpt file exists under the Report
            ' folder. Otherwise only a message box is shown.
            If File.Exists(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt") = True Then
                ReportToPreview.Load(Application.StartupPath & "\Report\NoneReturnAcknowledgement15.rpt")
                ' PopulateNonERetAck fills the loaded report, and this has to happen before the
                ' report is handed to the viewer.
                PopulateNonERetAck()
                frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
                frmReportViewerSrc.Show()
            Else
                MessageBox.Show("File Not Exit.")
            End If
        Else
            PopulateWordAcknowledgement16()
        End If
        Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        Dim strProcName As String
        strProcName = "frmITR2 - PicNonEReturnAckno_Click"
        LogError(strProcName)
        ReportErrors()
        Resume L0
    End Sub

    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.Click
        On Error GoTo L1
        Cursor = Cursors.WaitCursor
        ' Earlier years print through the Crystal ITR2 report. Later years go through WordPrint.
        If strAY < "2016-17" Then
            ReportToPreview = Nothing
            ReportToPreview = New ReportClass
            ReportToPreview.FileName = Application.StartupPath & "\Report\ITR2-15.rpt"
            ReportToPreview.Load(Application.StartupPath & "\Report\ITR2-15.rpt")
            ' Existing print rows for this assessee and year are deleted before the four
            ' SaveTablePrint calls write them again, so repeat prints don't pile up duplicate
            ' rows.
            strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
            RunSql((strsql))

            SaveTablePrintIT()
            SaveTablePrintTDS1()
            SaveTablePrintTDS2()
            SaveTablePrintBankAccount()

            ' The twelve PreviewPage calls run after the print tables are saved and after the
            ' report is loaded into ReportToPreview.
            PreviewPage1()
            PreviewPage2()
            PreviewPage3()
            PreviewPage4()
            PreviewPage5()
            PreviewPage6()
            PreviewPage7()
            PreviewPage8()
            PreviewPage9()
            PreviewPage10()
            PreviewPage11()
            PreviewPage12()

            ' strFormToPrint and the viewer's ReportSource are both set before frmPrint is shown.
            strFormToPrint = "ITR2"
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
            frmPrint.Show()

        Else
            WordPrint()
        End If
        Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        Dim strProcName As String
        strProcName = "frmITR2 - PicPrint_Click"
        LogError(strProcName)
        ReportErrors()
        Resume L0
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        ' Runs schema validation with fixed arguments; the result handling lives inside
        ' SchemaValidation.
        SchemaValidation("2", "")
    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' Each MouseEnter handler below only sets tooltip text. The bracketed key in each string
        ' is display text in these handlers.
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    Private Sub PicSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.MouseEnter
        ' The save tooltip includes the current DBPath, so it shows the folder the data is written
        ' under.
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub cboFormType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        streReturnFile = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-2 " & intAssesseeNo & " " & strAY & "D"

        ' Revised copies its text into cboReturnType and sets return code 17. The saved revised
        ' file is loaded if present; otherwise the user chooses between clearing the form and
        ' keeping the data already shown.
        If cboFormType.Text = "Revised" Then
            Me.cboReturnType.Text = Me.cboFormType.Text
            ' Dir returns an empty string when no file matches, so a non-empty result means the
            ' saved file exists.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' These assignments run whether data was loaded or kept, and they overwrite the
            ' receipt number and date with strAckNo and strAckDate.
            Me.cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf Me.cboFormType.Text = "Intimation u/s143(1)" Then
            txtLastName.Focus()
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf Me.cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "TaxPro IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            Me.cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            Me.cboReturnType.Text = Me.cboFormType.Text
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub

    Private Sub sprSTCG_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Only the button cells in rows 48 and 51 open a sub-grid panel. Both panels are placed at
        ' the same spot and size, and clicks in other rows do nothing.
        Select Case e.Row
            Case 48
                pnlSTCG1.BringToFront()
                pnlSTCG1.Visible = True
                pnlSTCG1.Location = New Point(158, 507)
                pnlSTCG1.Size = New Point(735, 93)
            Case 51
                pnlSTCG2.BringToFront()
                pnlSTCG2.Visible = True
                pnlSTCG2.Location = New Point(158, 507)
                pnlSTCG2.Size = New Point(735, 93)

        End Select
    End Sub

    Private Sub btnSTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG1.Click
        pnlSTCG1.Visible = False
        ' Hiding the panel alone doesn't update the main grid, so the Change handler is called
        ' directly to push the new total into row 48.
        sprSTCG1_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTCG2.Click
        pnlSTCG2.Visible = False
        sprSTCG2_Change(Nothing, Nothing)
    End Sub

    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        Dim intCount As Short
        Dim btnButtton As New ButtonCellType
        Dim strTotal As Double = 0
        pnlLTCG7.Visible = False
        ' Sums column 4 over rows 0 to NonEmptyRowCount-1, and Val turns blank or non-numeric
        ' cells into 0. With no rows the loop is skipped and 0 is written.
        For intCount = 0 To sprDeduct7_Sheet1.NonEmptyRowCount - 1
            strTotal = strTotal + Val(sprDeduct7_Sheet1.Cells(intCount, 4).Value)

        Next
        ' The total is used both as the button caption and as the cell value in row 67, column 4.
        ' This handler does not call CalculateTotalCG.
        btnButtton.Text = strTotal
        sprLTCG_Sheet1.Cells(67, 4).CellType = btnButtton
        sprLTCG_Sheet1.Cells(67, 4).Value = strTotal
    End Sub

    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        Dim intCount As Short
        Dim btnButtton As New ButtonCellType
        Dim strTotal As Double = 0
        pnlLTCG8.Visible = False
        For intCount = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            ' This sub-grid's amount is taken from column 5, not column 4.
            strTotal = strTotal + Val(sprDeduct8_Sheet1.Cells(intCount, 5).Value)
        Next
        btnButtton.Text = strTotal
        sprLTCG_Sheet1.Cells(70, 4).CellType = btnButtton
        sprLTCG_Sheet1.Cells(70, 4).Value = strTotal
        ' Unlike btnLTCG7, this handler recomputes the overall capital gains after writing row 70.
        CalculateTotalCG()
    End Sub

    Private Sub sprSTCG1_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprSTCG1.Advance
        ' Adds a row whenever forward navigation runs past the end of the sheet, so entry can keep
        ' going without a manual insert.
        If e.AdvanceNext = True Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext = True Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG1_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprSTCG1.Change
        Dim intCount As Integer
        Dim btnButtton As New ButtonCellType
        Dim strTotal As Double = 0

        ' With entries of 100 and 250 in column 4, the loop gives 350. That total becomes both the
        ' caption and the value of STCG row 48, column 4.
        For intCount = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
            strTotal = strTotal + Val(sprSTCG1_Sheet1.Cells(intCount, 4).Value)
        Next
        btnButtton.Text = strTotal
        sprSTCG_Sheet1.Cells(48, 4).CellType = btnButtton
        sprSTCG_Sheet1.Cells(48, 4).Value = strTotal
    End Sub

    Private Sub sprSTCG2_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprSTCG2.Change
        Dim intCount As Integer
        Dim btnButtton As New ButtonCellType
        Dim strTotal As Double = 0

        For intCount = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
            ' Sums column 5 of this sub-grid into STCG row 51, column 4.
            strTotal = strTotal + Val(sprSTCG2_Sheet1.Cells(intCount, 5).Value)
        Next
        btnButtton.Text = strTotal
        sprSTCG_Sheet1.Cells(51, 4).CellType = btnButtton
        sprSTCG_Sheet1.Cells(51, 4).Value = strTotal
    End Sub


    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext = True Then
            sprSchBA_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub rdoNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNo.CheckedChanged

        ' Choosing No disables the representative name, address and PAN fields. Choosing Yes
        ' enables them again.
        txtReprName.Enabled = False
        txtReprAddress.Enabled = False
        mskReprPAN.Enabled = False

    End Sub

    Private Sub rdoYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoYes.CheckedChanged

        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True

    End Sub


    Private Sub sprOs2_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim Str As String = ""
        ' A picked combo entry of the form "code - text" is split at its hyphens. The trimmed part
        ' before the first hyphen stays in column 0 and the part before any second hyphen goes to
        ' column 1.
        If sprOS2_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            Str = sprOS2_Sheet1.Cells(e.Row, 0).Text
            sprOS2_Sheet1.Cells(e.Row, 0).Text = Trim(Split(Str, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Str, "-")(1))
        End If

    End Sub

    Private Sub sprITR2SchFAG_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprITR2SchFAG.ComboCloseUp
        Dim Str As String = ""
        ' Same split as sprOS2: the code stays in column 0 and the description moves to column 1.
        If sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text.Contains("-") Then
            Str = sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text
            sprITR2SchFAG_Sheet1.Cells(e.Row, 0).Text = Trim(Split(Str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(e.Row, 1).Text = Trim(Split(Str, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyDown
        Dim Str As String = ""
        ' On key events the split is applied to the active row with the parts placed the other way
        ' round. The text before the first hyphen goes to column 1 and the text after it goes to
        ' column 0.
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            Str = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(Str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(Str, "-")(1))
        End If
    End Sub

    Private Sub sprITR2SchFAG_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprITR2SchFAG.KeyUp
        Dim Str As String = ""
        ' Repeats the KeyDown split on key release. After the first split column 0 holds no
        ' hyphen, so the split is applied only once per value.
        If sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text.Contains("-") Then
            Str = sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 1).Text = Trim(Split(Str, "-")(0))
            sprITR2SchFAG_Sheet1.Cells(sprITR2SchFAG_Sheet1.ActiveRowIndex, 0).Text = Trim(Split(Str, "-")(1))
        End If
    End Sub


    Private Sub btnTenantDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenantDetails.Click

        ' The button toggles the tenant group box. It is placed and sized again each time it is
        ' shown.
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If

    End Sub

    Private Sub mnuInsertRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInsertRow.Click
        ' activeSpread must already refer to the grid the context menu was opened on.
        InsertRows(activeSpread)
    End Sub

    Private Sub mnuDeleteRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeleteRow.Click
        ' The house-property grid removes columns instead of rows. Every branch then calls the
        ' matching Change handler, because deleting lines does not itself recompute totals.
        If activeSpread.Name = "sprHouseProperty" Then
            DeleteColums(activeSpread)
            sprHouseProperty_Change(Nothing, Nothing)
        Else
            DeleteRows(activeSpread)
            If activeSpread.Name = "sprSalary" Then
                sprSalary_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprCGDeduct" Then
                sprCGDeduct_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDTAA" Then
                ' The DTAA grid is recalculated through spros2_Change, not a handler of its own
                ' name.
                spros2_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprDeduction" Then
                sprDeduction_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GA" Then
                spr80GA_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GB" Then
                spr80GB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GC" Then
                spr80GC_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "spr80GD" Then
                spr80GD_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprIncChargebleIT3" Then
                sprIncChargebleIT3_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprAdvanceTax" Then
                sprAdvanceTax_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16" Then
                sprTDS16_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS16A" Then
                sprTDS16A_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprTDS26QB" Then
                sprTDS26QB_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprITR2SchdTR" Then
                sprITR2SchdTR_Change(Nothing, Nothing)
            ElseIf activeSpread.Name = "sprOSOther" Then
                sprOSOther_Change(Nothing, Nothing)
            End If

        End If
    End Sub
End Class
