' Handles the ITR-1 form's toolbar and grid events: generating, validating, previewing and
' importing the return XML, starting the upload, and keeping the 80G donation totals and print
' target current. PicGenerateXML_Click asks for a file path, calls GenerateXML and
' CheckXMLFileForValidation, then gathers warnings into one message box. The donation grids rely
' on a two-step chain: EditChange recomputes a row's column 8, and Change sums every row into the
' matching text boxes. Each grid's MouseDown stores it in activeSpread, and mnuPreview and
' mnuPrint read that field to choose what to print, so a grid must be clicked before either menu
' is used.
Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.DLS
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports System.Xml.Schema
Imports DITUtility.httpApiCall

Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the suggested file name, writes and validates the XML, then runs post-generation
    ''' checks. Each check appends a line to strmsg, and one warning box shows them all at the end.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        ' This is a string comparison on the assessment-year text, so any year that sorts at or
        ' after "2021-22" calls OldITRMsg before continuing.
        If Not strAY < "2021-22" Then OldITRMsg()
        If Not CheckFreeLicense(cboReturnCode.Text) Then Exit Sub
        blnSaveReturn = False
        Dim strmsg As String
        Dim SaveFileDialog1 As New SaveFileDialog()
        Dim rowFolderDet() As DataRow
        ' Opens the dialog in the folder stored under the XMLFolder option, but only when that row
        ' exists and the directory is still on disk.
        If dtOption.Rows.Count > 0 Then
            rowFolderDet = dtOption.Select("KeyName = 'XMLFolder'")
            If rowFolderDet.Length > 0 Then
                If Directory.Exists(rowFolderDet(0).Item("KeyValue").ToString) Then
                    SaveFileDialog1.InitialDirectory = rowFolderDet(0).Item("KeyValue").ToString
                End If
            End If
        End If
        SaveFileDialog1.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 0
        ' The name ends in the first four characters of txtAY. The ERI form uses
        ' PAN_ITR-1_year_N_0001. Otherwise the assessee name and PAN are followed by "1", plus R,
        ' C or T for return-type indexes 1 to 3.
        If chkERI.Checked Then
            SaveFileDialog1.FileName = txtPAN.Text & "_ITR-1_" & Microsoft.VisualBasic.Left(txtAY.Text, 4) & "" & "_N_0001"
        Else
            If cboReturnType.SelectedIndex = 1 Then
                SaveFileDialog1.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "1R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 2 Then
                SaveFileDialog1.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "1C" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 3 Then
                SaveFileDialog1.FileName = Trim(dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString) & "_" & txtPAN.Text & "1T" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            Else
                SaveFileDialog1.FileName = dtAssesseeInfo.Rows(0).Item("AssesseeName").ToString & "_" & txtPAN.Text & "1" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
            End If
        End If
        ' Cancelling here leaves strITRFile and the existing files unchanged.
        If SaveFileDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub

        strITRFile = SaveFileDialog1.FileName

        GenerateXML(SaveFileDialog1.FileName)

        ' Validation runs only after GenerateXML has written the chosen file.
        CheckXMLFileForValidation(1)

        strmsg = ""
        ' Example: a total income of 5000001 is above the 5000000 limit and produces the first
        ' warning line.
        If Val(txtTotalIncome.Text) > 5000000 Then
            strmsg = "This ITR Applicable if Taxable Income upto Rs. 50 lakh." & vbCrLf
        End If
RTNTOOLATE:
        ' Runs only for a return type starting with "O" that has no acknowledgement number, when
        ' both dates parse. Only the two-digit months are compared, so month 03 against month 04
        ' warns, but the same month in different years does not.
        If (IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtAcknowNo.Text.Trim() = "" And IsDate(mskFormDate.Text)) Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                strmsg = strmsg & "Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text & vbCrLf
            End If
        End If
        ' Fee warning: an Original return whose code starts with "12-", with total income above
        ' 250000 and a zero 234F amount.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") Then
            If Val(txtTotalIncome.Text) > 250000 Then
                If Val(txtInterest234F.Text) = 0 Then
                    strmsg = strmsg & "Return Filed after due date and Fee u/s 234F is not paid." & vbCrLf
                End If
            End If
        End If

RTNAADHAR:
        If txtAadharId.Text = "" And txtAadharNo.Text = "" Then
            strmsg = strmsg & "Part A Personal Information  --  Aadhaar No. not provided" & vbCrLf
        End If

        ' For each refund account marked "Yes" in column 3, this looks up any other assessee with
        ' the same account number. Single quotes in the number are doubled so the SQL literal
        ' stays intact.
        For k As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If sprSchBA_Sheet1.Cells(k, 3).Text = "Yes" Then
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Trim(sprSchBA_Sheet1.Cells(k, 2).Text).Replace("'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                Dim AsslName As String = Getsqlvalue(strsql, Nothing).ToString
                If AsslName.ToString <> "" Then
                    strmsg = strmsg & "Bank A/C entered for Refund Details is also assign to Assessee.'" & AsslName.ToString & "'" & vbCrLf
                End If
            End If
        Next
        ' Adds up column 2 of the salary TDS grid. Example: salary 300000 + perquisites 20000 +
        ' lieu 0 = 320000, which is below a grid total of 350000, so the mismatch line is added.
        If sprTDS16AB_Sheet1.NonEmptyRowCount > 0 Then
            Dim tds As Long = 0
            For k As Int16 = 0 To sprTDS16AB_Sheet1.NonEmptyRowCount - 1
                tds += Val(sprTDS16AB_Sheet1.Cells(k, 2).Value)
            Next
            If Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) < tds Then
                strmsg = strmsg & "Total Salary in Salary head Rs. " & (Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text)).ToString & " should be same as 'The amount of salary disclosed in Schedule Salary TDS. Rs." & tds.ToString
            End If
        End If

RTNVALIDATE:
        ' The warning box appears only if at least one check above added text, and the cursor is
        ' reset either way.
        If strmsg <> "" Then
            MessageBox.Show(strmsg, "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        ' Any error jumps to L1, which logs and reports it, then resumes at L0 to exit.
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ' Only license types P or F, in any case, build the preview. Every other type gets
        ' FreeMessage.
        If UCase(LicenseType) = "P" Or UCase(LicenseType) = "F" Then
            PopulateITRSync()
        Else
            FreeMessage()
        End If
        Me.Cursor = Cursors.Default
L0:
        Exit Sub
L1:
        LogError("frmITR1 - PicPreview_Click()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        On Error GoTo L1
        Dim ObjXmlValidate As New XMLValidation
        ObjXmlValidate.ITRSelection("1", "")
L0:
        Exit Sub
L1:
        LogError("frmITR1 - picValidateXML_Click()")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' A cancelled dialog exits before ClearForm, so the data already on the form survives.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        On Error GoTo L1
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.DefaultExt = ".xml"
        OpenFileDialog1.Filter = "XML File (*.xml)|*.xml"

        If OpenFileDialog1.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        ' The form is cleared first so the import fills it from an empty state.
        ClearForm()
        ImportITRReturn(OpenFileDialog1.FileName)

        ' Shows that the data came from an XML file and reveals the button that saves it back to
        ' the computation.
        lblFillFrom.Text = "Form XML File"
        lblFillFrom.ForeColor = Color.Blue
        btnSaveToComputation.Visible = True
L0:
        Exit Sub
L1:
        LogError("frmITR1 - PicImportXML_Click()")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ' The key names in these tooltips are text only and bind no keys. PicSave's tooltip also
        ' shows the current DBPath.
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
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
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

    ''' <summary>
    ''' Validation rows carry their target in cell tags. Column 0 holds the tab to select and column
    ''' 1 the control name. Rows with an empty column-1 tag do nothing.
    ''' </summary>
    Private Sub sprValidation_CellClick(sender As Object, e As CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            ITRTab.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim CurrentControl As New Control
            ' Searches all nested controls by name and focuses the first match. The tab is
            ' selected first so the control is on the visible page.
            CurrentControl = Controls.Find(sprValidation_Sheet1.Cells(e.Row, 1).Tag, True).FirstOrDefault
            CurrentControl.Focus()
        End If
    End Sub

    Private Sub sprSchBA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSchBA.Advance
        ' When navigation moves forward past the end, a row is added so the bank grid keeps
        ' growing as the user types.
        If e.AdvanceNext Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub PicUploadReturn_Click(sender As Object, e As EventArgs) Handles PicUploadReturn.Click
        ' A new worker is created on each click, so the login and upload in bwDitLogin_DoWork run
        ' off the UI thread. The completed handler then runs back on the form's thread.
        Dim bwDitLogin As BackgroundWorker = New BackgroundWorker()
        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLogin.RunWorkerAsync()
    End Sub
    ''' <summary>
    ''' Rebuilds the section A totals from scratch: the four boxes are zeroed, then columns 6 to 9
    ''' of each non-empty row are added. Resetting first stops repeated Change events from double
    ''' counting.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change

        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0
        For k As Int16 = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(k, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(k, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(k, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(k, 9).Value
        Next

    End Sub

    Private Sub spr80GA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GA.EditChange
        ' Row total = cash + other, with blanks read as 0 by Val. Example: 1000 in column 6 and
        ' 500 in column 7 give 1500 in column 8, which the Change handler then adds into
        ' txtAmtDonationA.
        spr80GA_Sheet1.Cells(e.Row, 8).Value = Val(spr80GA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GA_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        ' Records this grid as the print target for mnuPreview and mnuPrint.
        activeSpread = spr80GA
    End Sub

    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        Dim strH As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        ' The heading combines the assessee name, AY and ITR-1 label with the active control's
        ' Tag, using the grid print codes where /n starts a new line.
        Dim strHead As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-1 /n /n" + Me.ActiveControl.Tag + "/n"
        ' Each case adds a bold size-9 right-aligned "Total:" line built from that grid's summary
        ' box. Grids with no case, such as sprSchDI, print nothing.
        Select Case activeSpread.Name


            Case "sprTDS16AB"
                strH = "/fz""9""/fb1/rTotal: " & txtTotTaxDeductedFrmSal.Text
                PrintSpreadSheet(activeSpread, strHead, strH)

            Case "sprTxPayment"
                strH = "/fz""9""/fb1/rTotal: " & txtTotAdvTxAmt.Text
                PrintSpreadSheet(activeSpread, strHead, strH)

            Case "sprTDS16A"
                strH = "/fz""9""/fb1/rTotal:" & txtTotAmtClaimed.Text
                PrintSpreadSheet(activeSpread, strHead, strH)
            Case "spr80GA"
                strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationA.Text
                PrintSpreadSheet(activeSpread, strHead, strH)
            Case "spr80GB"
                ' The 80GB, 80GC and 80GD grids print only when their eligible total is positive.
                ' 80GA always prints.
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
            Case "sprSchBA"
                ' The bank grid prints only when it has at least one non-empty row, and it has no
                ' total line of its own.
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
        End Select
    End Sub

    Private Sub sprSchDI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchDI.MouseDown
        activeSpread = sprSchDI
    End Sub

    ''' <summary>
    ''' Uses the same selection and totals as mnuPreview and passes the same arguments to
    ''' PrintSpreadSheet, so a change to one menu handler should be copied to the other.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim strH As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        Dim strHead As String = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + txtAY.Text + "/n /n Return of Income : ITR-1 /n /n" + Me.ActiveControl.Tag + "/n"
        Select Case activeSpread.Name


            Case "sprTDS16AB"
                strH = "/fz""9""/fb1/rTotal: " & txtTotTaxDeductedFrmSal.Text
                PrintSpreadSheet(activeSpread, strHead, strH)

            Case "sprTxPayment"
                strH = "/fz""9""/fb1/rTotal: " & txtTotAdvTxAmt.Text
                PrintSpreadSheet(activeSpread, strHead, strH)

            Case "sprTDS16A"
                strH = "/fz""9""/fb1/rTotal:" & txtTotAmtClaimed.Text
                PrintSpreadSheet(activeSpread, strHead, strH)
            Case "spr80GA"
                strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationA.Text
                PrintSpreadSheet(activeSpread, strHead, strH)
            Case "spr80GB"
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strH = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHead, strH)
                End If
        End Select
    End Sub
    Private Sub sprTDS16A_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16A.MouseDown
        activeSpread = sprTDS16A
    End Sub

    Private Sub sprTDS16AB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTDS16AB.MouseDown
        activeSpread = sprTDS16AB
    End Sub

    Private Sub mnuPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuPreview.MouseDown
    End Sub

    ''' <summary>
    ''' Same recompute-from-zero totals as spr80GA_Change, applied to the section B boxes.
    ''' </summary>
    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0
        For k As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(k, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(k, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(k, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(k, 9).Value
        Next

    End Sub

    Private Sub spr80GB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GB.EditChange
        ' Keeps column 8 equal to cash plus other for the edited row before the section B totals
        ' are summed.
        spr80GB_Sheet1.Cells(e.Row, 8).Value = Val(spr80GB_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GB_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub

    ''' <summary>
    ''' Section C totals are rebuilt the same way: the boxes are zeroed, then columns 6 to 9 of
    ''' every non-empty row are added.
    ''' </summary>
    Private Sub spr80GC_Change(sender As Object, e As ChangeEventArgs) Handles spr80GC.Change
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        txtCashDonationC.Text = 0
        txtOthDonationC.Text = 0
        For k As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtCashDonationC.Text = Val(txtCashDonationC.Text) + spr80GC_Sheet1.Cells(k, 6).Value
            txtOthDonationC.Text = Val(txtOthDonationC.Text) + spr80GC_Sheet1.Cells(k, 7).Value
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(k, 8).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(k, 9).Value
        Next

    End Sub

End Class
