' Form code for an ITR-2 income tax return: it writes the return to XML, reloads it from XML,
' builds a Word print copy and keeps dependent capital gains and income fields in step as grid
' cells change. Export and save both pass through GenerateXML2018; export adds checks and warnings
' after the file is written, and save places the file in a shared ITR folder. Several handlers
' call each other directly with Nothing arguments to force a recalculation, so the order of those
' calls decides which totals are current. The MouseDown handlers record the last clicked grid in
' the shared activeSpread field.
Option Strict Off
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the return to a user-chosen XML file, then runs warnings that never block the export
    ''' because the file is already written. Any runtime error is logged and reported, and the
    ''' method then exits.
    ''' </summary>
    Private Sub PicGenerateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicGenerateXML.Click
        On Error GoTo Err_Handler
        Dim scheduleTotal As Double
        Dim i As Short
        ' This flag is set False here and True in PicSave_Click, in each case before
        ' GenerateXML2018 runs.
        blnSaveReturn = False


        Dim dlgGXML As New SaveFileDialog
        ' The dialog opens in the folder stored under the XMLFolder option, but only when that
        ' folder still exists; otherwise it uses the dialog's default.
        If dtOption.Rows.Count > 0 Then
            If dtOption.Select("KeyName = 'XMLFolder'").Length > 0 Then
                If Directory.Exists(dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString) = True Then
                    dlgGXML.InitialDirectory = dtOption.Select("KeyName = 'XMLFolder'")(0)("KeyValue").ToString
                End If
            End If
        End If
        dlgGXML.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        dlgGXML.FilterIndex = 0
        ' The suggested name uses the first four characters of the assessment year, so "2018-19"
        ' gives "2018". With ERI checked this yields PAN_ITR-2_2018_N_0001; otherwise index 1, 2
        ' and 3 insert "2R", "2T" and "2C", and any other index inserts "2".
        If chkERI.Checked = True Then
            dlgGXML.FileName = txtPAN.Text + "_ITR-2_" + Microsoft.VisualBasic.Left(txtAY.Text, 4) + "_N_0001"
        Else
            If cboReturnType.SelectedIndex = 1 Then
                dlgGXML.FileName = txtPAN.Text + "2R" + Microsoft.VisualBasic.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 2 Then
                dlgGXML.FileName = txtPAN.Text + "2T" + Microsoft.VisualBasic.Left(txtAY.Text, 4)
            ElseIf cboReturnType.SelectedIndex = 3 Then
                dlgGXML.FileName = txtPAN.Text + "2C" + Microsoft.VisualBasic.Left(txtAY.Text, 4)
            Else
                dlgGXML.FileName = txtPAN.Text + "2" + Microsoft.VisualBasic.Left(txtAY.Text, 4)
            End If
        End If

        If dlgGXML.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        GenerateXML2018(dlgGXML.FileName)
        ' The chosen path is kept in the form-level strITRFile only after generation has run.
        strITRFile = dlgGXML.FileName

        ' Adds column 1 over the non-empty rows of the AL grid; Val turns blank or non-numeric
        ' cells into 0.
        For i = 0 To sprSchAL17_Sheet1.NonEmptyRowCount - 1 Step 1
            scheduleTotal = scheduleTotal + Val(sprSchAL17_Sheet1.Cells(i, 1).Value)
        Next

        ' Warns only when the AL text total, the grid total and the immovable asset grid are all
        ' empty while balance total income exceeds 5000000.
        If Val(txtScheduleAL.Text) = 0 And scheduleTotal = 0 And sprImmovableAsset_Sheet1.NonEmptyRowCount = 0 And Val(txtBalanceTotalIncome.Text) > 5000000 Then
            MessageBox.Show("Total Income is greater than 50 Lakhs, but Schedule AL is not Fill.")
        End If
        CheckXMLFileForValidation(1)

        ' Compares only the two-digit month of each date, so dates in the same month of different
        ' years raise no message.
        If IsDate(strVerDate) And cboReturnType.Text.StartsWith("O") And txtReceiptNo.Text.Trim = "" And IsDate(mskFormDate.Text) Then
            If Format(CDate(strVerDate), "MM") <> Format(CDate(mskFormDate.Text), "MM") Then
                MessageBox.Show("Interest Calculated upto '" & strVerDate & "' and Return file on " & mskFormDate.Text)
            End If
        End If

        If cboReturnType.Text = "Original" And cboReturnCode.Text.StartsWith("12-") And Val(txtGrossTotalIncome.Text) > 250000 And Val(txtInt234F.Text) = 0 Then
            MessageBox.Show("Return Filed after due date and Fee u/s 234F is not paid.")
        End If

        Dim strAsseName As String
        ' Account numbers of five characters or fewer are not checked. The query finds a name for
        ' any other assessee holding the same account; an empty result shows nothing.
        If Len(txtBankAcNumber.Text) > 5 Then
            strsql = "Select AssesseeName from AssesseeInfo where AssesseeNo in (select distinct AssesseeNo " & _
                                "from Bank where AccountNumber='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtBankAcNumber.Text)) & "' and AssesseeNo <>" & intAssesseeNo.ToString & ")"
            strAsseName = Getsqlvalue(strsql, Nothing).ToString
            If strAsseName <> "" Then
                MsgBox("Bank A/C entered for Refund Details is also assign to Assessee.'" & strAsseName.ToString & "' please check.", MsgBoxStyle.Critical)
            End If
        End If


EventExitSub:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR2 - PicGenerateXML_Click")
        ClsError.ReportErrors()
        Resume EventExitSub
    End Sub


    ''' <summary>
    ''' ClearForm runs before ImportFromXML so that values from the previous return do not mix with
    ''' the imported ones. The label and the save-to-computation button are updated only after the
    ''' import returns without error.
    ''' </summary>
    Private Sub PicImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicImportXML.Click
        'Added to import ITR2 filled from XML
        Dim dlgXMLImpt As OpenFileDialog
        On Error GoTo Err_Handler
        dlgXMLImpt = New OpenFileDialog
        dlgXMLImpt.DefaultExt = ".xml"
        dlgXMLImpt.Filter = "XML File (*.xml)|*.xml"
        If dlgXMLImpt.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ClearForm()

        ImportFromXML(dlgXMLImpt.FileName)

        lblFillFrom.Text = "Filled From XML File"
        lblFillFrom.ForeColor = Color.Blue
        btnSaveToComputation.Visible = True

EventExitSub:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR3 - PicImportXML_Click")
        ClsError.ReportErrors()
        Resume EventExitSub
    End Sub

    ''' <summary>
    ''' Preview and print both go through WordPrint, which builds and shows the same Word document.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        On Error GoTo Err_Handler
        Me.Cursor = Cursors.WaitCursor

        WordPrint()
        Me.Cursor = Cursors.Default

EventExitSub:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR3 - PicPreview_Click")
        ClsError.ReportErrors()
        Resume EventExitSub
    End Sub
    ''' <summary>
    ''' Converts n to Roman numerals, upper case when bytCase is 1 and lower case otherwise; 0
    ''' returns "0" and a negative value gets a leading minus.
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Dim strChar As String
        Dim strRoman As String
        Dim intValue As Integer
        Dim idx As Integer

        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If
        If bytCase = 1 Then
            strChar = "IVXLCDM"
        Else
            strChar = "ivxlcdm"
        End If

        intValue = Math.Abs(n)

        strRoman = ""

        ' Each pass handles one decimal digit, from units to hundreds, with idx selecting the one,
        ' five and ten letters for that place. For 1994: the units digit 4 gives "IV", the tens
        ' digit 9 gives "XC" in front, and the hundreds digit 9 gives "CM", making "CMXCIV".
        For idx = 1 To 5 Step 2

            Select Case intValue Mod 10

                Case 0 To 3
                    ' PadLeft to the digit plus the current length prepends that many copies of
                    ' the one-letter, so 3 becomes "III".
                    strRoman = strRoman.PadLeft((intValue Mod 10) + Len(strRoman), Mid(strChar, idx, 1))
                Case 4
                    strRoman = Mid(strChar, idx, 2) & strRoman
                Case 5 To 8
                    ' Digits 5 to 8 put the five-letter in front of digit minus 5 one-letters, so
                    ' 7 becomes "VII".
                    strRoman = Mid(strChar, idx + 1, 1) & strRoman.PadLeft((intValue Mod 10) - 5 + Len(strRoman), Mid(strChar, idx, 1))
                Case 9
                    strRoman = Mid(strChar, idx, 1) & Mid(strChar, idx + 2, 1) & strRoman
            End Select
            intValue = intValue \ 10
        Next

        ' After three divisions the remaining intValue counts thousands, one "M" each, so 1994
        ' ends as "MCMXCIV".
        strRoman = strRoman.PadLeft(intValue + Len(strRoman), "M")
        If n < 0 Then strRoman = "-" & strRoman
        FormatRoman = strRoman

    End Function
    ''' <summary>
    ''' Creates a fresh Word copy of the return for the current PAN from the report template, fills
    ''' it and shows it in Word. A PAN is required because it names the output file.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo Err_Handler
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN after that click here.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim strSourceFile As Object
        Dim strITRFile As Object
        strSourceFile = Application.StartupPath & "\Report\ITR2-18"
        ' This local strITRFile shadows the form-level field of the same name, so the path used
        ' here and in the error handler is the .docx copy.
        strITRFile = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"
        ' An earlier copy for the same PAN is deleted first so that File.Copy, which does not
        ' overwrite here, can write the fresh template.
        If File.Exists(strITRFile) Then
            File.Delete(strITRFile)
        End If
        File.Copy(strSourceFile, strITRFile)
        Dim itrApp As New Word.Application()

        ITRDoc = itrApp.Documents.Open(strITRFile, ReadOnly:=False, Visible:=True)
        ITRDoc.Activate()

        ' The search settings on the active selection are reset and set to search forward and
        ' wrap.
        Dim find As Word.Find = itrApp.ActiveWindow.Selection.Find
        find.ClearFormatting()
        find.Replacement.ClearFormatting()
        find.Forward = True
        find.Wrap = Word.WdFindWrap.wdFindContinue

        ' Each PopulateWord routine fills one schedule of the document; ITRDoc is saved only after
        ' all of them return.
        PopulateWordPI()
        PopulateWordTI()
        PopulateWordTTI()
        PopulateWordTDS()
        PopulateWordBankSchedule()
        PopulateWordSalary()
        PopulateWordSchHP()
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

        ITRDoc.Save()

        Dim range As Object
        Dim direction As Object
        Dim pages As Object
        Dim rowcount As Object
        ' Moves the selection to the first section so the document opens at its start;
        ' Missing.Value leaves the optional GoTo arguments unset.
        range = Word.WdGoToItem.wdGoToSection
        direction = Word.WdGoToDirection.wdGoToFirst
        pages = System.Reflection.Missing.Value
        rowcount = System.Reflection.Missing.Value

        ITRDoc.ActiveWindow.Selection.GoTo(range, direction, pages, rowcount)

        itrApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True 'For displaying documentmap
        itrApp.Activate()


' Reached both after a normal run and from the error handler, so Word is shown and the cursor is
' reset in either case.
Line1:
        itrApp.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True 'For displaying documentmap
        itrApp.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR3 - PicPreview_Click")
        ClsError.ReportErrors()
        ' When the output file is held by another process, the handler opens the existing document
        ' through the shell instead of resuming.
        If Err.Description.Contains("because it is being used by another process.") Then
            Dim processId As Integer
            processId = Process.Start(strITRFile).Id
        Else
            Resume Line1
        End If
    End Sub
    Private Sub PicPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPrint.Click
        On Error GoTo Err_Handler
        Me.Cursor = Cursors.WaitCursor

        WordPrint()
        Me.Cursor = Cursors.Default


EventExitSub:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR3 - PicPrint_Click")
        ClsError.ReportErrors()
        Resume EventExitSub
    End Sub

    ''' <summary>
    ''' Saves the return as XML in the shared folder and, when database saving is enabled, also
    ''' stores it through clsSaveXMLtoDB. Errors are logged and reported.
    ''' </summary>
    Private Sub PicSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicSave.Click
        On Error GoTo Err_Handler
        Dim strXMLFile As String, strDirectory As String
        Dim sfd As clsSaveXMLtoDB
        blnSaveReturn = True

        ' A string comparison: "2019-20" and later years in the same format sort at or above it,
        ' so saving is refused for them.
        If TPITRMod1.strAY >= "2019-20" Then
            MsgBox("Return form in Old Format of AY 2018-19. New ITR form for AY 2018-19 is not yet Notified from DIT. " _
                    & "Once it notified, will be updated in s/w. ", MsgBoxStyle.Information)
            Exit Sub
        End If

        If DBPath = "" Then
            MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.")
            Exit Sub
        End If

        If cboReturnType.Text = "Revised" Then
            strXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "R"
        ElseIf cboReturnType.Text = "Rectification" Then
            strXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "I"
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            strXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY & "D"
        Else
            strXMLFile = DBPath & "\ITR\" & strITRName & " " & intAssesseeNo & " " & strAY
        End If

        strDirectory = DBPath & "\ITR"

        If FileIO.FileSystem.DirectoryExists(strDirectory) = False Then
            FileIO.FileSystem.CreateDirectory(strDirectory)
        End If

        ' Any previous file at this path is deleted before it is regenerated.
        If FileIO.FileSystem.FileExists(strXMLFile) = True Then FileIO.FileSystem.DeleteFile(strXMLFile)

        Call GenerateXML2018(strXMLFile)
        If blnSaveinDB = True Then
            sfd = New clsSaveXMLtoDB
            sfd.savefilestoDB("ITR2", strXMLFile)
        End If

        lblFillFrom.Text = "Form Saved"
        lblFillFrom.ForeColor = Color.Red

EventExitSub:
        Exit Sub

Err_Handler:
        ClsError.LogError("frmITR3 - PicSave_Click")
        ClsError.ReportErrors()
        Resume EventExitSub
    End Sub

    ''' <summary>
    ''' A country picked as "A - B" is split at the hyphens; the first part stays in column 2 and
    ''' the second goes to column 3. Text after a second hyphen is dropped.
    ''' </summary>
    Private Sub sprOs2_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp

        Dim strCountry As String
        strCountry = ""
        If sprOS2_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            strCountry = sprOS2_Sheet1.Cells(e.Row, 2).Text
            sprOS2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strCountry, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strCountry, "-")(1))
        End If
    End Sub

    Private Sub PicValidateData_Click(sender As Object, e As EventArgs) Handles PicValidateData.Click
        ' Runs the same data check as export, but with argument 0 where export passes 1.
        CheckXMLFileForValidation(0)
    End Sub

    Private Sub picValidateXML_Click(sender As Object, e As EventArgs) Handles picValidateXML.Click
        Dim objXMLValidation As New XMLValidation
        objXMLValidation.ITRSelection("2", "")
    End Sub

    Private Sub sprCGSetOffLOsses_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGSetOffLOsses.Change
        ' CGSetOff must run first so column 8 holds the set-off results. Rows 1 to 5 of that
        ' column are then copied into rows 3 to 7 of the current-year set-off grid and the five
        ' STCG and LTCG rate boxes.
        CGSetOff()
        sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(6, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value)
        sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value)

        txtSTCG15Per.Text = sprCGSetOffLOsses_Sheet1.Cells(1, 8).Value
        txtSTCG30Per.Text = sprCGSetOffLOsses_Sheet1.Cells(2, 8).Value
        txtSTCGAppRate.Text = sprCGSetOffLOsses_Sheet1.Cells(3, 8).Value
        txtLTCG10Per.Text = sprCGSetOffLOsses_Sheet1.Cells(4, 8).Value
        txtLTCG20Per.Text = sprCGSetOffLOsses_Sheet1.Cells(5, 8).Value
    End Sub

    Private Sub txtTotalDonations_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDonations.TextChanged
        txt80GAmt.Text = txtTotalDonations.Text
    End Sub

    Private Sub txtNetAgriIncome_TextChanged(sender As Object, e As EventArgs) Handles txtNetAgriIncome.TextChanged, txtExpenditureIncome.TextChanged, txtUnabsorbedAgriIncome.TextChanged
        ' One handler serves all three inputs. Gross is net minus expenditure minus unabsorbed,
        ' floored at 0: 100000 - 30000 - 80000 gives -10000, shown as 0.
        txtGrossAgri.Text = Val(txtNetAgriIncome.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text)
        If Val(txtGrossAgri.Text) < 0 Then txtGrossAgri.Text = 0
    End Sub

    Private Sub sprSTCG_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG.ButtonClicked
        ' The button cells in rows 57 and 60 of the STCG grid open their detail panels; other rows
        ' do nothing.
        If e.Row = 57 Then
            pnlSTCG1.BringToFront()
            pnlSTCG1.Visible = True
            pnlSTCG1.Location = New Point(158, 507)

        ElseIf e.Row = 60 Then
            pnlSTCG2.BringToFront()
            pnlSTCG2.Visible = True
            pnlSTCG2.Location = New Point(10, 380)

        End If
    End Sub
    Private Sub sprSTCG_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub


    Private Sub btnSTCG1_Click(sender As Object, e As EventArgs) Handles btnSTCG1.Click


        pnlSTCG1.Visible = False
        ' The panel is hidden and row 57 is recalculated from its detail grid; the Change handler
        ' does not read its arguments, so Nothing is passed.
        sprSTCG1_Change(Nothing, Nothing)
    End Sub

    Private Sub btnSTCG2_Click(sender As Object, e As EventArgs) Handles btnSTCG2.Click
        ' The DTAA totals are recomputed first so the not-chargeable box is current before it is
        ' written to row 60 as both button caption and value, then the capital gains totals are
        ' recalculated.
        sprSTCG2_Change(Nothing, Nothing)
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        pnlSTCG2.Visible = False

        btn.Text = txtSTCGNotChargeableToTaxDTAA.Text
        sprSTCG_Sheet1.Cells(60, 4).CellType = btn
        sprSTCG_Sheet1.Cells(60, 4).Value = Val(txtSTCGNotChargeableToTaxDTAA.Text)

        sprSTCG_Change(Nothing, Nothing)

    End Sub
    Private Sub sprSTCG1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG1.Advance
        ' A forward advance adds a row so entry can continue past the last row of the detail grid.
        If e.AdvanceNext Then
            sprSTCG1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG2_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSTCG2.Advance
        If e.AdvanceNext Then
            sprSTCG2_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprSTCG1_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG1.Change
        Dim btn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim dblAmt As Double = 0
        ' Sums column 4 over the non-empty rows of the detail grid and shows the total in row 57,
        ' column 4, as both caption and value before the capital gains totals are recalculated.
        For Row As Integer = 0 To sprSTCG1_Sheet1.NonEmptyRowCount - 1 Step 1
            dblAmt += Val(sprSTCG1_Sheet1.Cells(Row, 4).Value)
        Next

        btn.Text = dblAmt
        sprSTCG_Sheet1.Cells(57, 4).CellType = btn
        sprSTCG_Sheet1.Cells(57, 4).Value = dblAmt

        sprSTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSTCG2_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG2.Change
        Dim dblAmt As Double = 0
        ' The DTAA total comes from column 0 and is rounded to a whole number. The amount not
        ' chargeable is that total minus the special-rate India amount, so 12000 and 5000 give
        ' 7000.
        For Row As Integer = 0 To sprSTCG2_Sheet1.NonEmptyRowCount - 1 Step 1
            dblAmt += Val(sprSTCG2_Sheet1.Cells(Row, 0).Value)
        Next

        txtTotalSTCGDTAA.Text = Math.Round(dblAmt, 0)
        txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
    End Sub

    Private Sub btnTenantDetails_Click(sender As Object, e As EventArgs) Handles btnTenantDetails.Click
        ' Toggles the tenant details group; when shown it is placed, sized and brought to the
        ' front.
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New System.Drawing.Size(500, 200)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub sprITR2CoOwnerProp_MouseDown(sender As Object, e As MouseEventArgs) Handles sprITR2CoOwnerProp.MouseDown
        ' Each MouseDown handler records which grid the user last clicked in activeSpread, shared
        ' with other form code.
        activeSpread = sprITR2CoOwnerProp
    End Sub

    Private Sub sprSTCG1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG1.MouseDown
        activeSpread = sprSTCG1
    End Sub

    Private Sub sprSTCG2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSTCG2.MouseDown
        activeSpread = sprSTCG2
    End Sub

    Private Sub sprDeduct1_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct1.MouseDown
        activeSpread = sprDeduct1
    End Sub

    Private Sub sprDeduct2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct2.MouseDown
        activeSpread = sprDeduct2
    End Sub

    Private Sub sprDeduct31_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct31.MouseDown
        activeSpread = sprDeduct31
    End Sub

    Private Sub sprDeduct4_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct4.MouseDown
        activeSpread = sprDeduct4
    End Sub

    Private Sub sprDeduct51_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct51.MouseDown
        activeSpread = sprDeduct51
    End Sub

    Private Sub sprDeduct6_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct6.MouseDown
        activeSpread = sprDeduct6
    End Sub

    Private Sub sprDeduct7_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct7.MouseDown
        activeSpread = sprDeduct7
    End Sub

    Private Sub sprDeduct8_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduct8.Change

        Dim dblAmt As Double = 0

        ' The LTCG counterpart of sprSTCG2_Change: column 0 is summed and rounded, then the
        ' special-rate India amount is subtracted to give the amount not chargeable.
        For Row As Short = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1 Step 1
            dblAmt += Val(sprDeduct8_Sheet1.Cells(Row, 0).Value)
        Next

        txtTotalLTCGDTAA.Text = Math.Round(dblAmt, 0)
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)
    End Sub

    Private Sub sprDeduct8_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeduct8.ComboCloseUp
        Dim strCountry As String
        strCountry = ""
        ' Same country split as sprOs2_ComboCloseUp, applied to the LTCG DTAA grid.
        If sprDeduct8_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            strCountry = sprDeduct8_Sheet1.Cells(e.Row, 2).Text
            sprDeduct8_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strCountry, "-")(0))
            sprDeduct8_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strCountry, "-")(1))
        End If
    End Sub

    Private Sub sprDeduct8_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduct8.MouseDown
        ' Marks the LTCG DTAA grid as the last clicked grid.
        activeSpread = sprDeduct8
    End Sub

End Class
