' Drives an income tax return entry form split over tabs. Text box handlers keep tax payable and
' refund in step with aggregate liability and taxes paid. Fixed-rate helpers fill result rows in
' two spreadsheets, and clicking the tab control locks or unlocks capital gains rows according to
' residential status. WordPrint copies a template to a file named after the PAN, then runs a fixed
' series of PopulateWord routines before saving and showing it. Other handlers open help documents
' and related forms, start an upload routine on a background worker, and add rows to spreadsheets
' as entry moves past the last column.
Imports System.IO
Imports System.Reflection
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub txtTotalTaxesPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTaxesPaid.TextChanged
        ' Val reads only the leading number, so blank or non-numeric text counts as 0. At most one
        ' of payable and refund gets the difference, and both are 0 when the two amounts are
        ' equal. For example, liability 50000 and paid 42345 give payable 7655 and refund 0. Each
        ' assignment raises that box's own TextChanged handler, which then rounds it.
        txtTaxPayable.Text = IIf(Val(txtAggregateLiability.Text) > Val(txtTotalTaxesPaid.Text), Val(txtAggregateLiability.Text) - Val(txtTotalTaxesPaid.Text), 0)
        txtRefund.Text = IIf(Val(txtAggregateLiability.Text) < Val(txtTotalTaxesPaid.Text), Val(txtTotalTaxesPaid.Text) - Val(txtAggregateLiability.Text), 0)
    End Sub
    Private Sub txtTaxPayable_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable.TextChanged
        ' Setting Text here runs this handler again with the rounded text, and rounding that text
        ' again gives the same value, so repeated passes leave it unchanged.
        txtTaxPayable.Text = Math.Round(RoundNumberToNearest10(Val(txtTaxPayable.Text)))
    End Sub
    Private Sub txtRefund_TextChanged(sender As Object, e As EventArgs) Handles txtRefund.TextChanged
        txtRefund.Text = Math.Round(RoundNumberToNearest10(Val(txtRefund.Text)))
    End Sub

    ''' <summary>
    ''' Only columns 1 to 3 are handled, and any other column is left as it is. Row 8 is row 4 times
    ''' the column rate, and row 9 is row 7 times half that rate. For example, in column 2, row 4 =
    ''' 100000 gives row 8 = 30000, and row 7 = 40000 gives row 9 = 6000.
    ''' </summary>
    Private Sub DPMCalculation(intCol As Integer)
        If intCol = 1 Then
            'taxpayer > 60 years
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.15)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.075)
        End If
        If intCol = 2 Then
            'senior citizen
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.3)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.15)
        End If
        If intCol = 3 Then
            'Very senior citizen
            sprDPM_Sheet1.Cells(8, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(4, intCol).Value * 0.4)
            sprDPM_Sheet1.Cells(9, intCol).Value = Math.Round(sprDPM_Sheet1.Cells(7, intCol).Value * 0.2)
        End If
    End Sub
    ''' <summary>
    ''' Columns 2 to 7 each have their own rate, and column 1 and others are untouched. Row 7 is row
    ''' 3 times the rate, and row 8 is row 6 times half of it. For example, in column 6, row 3 =
    ''' 200000 gives row 7 = 50000, and row 6 = 80000 gives row 8 = 10000.
    ''' </summary>
    Private Sub DOACalculation(intCol As Integer)
        If intCol = 2 Then
            'Person having disability mental retardation/mental illness
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.05)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.025)
        End If
        If intCol = 3 Then
            'Person having physical disability
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 4 Then
            'Person having 40% or more & <80% disability
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.4)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.2)
        End If
        If intCol = 5 Then
            'Person having 40% or more & <80% disability
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.1)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.05)
        End If
        If intCol = 6 Then
            'Person having 80% or more disability
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.25)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.125)
        End If

        If intCol = 7 Then
            'Person having 40% or more & <80% disability
            sprDOA_Sheet1.Cells(7, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(3, intCol).Value * 0.2)
            sprDOA_Sheet1.Cells(8, intCol).Value = Math.Round(sprDOA_Sheet1.Cells(6, intCol).Value * 0.1)
        End If
    End Sub
    Private Sub txtTotalDedcuctionAllowable_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDedcuctionAllowable.TextChanged
        ' Mirrors the total into the chapter VI-A box, and non-numeric text becomes 0.
        txtDeductionChapVIA.Text = Val(txtTotalDedcuctionAllowable.Text)
    End Sub
    'Previous Button / Next Button
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' Acts only when the status text is exactly "Non-Resident" or "Resident" and the selected
        ' tab is index 12 or 13. Any other status leaves the locks as they were. Both branches
        ' touch the same zero-based rows, so changing the status and clicking back onto the tab
        ' reverses the locks.
        If cboResStatus.Text = "Non-Resident" Then
            If TabControl1.SelectedIndex = 12 Then
                sprSTCG_Sheet1.Rows(29).Locked = True
                sprSTCG_Sheet1.Rows(30).Locked = True
                sprSTCG_Sheet1.Rows(32).Locked = True
                sprSTCG_Sheet1.Rows(34).Locked = True
                sprSTCG_Sheet1.Rows(35).Locked = True
                sprSTCG_Sheet1.Rows(36).Locked = True
                sprSTCG_Sheet1.Rows(37).Locked = True
                sprSTCG_Sheet1.Rows(38).Locked = True
                sprSTCG_Sheet1.Rows(39).Locked = True
                sprSTCG_Sheet1.Rows(40).Locked = True
                sprSTCG_Sheet1.Rows(57).Locked = True
            End If
            If TabControl1.SelectedIndex = 13 Then
                sprLTCG_Sheet1.Rows(40).Locked = True
                sprLTCG_Sheet1.Rows(41).Locked = True
                sprLTCG_Sheet1.Rows(42).Locked = True
                sprLTCG_Sheet1.Rows(43).Locked = True
                sprLTCG_Sheet1.Rows(44).Locked = True
                sprLTCG_Sheet1.Rows(46).Locked = True
                sprLTCG_Sheet1.Rows(47).Locked = True
                sprLTCG_Sheet1.Rows(48).Locked = True
                sprLTCG_Sheet1.Rows(49).Locked = True
                sprLTCG_Sheet1.Rows(50).Locked = True
                sprLTCG_Sheet1.Rows(51).Locked = True
                sprLTCG_Sheet1.Rows(52).Locked = True
                sprLTCG_Sheet1.Rows(53).Locked = True
                sprLTCG_Sheet1.Rows(68).Locked = True
            End If
        ElseIf cboResStatus.Text = "Resident" Then
            If TabControl1.SelectedIndex = 12 Then
                sprSTCG_Sheet1.Rows(29).Locked = False
                sprSTCG_Sheet1.Rows(30).Locked = False
                sprSTCG_Sheet1.Rows(32).Locked = False
                sprSTCG_Sheet1.Rows(34).Locked = False
                sprSTCG_Sheet1.Rows(35).Locked = False
                sprSTCG_Sheet1.Rows(36).Locked = False
                sprSTCG_Sheet1.Rows(37).Locked = False
                sprSTCG_Sheet1.Rows(38).Locked = False
                sprSTCG_Sheet1.Rows(39).Locked = False
                sprSTCG_Sheet1.Rows(40).Locked = False
                sprSTCG_Sheet1.Rows(57).Locked = False
            End If
            If TabControl1.SelectedIndex = 13 Then
                sprLTCG_Sheet1.Rows(40).Locked = False
                sprLTCG_Sheet1.Rows(41).Locked = False
                sprLTCG_Sheet1.Rows(42).Locked = False
                sprLTCG_Sheet1.Rows(43).Locked = False
                sprLTCG_Sheet1.Rows(44).Locked = False
                sprLTCG_Sheet1.Rows(46).Locked = False
                sprLTCG_Sheet1.Rows(47).Locked = False
                sprLTCG_Sheet1.Rows(48).Locked = False
                sprLTCG_Sheet1.Rows(49).Locked = False
                sprLTCG_Sheet1.Rows(50).Locked = False
                sprLTCG_Sheet1.Rows(51).Locked = False
                sprLTCG_Sheet1.Rows(52).Locked = False
                sprLTCG_Sheet1.Rows(53).Locked = False
                sprLTCG_Sheet1.Rows(68).Locked = False
            End If

        End If
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Stays on the first tab rather than going below index 0.
        If TabControl1.SelectedIndex > 0 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex - 1)
        End If
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Stays on the last tab rather than selecting past TabCount - 1.
        If TabControl1.SelectedIndex < TabControl1.TabCount - 1 Then
            TabControl1.SelectTab(TabControl1.SelectedIndex + 1)
        End If
    End Sub

    'Create Word when user click on the Preview Button
    'Allow user to make any change after previewing the form
    Private Sub WordPrint()
        ' Any error from here on jumps to L1, which either opens the existing file or resumes at
        ' L0.
        On Error GoTo L1

        Dim strCopyPath As Object
        Dim strPastePath As Object

        'Copy word form from report to ITR word folder before populating the value in the word
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        strCopyPath = Application.StartupPath & "\Report\" & "ITR6-18"
        strPastePath = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"
        ' Two-argument File.Copy will not overwrite, so an existing file is deleted first. If that
        ' file is open, Delete throws and the handler at L1 takes the "being used by another
        ' process" branch.
        If File.Exists(strPastePath) Then
            File.Delete(strPastePath)
        End If
        'Copy Original Word from Report to ITRWord
        File.Copy(strCopyPath, strPastePath)

        ' Each call starts a new Word instance and opens the fresh copy in it.
        Dim app As Word.Application = New Word.Application
        Me.ITRDoc = app.Documents.Open(strPastePath)

        ITRDoc.Activate()

        'Bookmark Start From Here
        With app.ActiveWindow.Selection.Find
            ' Clears the formatting on the window selection's shared Find object and sets it to
            ' search forward. With wdFindContinue, a search that reaches the end of the document
            ' carries on from the start.
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Word.WdFindWrap.wdFindContinue
        End With


        ' The document is saved only after the last of these routines returns. An error in any of
        ' them jumps to L1, and resuming at L0 skips the save.
        PopulateWordPI()
        PopulateWordBS()
        PopulateWordPL()
        PopulateWordOI()
        PopulateWordQDByProduct()
        PopulateWordQDRawMaterial()
        PopulateWordQDTrading()
        PopulateWordBankSchedule_TDS_TI()
        PopulateWordSchHP()
        PopulateWordBP()
        PopulateWordDPM_DEP()
        PopulateWordCG()
        PopulateWord80GA_GB_GC_GD()
        PopulateWordOS_Lossese()
        PopulateWord80IA_VIA()
        PopulateWordSI_ICDS()
        PopulateWordEI_MAT()
        PopulateWordSchDDT_BBS_FSI_TR_PTI_FA_GST_FD()
        PopulateWordIndAS()

        ITRDoc.Save()
        Dim selection As Microsoft.Office.Interop.Word.Selection = ITRDoc.ActiveWindow.Selection

        Dim PAN As Object
        PAN = Word.WdGoToItem.wdGoToSection
        Dim What As Object
        What = Word.WdGoToDirection.wdGoToFirst
        Dim Name As Object = Missing.Value
        Dim Which As Object = Missing.Value

        ' Using wdGoToSection with wdGoToFirst puts the cursor at the start of the first section.
        ' Missing.Value fills the optional COM arguments that are not supplied.
        selection.GoTo(PAN, What, Name, Which)

        app.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True


        app.Activate()
' Reached by normal flow and also by Resume from the handler, so Word is shown and brought forward
' even after an error once the document is open.
L0:
        app.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        app.Activate()
        Me.Cursor = Cursors.Default
        Exit Sub

L1:
        ' The log label names a preview click handler, which is the caller this routine is written
        ' for.
        Call ClsError.LogError("frmITR6 - PicPreview_Click")
        ClsError.ReportErrors()
        ' When the output file is locked, it is handed to the shell, which opens it in its
        ' registered application.
        If Err.Description.Contains("because it is being used by another process.") Then
            Dim intProcessId As Integer = Process.Start(strPastePath).Id
        Else
            'Resume If this statement error happen try to open when its already open
            'If user close later then it again ask popup and if user click yes then it will open again
            Resume L0
        End If
    End Sub

    ''' <summary>
    ''' Builds a Roman numeral from an integer, in uppercase when bytCase is 1 and lowercase
    ''' otherwise. Three passes handle the ones, tens and hundreds, each using a pair of numerals
    ''' plus the next one up for 9. Any remaining thousands become leading M characters. For
    ''' example, 1994 gives "IV", then "XCIV", then "CMXCIV", and then one M gives "MCMXCIV". Zero
    ''' returns "0", and a negative number gets a "-" prefix.
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, _
     ByVal bytCase As Byte) As String

        Dim nDigit As Integer
        Dim sRN As String = ""
        Dim sNumerals As String
        Dim nNum As Integer
        Dim nDig As Integer

        'Roman numbers cannot be nagative nor 0.
        If n = 0 Then Return "0"

        'Set numerals
        If bytCase = 1 Then
            sNumerals = "IVXLCDM"                   'Uppercase
        Else
            sNumerals = "ivxlcdm"                   'Lowercase
        End If

        nNum = Math.Abs(n)

        'Step 2 because each decimal place uses the
        'next two Roman characters.
        For nDigit = 1 To 5 Step 2

            ' Takes the lowest decimal digit, and the integer division drops it for the next pass.
            nDig = nNum Mod 10                      'Isolate digit
            nNum = nNum \ 10

            Select Case nDig                        'Find roman equivalent
                Case 0 To 3
                    ' PadLeft to the current length plus nDig prepends nDig copies of the unit
                    ' numeral. For example, 3 in the ones place prepends "III".
                    sRN = sRN.PadLeft(nDig + Len(sRN), Mid$(sNumerals, _
                    nDigit, 1))
                Case 4
                    ' For 4, the unit numeral and the five numeral are taken together, such as
                    ' "IV" or "XL".
                    sRN = Mid$(sNumerals, nDigit, 2) & sRN
                Case 5 To 8
                    ' For 5 to 8, the five numeral is followed by nDig - 5 unit numerals. For
                    ' example, 7 in the tens place prepends "LXX".
                    sRN = Mid$(sNumerals, nDigit + 1, 1) & sRN.PadLeft( _
                    nDig - 5 + Len(sRN), Mid$(sNumerals, nDigit, 1))
                Case 9
                    ' For 9, the unit numeral is followed by the unit two places up, such as "IX",
                    ' "XC" or "CM".
                    sRN = Mid$(sNumerals, nDigit, 1) & _
                    Mid$(sNumerals, nDigit + 2, 1) & sRN
            End Select

        Next

        'Deal with the thousands
        sRN = sRN.PadLeft(nNum + Len(sRN), "M")

        If n < 0 Then                               'Restore sign
            sRN = "-" & sRN
        End If

        Return sRN

    End Function
    Private Sub Label363_Click(sender As Object, e As EventArgs) Handles Label363.Click
        ' Opens the validation rules document in the system's default handler for web addresses.
        System.Diagnostics.Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-6/ITR6_Rules_AY_2018-19_V1.0.pdf")
    End Sub
    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        System.Diagnostics.Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")
    End Sub
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        ' Uses the form's default instance, so repeated clicks show and raise the same window.
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        ' Copies login details into the browser form's default instance before showing it.
        ' lblAudited is set only when the answer is "Yes", so otherwise it keeps whatever it
        ' already held.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtAssesseeName.Text
        'If Form44AB=True or Not Checked
        If cboSec44ABabYesNo.Text = "Yes" Then
            frmWebBrowser.lblAudited.Text = 1
        End If

        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub
    'Move Cursor to next row as soon as user enter value in the last column
    Private Sub sprAuditReport_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAuditReport.Advance
        ' AdvanceNext is true when entry moves forward past the last cell, and adding a row lets
        ' typing continue on a new line.
        If e.AdvanceNext Then
            sprAuditReport_Sheet1.RowCount += 1
        End If
    End Sub
    'ICDS Calculation
    Private Sub sprSchICDS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchICDS.Change
        ' Both totals are reset before summing column 1 of the non-empty rows. A negative sum goes
        ' into the negative box as a positive number and the other box stays 0. For example, -5000
        ' and 2000 give a negative total of 3000 and a total of 0. The two values are then copied
        ' into rows 2 and 3, column 4, of the OI sheet.
        txtSchICDSTotalNegative.Text = 0
        txtSchICDSTotal.Text = 0
        Dim dblICDSTot As Double = 0
        For r As Int16 = 0 To sprSchICDS_Sheet1.NonEmptyRowCount - 1
            dblICDSTot = dblICDSTot + Val(sprSchICDS_Sheet1.Cells(r, 1).Value)
        Next
        If dblICDSTot < 0 Then
            txtSchICDSTotalNegative.Text = -dblICDSTot
        Else
            txtSchICDSTotal.Text = dblICDSTot
        End If
        'Populate Summary of ICDS
        sprOI_Sheet1.Cells(2, 4).Text = Val(txtSchICDSTotal.Text)
        sprOI_Sheet1.Cells(3, 4).Text = Val(txtSchICDSTotalNegative.Text)

    End Sub

    'Move Cursor to next row as soon as user enter value in the last column
    Private Sub sprSchICDS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchICDS.Advance
        If e.AdvanceNext Then
            sprSchICDS_Sheet1.RowCount += 1
        End If
    End Sub
    'Move Cursor to next row as soon as user enter value in the last column
    Private Sub sprPTI_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprPTI.Advance
        If e.AdvanceNext Then
            ' Inserts the new row directly after the last non-empty row, rather than raising
            ' RowCount as the other Advance handlers do.
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub sprPTI_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPTI.Change
        ' The totals build up through the text boxes themselves, so they must be zeroed first.
        ' Columns 4 and 5 of each non-empty row give income and TDS.
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For intr As Int16 = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(intr, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(intr, 5).Value)
        Next
    End Sub
    Private Sub sprPTI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPTI.MouseDown
        ' Records the last spreadsheet pressed in the shared activeSpread field.
        activeSpread = sprPTI
    End Sub
    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        ' Each click creates a new worker, so DoWork runs on a background thread. The completion
        ' handler is empty, so nothing on the form changes when the work ends.
        Dim bwLogin As New BackgroundWorker
        AddHandler bwLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwLogin.RunWorkerCompleted,
            AddressOf bwDitLogin_RunWorkerCompleted
        bwLogin.RunWorkerAsync()
    End Sub
    Private Sub bwDitLogin_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Fills the login object with the assessee number, year, PAN, stored password, browser
        ' name, form type and task before calling its upload routine.
        Dim objclsLogin As New ElvaTec.clsLogin
        objclsLogin.intAssesseeNo = intAssesseeNo
        objclsLogin.strAY = strAY
        objclsLogin.strPAN = txtPAN.Text
        objclsLogin.strPWD = strefilingPwd
        objclsLogin.strWebBrowser = "Chrome"
        objclsLogin.strITR = "ITR-6"
        objclsLogin.strTask = "Upload"
        objclsLogin.DIT_Upload_Return()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs)
    End Sub

    Private Sub MaximiseSpread(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        ' Triples the control's height and raises it above overlapping controls. MinimisedSprad
        ' divides by three, so a maximise followed by a minimise restores the height, as in 100 to
        ' 300 and back to 100.
        sprActiveCintrol.Height = CInt(Val(sprActiveCintrol.Height) * 3)
        sprActiveCintrol.BringToFront()
    End Sub
    Private Sub MinimisedSprad(ByVal sprActiveCintrol As System.Windows.Forms.Control)
        ' CInt rounds the quotient, so minimising first and then maximising may not restore the
        ' height: 100 becomes 33 and then 99.
        sprActiveCintrol.Height = CInt(Val(sprActiveCintrol.Height) / 3)
    End Sub

End Class
