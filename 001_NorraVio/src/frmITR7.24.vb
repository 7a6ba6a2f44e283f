' Keeps the form's derived boxes and grid cells in step with what the user types. TextChanged and
' grid Change handlers recompute sums with Val and write them into other boxes, so writing a box
' that has its own handler here (txtOtherSourceIncome, txtSchECTotal2, txtPreYrAggrIncome) can
' pass the change on to that handler's targets. Enter/Leave handlers double a grid's height while
' it has focus and halve it on exit. WordPrint copies a template to a per-PAN .docx, opens it in
' Word through the shared ITRDoc field, runs the PopulateWord* steps on it, then saves and shows
' it. btnSaveToComputation_Click hands the data to either the MySQL or the other saver class.
Imports System.IO
Imports FarPoint.Win.Spread
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    Private Sub txtAccumulatedAmount_TextChanged(sender As Object, e As EventArgs)
        ' Val reads the leading number of each box, so a blank or non-numeric box counts as 0, and
        ' all seven boxes are re-added whichever one changed: 100, blank and 50 give "150".
        txtTotalDeductions.Text = CStr(Val(txtAppliedAmount.Text) + Val(txtAmtReligiousPurpose.Text) + Val(txtRepaymentOfLoan.Text) + Val(txtDeemedAmount.Text _
            ) + Val(txtAccumulatedAmount.Text) + Val(txtAddAmountReferedtoAccumulatedAmount.Text) + Val(txtAmtAppliedAsPer11C.Text))
    End Sub

    Private Sub txtChargeableIncome11_1B_TextChanged(sender As Object, e As EventArgs)
        ' All six addition boxes are re-summed on every change, with blanks counting as 0.
        txtTotalAdditions.Text = CStr(Val(txtChargeableIncome11_1B.Text) + Val(txtChargeableIncome11_3.Text) + Val(txtAnonymousDonation.Text) + Val(txtOther.Text _
            ) + Val(txtChargeableIncome12_2.Text) + Val(txtIncChargeableUs11_1.Text))
    End Sub

    Private Sub txtChargeableIncome11_4_TextChanged(sender As Object, e As EventArgs)
        ' Total is voluntary contribution plus previous-year aggregate minus deductions plus
        ' additions plus txtChargeableIncome11_4. For example, 1000 + 5000 − 2000 + 300 + 0 gives
        ' 4300, but with deductions of 7000 it comes to −700.
        txt7Total.Text = CStr(Val(txtVolContribution.Text) + Val(txtPreYrAggrIncome.Text) - Val(txtTotalDeductions.Text) + Val(txtTotalAdditions.Text) + Val(txtChargeableIncome11_4.Text))
        ' A negative total is shown as 0, so −700 becomes "0".
        If Val(txt7Total.Text) < 0 Then
            txt7Total.Text = 0
        End If
    End Sub

    Private Sub txtSurcharge25_TextChanged(sender As Object, e As EventArgs)
        txtTotSurcharge.Text = CStr(Val(txtSurcharge.Text) + Val(txtSurcharge25.Text))
    End Sub

    Private Sub txtSchAITotal_TextChanged(sender As Object, e As EventArgs)
        ' CStr(Val(...)) normalises the text: "12abc" becomes "12" and a blank becomes "0".
        txtPreYrAggrIncome.Text = CStr(Val(txtSchAITotal.Text))
    End Sub

    Private Sub sprSchER_Change(sender As Object, e As ChangeEventArgs)
        ' Fixed, zero-based cells of the grid are read: row 25 columns 1 and 2, and row 15 column
        ' 1.
        txtAppliedAmount.Text = CStr(Val(sprSchER_Sheet1.Cells(25, 1).Value))
        ' This uses the same formula as txtSchECTotal2_TextChanged, so the box stays current
        ' whichever side changes.
        txtUtilisedDeemedAmt.Text = CStr(Val(sprSchER_Sheet1.Cells(25, 2).Value) + Val(txtSchECTotal2.Text))
        txtIncChargeableUs11_1.Text = CStr(Val(sprSchER_Sheet1.Cells(15, 1).Value))
    End Sub

    Private Sub sprMATC_Change1(sender As Object, e As ChangeEventArgs)
        ' Both values come from row 11 of the grid, in columns 5 and 6.
        txtAmtTaxCredUs115JAA.Text = CStr(Val(sprMATC_Sheet1.Cells(11, 5).Value))
        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = CStr(Val(sprMATC_Sheet1.Cells(11, 6).Value))
    End Sub

    Private Sub sprExmpIncomeUS1021_Advance(sender As Object, e As AdvanceEventArgs)
        ' Only a forward advance adds a row, so moving on past the end of the sheet keeps a fresh
        ' empty row available for entry.
        If e.AdvanceNext = True Then
            sprExmpIncomeUS1021_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprExmptIncomeUS1023C_Advance(sender As Object, e As AdvanceEventArgs)
        If e.AdvanceNext = True Then
            sprExmptIncomeUS1023C_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub txtTotalIncome_TextChanged(sender As Object, e As EventArgs)
        ' The value from RoundNumberToNearest10 is rounded to a whole number and written back into
        ' this same box, which raises this handler again. The second pass writes the same text, so
        ' no further TextChanged follows.
        txtTotalIncome.Text = Math.Round(RoundNumberToNearest10(Val(txtTotalIncome.Text)))
        ' The aggregate is kept only when it is strictly above 500000. For example, 600000 −
        ' 100000 + 50000 = 550000 is shown, while 400000 − 0 + 50000 = 450000, or exactly 500000,
        ' shows "0".
        If Val(txtTotalIncome.Text) - Val(txtSpecialRateIncome.Text) + Val(txtNetAgriculturalIncome.Text) > 500000 Then
            txtAggregateIncome.Text = CStr(Val(txtTotalIncome.Text) - Val(txtSpecialRateIncome.Text) + Val(txtNetAgriculturalIncome.Text))
        Else
            txtAggregateIncome.Text = CStr(0)
        End If

    End Sub

    Private Sub txtSchECTotal_TextChanged(sender As Object, e As EventArgs)
        txtAmtReligiousPurpose.Text = CStr(Val(txtSchECTotal.Text))
    End Sub

    Private Sub sprBankForeign_MouseDown(sender As Object, e As MouseEventArgs)
        ' The form-level activeSpread field records the grid the user last pressed the mouse on.
        activeSpread = sprBankForeign
    End Sub

    Private Sub sprExmpIncomeUS1021_Change(sender As Object, e As ChangeEventArgs)
        ' The box is cleared so the running sum starts from Val("") = 0, and each pass adds column
        ' 1 of the next row. Cells of 100, blank and 250 give "350". On an empty sheet the loop
        ' does not run and the box stays blank.
        txtExmpIncomeUS1021.Text = ""
        For intRow As Int16 = 0 To sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1
            txtExmpIncomeUS1021.Text = CStr(Val(txtExmpIncomeUS1021.Text) + Val(sprExmpIncomeUS1021_Sheet1.Cells(intRow, 1).Value))
        Next
    End Sub

    Private Sub sprExmptIncomeUS1023C_Change(sender As Object, e As ChangeEventArgs)
        txtExmptIncomeUS1023C.Text = ""
        For intRow As Int16 = 0 To sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1
            txtExmptIncomeUS1023C.Text = CStr(Val(txtExmptIncomeUS1023C.Text) + Val(sprExmptIncomeUS1023C_Sheet1.Cells(intRow, 1).Value))
        Next
    End Sub

    Private Sub txtIncChargeAtMaxMarginalRate_TextChanged(sender As Object, e As EventArgs)
        ' The value is copied into row 0, column 3 of the grid.
        sprSCHAMT_Sheet1.Cells(0, 3).Value = Val(txtIncChargeAtMaxMarginalRate.Text)
    End Sub

    Private Sub txtOtherSourceIncome_TextChanged(sender As Object, e As EventArgs)
        ' A negative amount goes into the set-off grid (row 8, column 1) as 0, while
        ' txtIncomFromOtherSources still gets the signed value: −500 gives 0 in the cell and
        ' "-500" in the box.
        If Val(txtOtherSourceIncome.Text) >= 0 Then
            sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(txtOtherSourceIncome.Text)
        Else
            sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = 0
        End If
        txtIncomFromOtherSources.Text = CStr(Val(txtOtherSourceIncome.Text))
    End Sub

    Private Sub txtSchECConsi2_TextChanged(sender As Object, e As EventArgs)
        ' The result can go negative, for example 1000 − 1500 gives "-500".
        txtSchECTotal2.Text = CStr(Val(txtCapTotal2.Text) - Val(txtSchECConsi2.Text))
    End Sub

    Private Sub MaximiseSpread(ByVal sprActiveCintrol As System.Windows.Forms.Control) 'Enhanced Spread Height
        ' The height is doubled and the grid is raised above its neighbours so the enlarged area
        ' is not hidden.
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) * 2
        sprActiveCintrol.BringToFront()
    End Sub

    Private Sub MinimisedSprad(ByVal sprActiveCintrol As System.Windows.Forms.Control) 'Decreased Spread Height
        ' Halving undoes the doubling exactly (2h / 2 = h), so a matched Enter and Leave restores
        ' the original height. The z-order set by BringToFront stays as it is.
        sprActiveCintrol.Height = Val(sprActiveCintrol.Height) / 2
    End Sub

    ''' <summary>
    ''' Each grid's Enter and Leave handlers below pair MaximiseSpread with MinimisedSprad on the
    ''' same control. The sprSchITR2FAb pair acts on sprITR2SchFAB.
    ''' </summary>
    Private Sub sprAuditSec_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprAuditSec)
    End Sub

    Private Sub sprAuditSec_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprAuditSec)
    End Sub

    Private Sub sprAmtAccumulatedDetail_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprAmtAccumulatedDetail)
    End Sub

    Private Sub sprAmtAccumulatedDetail_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprAmtAccumulatedDetail)
    End Sub

    Private Sub sprSchKPartB_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchKPartB)
    End Sub

    Private Sub sprSchKPartB_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchKPartB)
    End Sub

    Private Sub sprSchKPartC_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchKPartC)
    End Sub

    Private Sub sprSchKPartC_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchKPartC)
    End Sub

    Private Sub sprSchLAuthorName_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchLAuthorName)
    End Sub

    Private Sub sprSchLAuthorName_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchLAuthorName)
    End Sub

    Private Sub sprSchLNamePY_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchLNamePY)
    End Sub

    Private Sub sprSchLNamePY_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchLNamePY)
    End Sub

    Private Sub sprSchLContribution_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchLContribution)
    End Sub

    Private Sub sprSchLContribution_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchLContribution)
    End Sub

    Private Sub sprSchLRelativesName_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchLRelativesName)
    End Sub

    Private Sub sprSchLRelativesName_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchLRelativesName)
    End Sub

    Private Sub sprSchAI_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchAI)
    End Sub

    Private Sub sprSchAI_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchAI)
    End Sub

    Private Sub sprSchEC_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchEC)
    End Sub

    Private Sub sprSchEC_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchEC)
    End Sub

    Private Sub sprTDS16A_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprTDS16A)
    End Sub

    Private Sub sprTDS16A_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprTDS16A)
    End Sub

    Private Sub sprTDS26QB_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprTDS26QB)
    End Sub

    Private Sub sprTDS26QB_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprTDS26QB)
    End Sub

    Private Sub sprTCS_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprTCS)
    End Sub

    Private Sub sprTCS_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprTCS)
    End Sub

    Private Sub sprSchITR2FAA_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FAA_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprSchITR2FAA)
    End Sub

    Private Sub sprSchITR2FAb_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprITR2SchFAB)
    End Sub

    Private Sub sprSchITR2FAb_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprITR2SchFAB)
    End Sub

    Private Sub sprSchITR2FAC_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprITR2SchFAC)
    End Sub

    Private Sub sprSchITR2FAC_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprITR2SchFAC)
    End Sub

    Private Sub sprSchITR2FAD_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprITR2SchFAD)
    End Sub

    Private Sub sprSchITR2FAD_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprITR2SchFAD)
    End Sub

    Private Sub sprSchITR2FAE_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprITR2SchFAE)
    End Sub

    Private Sub sprSchITR2FAE_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprITR2SchFAE)
    End Sub

    Private Sub sprSchITR2FAF_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprITR2SchFAF)
    End Sub

    Private Sub sprSchITR2FAF_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprITR2SchFAF)
    End Sub

    Private Sub sprSchITR2FAG_Enter(sender As Object, e As EventArgs)
        Call MaximiseSpread(sprITR2SchFAG)
    End Sub

    Private Sub sprSchITR2FAG_Leave(sender As Object, e As EventArgs)
        Call MinimisedSprad(sprITR2SchFAG)
    End Sub

    Private Sub txtSchECTotal2_TextChanged(sender As Object, e As EventArgs)
        ' The formula matches the one in sprSchER_Change, so a grid edit and a txtSchECTotal2 edit
        ' give the same result.
        txtUtilisedDeemedAmt.Text = CStr(Val(sprSchER_Sheet1.Cells(25, 2).Value) + Val(txtSchECTotal2.Text))
    End Sub

    Private Sub WordPrint()
        ' After any runtime error the handler logs and reports it, then Resume Next continues with
        ' the next statement, so the remaining populate steps still run. The exception is a
        ' file-in-use message, where the method exits.
        On Error GoTo PicPreview_Click_Error
        ' The PAN is needed because it names the output file.
        If txtPAN.Text = "" Then
            MsgBox("Enter PAN of the Assessee after that click here.")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim wordfile As Object
        Dim destfile As Object
        ' The template path has no extension. An existing output file is deleted first because
        ' File.Copy without overwrite fails if the destination exists.
        wordfile = Application.StartupPath & "\Report\ITR7-18"
        destfile = Application.StartupPath & "\ITRWord\" & txtPAN.Text & ".docx"
        If File.Exists(destfile) Then
            File.Delete(destfile)
        End If
        File.Copy(wordfile, destfile)
        ' A new Word instance opens the copy. ITRDoc is a form-level field that the PopulateWord*
        ' methods share.
        Dim WordApplication As New Microsoft.Office.Interop.Word.ApplicationClass
        ITRDoc = WordApplication.Documents.Open(destfile)
        ITRDoc.Activate()

        ' Find settings stay on the Selection object, so later searches through it go forward and
        ' wrap past the end of the document.
        With WordApplication.ActiveWindow.Selection.Find
            .ClearFormatting()
            .Replacement.ClearFormatting()
            .Forward = True
            .Wrap = Microsoft.Office.Interop.Word.WdFindWrap.wdFindContinue
        End With

        ' Every populate step must run after ITRDoc is opened and before the Save below.
        PopulateWordPI()

        PopulateWordTI()

        PopulateWordBankSchedule()

        PopulateWordTDS()

        PopulateWordI()

        PopulateWordJ()

        PopulateWordK()

        PopulateWordAI_ER_EC_ET_LA()

        PopulateWordSchHP()

        PopulateWordCG()

        PopulateWordOS()

        PopulateWordOA()

        PopulateWordSI()


        PopulateWordVC()

        PopulateWordBP()

        PopulateWordCYLA()

        PopulateWordAMT()

        PopulateWordMAT()

        PopulateWordFSI()

        PopulateWordTR()

        PopulateWordFA()

        PopulateWordPTI()

        ' The document is saved before it is shown. The view then jumps to the first page with the
        ' document map open, and Word is brought forward.
        ITRDoc.Save()
        With ITRDoc.ActiveWindow.Selection
            .GoTo(What:=Word.WdGoToItem.wdGoToPage, Which:=Word.WdGoToDirection.wdGoToFirst)
        End With
        WordApplication.Visible = True
        ITRDoc.ActiveWindow.DocumentMap = True
        WordApplication.Activate()
PicPreview_Click_Resume:
        Me.Cursor = Cursors.Default
        Exit Sub
PicPreview_Click_Error:
        ClsError.LogError("frmITR7 - PicPreview_Click")
        ClsError.ReportErrors()
        ' A destination file locked by another process ends the run instead of resuming.
        If Err.Description.Contains("because it is being used by another process.") = True Then
            Exit Sub
        End If
        Resume Next
    End Sub

    ''' <summary>
    ''' Builds a Roman numeral, with bytCase 1 giving uppercase and anything else lowercase. Zero
    ''' returns "0" and negatives get a leading "-". The loop takes the units, tens and hundreds
    ''' digits with i = 1, 3, 5, using the letter triples IVX, XLC and CDM. Each digit's letters are
    ''' prepended to the result, and PadLeft(count + Len, ch) prepends count copies of ch. For 1994:
    ''' 4 gives "IV", 9 tens gives "XCIV", 9 hundreds gives "CMXCIV", and the leftover 1 gives
    ''' "MCMXCIV".
    ''' </summary>
    Private Function FormatRoman(ByVal n As Integer, ByVal bytCase As Byte) As String
        Dim i As Integer
        Dim lngAbsVal As Integer
        Dim lngTemp As Integer
        Dim lngDigit As Integer
        Dim strRoman As String
        Dim strCypher As String

        If n = 0 Then
            FormatRoman = "0"
            Exit Function
        ElseIf bytCase = 1 Then
            strCypher = "IVXLCDM"
        Else
            strCypher = "ivxlcdm"
        End If

        lngAbsVal = Math.Abs(n)
        strRoman = ""
        For i = 1 To 5 Step 2
            lngTemp = lngAbsVal Mod 10
            lngAbsVal = lngAbsVal \ 10
            Select Case lngTemp
                Case 0 To 3
                    strRoman = strRoman.PadLeft(lngTemp + Len(strRoman), Mid$(strCypher, i, 1))
                Case 4
                    strRoman = Mid$(strCypher, i, 2) & strRoman
                Case 5 To 8
                    strRoman = Mid$(strCypher, i + 1, 1) _
                             & strRoman.PadLeft(lngTemp - 5 + Len(strRoman), Mid$(strCypher, i, 1))
                Case 9
                    strRoman = Mid$(strCypher, i, 1) _
                             & Mid$(strCypher, i + 2, 1) _
                             & strRoman
            End Select
        Next

        ' The thousands left after three digits become that many "M" characters, in uppercase
        ' whatever bytCase is.
        strRoman = strRoman.PadLeft(lngAbsVal + Len(strRoman), "M")
        If n < 0 Then strRoman = "-" & strRoman
        FormatRoman = strRoman
    End Function

    Private Sub sprBusinessActivity_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' A picked entry containing "|" is split by bars: piece 2 goes to column 0 and piece 1 to
        ' column 1, and piece 0 is dropped. For example, "a | b | c" gives "c" and "b". The text
        ' needs at least two bars.
        Dim cellActive As String = sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text
        If cellActive.Contains("|") Then
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Trim(Split(cellActive, "|", -1)(2))
            sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Trim(Split(cellActive, "|", -1)(1))
        End If
    End Sub


    Private Sub sprSchET_Change(sender As Object, e As ChangeEventArgs)
        ' The value comes from row 13, column 2 of the grid.
        txtIncChrgbleUS13B.Text = CStr(Val(sprSchET_Sheet1.Cells(13, 2).Value))
    End Sub

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs)
        ' On error the handler logs it, and Resume Next goes on to the cursor reset.
        On Error GoTo NonEReturnAckno_Click
        Me.Cursor = Cursors.WaitCursor
        PopulateWordAcknowledgement16()
NonEReturnAckno_Resume:
        Me.Cursor = Cursors.Default
        Exit Sub
NonEReturnAckno_Click:
        ClsError.LogError("frmITR7 - PicNonEReturnAckno_Click")
        ClsError.ReportErrors()
        Resume Next
    End Sub


    Private Sub txtBalanceRaceHorseIncome_TextChanged(sender As Object, e As EventArgs)
        ' The result feeds txtOtherSourceIncome, whose own handler updates the set-off grid.
        txtOtherSourceIncome.Text = CStr(Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text))
    End Sub

    Private Sub txtOSbnksaving_TextChanged(sender As Object, e As EventArgs)
        ' The four interest boxes are summed, with blanks counting as 0.
        txtInterestIncome.Text = CStr(Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text))
    End Sub

    Private Sub sprBusinessActivity_MouseDown(sender As Object, e As MouseEventArgs)
        activeSpread = sprBusinessActivity
    End Sub

    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs)
        ' Imported data is saved without asking and with no message. Otherwise the user must
        ' confirm with Yes before the save. blnIsMySql picks the saver class, and both are passed
        ' "7".
        If blnImportITR = True Then
            If blnIsMySql = False Then
                Dim clsSaveData As New clsSaveData

                clsSaveData.SaveToDataBase("7")
                clsSaveData = Nothing
            Else
                Dim clsSaveData As New clsSaveMysqlData

                clsSaveData.SaveToDataBase("7")
                clsSaveData = Nothing
            End If
        Else
            If (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                If blnIsMySql = False Then
                    Dim clsSaveData As New clsSaveData

                    clsSaveData.SaveToDataBase("7")
                    clsSaveData = Nothing
                Else
                    Dim clsSaveData As New clsSaveMysqlData

                    clsSaveData.SaveToDataBase("7")
                    clsSaveData = Nothing
                End If
                MsgBox("Data Saved Successfully..")
            End If
        End If
    End Sub

    Private Sub txtDonationChargable_TextChanged(sender As Object, e As EventArgs)
        ' The value is normalised through Val, so a blank gives "0".
        txtAnonymousDonations.Text = CStr(Val(txtDonationChargable.Text))
    End Sub

End Class
