' Drives the ITR-2 form's output paths: writing the return to an XML file chosen by the user or to
' a shared folder, loading a return back from XML, and filling a Word template for preview or
' print. GenerateXML and ImportFromXML do the actual conversion, while the handlers here choose
' file names, set the form-level flags blnSaveReturn and strITRFile, and collect warnings after
' generation. The remaining handlers keep dependent controls in step: capital-gain set-off totals,
' agricultural income, donations and the pop-up STCG panels, whose recalculation is suppressed
' while blnLoadFormITR is set.
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Xml
Imports System.IO
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form
#Region "Import,Generate,Validate XML"
    Private Sub PicGenerateXML_Click(sender As Object, e As EventArgs) Handles PicGenerateXML.Click
        On Error GoTo ErrPart
        ' Shared flag set before GenerateXML: False on this export path, True in PicSave_Click.
        blnSaveReturn = False
        Dim dblTotSB As Double
        Dim sfd As New SaveFileDialog
        If dtOption.Rows.Count > 0 Then
            ' The XMLFolder option from dtOption becomes the dialog's start folder only if that
            ' directory still exists; otherwise the dialog uses its default.
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If System.IO.Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString) Then
                    sfd.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0).Item("KeyValue").ToString
                End If
            End If
        End If
        
        sfd.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        sfd.FilterIndex = 0
        ' With ERI checked the name is built from PAN, form and the first four characters of the
        ' AY; for example, AY "2019-20" gives "<PAN>_ITR-2_2019_N_0001".
        If chkERI.Checked = True Then
            sfd.FileName = txtPAN.Text & "_ITR-2_" & Strings.Left(txtAY.Text, 4) & "_N_0001"
        Else
            ' Other names are assessee name, underscore, PAN, then "2" plus a letter for the
            ' return type (R, T or C for indexes 1 to 3, none otherwise), then the four-character
            ' year. dtAssesseeInfo must hold at least one row here.
            If cboReturnType.SelectedIndex = 1 Then ' Revised Return 
                sfd.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "2R" & Strings.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 2 Then 'Tax Payment
                sfd.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "2T" & Strings.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 3 Then 'Rectification
                sfd.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "2C" & Strings.Left(txtAY.Text, 4)
            Else
                sfd.FileName = Trim(dtAssesseeInfo.Rows(0)("AssesseeName").ToString) & "_" & txtPAN.Text & "2" & Strings.Left(txtAY.Text, 4)
            End If
        End If
        If sfd.ShowDialog() = DialogResult.Cancel Then Exit Sub
        ' The XML is written before any of the checks below run, so the warnings gathered in str1
        ' never stop the file from being produced; they are shown together at the end.
        GenerateXML(sfd.FileName)
        strITRFile = sfd.FileName

        Dim str1 As String = ""


        'Schedule AL
        For i As Int16 = 0 To sprSchAL17_Sheet1.NonEmptyRowCount - 1
            dblTotSB = dblTotSB + Val(sprSchAL17_Sheet1.Cells(i, 1).Value)
        Next
        If Val(txtScheduleAL.Text) = 0 And dblTotSB = 0 And sprImmovableAsset_Sheet1.NonEmptyRowCount = 0 Then
            If Val(txtBalanceTotalIncome.Text) > 5000000 Then
                str1 = "#. Total Income is greater than 50 Lakhs, but Schedule AL is not Fill." & vbCrLf
            End If
        End If


        CheckXMLFileForValidation(1)
        'Interest Payable Condition To Filled Date 
        If IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtReceiptNo.Text.Trim = "" And IsDate(mskFormDate.Text) Then
            ' Only the two-digit month is compared, so a verification date and filing date in the
            ' same month of different years do not trigger this warning.
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                str1 = str1 & "#. Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text & vbCrLf
            End If
        End If

        ' The 234F check applies only to original returns whose return code starts with "12-" and
        ' whose gross total income exceeds 250000.
        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtGrossTotalIncome.Text) > 250000 Then
            If Val(txtInt234F.Text) = 0 Then str1 = str1 & "#. Return Filed after due date and Fee u/s 234F is not paid." & vbCrLf
        End If

        ' Refund A/c mentioned in anohter assessee code then validation given
        Dim strbank As String
        ' For each bank row marked "Yes" in column 3, the account number in column 2 is looked up
        ' among other assessees; single quotes are doubled so the number can sit inside the SQL
        ' literal.
        For i As Int16 = 0 To sprSchBA_Sheet1.NonEmptyRowCount - 1
            If sprSchBA_Sheet1.Cells(i, 3).Text = "Yes" Then
                strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo from Bank where AccountNumber='" & Replace(Trim(sprSchBA_Sheet1.Cells(i, 2).Text), "'", "''") & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
                strbank = Getsqlvalue(strsql, Nothing).ToString
                If strbank.ToString <> "" Then
                    str1 = str1 & "#. Bank A/C entered for Refund Details is also assign to Assessee.'" & strbank.ToString & "' please check."
                End If
            End If
        Next
        ' Each CG check pairs two cells in column 4 and warns when the first is positive while its
        ' partner row is zero.
        If Val(sprSTCG_Sheet1.Cells(7, 4).Value) > 0 And Val(sprSTCG_Sheet1.Cells(1, 4).Value) = 0 Then
            str1 = str1 & "#. In Schedule CG (STCG) SrNo 2, Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If

        If Val(sprSTCG_Sheet1.Cells(16, 4).Value) > 0 And Val(sprSTCG_Sheet1.Cells(11, 4).Value) = 0 Then
            str1 = str1 & "#.In Schedule CG (STCG) SrNo 3, Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If
        If Val(sprLTCGLand_Sheet1.Cells(9, 4).Value) > 0 And Val(sprLTCGLand_Sheet1.Cells(4, 4).Value) = 0 Then
            str1 = str1 & "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If
        If Val(sprLTCG_Sheet1.Cells(6, 4).Value) > 0 And Val(sprLTCG_Sheet1.Cells(1, 4).Value) = 0 Then
            str1 = str1 & "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If
        If Val(sprLTCG_Sheet1.Cells(16, 4).Value) > 0 And Val(sprLTCG_Sheet1.Cells(11, 4).Value) = 0 Then
            str1 = str1 & "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If
        If Val(sprLTCG_Sheet1.Cells(31, 4).Value) > 0 And Val(sprLTCG_Sheet1.Cells(21, 4).Value) = 0 Then
            str1 = str1 & "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If
        If Val(sprLTCG_Sheet1.Cells(87, 4).Value) > 0 And Val(sprLTCG_Sheet1.Cells(82, 4).Value) = 0 Then
            str1 = str1 & "#.In Schedule CG (LTCG), Full Value of Consideration  is zero but Cost of acquisition are entered."
        End If
        ' Gross Salary and Chargeable to Tax Validation
        If Val(txtTotalGrossSalary.Text) < Val(txtIncChargableSal.Text) And Val(txtIncChargableSal.Text) > 0 Then
            str1 = str1 & "Amount of salary disclosed in Schedule S(Salary Details) (" & txtTotalGrossSalary.Text & ") is less than Salary reported in Schedule TDS1. (" & Val(txtIncChargableSal.Text).ToString & ") . Note : If you have imported TDS from 26AS then in 26AS it is the Amount Paid and Not the Income Chargeable under head salary for this user are requested to give Income Chargeable under the head Salary as per Form 16 received from employer in Schedule TDS1 - TDS On Salary (Form 16 Details)."
        End If

        ' All collected warnings appear in one error-styled message box; nothing is shown when
        ' str1 is still empty.
        If str1 <> "" Then MessageBox.Show(str1, "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Error)
ExitPart:
        Exit Sub
' Any runtime error is logged and reported, then control resumes at ExitPart so the handler
' returns normally.
ErrPart:
        ClsError.LogError("frmITR2 - PicGenerateXML_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
    Private Sub PicImportXML_Click(sender As Object, e As EventArgs) Handles PicImportXML.Click
        On Error GoTo ErrPart
        Dim ofd As New OpenFileDialog
        ofd.DefaultExt = ".xml"
        ofd.Filter = "XML File (*.xml)|*.xml"
        If ofd.ShowDialog() = DialogResult.Cancel Then Exit Sub
        ' ClearForm runs before ImportFromXML so values from the previously shown return are not
        ' mixed with the imported file.
        ClearForm()
        ImportFromXML(ofd.FileName)
        lblFillFrom.Text = "Filled From XML File"
        lblFillFrom.ForeColor = Color.Blue
        ' The button becomes visible only after a successful import, because an error jumps past
        ' these lines.
        btnSaveToComputation.Visible = True
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmITR3 - PicImportXML_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
#End Region
#Region "Print and Save to Word file"
    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click
        On Error GoTo ErrPart
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmITR2 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
    ''' <summary>
    ''' Converts n to Roman numerals, upper case when bytCase is 1 and lower case otherwise. Each
    ''' pass takes the lowest decimal digit and uses the letter trio at pos (I/V/X, then X/L/C, then
    ''' C/D/M). For example, 14 gives "IV" first, then "X" in front, producing "XIV". Whatever is
    ''' left after three digits becomes that many leading M's, so 2024 gives "MMXXIV". Zero returns
    ''' "0", and negatives get a leading "-".
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Dim k As Integer : Dim res As String = "" : Dim s As String : Dim num As Integer : Dim pos As Integer
        If n = 0 Then FormatRoman = "0" : Exit Function
        If bytCase = 1 Then s = "IVXLCDM" Else s = "ivxlcdm"
        num = Math.Abs(n)
        pos = 1
        Do
            k = num Mod 10 : num = num \ 10
            Select Case k
                ' Digits 0 to 3 are repeated copies of the unit letter; PadLeft by k adds them in
                ' front of the lower-order part already built.
                Case 0 To 3 : res = res.PadLeft(k + Len(res), CChar(Mid(s, pos, 1)))
                Case 4 : res = Mid(s, pos, 2) & res
                ' Digits 5 to 8 are the five letter followed by k-5 unit letters; for example, 7
                ' at pos 1 becomes "VII".
                Case 5 To 8 : res = Mid(s, pos + 1, 1) & res.PadLeft(k - 5 + Len(res), CChar(Mid(s, pos, 1)))
                Case 9 : res = Mid(s, pos, 1) & Mid(s, pos + 2, 1) & res
            End Select
            pos = pos + 2
        Loop While pos <= 5
        res = res.PadLeft(num + Len(res), "M"c)
        If n < 0 Then res = "-" & res
        FormatRoman = res
    End Function
    ''' <summary>
    ''' Builds the Word version of the return for preview or print; a PAN is required because it
    ''' names the output file.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo PrintErr
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim strFile, strSaveFile As Object
        strFile = Application.StartupPath & "\Report\ITR2-19"
        strSaveFile = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"
        ' File.Copy does not overwrite, so any previous document for this PAN is deleted first;
        ' the template is then copied to ITRWord\<PAN>.docx.
        If File.Exists(strSaveFile) = True Then File.Delete(strSaveFile)
        File.Copy(strFile, strSaveFile)
        Dim wrdApp As New Word.Application
        ' The opened document is kept in the form-level ITRDoc before the PopulateWord routines
        ' are called.
        ITRDoc = wrdApp.Documents.Open(strSaveFile, ReadOnly:=False, Visible:=True)
        ITRDoc.Activate()
        ' Find options are set once on the active selection, before the PopulateWord calls.
        With wrdApp.ActiveWindow.Selection.Find
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindContinue
        End With

        ' The schedules are filled in this fixed sequence and saved only after the last one.
        PopulateWordPI()
        PopulateWordTI_TTI_Bank()
        PopulateWordTDS()
        PopulateWordSalary()
        PopulateWordSchHP()
        PopulateWordCG()
        PopulateWordOS()
        PopulateWordLossese()
        PopulateWordVIA_EI()
        PopulateWord80G_AMT_PTI()
        PopulateWordSPI_SI()
        PopulateWordFSI_TR()
        PopulateWordFA()
        PopulateWord5A()
        ITRDoc.Save()
        ' The view moves back to the first section, and Word is shown with the document map once
        ' filling is complete.
        With ITRDoc.ActiveWindow.Selection
            .GoTo(What:=Word.WdGoToItem.wdGoToSection, Which:=Word.WdGoToDirection.wdGoToFirst)
        End With
        wrdApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        wrdApp.Activate()
PrintEnd:
        wrdApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        wrdApp.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub
PrintErr:
        ClsError.LogError("frmITR2 - PicPreview_Click")
        ClsError.ReportErrors()
        ' When the error text says the file is in use, the existing document is opened through its
        ' file association instead of resuming, and the procedure ends there. Other errors resume
        ' at PrintEnd.
        If Err.Description.Contains("because it is being used by another process.") Then
            Dim strMsg As Integer = Process.Start(strSaveFile).Id
        Else
            Resume PrintEnd
        End If
    End Sub
    Private Sub PicPrint_Click(sender As Object, e As EventArgs) Handles PicPrint.Click
        On Error GoTo ErrPart
        Me.Cursor = Cursors.WaitCursor
        WordPrint()
        Me.Cursor = Cursors.Default
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmITR3 - PicPrint_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
    Private Sub PicSave_Click(sender As Object, e As EventArgs) Handles PicSave.Click
        On Error GoTo ErrPart
        blnSaveReturn = True
        ' Ordinal string comparison: any AY equal to or after "2020-21" is refused here, while
        ' "2019-20" passes.
        If Not strAY < "2020-21" Then
            MsgBox("Return form in Old Format of AY 2019-20. New ITR form for AY 2019-20 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If

        If DBPath = "" Then MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.") : Exit Sub
        Dim strPath As String
        Dim strFfile As String
        If cboReturnType.Text = "Revised" Then
            strFfile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strFfile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strFfile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "D"
        Else
            strFfile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        End If
        strPath = DBPath & "\ITR"

        If FileIO.FileSystem.DirectoryExists(strPath) = False Then FileIO.FileSystem.CreateDirectory(strPath)
        ' The ITR folder is created on demand, and an existing file of the same name is deleted
        ' before GenerateXML writes a new one.
        If FileIO.FileSystem.FileExists(strFfile) = True Then FileIO.FileSystem.DeleteFile(strFfile)
        GenerateXML(strFfile)
        ' Copying the file into the database is optional and depends on blnSaveinDB.
        If blnSaveinDB = True Then
            Dim clsSaveXml As New clsSaveXMLtoDB
            clsSaveXml.savefilestoDB("ITR2", strFfile)
        End If
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
ExitPart:
        Exit Sub
ErrPart:
        ClsError.LogError("frmITR3 - PicSave_Click")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
#End Region

    Private Sub sprOs2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim str1 As String = ""
        ' A combo choice shaped like "code - text" is split so the part before the first hyphen
        ' goes to column 2 and the next part to column 3. Any further hyphen-separated text is
        ' dropped.
        If sprOS2_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            str1 = sprOS2_Sheet1.Cells(e.Row, 2).Text
            sprOS2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(str1, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(str1, "-")(1))
        End If
    End Sub
    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        ' Checks the data with argument 0, whereas the export path uses argument 1.
        CheckXMLFileForValidation(0)
    End Sub

    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        Dim xlsVld As New XMLValidation
        xlsVld.ITRSelection("2", "")
    End Sub

    Private Sub sprCGSetOffLOsses_Change(sender As Object, e As ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        ' After CGSetOff, column 10 rows 1, 2, 3, 5 and 6 feed rows 3, 4, 5, 7 and 8 of the
        ' current-year set-off sheet; row 6 there is not written.
        CGSetOff()
        sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)

        txtSTCG15Per.Text = CStr(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
        txtSTCG30Per.Text = CStr(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
        txtSTCGAppRate.Text = CStr(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
        ' The LTCG text boxes read column 8, while the STCG boxes above read column 10.
        txtLTCG10Per.Text = CStr(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtLTCG20Per.Text = CStr(sprCGSetOffLOsses_Sheet1.Cells(6, 8).Value)
    End Sub

    Private Sub txtTotalDonations_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDonations.TextChanged
        txt80GAmt.Text = txtTotalDonations.Text
    End Sub
    Private Sub txtNetAgriIncome_TextChanged(sender As Object, e As EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        ' Gross agricultural income is net minus expenditure minus unabsorbed, floored at zero.
        ' For example, 100000 - 30000 - 80000 = -10000 becomes 0. Any of the three source boxes
        ' triggers the recalculation.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        If Val(txtGrossAgri.Text) < 0 Then txtGrossAgri.Text = 0
    End Sub

#Region "Capital Gain STCG Click Option Add for AY 2019-20"
    Private Sub sprSTCG_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Only the buttons on rows 44 and 51 open a detail panel; each panel is brought to the
        ' front at a fixed position and size.
        Select Case e.Row
            Case 44
                pnlSTCG1.BringToFront()
                pnlSTCG1.Visible = True
                pnlSTCG1.Location = New Point(158, 507)
                pnlSTCG1.Size = New Point(800, 93)
            Case 51
                pnlSTCG2.BringToFront()
                pnlSTCG2.Visible = True
                pnlSTCG2.Location = New Point(10, 380)
                pnlSTCG2.Size = New Point(850, 150)
        End Select
    End Sub

    Private Sub sprSTCG_Change(sender As Object, e As ChangeEventArgs) Handles sprSTCG.Change
        ' Recalculation is skipped while the form is loading, so filling cells does not run
        ' CalculateTotalCG for each change.
        If blnLoadFormITR = True Then
            Exit Sub
        Else
            CalculateTotalCG()
        End If
    End Sub

    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click
        pnlSTCG1.Visible = False
        ' The change handler is called directly with Nothing arguments, so it must not rely on
        ' sender or e.
        sprSTCG1_Change(Nothing, Nothing)
    End Sub
    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        ' sprSTCG2_Change runs before the text box is read. Its value then becomes both the
        ' caption and the numeric value of the row 51 button cell, after which the STCG totals are
        ' recalculated.
        sprSTCG2_Change(Nothing, Nothing)
        Dim dgType As New ButtonCellType
        pnlSTCG2.Visible = False
        dgType.Text = txtSTCGNotChargeableToTaxDTAA.Text
        sprSTCG_Sheet1.Cells(51, 4).CellType = dgType
        sprSTCG_Sheet1.Cells(51, 4).Value = Val(txtSTCGNotChargeableToTaxDTAA.Text)
        sprSTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSTCG1_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG1.Advance
        ' Moving forward past the sheet's last cell appends a row, so entry can continue without a
        ' separate add-row action.
        If e.AdvanceNext = True Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprSTCG2.Advance
        ' Works the same way for the second STCG detail sheet: each forward advance past the end
        ' adds one row.
        If e.AdvanceNext = True Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
#End Region

End Class
