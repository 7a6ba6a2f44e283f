' Handles the toolbar, menu and grid events of the ITR-1 return form: saving the return to a
' shared folder, writing and checking an XML file for upload, importing an XML file back into the
' form, previewing, printing and uploading. Save and Generate XML both hand a path to
' GenerateXML2018, so one writer produces both the shared-folder copy and the user-chosen file;
' blnSaveReturn is True while a save is running and False when XML is generated. Each donation
' grid recomputes its two total boxes on every change. A MouseDown on a grid stores it in
' activeSpread, and the Preview and Print menu handlers need that before they do anything.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports Word = Microsoft.Office.Interop.Word
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the save path from DBPath, the assessee number, the assessment year and a one-letter
    ''' suffix for the return type. For example, a revised return for assessee 42 in "2018-19" goes
    ''' to DBPath\ITR\ITR-1 42 2018-19R, and an original or unlisted type gets no suffix. Any file
    ''' already at that path is deleted before GenerateXML2018 writes it. When blnSaveinDB is on,
    ''' the same file is then passed to clsSaveXMLtoDB.savefilestoDB under the form key "ITR1".
    ''' </summary>
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        On Error GoTo L1
        blnSaveReturn = True
        Dim strfile As String
        ' This compares strings, so it relies on years sharing the "yyyy-yy" shape; "2019-20" and
        ' every later year sort at or above the limit and stop here without saving.
        If strAY >= "2019-20" Then
            MsgBox("Retun form in Old Format of AY 2018-19. New ITR form for AY 2019-20 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' An empty DBPath would make the path start at "\ITR", so saving is refused until the
        ' shared folder is set.
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If cboReturnType.Text = "Revised" Then
            strfile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strfile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strfile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "D"
        Else
            strfile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY
        End If

        Dim strITRFold As String = DBPath & "\ITR"
        ' Creates the ITR subfolder on first use so that GenerateXML2018 has somewhere to write.
        If Not DirectoryExists(strITRFold) Then
            CreateDirectory(strITRFold)
        End If

        If FileExists(strfile) Then DeleteFile(strfile)
        GenerateXML2018(strfile)
        If blnSaveinDB Then
            Dim clsXMLSave As New clsSaveXMLtoDB
            clsXMLSave.savefilestoDB("ITR1", strfile)
        End If

        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
        blnSaveReturn = False
' Any runtime error jumps to L1, which logs it under this handler's name, reports it and resumes
' at L0 to leave the handler.
L0:
        Exit Sub
L1:
        LogError("frmITR1 - PicSave_Click()")
        ReportErrors()
        Resume L0

    End Sub

    ''' <summary>
    ''' Offers a save dialog that starts in the XMLFolder option from dtOption when that folder
    ''' exists. The default name is the PAN, a form and return-type code, and the first four
    ''' characters of the year. For example, PAN ABCDE1234F, a revised return (index 1) and year
    ''' "2018-19" give ABCDE1234F1R2018. After the file is written it is validated, then several
    ''' warning checks run. They only show messages; the file is already written.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        blnSaveReturn = False
        Dim SaveXMLFile As New SaveFileDialog
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString) Then
                    SaveXMLFile.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString
                End If
            End If
        End If
        SaveXMLFile.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        SaveXMLFile.FilterIndex = 0
        ' The ERI naming takes priority over every return type; with year "2018-19" it gives
        ' PAN_ITR-1_2018_N_0001.
        If chkERI.Checked = True Then
            SaveXMLFile.FileName = txtPAN.Text & "_ITR-1_" & Microsoft.VisualBasic.Left(txtAY.Text, 4) & "_N_0001"
        ElseIf cboReturnType.SelectedIndex = 1 Then
            SaveXMLFile.FileName = txtPAN.Text & "1R" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 2 Then
            SaveXMLFile.FileName = txtPAN.Text & "1C" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        ElseIf cboReturnType.SelectedIndex = 3 Then
            SaveXMLFile.FileName = txtPAN.Text & "1T" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        Else
            SaveXMLFile.FileName = txtPAN.Text & "1" & Microsoft.VisualBasic.Left(txtAY.Text, 4)
        End If
        ' Cancelling exits before anything is written or validated.
        If SaveXMLFile.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        strITRFile = SaveXMLFile.FileName
        GenerateXML2018(SaveXMLFile.FileName)
        ' The validator is called with 1 here and with 0 from Validate Data, so one routine serves
        ' both buttons.
        CheckXMLFileForValidation(1)

        ' 5000000 is Rs. 50 lakh. Val treats a blank box as 0, so an empty income never warns.
        If Val(txtTotalIncome.Text) > 5000000 Then MessageBox.Show("This ITR Applicable if Taxable Income upto Rs. 50 lakh.")

        ' Checked only for an original return with no acknowledgement number and two valid dates.
        ' Only the two-digit months are compared: a verification date in 07 and a filing date in
        ' 08 warn, while two dates in the same month do not.
        If IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtAcknowNo.Text.Trim = "" And IsDate(mskFormDate.Text) Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                MessageBox.Show("Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text)
            End If
        End If

        ' Warns for an original return whose return code starts with "12-", whose income is over
        ' 250000 and which has no 234F fee.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtTotalIncome.Text) > 250000 And Val(txtInterest234F.Text) = 0 Then MessageBox.Show("Return Filed after due date and Fee u/s 234F is not paid.")

        If txtAadharId.Text = "" And txtAadharNo.Text = "" Then MessageBox.Show("Part A Personal Information  --  Aadhaar No. not provided")

        ' Account numbers of five characters or fewer are not looked up.
        If Len(txtbankAccountNumber.Text) > 5 Then
            Dim strname As String
            ' Apostrophes are doubled so that the account number stays inside the SQL string
            ' literal. The subquery finds other assessees, excluding the current one, who have the
            ' same account number in Bank.
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Trim(txtbankAccountNumber.Text), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            strname = Connect.Getsqlvalue(strsql, Nothing).ToString
            ' A non-empty name means the refund account is also recorded for someone else, and
            ' that name is shown.
            If strname.ToString <> "" Then
                MessageBox.Show("Bank A/C entered for Refund Details is also assign to Assessee.'" & strname.ToString & "'")
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub PicValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicValidateData.Click
        CheckXMLFileForValidation(0)
    End Sub

    ''' <summary>
    ''' Word preview is offered only for license types P and F, compared case-insensitively; any
    ''' other type gets an information message instead.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        If UCase(LicenseType) = "P" Or UCase(LicenseType) = "F" Then
            PopulateWordPartA18()
        Else
            MsgBox("This is Free Version of TaxPro IT, for this feature please Contact to Northwind Softech Pvt. Ltd. Ph: (0000) 5550100", MsgBoxStyle.Information)
        End If

        ' This line is skipped when an error occurs, so the error path leaves the wait cursor in
        ' place.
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
        ' Validation of the XML file is handed to XMLValidation, with "1" selecting the ITR form.
        Dim objCls As New XMLValidation
        objCls.ITRSelection("1", "")
L0:
        Exit Sub
L1:
        LogError("frmITR1 - picValidateXML_Click()")
        ReportErrors()
        Resume L0

    End Sub

    ''' <summary>
    ''' Cancelling the dialog exits before ClearForm, so the current data is kept. Otherwise the
    ''' form is cleared first so that values from the previous return cannot mix with the imported
    ''' ones.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        On Error GoTo L1
        Dim OFD As New OpenFileDialog
        OFD.DefaultExt = ".xml"
        OFD.Filter = "XML File (*.xml)|*.xml"
        If OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ClearForm()

        ImportITRReturn(OFD.FileName)
        ' The imported year is copied into the assessment-year box, and the save-to-computation
        ' button is shown so the imported figures can be sent on.
        txtAssessmentYear.Text = txtAY.Text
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

    ''' <summary>
    ''' Each MouseEnter handler sets a tooltip naming the button's action and its function key.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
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
        ' DBPath is read each time the mouse enters, so the tooltip always shows the current
        ' shared folder.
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
    ''' In the validation grid, column 0's Tag holds the tab to open and column 1's Tag holds the
    ''' name of the control at fault. Rows whose column-1 Tag is empty do nothing. Find searches
    ''' nested containers (second argument True), so the control can sit inside any tab page.
    ''' </summary>
    Private Sub sprValidation_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValidation.CellClick
        If sprValidation_Sheet1.Cells(e.Row, 1).Tag <> "" Then
            ITRTab.SelectTab(sprValidation_Sheet1.Cells(e.Row, 0).Tag)
            Dim strControl As New Control
            strControl = Me.Controls.Find(sprValidation_Sheet1.Cells(e.Row, 1).Tag, True).FirstOrDefault
            strControl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell of Schedule BA, a row is added so that entry can
    ''' continue without a separate add command.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub PicUploadReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click
        ' Passes the PAN, the stored e-filing password and the date of birth from the form to
        ' DITLogin.
        DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub


    ''' <summary>
    ''' Resets both totals and then sums column 6 into the amount box and column 7 into the
    ''' eligible-amount box over the non-empty rows. For example, rows of 1000/500 and 2000/1000
    ''' give 3000 and 1500. Rows after the first blank row count only if NonEmptyRowCount includes
    ''' them.
    ''' </summary>
    Private Sub spr80GA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        For i As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(i, 6).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    ''' <summary>
    ''' Records this grid as the target for the Preview and Print menu items.
    ''' </summary>
    Private Sub spr80GA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GA.MouseDown
        activeSpread = spr80GA
    End Sub

    ''' <summary>
    ''' Requires a grid chosen by an earlier MouseDown. The header uses "/n" for line breaks and
    ''' appends the active control's Tag; each footer shows the matching total text box in size 9
    ''' bold, right-aligned. The B, C and D donation grids print only when their eligible total is
    ''' positive. Schedule BA prints only when it has rows, and it has no footer text. A grid not
    ''' listed here does nothing.
    ''' </summary>
    Private Sub mnuPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        Dim strFooter As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        Dim strHeader As String = ("/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-1 /n /n") + Me.ActiveControl.Tag + "/n"
        Select Case activeSpread.Name
            Case "sprTDS16AB"
                strFooter = "/fz""9""/fb1/rTotal: " & txtTotTaxDeductedFrmSal.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprTxPayment"
                strFooter = "/fz""9""/fb1/rTotal: " & txtTotAdvTxAmt.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprTDS16A"
                strFooter = "/fz""9""/fb1/rTotal:" & txtTotAmtClaimed.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "spr80GA"
                strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationA.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "spr80GB"
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Builds exactly the same header, footer and skip rules as Preview, so a change to one of them
    ''' should be made in both handlers.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Dim strFooter As String
        If activeSpread Is Nothing Then
            MessageBox.Show("Click on sheet after that Click here.")
            Exit Sub
        End If
        Dim strHeader As String = ("/n /n Assessee Name : " & txtFullName.Text & "/n /n A. Y.  : " & txtAY.Text & "/n /n Return of Income : ITR-1 /n /n") + Me.ActiveControl.Tag + "/n"
        Select Case activeSpread.Name
            Case "sprTDS16AB"
                strFooter = "/fz""9""/fb1/rTotal: " & txtTotTaxDeductedFrmSal.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprTxPayment"
                strFooter = "/fz""9""/fb1/rTotal: " & txtTotAdvTxAmt.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "sprTDS16A"
                strFooter = "/fz""9""/fb1/rTotal:" & txtTotAmtClaimed.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "spr80GA"
                strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationA.Text
                PrintSpreadSheet(activeSpread, strHeader, strFooter)
            Case "spr80GB"
                If Val(txtELgAmtDonationB.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationB.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GC"
                If Val(txtELgAmtDonationC.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationC.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "spr80GD"
                If Val(txtELgAmtDonationD.Text) > 0 Then
                    strFooter = "/fz""9""/fb1/rTotal:" & txtELgAmtDonationD.Text
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
                End If
            Case "sprSchBA"
                If sprSchBA_Sheet1.NonEmptyRowCount > 0 Then
                    PrintSpreadSheet(activeSpread, strHeader, strFooter)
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
    ''' Same totalling as the 80G A grid: column 6 goes into the amount box and column 7 into the
    ''' eligible amount box.
    ''' </summary>
    Private Sub spr80GB_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        For i As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(i, 6).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    Private Sub spr80GB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GB.MouseDown
        activeSpread = spr80GB
    End Sub
    ''' <summary>
    ''' Same totalling as the 80G A grid, for the C grid's two boxes.
    ''' </summary>
    Private Sub spr80GC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtAmtDonationC.Text = 0
        txtELgAmtDonationC.Text = 0
        For i As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtAmtDonationC.Text = Val(txtAmtDonationC.Text) + spr80GC_Sheet1.Cells(i, 6).Value
            txtELgAmtDonationC.Text = Val(txtELgAmtDonationC.Text) + spr80GC_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    Private Sub spr80GC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub

    ''' <summary>
    ''' Same totalling as the 80G A grid, for the D grid's two boxes.
    ''' </summary>
    Private Sub spr80GD_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        For i As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(i, 6).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    Private Sub spr80GD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprSchBA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprTDS16A_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTDS16A.CellClick

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so this sets activeSpread only if it is attached to an event by other
    ''' code.
    ''' </summary>
    Private Sub sprDeduction_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        activeSpread = sprDeduction
    End Sub
    Private Sub sprTxPayment_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTxPayment.CellClick

    End Sub

    Private Sub sprTxPayment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprTxPayment.MouseDown
        activeSpread = sprTxPayment
    End Sub

    ''' <summary>
    ''' Opens the ITR-1 validation rules document with the system's default handler for web
    ''' addresses.
    ''' </summary>
    Private Sub Label92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label92.Click
        System.Diagnostics.Process.Start("http://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-1/CBDT_e-Filing_ITR%201_Validation_Rules_V_1.1.pdf")

    End Sub

    ''' <summary>
    ''' The bounds checks keep Previous and Next from stepping past the first and last tabs, so the
    ''' buttons simply do nothing at either end.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If ITRTab.SelectedIndex > 0 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If ITRTab.SelectedIndex < ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If
    End Sub

End Class
