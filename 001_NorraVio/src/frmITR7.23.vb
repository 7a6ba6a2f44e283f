' Handlers for an ITR-7 return entry form. Choosing a return type rebuilds the saved-file paths,
' reloads a matching XML file or offers to clear the form, and fills the return code and
' acknowledgement fields. Most other handlers form a recalculation chain: each computed figure is
' written to a text box whose own TextChanged handler below computes the next one, so gross income
' flows into chargeable income, gross total income and total income. Grid Advance handlers add
' rows as the user moves on, and grid Change handlers re-sum columns into summary boxes. Val
' parses every field, so blank or non-numeric text counts as zero.
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports System.Math

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    Private Sub cboReturnType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        ' The four paths differ only by a suffix after the assessee number and year string. For
        ' example, assessee 12 with year string Y gives "ITR-7 12 Y", and the revised copy is
        ' "ITR-7 12 YR". The paths are rebuilt before the load guard, so they stay current even
        ' while the form is loading.
        streReturnFile = DBPath & "\ITR\" & "ITR-7 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\" & "ITR-7 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\" & "ITR-7 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\" & "ITR-7 " & intAssesseeNo & " " & strAY & "D"
        ' While the form loads, the paths are set but no file is imported and no prompt is shown.
        If blnLoadFormITR Then Exit Sub
        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when no file matches. A non-empty result therefore means
            ' a saved revised return exists, and it replaces the current field values.
            If Dir(streReturnFileRevised) <> "" Then
                ImportFromXML(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                ' Answering No wipes the fields. Answering Yes keeps the original return's values
                ' as the starting point for the revision.
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Revised returns use code 17 and carry the original filing's acknowledgement number
            ' and date into the receipt fields.
            cboReturnCode.Text = "17"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Rectification" Then
            ' This branch leaves cboReturnCode unchanged, unlike the revised and defective
            ' branches.
            txtAssesseeName.Focus()
            If Dir(streReturnFileIntimation) <> "" Then
                ImportFromXML(streReturnFileIntimation)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective) <> "" Then
                ImportFromXML(streReturnFileDefective)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    ClearForm()
                Else
                    lblFillFrom.Text = "Fill from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            ' Defective returns use code 18 and, like revised ones, reuse the original
            ' acknowledgement number and date.
            cboReturnCode.Text = "18"
            txtReceiptNo.Text = strAckNo
            mskRetDate.Text = strAckDate
        Else
            ' Any other type reloads the unsuffixed file if one exists. Otherwise it keeps
            ' whatever the form already holds, with no prompt and no clearing.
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

    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs)
        ' The bounds checks keep navigation from stepping past the first or last tab.
        If ITRTab.SelectedIndex > 0 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs)
        If ITRTab.SelectedIndex < ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If
    End Sub

    Private Sub Label613_Click(sender As System.Object, e As System.EventArgs)
        ' Opens the validation-rules PDF through the shell's default handler for the address.
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-7/ITR7_Rules_AY2018-19_V1.0.pdf")
    End Sub

    Private Sub lblDSCUseManual_Click(sender As System.Object, e As System.EventArgs)

        Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf")

    End Sub

    Private Sub PicDSC_Click(sender As System.Object, e As System.EventArgs)

        ' Shows the default instance of frmITR80C and brings it to the front.
        frmITR80C.Show()
        frmITR80C.BringToFront()

    End Sub

    Private Sub sprPTI_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            ' New rows are inserted right after the last non-empty row rather than appended at the
            ' sheet's end.
            sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprPTI_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        Dim i As Short
        ' Both totals are reset to 0 before re-summing, so repeated Change events never double
        ' count. Column 4 holds income and column 5 holds TDS. Rows of 100/10 and 50/5 give 150
        ' and 15.
        txtSchPTIIncome.Text = 0
        txtSchPTITDS.Text = 0
        For i = 0 To sprPTI_Sheet1.NonEmptyRowCount - 1
            txtSchPTIIncome.Text = Val(txtSchPTIIncome.Text) + Val(sprPTI_Sheet1.Cells(i, 4).Value)
            txtSchPTITDS.Text = Val(txtSchPTITDS.Text) + Val(sprPTI_Sheet1.Cells(i, 5).Value)
        Next i
    End Sub

    Private Sub sprPTI_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Records this grid as the one the user last clicked.
        activeSpread = sprPTI
    End Sub

    Private Sub lblDITLogin_Click(sender As System.Object, e As System.EventArgs)

        ' Copies the login details into the browser form's labels before showing it.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 3 '3 for ITR-7
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = txtAssesseeName.Text
        ' The audited flag is set to 1 only when audit is Yes; otherwise the label keeps its
        ' previous value.
        If cboAuditYesNo.Text = "Yes" Then frmWebBrowser.lblAudited.Text = 1
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()

    End Sub

    Private Sub lblChrome_Click(sender As System.Object, e As System.EventArgs)
        ' Each click starts a new BackgroundWorker, so the upload runs off the UI thread.
        Dim bwChromeLogin As New System.ComponentModel.BackgroundWorker
        AddHandler bwChromeLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwChromeLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwChromeLogin.RunWorkerAsync()
    End Sub

    Private Sub bwDitLogin_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' Fills a login object with assessee, year, PAN, password, browser, form and task values,
        ' then runs the upload on the worker thread.
        Dim obj As New ElvaTec.clsLogin
        obj.intAssesseeNo = intAssesseeNo
        obj.strAY = strAY
        obj.strPAN = txtPAN.Text
        obj.strPWD = strefilingPwd
        obj.strWebBrowser = "Chrome"
        obj.strITR = "ITR-7"
        obj.strTask = "Upload"
        obj.DIT_Upload_Return()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub

    Private Sub txtHPIncome_TextChanged(sender As System.Object, e As System.EventArgs)
        ' For example, 1000 house property + 2000 business + 0 capital gains + 500 other sources
        ' gives a gross income of 3500.
        txtGrossIncome.Text = Val(txtHPIncome.Text) + Val(txtProfitGains.Text) + _
        Val(txtTotalCapGain.Text) + Val(txtIncomFromOtherSources.Text)
    End Sub

    Private Sub txtGrossIncome_TextChanged(sender As System.Object, e As System.EventArgs)
        ' Adds txt7Total, the section 113 income and gross income, then subtracts the three
        ' exemptions and the section 13 amount.
        txtIncChargbleTotal.Text = Val(txt7Total.Text) + Val(txtIncChagbleUS113.Text) + Val(txtGrossIncome.Text) - Val(txtExmpIncomeUS1021.Text) - Val(txtExmptIncomeUS1023C.Text) - Val(txtExmptIncomeUnderAnyClause.Text) - Val(txtIncChrgbleUS13.Text)

        ' The result is floored at zero. For example, 5000 - 1000 - 2000 - 500 - 2500 = -1000,
        ' which is shown as 0.
        If Val(txtIncChargbleTotal.Text) < 0 Then
            txtIncChargbleTotal.Text = 0
        End If

    End Sub

    Private Sub txtIncChargbleTotal_TextChanged(sender As System.Object, e As System.EventArgs)
        ' Gross total income is the chargeable total less the current-year loss. It is not
        ' floored, so it can be negative.
        txtGrossTotalIncome.Text = Val(txtIncChargbleTotal.Text) - Val(txtCurrentYearLoss.Text)
    End Sub

    Private Sub txtDeductionChaVIA_TextChanged(sender As System.Object, e As System.EventArgs)
        ' Subtracts both the 10AA and Chapter VI-A deductions. This handler fires on changes to
        ' the VI-A box.
        txtTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeductionCha10AA.Text) - Val(txtDeductionChaVIA.Text)
    End Sub

    Private Sub txtIncChrgbleUS13A_TextChanged(sender As System.Object, e As System.EventArgs)
        ' The 13A and 13B sum feeds the section 13 amount that is subtracted from chargeable
        ' income.
        txtIncChrgbleUS13.Text = Val(txtIncChrgbleUS13A.Text) + Val(txtIncChrgbleUS13B.Text)
    End Sub

    Private Sub sprOtherAudit_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            ' Unlike sprPTI, these grids grow by appending a row at the sheet's end.
            sprOtherAudit_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprMember_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprMember_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchAI_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprSchAI_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchAI_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        Dim i As Short
        ' Re-sums column 1 of every non-empty row into the Others box, starting from 0.
        txtSchAIOthers.Text = 0
        For i = 0 To sprSchAI_Sheet1.NonEmptyRowCount - 1
            txtSchAIOthers.Text = Val(txtSchAIOthers.Text) + Val(sprSchAI_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    Private Sub txtSchAIOthers_TextChanged(sender As System.Object, e As System.EventArgs)
        ' The Schedule AI total adds the seven fixed heads and the grid-derived Others figure.
        txtSchAITotal.Text = Val(txtSchAIMainObject.Text) + Val(txtSchAIIncidental.Text) + Val(txtSchAIRent.Text) + Val(txtSchAICommission.Text) + Val(txtSchAIDivident.Text) + Val(txtSchAIInterest.Text) + Val(txtSchAIAgri.Text) + Val(txtSchAIOthers.Text)
    End Sub

    Private Sub sprSchEC_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        If e.AdvanceNext Then
            sprSchEC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSchEC_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        Dim i As Short
        ' The column 1 sum lands in txtSchECDesc, whose handler then recomputes txtSchECTotal.
        txtSchECDesc.Text = 0
        For i = 0 To sprSchEC_Sheet1.NonEmptyRowCount - 1
            txtSchECDesc.Text = Val(txtSchECDesc.Text) + Val(sprSchEC_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    Private Sub txtSchECCapitalWork_TextChanged(sender As System.Object, e As System.EventArgs)
        txtCapTotal.Text = Val(txtSchECCapitalWork.Text) + Val(txtSchECCapAsset.Text)
    End Sub

    Private Sub txtSchECCapitalWork2_TextChanged(sender As System.Object, e As System.EventArgs)
        txtCapTotal2.Text = Val(txtSchECCapitalWork2.Text) + Val(txtSchECCapAsset2.Text)
    End Sub

    Private Sub txtNetTrasferCapAsst_TextChanged(sender As System.Object, e As System.EventArgs)
        ' The figure is net transfer less exempt, floored at zero; for example, 300 - 500 becomes
        ' 0.
        txtSchECConsi.Text = Val(txtNetTrasferCapAsst.Text) - Val(txtSchECExempt.Text)
        If Val(txtSchECConsi.Text) < 0 Then
            txtSchECConsi.Text = 0
        End If
    End Sub

    Private Sub txtNetTrasferCapAsst2_TextChanged(sender As System.Object, e As System.EventArgs)
        txtSchECConsi2.Text = Val(txtNetTrasferCapAsst2.Text) - Val(txtSchECExempt2.Text)
        If Val(txtSchECConsi2.Text) < 0 Then
            txtSchECConsi2.Text = 0
        End If
    End Sub

    Private Sub txtSchECDesc_TextChanged(sender As System.Object, e As System.EventArgs)
        ' For example, a capital total of 1000, consideration of 200 and a grid sum of 50 give
        ' 850.
        txtSchECTotal.Text = Val(txtCapTotal.Text) - Val(txtSchECConsi.Text) + Val(txtSchECDesc.Text)
    End Sub

    Private Sub txtSchECDesc2_TextChanged(sender As System.Object, e As System.EventArgs)
        ' The second column's total is only the capital total less consideration.
        txtSchECTotal2.Text = Val(txtCapTotal2.Text) - Val(txtSchECConsi2.Text)
    End Sub

    Private Sub sprOSOther_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        Dim i As Integer
        Dim strType As String
        ' The three totals are cleared to empty text, which Val reads as zero, so accumulation
        ' starts from nothing.
        txtOtherGrossIncome.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOS115BBF.Text = ""
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            strType = sprOSOther_Sheet1.Cells(i, 0).Text
            ' A row's type in column 0 chooses its bucket. Section 115BBDA dividends go to
            ' txtOS115BBF, "Others" rows count only toward gross, and any other type goes to the
            ' XII-A box.
            Select Case strType
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBF.Text = Val(txtOS115BBF.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
            End Select
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next
        ' Adds the lottery winnings in row 0 and the row 7 subtotal of the other-sources grid.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    Private Sub sprOtherGross_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs)

        ' Row 7 is recomputed as the sum of rows 1 to 6 before it is used. For example, 10, 20 and
        ' four blanks give 30.
        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + _
        Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + _
        Val(sprOtherGross_Sheet1.Cells(5, 1).Value) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
        ' Gross is rebuilt from the sprOSOther rows plus row 7. Row 0 is copied to the lotteries
        ' box and row 7 to txtOS115BBE.
        txtOtherGrossIncome.Text = 0
        Dim i As Short
        For i = 1 To sprOSOther_Sheet1.NonEmptyRowCount 'Nonempty Row start with 1 not with 0
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next

        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)

        txtWinningFromLotteries.Text = Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    Private Sub sprOtherGross_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Repeats the Change logic on EditChange, so totals update while a cell is still being
        ' edited, not only after the edit commits.
        sprOtherGross_Sheet1.Cells(7, 1).Value = Val(sprOtherGross_Sheet1.Cells(1, 1).Value) + Val(sprOtherGross_Sheet1.Cells(2, 1).Value) + _
        Val(sprOtherGross_Sheet1.Cells(3, 1).Value) + Val(sprOtherGross_Sheet1.Cells(4, 1).Value) + _
        Val(sprOtherGross_Sheet1.Cells(5, 1).Value) + Val(sprOtherGross_Sheet1.Cells(6, 1).Value)
        txtOtherGrossIncome.Text = 0
        Dim i As Short
        For i = 1 To sprOSOther_Sheet1.NonEmptyRowCount 'Nonempty Row start with 1 not with 0
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next

        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)

        txtWinningFromLotteries.Text = Val(sprOtherGross_Sheet1.Cells(0, 1).Value)
        txtOS115BBE.Text = Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    Private Sub txtGrantsReceivedFormGovt_TextChanged(sender As System.Object, e As System.EventArgs)
        ' The corpus total is the sum of the two grant boxes, other donations and specific grants.
        txtOthCurpusTotal.Text = Val(txtGrantsReceivedFormGovt.Text) + Val(txtGrantsReceivedFromCompanie.Text) + Val(txtOtherDonation.Text) + Val(txtSpecificGrants.Text)

    End Sub

    Private Sub sprSchER_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Each button click toggles the detail group box between shown and hidden.
        If grbER.Visible = True Then
            grbER.Visible = False
            Exit Sub
        End If
        grbER.Visible = True
    End Sub

    Private Sub sprERDetail_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs)
        Dim i As Short
        Dim sum1 As Double
        Dim sum2 As Double
        ' Columns 1 and 2 of the detail rows are summed into row 19 of the schedule grid. The
        ' local sums start at 0 on every call.
        For i = 0 To sprERDetail_Sheet1.NonEmptyRowCount - 1
            sum1 = sum1 + Val(sprERDetail_Sheet1.Cells(i, 1).Value)
            sum2 = sum2 + Val(sprERDetail_Sheet1.Cells(i, 2).Value)
        Next
        sprSchER_Sheet1.Cells(19, 1).Value = sum1
        sprSchER_Sheet1.Cells(19, 2).Value = sum2
    End Sub

    Private Sub sprERDetail_EditChange(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        Dim i As Short
        Dim sum1 As Double
        Dim sum2 As Double
        ' Same summation as Change, so row 19 tracks values while a cell is still being edited.
        For i = 0 To sprERDetail_Sheet1.NonEmptyRowCount - 1
            sum1 = sum1 + Val(sprERDetail_Sheet1.Cells(i, 1).Value)
            sum2 = sum2 + Val(sprERDetail_Sheet1.Cells(i, 2).Value)
        Next
        sprSchER_Sheet1.Cells(19, 1).Value = sum1
        sprSchER_Sheet1.Cells(19, 2).Value = sum2
    End Sub

    Private Sub sprERDetail_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs)
        ' Appends a detail row when the user advances past the last one.
        If e.AdvanceNext Then
            sprERDetail_Sheet1.RowCount += 1
        End If
    End Sub

End Class
