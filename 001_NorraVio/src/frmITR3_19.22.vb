' Event handlers and helpers for a tax return entry form: keeping totals, grid rows and toolbar
' tooltips in step, building a Word report, and handing data to other forms and processes. Grid
' Change handlers recompute totals from the non-empty rows and write them into text boxes or into
' cells of other sheets, so later calculations read those derived values. Grid Advance handlers
' add a row when the user moves past the last one. Enter and Leave handlers double and then halve
' a grid's height while it has focus. MouseDown handlers record the clicked grid in the shared
' activeSpread field.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports Word = Microsoft.Office.Interop.Word
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites its own text with the rounded value of RoundNumberToNearest10, which raises
    ''' TextChanged again. That second pass sees an already rounded number and yields the same text,
    ''' so the update settles. Val reads non-numeric text as 0.
    ''' </summary>
    Private Sub txtTaxPayable_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTaxPayable.TextChanged
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub
    ''' <summary>
    ''' The MouseEnter handlers below set each toolbar picture's tooltip when the pointer arrives,
    ''' and each tooltip names the function key for that action.
    ''' </summary>
    Private Sub PicFillFrmComputation_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicFillFrmComputation.MouseEnter
        ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]")
    End Sub

    Private Sub PicGenerateXML_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicGenerateXML.MouseEnter
        ToolTip1.SetToolTip(PicGenerateXML, "Generate XML [F6]")
    End Sub

    Private Sub PicImportXML_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicImportXML.MouseEnter
        ToolTip1.SetToolTip(PicImportXML, "Import XML File [F10]")
    End Sub

    Private Sub PicNonEReturnAckno_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicNonEReturnAckno.MouseEnter
        ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]")
    End Sub

    Private Sub PicPreview_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicPreview.MouseEnter
        ToolTip1.SetToolTip(PicPreview, "Preview [F8]")
    End Sub

    Private Sub PicPrint_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicPrint.MouseEnter
        ToolTip1.SetToolTip(PicPrint, "Print [F9]")
    End Sub

    ''' <summary>
    ''' The tooltip shows the ITR subfolder of DBPath, so it reflects the current DBPath each time
    ''' the pointer enters.
    ''' </summary>
    Private Sub PicSave_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicSave.MouseEnter
        ToolTip1.SetToolTip(PicSave, "Data Saved in ( " & DBPath & "\ITR) [F3]")
    End Sub

    Private Sub PicUploadReturn_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicUploadReturn.MouseEnter
        ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]")
    End Sub

    Private Sub PicValidateData_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PicValidateData.MouseEnter
        ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]")
    End Sub

    Private Sub picValidateXML_MouseEnter(sender As System.Object, e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    ''' <summary>
    ''' Enables the representative's name, address and PAN inputs when Yes is chosen. This handler
    ''' does nothing to disable them.
    ''' </summary>
    Private Sub rdoYes_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdoYes.CheckedChanged
        txtReprName.Enabled = True
        txtReprAddress.Enabled = True
        mskReprPAN.Enabled = True
    End Sub

    ''' <summary>
    ''' Copies the total in row 13, column 2 of the DEP sheet into row 28, column 5 of the SchBP
    ''' sheet, but only when blnAutoCalculate is set. With it off, the two sheets can differ until
    ''' something else syncs them.
    ''' </summary>
    Private Sub sprDEP_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDEP.Change
        If blnAutoCalculate Then
            sprSchBP_Sheet1.Cells(28, 5).Value = Val(sprDEP_Sheet1.Cells(13, 2).Value)
        End If
    End Sub
    ''' <summary>
    ''' Builds the printable return. It copies the Word template to ITRWord\&lt;PAN&gt;.docx, opens
    ''' it in Word, runs each PopulateWord routine against the form-level ITRDoc, saves, moves to
    ''' the first section and shows Word. A PAN is required because it names the output file.
    ''' </summary>
    Private Sub WordPrint()
        On Error GoTo L1
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        Dim objwordsource, ObjWordDestination

        objwordsource = Application.StartupPath & "\Report\ITR3-19"
        ObjWordDestination = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"

        ' File.Copy without the overwrite flag throws if the target exists, so an earlier report
        ' for the same PAN is deleted first.
        If System.IO.File.Exists(ObjWordDestination) Then
            System.IO.File.Delete(ObjWordDestination)
        End If
        System.IO.File.Copy(objwordsource, ObjWordDestination)

        Dim Wrd As Word.Application = New Word.ApplicationClass
        Dim ObjWrdFind As Word.Find

        ' ITRDoc is a form field rather than a local, so the PopulateWord routines called below
        ' can reach the open document.
        ITRDoc = Wrd.Documents.Open(ObjWordDestination)

        ITRDoc.Activate()
        ObjWrdFind = Wrd.ActiveWindow.Selection.Find

        ' Clears leftover find and replace formatting and sets the search to run forward and wrap,
        ' so later finds cover the whole document whatever the current selection is.
        ObjWrdFind.ClearFormatting()
        ObjWrdFind.Replacement.ClearFormatting()

        ObjWrdFind.Forward = True
        ObjWrdFind.Wrap = Word.WdFindWrap.wdFindContinue           'For find through complete document

        PopulateWordPI()
        PopulateWordSalary()
        PopulateWordSchHP()
        PopulateWordBS()
        PopulateWordPL()
        PopulateWordOI()
        PopulateWordQDRawMaterial()
        PopulateWordQDByProduct()
        PopulateWordQDTrading()
        PopulateWordSchBP()
        PopulateWordDepriciation()
        PopulateWordCG()
        PopulateWordOS()
        PopulateWord_SPI_SI_EI_5A_Losses()
        PopulateWordVIA_80_AMT()
        PopulateWord80G()

        PopulateWordTDS()
        PopulateWordTI_TTI_Bank_Var()

        PopulateWordFA()
        PopulateWordFSI_TR_ICD()

        ' Saves before moving the cursor, so the file on disk holds every populated value even if
        ' the later display steps fail.
        ITRDoc.Save()

        Dim objsel As Microsoft.Office.Interop.Word.Selection
        ' GoTo takes its arguments as Object references, so the item and direction go in boxed,
        ' and the two unused optional arguments go in as Missing.Value.
        Dim b1 As Object = Word.WdGoToItem.wdGoToSection
        Dim b2 As Object = Word.WdGoToDirection.wdGoToFirst
        Dim b3 As Object = System.Reflection.Missing.Value
        Dim b4 As Object = System.Reflection.Missing.Value

        objsel = ITRDoc.ActiveWindow.Selection
        objsel.GoTo(b1, b2, b3, b4)

        Wrd.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        Wrd.Activate()

' The error handler resumes here, so Word is still shown to the user after most failures during
' population.
L0:
        Wrd.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        Wrd.Activate()

        Me.Cursor = Cursors.Default
        Exit Sub
' Logs and reports the error. When the message says the file is in use, the existing .docx is
' opened with its default program instead. Any other error resumes at L0.
L1:
        Dim strProcedureName As String = "frmITR3 - PicPreview_Click"
        ClsError.LogError(strProcedureName)
        ClsError.ReportErrors()
        If Err.Description.Contains("because it is being used by another process.") Then
            Process.Start(ObjWordDestination)
        Else
            Resume L0
        End If
    End Sub
    ''' <summary>
    ''' Converts n to Roman numerals, uppercase when bytCase is 1 and lowercase otherwise. Zero
    ''' gives "0", and a negative number gets a leading minus. Each loop pass takes one decimal
    ''' digit, from units up, and builds it from the ones, fives and tens letters of that decade,
    ''' prepending it to the result.
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        End If

        Dim Roman(7) As String
        If bytCase = 1 Then
            Roman(0) = "IVXLCDM"
        Else
            Roman(0) = "ivxlcdm"
        End If

        Dim I As Integer
        Dim intNum As Integer
        FormatRoman = ""

        ' Works on the absolute value so that Mod and \ give non-negative digits. The sign is
        ' added back at the end.
        intNum = Math.Abs(n)
        I = 1
        Do
            Dim J As Integer

            J = intNum Mod 10
            intNum = intNum \ 10

            ' For 1994, the units digit is 4 and gives "IV". The tens digit 9 gives "XC", making
            ' "XCIV". The hundreds digit 9 gives "CM", making "CMXCIV". After the loop, intNum is
            ' 1 and one M is padded on, giving "MCMXCIV".
            Select Case J
                Case 0 To 3
                    ' Digits 0 to 3 become J copies of the ones letter. PadLeft with J plus the
                    ' current length adds exactly J characters to the front.
                    FormatRoman = FormatRoman.PadLeft(J + Len(FormatRoman), Roman(0).Chars(I - 1))
                Case 4
                    FormatRoman = Roman(0).Substring(I - 1, 2) & FormatRoman
                Case 5 To 8
                    ' Digits 5 to 8 become the fives letter followed by J-5 ones letters. For
                    ' example, 7 in the units place becomes "VII".
                    FormatRoman = Roman(0).Chars(I) & FormatRoman.PadLeft(J - 5 + Len(FormatRoman), Roman(0).Chars(I - 1))
                Case 9
                    FormatRoman = Roman(0).Chars(I - 1) & Roman(0).Chars(I + 1) & FormatRoman
            End Select

            I += 2
        Loop Until I > 5

        ' Every remaining thousand becomes one M. For example, 3000 leaves intNum 3 and adds
        ' "MMM".
        FormatRoman = FormatRoman.PadLeft(intNum + Len(FormatRoman), "M"c)
        If n < 0 Then FormatRoman = "-" & FormatRoman

    End Function

    ''' <summary>
    ''' Shows the form and brings it forward. If it is already open, this reuses it rather than
    ''' opening a second copy.
    ''' </summary>
    Private Sub PicDSC_Click(sender As System.Object, e As System.EventArgs) Handles PicDSC.Click
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub

    Private Sub lblDSCUseManual_Click(sender As System.Object, e As System.EventArgs)
        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub

    ''' <summary>
    ''' Opens the validation rules document through the shell, which hands the link to the default
    ''' browser.
    ''' </summary>
    Private Sub Label112_Click(sender As System.Object, e As System.EventArgs) Handles Label112.Click
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-3/ITR_3_Rules_AY_2018-19_V1.0.pdf")
    End Sub

    ''' <summary>
    ''' Doubles the grid's height and brings it in front of neighbouring controls so the enlarged
    ''' grid overlaps them. Each Enter call must be paired with a Leave call to MinimisedSprad, or
    ''' the height keeps growing.
    ''' </summary>
    Private Sub MaximiseSpread(sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2
        sprActiveCintrol.BringToFront()
    End Sub

    ''' <summary>
    ''' Halves the height, undoing MaximiseSpread. A height of 150 becomes 300 on Enter and returns
    ''' to 150 on Leave. Doubling always gives an even number, so halving restores it exactly.
    ''' </summary>
    Private Sub MinimisedSprad(sprActiveCintrol As Control)
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2
    End Sub
    Private Sub sprSchITR2FAA_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FAA.Enter
        MaximiseSpread(sprSchITR2FAA)
    End Sub
    Private Sub sprSchITR2FAA_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FAA.Leave
        MinimisedSprad(sprSchITR2FAA)
    End Sub
    ''' <summary>
    ''' Adds one row when the user advances past the last cell, so data entry can go on without a
    ''' separate add button.
    ''' </summary>
    Private Sub sprEIagri_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprEIagri.Advance
        If e.AdvanceNext Then
            sprEIagri_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub sprEIagri_Enter(sender As System.Object, e As System.EventArgs) Handles sprEIagri.Enter
        MaximiseSpread(sprEIagri)
    End Sub
    Private Sub sprEIagri_Leave(sender As System.Object, e As System.EventArgs) Handles sprEIagri.Leave
        MinimisedSprad(sprEIagri)
    End Sub
    Private Sub sprITR2SchFAB_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAB.Enter
        MaximiseSpread(sprITR2SchFAB)
    End Sub
    Private Sub sprITR2SchFAB_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAB.Leave
        MinimisedSprad(sprITR2SchFAB)
    End Sub
    Private Sub sprITR2SchFAC_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAC.Enter
        MaximiseSpread(sprITR2SchFAC)
    End Sub
    Private Sub sprITR2SchFAC_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAC.Leave
        MinimisedSprad(sprITR2SchFAC)
    End Sub
    Private Sub sprITR2SchFAD_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAD.Enter
        MaximiseSpread(sprITR2SchFAD)
    End Sub
    Private Sub sprITR2SchFAD_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAD.Leave
        MinimisedSprad(sprITR2SchFAD)
    End Sub
    Private Sub sprITR2SchFAE_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAE.Enter
        MaximiseSpread(sprITR2SchFAE)
    End Sub
    Private Sub sprITR2SchFAE_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAE.Leave
        MinimisedSprad(sprITR2SchFAE)
    End Sub
    Private Sub sprITR2SchFAF_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAF.Enter
        MaximiseSpread(sprITR2SchFAF)
    End Sub
    Private Sub sprITR2SchFAF_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAF.Leave
        MinimisedSprad(sprITR2SchFAF)
    End Sub
    Private Sub sprSchBA_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchBA.Enter
        MaximiseSpread(sprSchBA)
    End Sub

    Private Sub sprSchBA_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchBA.Leave
        MinimisedSprad(sprSchBA)
    End Sub

    Private Sub sprUnlisted_Enter(sender As System.Object, e As System.EventArgs) Handles sprUnlisted.Enter
        MaximiseSpread(sprUnlisted)
    End Sub

    Private Sub sprUnlisted_Leave(sender As System.Object, e As System.EventArgs) Handles sprUnlisted.Leave
        MinimisedSprad(sprUnlisted)
    End Sub
    Private Sub sprAOPDetails_Enter(sender As System.Object, e As System.EventArgs) Handles sprAOPDetails.Enter
        MaximiseSpread(sprAOPDetails)
    End Sub

    Private Sub sprAOPDetails_Leave(sender As System.Object, e As System.EventArgs) Handles sprAOPDetails.Leave
        MinimisedSprad(sprAOPDetails)
    End Sub
    Private Sub sprITR2SchFAG_Enter(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAG.Enter
        MaximiseSpread(sprITR2SchFAG)
    End Sub

    Private Sub sprITR2SchFAG_Leave(sender As System.Object, e As System.EventArgs) Handles sprITR2SchFAG.Leave
        MinimisedSprad(sprITR2SchFAG)
    End Sub

    Private Sub sprSchITR2FA2_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FA2.Enter
        MaximiseSpread(sprSchITR2FA2)
    End Sub

    Private Sub sprSchITR2FA2_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FA2.Leave
        MinimisedSprad(sprSchITR2FA2)
    End Sub

    Private Sub sprSchITR2FA3_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FA3.Enter
        MaximiseSpread(sprSchITR2FA3)
    End Sub

    Private Sub sprSchITR2FA3_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FA3.Leave
        MinimisedSprad(sprSchITR2FA3)
    End Sub

    Private Sub sprSchITR2FA4_Enter(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FA4.Enter
        MaximiseSpread(sprSchITR2FA4)
    End Sub

    Private Sub sprSchITR2FA4_Leave(sender As System.Object, e As System.EventArgs) Handles sprSchITR2FA4.Leave
        MinimisedSprad(sprSchITR2FA4)
    End Sub

    Private Sub sprOSOther_Enter(sender As System.Object, e As System.EventArgs) Handles sprOSOther.Enter
        MaximiseSpread(sprOSOther)
    End Sub

    Private Sub sprOSOther_Leave(sender As System.Object, e As System.EventArgs) Handles sprOSOther.Leave
        MinimisedSprad(sprOSOther)
    End Sub
    Private Sub sprOS2_Enter(sender As System.Object, e As System.EventArgs) Handles sprOS2.Enter
        MaximiseSpread(sprOS2)
    End Sub

    Private Sub sprOS2_Leave(sender As System.Object, e As System.EventArgs) Handles sprOS2.Leave
        MinimisedSprad(sprOS2)
    End Sub
    Private Sub sprOSSI_Enter(sender As System.Object, e As System.EventArgs) Handles sprOSSI.Enter
        MaximiseSpread(sprOSSI)
    End Sub

    Private Sub sprOSSI_Leave(sender As System.Object, e As System.EventArgs) Handles sprOSSI.Leave
        MinimisedSprad(sprOSSI)
    End Sub

    ''' <summary>
    ''' Inserts a single row right after the last non-empty row instead of growing RowCount. The new
    ''' blank row therefore sits directly below the entered data.
    ''' </summary>
    Private Sub sprPTI_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext = True Then
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the income and TDS totals from scratch on every edit. Column 4 of each non-empty
    ''' row is summed into income, and column 5 into TDS. Rows of 1000 and 2500 give an income total
    ''' of 3500. Val reads blank or text cells as 0.
    ''' </summary>
    Private Sub sprPTI_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        Dim i As Int16
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0

        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(i, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(i, 5).Value)
        Next i

    End Sub

    ''' <summary>
    ''' activeSpread is a shared form field, so recording the clicked grid lets other handlers act
    ''' on whichever grid the user last clicked.
    ''' </summary>
    Private Sub sprPTI_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        activeSpread = sprPTI
    End Sub

    Private Sub sprSchICDS_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext Then
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the ICDS rows. A negative total goes into the negative box as a positive
    ''' amount, and any other total goes into the positive box. Both boxes are reset to 0 first, so
    ''' at most one of them is non-zero. Rows of 500 and -800 give -300, which shows 300 as negative
    ''' and 0 as total.
    ''' </summary>
    Private Sub sprSchICDS_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        Dim i As Int16, dblTotal As Double = 0
        txtSchICDSTotalNegative.Text = 0
        txtSchICDSTotal.Text = 0
        For i = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            dblTotal = dblTotal + Val(sprSchICDS_Sheet1.Cells(i, 1).Value)
        Next

        If dblTotal < 0 Then
            txtSchICDSTotalNegative.Text = -dblTotal
        Else
            txtSchICDSTotal.Text = dblTotal
        End If

        ' Passes both figures on to rows 2 and 3, column 4 of the OI sheet, so that sheet follows
        ' each ICDS edit.
        sprOI_Sheet1.Cells(2, 4).Text = Val(txtSchICDSTotal.Text)
        sprOI_Sheet1.Cells(3, 4).Text = Val(txtSchICDSTotalNegative.Text)

    End Sub

    Private Sub sprSchICDS_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchICDS.MouseDown
        activeSpread = sprSchICDS
    End Sub

    ''' <summary>
    ''' Fills the browser form's labels with the login details and shows it. The ITR label is 3 for
    ''' status HUF and 4 for anything else. The audited label is only written when the answer is
    ''' Yes, so otherwise it keeps whatever it held before.
    ''' </summary>
    Private Sub lblDITLogin_Click(sender As System.Object, e As System.EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        If cboStatus.Text = "HUF" Then
            frmWebBrowser.lblITR.Text = 3
        Else
            frmWebBrowser.lblITR.Text = 4
        End If

        frmWebBrowser.lblPWD.Text = strefilingPwd

        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim only removes outer spaces, so a blank middle name leaves two spaces between the
        ' first and last names.
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    ''' <summary>
    ''' Loads the assessee number, assessment year, PAN, password and XML file path into a login
    ''' object with fixed browser, form and task values, then starts the upload through
    ''' DIT_Upload_Return.
    ''' </summary>
    Private Sub bwDitLogin_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim clsLogin As ElvaTec.clsLogin = New ElvaTec.clsLogin

        clsLogin.intAssesseeNo = intAssesseeNo
        clsLogin.strAY = strAY
        clsLogin.strPAN = txtPAN.Text
        clsLogin.strPWD = strefilingPwd

        clsLogin.strXMLFile = strITRFile
        clsLogin.strWebBrowser = "Chrome"
        clsLogin.strITR = "ITR-3"
        clsLogin.strTask = "Upload"

        clsLogin.DIT_Upload_Return()


    End Sub

    Private Sub sprImmovableAsset_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprImmovableAsset.Advance
        If e.AdvanceNext Then
            sprImmovableAsset_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub CalScheduleAL()


    End Sub

    Private Sub sprBankForeign_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sprBankForeign.MouseDown
        activeSpread = sprBankForeign
    End Sub

    ''' <summary>
    ''' Starts the executable in the application folder, passing the financial year, the assessee
    ''' number and a mode word. The mode ends in P when LicenseType is "P", and in D for every other
    ''' licence type.
    ''' </summary>
    Private Sub picFin_Click(sender As System.Object, e As System.EventArgs) Handles picFin.Click
        If LicenseType = "P" Then
            Process.Start(Application.StartupPath & "\" & "Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " " & "Fin P")
        Else
            Process.Start(Application.StartupPath & "\" & "Financial Desktop.exe", strFY & " " & intAssesseeNo.ToString & " " & "Fin D")
        End If
    End Sub

    Private Sub btnBussMaster_Click(sender As System.Object, e As System.EventArgs) Handles btnBussMaster.Click
        frmBusinessMasterCode.Show()
        frmBusinessMasterCode.BringToFront()
    End Sub

    Private Sub sprSTCG_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSTCG.CellClick

    End Sub

    ''' <summary>
    ''' The amount not chargeable is the DTAA total minus the special-rate amount. A total of 10000
    ''' and a special rate of 4000 give 6000. The special-rate amount is also copied into the rate
    ''' box.
    ''' </summary>
    Private Sub txtSTCGSpecialRateIndiaDTAA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSTCGSpecialRateIndiaDTAA.TextChanged
        txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
        txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text

    End Sub

    ''' <summary>
    ''' Same calculation for long-term gains: the not-chargeable amount is the DTAA total minus the
    ''' special-rate amount, and the special-rate amount is mirrored into the rate box.
    ''' </summary>
    Private Sub txtLTCGSpecialRateIndiaDTAA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLTCGSpecialRateIndiaDTAA.TextChanged
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)
        txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text

    End Sub

    ''' <summary>
    ''' For each non-empty row, column 9 gets the smaller of columns 5 and 8, so 700 and 500 give
    ''' 500. The running total is taken from column 0 of each row and rounded to a whole number for
    ''' the LTCG DTAA total.
    ''' </summary>
    Private Sub sprDeduct9_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduct9.Change
        Dim i As Int16, dblTotalDeduct As Double

        dblTotalDeduct = 0

        For i = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            sprDeduct9_Sheet1.Cells(i, 9).Text = IIf(Val(sprDeduct9_Sheet1.Cells(i, 5).Value) > Val(sprDeduct9_Sheet1.Cells(i, 8).Value), Val(sprDeduct9_Sheet1.Cells(i, 8).Value), Val(sprDeduct9_Sheet1.Cells(i, 5).Value))
            dblTotalDeduct = dblTotalDeduct + Val(sprDeduct9_Sheet1.Cells(i, 0).Value)
        Next
        txtTotalLTCGDTAA.Text = Math.Round(dblTotalDeduct, 0)

        ' The not-chargeable amount is recomputed here from the new total, because changing the
        ' total box does not run the special-rate handler that also computes it.
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)

    End Sub

    ''' <summary>
    ''' The Advance handlers for the CG deduction grids each grow their sheet by one row when the
    ''' user moves past the last cell.
    ''' </summary>
    Private Sub sprCGDeduction54_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction54B_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54B.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction54D_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54D.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction54EC_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54EC.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction54F_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54F.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction54G_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54G.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction54GA_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction54GA.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1

        End If
    End Sub

    Private Sub sprCGDeduction115F_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCGDeduction115F.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the section 54 total by summing column 4 of every non-empty row. The box is cleared
    ''' to an empty string first, and Val reads that as 0, so the sum starts from zero.
    ''' </summary>
    Private Sub sprCGDeduction54_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54.Change
        Dim i As Integer
        txtTotalDeduction54.Text = ""

        For i = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54.Text = Val(txtTotalDeduction54.Text) + Val(sprCGDeduction54_Sheet1.Cells(i, 4).Value)
        Next

    End Sub
End Class
