' Produces the printed output and the saved XML for this income-tax return form, and keeps several
' grid totals in step while the user edits. Printing takes one of two paths by assessment year.
' From 2016-17 on it copies a Word template to a per-PAN file and fills it through a fixed series
' of PopulateWord steps. For earlier years it refreshes the print tables and loads a Crystal
' report for the viewer. Saving writes an XML file under DBPath whose name carries a suffix for
' the form type, and choosing a form type reads that same file name back. Assessment years are
' compared as strings such as "2017-18", and the order works because the format is fixed:
' "2018-19" >= "2017-18" holds character by character.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.IO
Imports System.Runtime.InteropServices
Imports Word = Microsoft.Office.Interop.Word
Imports SelriLia.TPITRMod1
Partial Public Class frmITR3
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the Word version of the return. It needs a PAN because the output file is named after
    ''' it.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo L1
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim SourceDoc As Object
        ' The template depends on the year string: 2017-18 and later, then exactly 2016-17, and
        ' anything earlier falls to the 2015 template.
        If strAY >= "2017-18" Then
            SourceDoc = Application.StartupPath & "\Report\ITR2-17"
        ElseIf strAY = "2016-17" Then
            SourceDoc = Application.StartupPath & "\Report\ITR3-16"
        Else
            SourceDoc = Application.StartupPath & "\Report\ITR3-15"
        End If
        Dim DestinationDoc As Object = Application.StartupPath & "\ITRWord\" & Me.txtPAN.Text & ".docx"
        ' File.Copy without overwrite throws if the target exists, so any earlier document for
        ' this PAN is deleted first. If that file is still open in Word, the delete fails with the
        ' "being used by another process" error that the handler below catches.
        If File.Exists(DestinationDoc) Then File.Delete(DestinationDoc)
        System.IO.File.Copy(SourceDoc, DestinationDoc)
        Dim oApp As Word.Application
        oApp = New Word.Application
        Dim oFind As Word.Find
        ' ITRDoc holds the opened copy in shared form state, so the populate steps that follow
        ' work on this document and not on the template.
        ITRDoc = oApp.Documents.Open(DestinationDoc, ReadOnly:=False, Visible:=True)

        ITRDoc.Activate()

        'Intialize the find the class...
        oFind = oApp.ActiveWindow.Selection.Find
        ' Find options are reset and set (forward search that wraps around) before any populate
        ' step runs. A search started mid-document still reaches text that lies earlier in it.
        oFind.ClearFormatting()
        oFind.Replacement.ClearFormatting()
        'Assign find options...
        oFind.Forward = True
        oFind.Wrap = Word.WdFindWrap.wdFindContinue

        PopulateWordPI()
        PopulateWordTI()
        PopulateWordTTI()
        PopulateWordTDS()
        PopulateWordBankSchedule()
        PopulateWordSalary()
        PopulateWordSchHP()
        PopulateWordIF()
        PopulateWordBP()
        PopulateWordCG()
        PopulateWordOS()
        PopulateWordLossese()
        PopulateWordVIA()
        PopulateWord80GA()
        PopulateWord80GB()
        PopulateWord80GC()
        PopulateWord80GD()
        PopulateWordSI()
        PopulateWordSPI()
        PopulateWordFSI()
        PopulateWordTR()
        PopulateWord5A()
        PopulateWordAL()
        PopulateWordFA()
        PopulateWordPTI()

        ' The filled document is saved only after every section has been written. The cursor then
        ' returns to the first section so the user starts reading at the top.
        ITRDoc.Save()
        ITRDoc.ActiveWindow.Selection.GoTo(What:=Word.WdGoToItem.wdGoToSection, Which:=Word.WdGoToDirection.wdGoToFirst)
        oApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        oApp.Activate()
' Resume target after a recoverable error: Word is still shown and the cursor restored, so the
' user sees whatever was filled before the failure.
L0:     oApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        oApp.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub
L1:     ClsError.LogError("frmITR3 - PicPreview_Click")
        ClsError.ReportErrors()
        ' A locked output file ends the routine at once without showing Word, because nothing was
        ' opened in that case.
        If Err.Description.Contains("because it is being used by another process.") Then
            Exit Sub
        Else
            Resume L0
        End If
    End Sub
    ''' <summary>
    ''' Converts an integer to Roman numerals, uppercase when bytCase is 1 and lowercase otherwise.
    ''' Zero returns "0" and a negative number gets a leading "-". Example, 1994 uppercase: units 4
    ''' give "IV", tens 9 give "XCIV", hundreds 9 give "CMXCIV", and the one remaining thousand adds
    ''' "M" to make "MCMXCIV".
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Dim strRoman As String, i As Integer, strResult As String
        Dim intDiv As Integer, intMod As Integer

        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If

        'Set the character string
        If bytCase = 1 Then
            'uppercase
            strRoman = "IVXLCDM"
        Else
            'lowercase
            strRoman = "ivxlcdm"
        End If

        'Work with positive numbers
        intDiv = Math.Abs(n)

        ' The loop visits units, tens and hundreds in turn. For each it uses the one-symbol at
        ' position i, the five-symbol at i+1 and the next one-symbol at i+2 in strRoman.
        strResult = ""
        'Start at 1 (the first character) and step up by 2
        For i = 1 To 5 Step 2
            intMod = intDiv Mod 10
            intDiv = intDiv \ 10

            Select Case intMod
                Case 0 To 3
                    ' PadLeft to the current length plus intMod adds intMod copies of the
                    ' one-symbol in front. For 3 units that gives "III"; a 0 digit adds nothing.
                    strResult = strResult.PadLeft(intMod + Len(strResult), CChar(Mid(strRoman, i, 1)))
                Case 4
                    strResult = Mid(strRoman, i, 2) & strResult
                Case 5 To 8
                    ' Digits 5 to 8 become the five-symbol followed by (intMod - 5) one-symbols.
                    ' For 7 in the tens place that gives "L" & "XX" = "LXX".
                    strResult = Mid(strRoman, i + 1, 1) & strResult.PadLeft(intMod - 5 + Len(strResult), CChar(Mid(strRoman, i, 1)))
                Case 9
                    strResult = Mid(strRoman, i, 1) & Mid(strRoman, i + 2, 1) & strResult
            End Select
        Next
        ' Whatever is left after three digits is a count of thousands and becomes that many "M"
        ' characters, with no upper limit. For example, 4000 becomes "MMMM".
        strResult = strResult.PadLeft(intDiv + Len(strResult), "M"c)

        If n < 0 Then
            strResult = "-" & strResult
        End If

        FormatRoman = strResult
    End Function
    ''' <summary>
    ''' Print button. From 2016-17 on it delegates to WordPrint; earlier years go through the
    ''' Crystal report path.
    ''' </summary>
    Private Sub PicPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicPrint.Click
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        If strAY >= "2016-17" Then
            WordPrint()
        Else
            ReportToPreview = Nothing
            ReportToPreview = New CrystalDecisions.CrystalReports.Engine.ReportClass
            ReportToPreview.FileName = Application.StartupPath & "\Report\ITR3-15.rpt"
            ReportToPreview.Load(Application.StartupPath & "\Report\ITR3-15.rpt", CrystalDecisions.Shared.OpenReportMethod.OpenReportByTempCopy)
            'Save Print Data to database
            strsql = "Delete From IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("\", "\\").Replace("'", "''") & "'"
            RunSql(strsql)
            SaveTablePrintIT()
            SaveTablePrintTDS1()
            SaveTablePrintTDS2()
            SaveTablePrintBankAccount()
            SaveTablePrintTCS()
            ' The preview page and schedule steps run only after all print tables have been saved,
            ' because the report is fed from them.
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
            PreviewScheduleIT()
            PreviewScheduleTDS1()
            PreviewScheduleTDS2()
            PreviewScheduleTCS()
            strFormToPrint = "ITR3"
            ' The report is attached to the viewer form before the print form is shown, so the
            ' viewer opens with this return loaded.
            frmReportViewerSrc.CrystalReportViewer1.ReportSource = ReportToPreview
            frmPrint.Show()
        End If
        Me.Cursor = Cursors.Default
L0:     Exit Sub
L1:     ClsError.LogError("frmITR3 - PicPrint_Click")
        ClsError.ReportErrors()
        Resume L0
    End Sub

    Private Sub PicSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicSave.Click
        On Error GoTo L1
        blnSaveReturn = True
        If strAY >= "2018-19" Then
            MsgBox("Return form in Old Format of AY 2017-18. New ITR form for AY 2018-19 is not yet Notified from DIT. Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If
        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If
        Dim StreXMLFilePath As String, StreXMLFile As String
        'GenerateXML
        If cboFormType.Text = "Revised" Then
            StreXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            StreXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            StreXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "D"
        Else
            StreXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        End If
        StreXMLFilePath = DBPath & "\ITR"
        If Not FileIO.FileSystem.DirectoryExists(StreXMLFilePath) Then
            FileIO.FileSystem.CreateDirectory(StreXMLFilePath)
        End If
        ' Any earlier file of the same name is deleted before it is generated again.
        If FileIO.FileSystem.FileExists(StreXMLFile) = True Then
            FileIO.FileSystem.DeleteFile(StreXMLFile)
        End If
        ' Because 2018-19 and later are stopped above, only 2017-18 reaches the newer XML
        ' generator here; earlier years use the older one.
        If strAY >= "2017-18" Then
            GenerateXML2017(StreXMLFile)
        Else
            GenerateXML(StreXMLFile)
        End If
        'SaveDataBase
        Dim clsSaveXML As clsSaveXMLtoDB
        ' A database copy, stored under "ITR3" from the file just written, is made only when
        ' blnSaveinDB is set.
        If blnSaveinDB = True Then
            clsSaveXML = New clsSaveXMLtoDB
            clsSaveXML.savefilestoDB("ITR3", StreXMLFile)
        End If
        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red
L0:     Exit Sub
L1:     ClsError.LogError("frmITR3 - PicSave_Click")
        ClsError.ReportErrors()
        Resume L0

    End Sub

    ''' <summary>
    ''' When the chosen item looks like "code - description", the first cell keeps the code and the
    ''' second the description. Only the first two hyphen-separated pieces are used, so "5 -
    ''' Interest - Bank" puts "Interest" in the second cell.
    ''' </summary>
    Private Sub sprOs2_ComboCloseUp(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim strItem As String = ""
        If sprOS2_Sheet1.Cells(eventArgs.Row, 0).Text.Contains("-") Then
            strItem = sprOS2_Sheet1.Cells(eventArgs.Row, 0).Text
            sprOS2_Sheet1.Cells(eventArgs.Row, 0).Text = Trim(Split(strItem, "-")(0))
            sprOS2_Sheet1.Cells(eventArgs.Row, 1).Text = Trim(Split(strItem, "-")(1))
        End If

    End Sub

    Private Sub PicValidateData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PicValidateData.Click
        ' Runs the form's data check with argument 0.
        CheckXMLFileForValidation(0)
    End Sub


    Private Sub picValidateXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picValidateXML.Click
        ' Checks the generated XML against the schema for return type "3".
        TPITRMod1.SchemaValidation("3", "")
    End Sub

    ''' <summary>
    ''' Rebuilds the four possible saved-file paths with the same naming as PicSave_Click. If the
    ''' one for the chosen type exists, it is loaded; Dir returns "" when no file matches. Otherwise
    ''' the user chooses whether to keep the data on screen, and No clears the form.
    ''' </summary>
    Private Sub cboFormType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFormType.SelectedIndexChanged
        streReturnFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "D"
        If cboFormType.Text = "Revised" Then
            cboReturnType.Text = cboFormType.Text
            If Dir(streReturnFileRevised) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If (MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No) Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Revised returns use return code 17 and defective returns 18. Revised, intimation and
            ' defective returns all carry over the acknowledgement number and date of the original
            ' filing.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Intimation u/s143(1)" Then
            txtLastName.Focus()
            If Dir(streReturnFileIntimation) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If (MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No) Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboFormType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If (MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No) Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            cboReturnType.Text = cboFormType.Text
            ' An original return never prompts: with no saved file, the figures on screen stay as
            ' computed.
            If Dir(streReturnFile) <> "" Then
                ImportFromXML(streReturnFile)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Fill from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If
    End Sub

    ''' <summary>
    ''' CGSetOff runs first so that column 8 holds the figures after set-off. Those five rows then
    ''' go to rows 4 to 8 of the current-year set-off grid and to the five rate text boxes. Row 1
    ''' maps to STCG at 15%, row 2 to 30%, row 3 to the applicable rate, row 4 to LTCG at 10% and
    ''' row 5 to LTCG at 20%.
    ''' </summary>
    Private Sub sprCGSetOffLOsses_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        CGSetOff()
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)
        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value
        txtSTCGAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value
        txtLTCG10Per.Text = sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value
    End Sub

    Private Sub sprCurrYearSetoff_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCurrYearSetoff.CellClick

    End Sub

    Private Sub txtTotalDonations_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTotalDonations.TextChanged

    End Sub

    Private Sub txtNetAgriIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNetAgriIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged
        ' Any of the three boxes triggers this, so the result follows every edit. Net minus
        ' expenditure minus unabsorbed is floored at zero: 100000 - 30000 - 80000 = -10000, which
        ' shows as 0.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        If Val(txtGrossAgri.Text) < 0 Then txtGrossAgri.Text = 0
    End Sub

    Private Sub sprSTCG_ButtonClicked(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' Rows 48 and 51 of the short-term grid hold buttons that open their detail panels over
        ' the grid at a fixed spot. These are the same cells that sprSTCG1_Change and
        ' sprSTCG2_Change fill with totals.
        Select Case eventArgs.Row
            Case 48
                pnlSTCG1.BringToFront()
                pnlSTCG1.Visible = True
                pnlSTCG1.Location = New System.Drawing.Point(158, 507)
                pnlSTCG1.Size = New System.Drawing.Point(735, 93)
            Case 51
                pnlSTCG2.BringToFront()
                pnlSTCG2.Visible = True
                pnlSTCG2.Location = New System.Drawing.Point(158, 507)
                pnlSTCG2.Size = New System.Drawing.Point(735, 93)
        End Select
    End Sub

    Private Sub sprSTCG_Change1(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        ' Any edit to the short-term grid recalculates the capital-gains totals.
        CalculateTotalCG()
    End Sub

    Private Sub btnSTCG1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSTCG1.Click
        pnlSTCG1.Visible = False
        ' Closing the panel calls the change handler directly with Nothing. This works because
        ' that handler never reads its arguments, so the total in row 48 catches up with the
        ' detail grid.
        sprSTCG1_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSTCG2.Click
        pnlSTCG2.Visible = False
        sprSTCG2_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSTCG1_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        If eventArgs.AdvanceNext Then
            ' Tabbing past the last cell adds a row, so entry can go on without a separate insert
            ' command.
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSTCG2_Advance(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If eventArgs.AdvanceNext Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' Sums column 4 of the first detail grid and writes the total into cell (48, 4) of the
    ''' short-term grid, both as the value and as the button caption. A new button cell type is made
    ''' each time so the caption shows the current total.
    ''' </summary>
    Private Sub sprSTCG1_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG1.Change
        Dim TotValue_Renamed As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim Total As Double = 0
        Dim i As Integer

        For i = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1
            Total = Total + Val(sprSTCG1_Sheet1.Cells(i, 4).Value)
        Next i
        TotValue_Renamed.Text = Total
        sprSTCG_Sheet1.Cells(48, 4).CellType = TotValue_Renamed
        sprSTCG_Sheet1.Cells(48, 4).Value = Total
    End Sub

    ''' <summary>
    ''' Same as sprSTCG1_Change, except it sums column 5 of the second detail grid into cell (51,
    ''' 4).
    ''' </summary>
    Private Sub sprSTCG2_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG2.Change
        Dim TotValue_Renamed As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim Total As Double = 0
        Dim i As Integer

        For i = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1
            Total = Total + Val(sprSTCG2_Sheet1.Cells(i, 5).Value)
        Next i
        TotValue_Renamed.Text = Total
        sprSTCG_Sheet1.Cells(51, 4).CellType = TotValue_Renamed
        sprSTCG_Sheet1.Cells(51, 4).Value = Total
    End Sub

    Private Sub btnTenantDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnTenantDetails.Click
        ' The button toggles the tenant box: it shows the box at a fixed place and size, or hides
        ' it if it is already shown.
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New System.Drawing.Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New System.Drawing.Size(500, 200)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        ' Each MouseDown handler here records its grid in the shared activeSpread, so any code
        ' that works on activeSpread acts on the grid the user last clicked.
        activeSpread = sprITR2CoOwnerProp
    End Sub
    Private Sub sprSTCG1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub


    Private Sub sprDeduct1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub

    Private Sub sprDeduct2_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    Private Sub sprDeduct31_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct31.MouseDown
        activeSpread = sprDeduct31
    End Sub


    Private Sub sprDeduct32_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct32.MouseDown
        activeSpread = sprDeduct32
    End Sub

    Private Sub sprDeduct4_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct4.MouseDown
        activeSpread = sprDeduct4
    End Sub

    Private Sub sprDeduct51_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct51.MouseDown
        activeSpread = sprDeduct51
    End Sub


    Private Sub sprDeduct52_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct52.MouseDown
        activeSpread = sprDeduct52
    End Sub

    Private Sub sprDeduct6_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct6.MouseDown
        activeSpread = sprDeduct6
    End Sub

    Private Sub sprDeduct7_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub

    Private Sub sprDeduct8_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprDeduct8.MouseDown
        activeSpread = sprDeduct8
    End Sub

    Private Sub sprTenantDetails_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles sprTenantDetails.MouseDown
        activeSpread = sprTenantDetails
    End Sub

    Private Sub sprDeduction_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction.Change
        Dim i As Integer
        ' The total starts from 0 and adds column 1 of each row up to NonEmptyRowCount, so each
        ' edit recounts everything instead of adjusting the old total.
        txtTotalDeduction.Text = 0
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + sprDeduction_Sheet1.Cells(i, 1).Value
        Next
    End Sub

    Private Sub sprLTCG_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        ' Long-term edits use the same total recalculation as short-term ones, so both grids feed
        ' one capital-gains figure.
        CalculateTotalCG()
    End Sub

End Class
