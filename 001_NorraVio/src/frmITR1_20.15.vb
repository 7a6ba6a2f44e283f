' Keeps the ITR-1 return form's totals in step with its grids and text boxes, and handles
' navigation, login and saving. Change events on each grid re-add a column down the filled rows
' into a total box. TextChanged events on those boxes then chain into further totals, such as
' salary to net salary to income from salary. MouseDown handlers record the last grid clicked in
' the shared activeSpread field. Choosing a return type reloads a saved file for that type if one
' exists. If none exists, the user chooses whether to keep the current data or clear the form.
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports System.ComponentModel


Partial Public Class frmITR1_20
    Inherits System.Windows.Forms.Form

    Private Sub spr80GC_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GC.EditChange
        ' Recomputes the row's column 8 as the sum of columns 6 and 7 while the cell is being
        ' edited, so the row total follows each keystroke; Val turns a blank or non-numeric cell
        ' into 0.
        spr80GC_Sheet1.Cells(e.Row, 8).Value = Val(spr80GC_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GC_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GC_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GC.MouseDown
        ' Records this grid in the shared activeSpread field, so any code on the form that reads
        ' activeSpread acts on the grid the user last pressed the mouse on.
        activeSpread = spr80GC
    End Sub

    Private Sub spr80GD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change

        ' All four totals are reset to 0 before the loop, because each pass adds to the current
        ' box value; without the reset a second Change would double-count.
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0
        ' Walks rows 0 to NonEmptyRowCount - 1 and adds cash (col 6), other mode (col 7), total
        ' (col 8) and eligible amount (col 9) into their boxes.
        For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(i, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(i, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(i, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(i, 9).Value
        Next
    End Sub

    Private Sub spr80GD_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GD.EditChange
        spr80GD_Sheet1.Cells(e.Row, 8).Value = Val(spr80GD_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GD_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GD_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprSchBA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprTDS16A_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTDS16A.CellClick

    End Sub

    Private Sub sprDeduction_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprTxPayment_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTxPayment.CellClick

    End Sub

    Private Sub sprTxPayment_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTxPayment.MouseDown
        activeSpread = sprTxPayment
    End Sub

    Private Sub Label92_Click(sender As Object, e As EventArgs) Handles Label92.Click
        ' Opens the linked document in the system's default handler for web addresses.
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-1/ITR_1_Rules_AY_2019-20_V1.4.pdf")

    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Stays on the first tab instead of passing a negative index.
        If ITRTab.SelectedIndex > 0 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Stays on the last tab; TabCount - 1 is the highest valid index.
        If ITRTab.SelectedIndex < ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If
    End Sub
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        frmITR80C.Show()
        frmITR80C.BringToFront()



    End Sub

    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        ' Copies date of birth, password, PAN (as user ID) and full name into the browser form's
        ' labels before showing it; the ITR label is set to 1 for this form.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        ' Trim drops the outer spaces left when a name part is blank; a blank middle name still
        ' leaves two spaces in the middle.
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()


    End Sub

    Private Sub lblChrome_Click(sender As Object, e As EventArgs)
        ' A new BackgroundWorker per click runs the upload in DoWork off the UI thread; the
        ' completion handler does nothing.
        Dim bwDitLogin As New BackgroundWorker
        AddHandler bwDitLogin.DoWork, AddressOf bwDitLogin_DoWork
        AddHandler bwDitLogin.RunWorkerCompleted, AddressOf bwDitLogin_RunWorkerCompleted
        bwDitLogin.RunWorkerAsync()

    End Sub

    Private Sub bwDitLogin_DoWork(sender As Object, e As DoWorkEventArgs)
        ' Fills the login object with assessee number, assessment year, PAN, password and return
        ' file path, asks for Chrome and the Upload task, then calls DIT_Upload_Return.
        Dim objLogin As New ElvaTec.clsLogin
        objLogin.intAssesseeNo = intAssesseeNo
        objLogin.strAY = strAY
        objLogin.strPAN = txtPAN.Text
        objLogin.strPWD = strefilingPwd
        objLogin.strXMLFile = strITRFile
        objLogin.strWebBrowser = "Chrome"
        objLogin.strITR = "ITR-1"
        objLogin.strTask = "Upload"
        objLogin.DIT_Upload_Return()
    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)

    End Sub

    Private Sub sprExemptIncome_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExemptIncome.Advance
        ' AdvanceNext is true when the user moves forward past the last cell, so a new row is
        ' appended and entry can continue down the grid.
        If e.AdvanceNext Then
            sprExemptIncome_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub sprExemptIncome_MouseDown(sender As Object, e As MouseEventArgs) Handles sprExemptIncome.MouseDown
        activeSpread = sprExemptIncome
    End Sub

    Private Sub txtSal_TextChanged(sender As Object, e As EventArgs) Handles txtSal.TextChanged, txtSalPer.TextChanged, txtSalAllow.TextChanged, txtSalLieu.TextChanged

        ' Net salary = salary + perquisites + profits in lieu of salary − exempt allowances. For
        ' example 500000 + 20000 + 10000 − 30000 = 500000. Writing txtSalNet raises
        ' txtSalNet_TextChanged, which carries the change on to income from salary.
        txtSalNet.Text = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) - Val(txtSalAllow.Text)
    End Sub

    Private Sub txtSalNet_TextChanged(sender As Object, e As EventArgs) Handles txtSalNet.TextChanged, txtSal16iaDed.TextChanged, txtSal16iiDed.TextChanged, txtSal16iiiDed.TextChanged
        ' Income from salary = net salary minus the three deductions, so any one of these four
        ' boxes changing refreshes the result.
        txtSalIncome.Text = Val(txtSalNet.Text) - Val(txtSal16iaDed.Text) - Val(txtSal16iiDed.Text) - Val(txtSal16iiiDed.Text)

    End Sub

    Private Sub txtHPRent_TextChanged(sender As Object, e As EventArgs) Handles txtHPRent.TextChanged, txtHPMuncipal.TextChanged
        ' Annual value = rent − municipal tax; setting txtHPAnnu raises txtHPAnnu_TextChanged,
        ' which recomputes house income.
        txtHPAnnu.Text = Val(txtHPRent.Text) - Val(txtHPMuncipal.Text)
    End Sub

    Private Sub txtHPAnnu_TextChanged(sender As Object, e As EventArgs) Handles txtHPAnnu.TextChanged, txtHpInterest.TextChanged, txtHP30.TextChanged, txtHPUnrealiseRent.TextChanged
        ' The 30% standard deduction is rounded to a whole number: annual value 120000 gives
        ' 36000. Writing txtHP30 re-enters this handler, which settles because the second pass
        ' writes the same text and TextBox raises TextChanged only when the text changes.
        txtHP30.Text = Math.Round(Val(txtHPAnnu.Text) * 0.3)
        ' House income = annual value − 30% deduction − interest + unrealised rent: 120000 − 36000
        ' − 50000 + 0 = 34000.
        txtHouseIncome.Text = Val(txtHPAnnu.Text) - Val(txtHP30.Text) - Val(txtHpInterest.Text) + Val(txtHPUnrealiseRent.Text)
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then
            ' Inserts the new row just after the last non-empty row rather than growing RowCount.
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprTCS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change

        ' Reset before summing column 5 of each filled row; setting txtTotalTCS also fires
        ' txtTotalTCS_TextChanged, which copies the running total into txtTCSPaid.
        txtTotalTCS.Text = 0
        Dim mlngRow As Short

        For mlngRow = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(mlngRow, 5).Value)
        Next
        ' Writes the final total to TCS paid once more, so it holds the finished sum after the
        ' loop.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub sprTCS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub


    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        ' Keeps TCS paid equal to the TCS total whenever that total is edited or recomputed.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        AcknowledgementPreview()

    End Sub

    Private Sub sprTDS26QC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QC.Change


        txtTDS26QC.Text = 0
        Dim k As Short
        For k = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            txtTDS26QC.Text = Val(txtTDS26QC.Text) + Val(sprTDS26QC_Sheet1.Cells(k, 6).Value)
        Next
        ' TDS paid = TDS from salary + other TDS claimed + the column-6 total of this grid, so
        ' editing this grid refreshes the overall TDS paid.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)


    End Sub

    Private Sub sprTDS26QC_MouseDown(sender As Object, e As MouseEventArgs) Handles sprTDS26QC.MouseDown
        activeSpread = sprTDS26QC
    End Sub

    Private Sub sprTDS26QC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QC.Advance
        If e.AdvanceNext Then
            sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub

    Private Sub sprExemptIncome_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExemptIncome.Change
        ' Total of column 2 of each filled exempt-income row; reset first so repeated Change
        ' events do not accumulate.
        txtExemptOth.Text = 0
        Dim k As Short

        For k = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            txtExemptOth.Text = Val(txtExemptOth.Text) + Val(sprExemptIncome_Sheet1.Cells(k, 2).Value)
        Next

    End Sub

    ''' <summary>
    ''' Sums column 1 into txtDeduction and column 2 into txtTotalDeduction over the filled
    ''' deduction rows, resetting both first.
    ''' </summary>
    Private Sub CallDeduction()
        txtDeduction.Text = 0
        txtTotalDeduction.Text = 0
        For i = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeduction.Text = Val(txtDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 1).Value)
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(i, 2).Value)
        Next
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)
        On Error GoTo ErrHandler

        ' Skips all loading while the form is still being set up, so setting the combo during load
        ' does not import files or prompt.
        If blnFormLoad = True Then Exit Sub

        streReturnFile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "D"

        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when the file is absent, so a non-empty result means a
            ' saved copy exists for this return type.
            If Dir(streReturnFileRevised) <> "" Then
                ImportITRReturn(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Violet
            Else
                ' With no saved revised file, answering No clears the form; Yes keeps whatever is
                ' on screen and marks it as original data.
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet
                End If
            End If
            ' Return code, acknowledgement number and date are set after either branch, so they
            ' apply whether data was imported, kept or cleared.
            cboReturnCode.Text = "17-Revised u/s 139(5)"
            txtAcknowNo.Text = strAckNo
            txtRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Rectification" Then
            txtLastName.Focus()
            If Dir(streReturnFileIntimation) <> "" Then
                ImportITRReturn(streReturnFileIntimation)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet
                End If
            End If
            txtAcknowNo.Text = strAckNo
            txtRetDate.Text = strAckDate

        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective) <> "" Then
                ImportITRReturn(streReturnFileDefective)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Blue
                End If
            End If
            cboReturnCode.Text = "18-Defective u/s 139(9)"
            txtAcknowNo.Text = strAckNo
            txtRetDate.Text = strAckDate
        Else
            ' Any other return type loads the saved original return if one exists; otherwise the
            ' form keeps the data already filled from computation.
            If Dir(streReturnFile) <> "" Then
                ImportITRReturn(streReturnFile)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Filled from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If
        End If

ExitHandler:
        Exit Sub
ErrHandler:
        ' Any runtime error in the method jumps here, is logged and reported, then the method
        ' exits through ExitHandler.
        ClsError.LogError("frmITR1 - cboFormType()")
        ClsError.ReportErrors()
        Resume ExitHandler
    End Sub

    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        ' When the data came from an imported ITR, it is saved without asking and without a
        ' success message; otherwise the user must confirm replacing computation incomes and tax
        ' details first.
        If blnImportITR = True Then
            Dim clsSaveData As clsSaveData = New clsSaveData()
            clsSaveData.SaveToDataBase("1")
            clsSaveData = Nothing
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                Dim clsSaveData As clsSaveData = New clsSaveData()
                clsSaveData.SaveToDataBase("1")
                clsSaveData = Nothing
                MsgBox("Data Saved Successfully..")
            End If
        End If

    End Sub

    Private Sub sprSalAllowance_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalAllowance.Change


        ' Rebuilds the exempt allowance total from column 2; writing txtSalAllow fires
        ' txtSal_TextChanged, so net salary and income from salary refresh too.
        txtSalAllow.Text = 0
        Dim k As Short
        For k = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            txtSalAllow.Text = Val(txtSalAllow.Text) + Val(sprSalAllowance_Sheet1.Cells(k, 2).Value)
        Next

    End Sub

    Private Sub spr80GGA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        If e.AdvanceNext Then
            spr80GGA_Sheet1.RowCount += 1
        End If

    End Sub

    Private Sub spr80GGA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        ' Four totals are reset, then each filled row adds cash (col 7), other mode (col 8),
        ' donation (col 9) and eligible amount (col 10).
        txt80GGACash.Text = 0
        txt80GGADonation.Text = 0
        txt80GGAEligibleDon.Text = 0
        txt80GGAOthMode.Text = 0

        Dim k As Short

        For k = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80GGA_Sheet1.Cells(k, 7).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80GGA_Sheet1.Cells(k, 8).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80GGA_Sheet1.Cells(k, 9).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80GGA_Sheet1.Cells(k, 10).Value)
        Next
    End Sub

    Private Sub sprSalAllowance_Enter(sender As Object, e As EventArgs) Handles sprSalAllowance.Enter
        ' Entering the grid expands it through MaximiseSpread; the Leave handler shrinks it back
        ' through MinimisedSprad.
        MaximiseSpread(sprSalAllowance)
    End Sub

    Private Sub sprSalAllowance_Leave(sender As Object, e As EventArgs) Handles sprSalAllowance.Leave
        MinimisedSprad(sprSalAllowance)
    End Sub

    Private Sub sprSalAllowance_MouseDown(sender As Object, e As MouseEventArgs) Handles sprSalAllowance.MouseDown
        activeSpread = sprSalAllowance
    End Sub

    Private Sub sprOS_Enter(sender As Object, e As EventArgs) Handles sprOS.Enter
        MaximiseSpread(sprOS)
    End Sub

    Private Sub sprOS_Leave(sender As Object, e As EventArgs) Handles sprOS.Leave
        MinimisedSprad(sprOS)
    End Sub

    Private Sub sprOS_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOS.MouseDown
        activeSpread = sprOS
    End Sub

    Private Sub sprExemptIncome_Enter(sender As Object, e As EventArgs) Handles sprExemptIncome.Enter
        MaximiseSpread(sprExemptIncome)
    End Sub

    Private Sub sprExemptIncome_Leave(sender As Object, e As EventArgs) Handles sprExemptIncome.Leave
        MinimisedSprad(sprExemptIncome)
    End Sub

    Private Sub sprOS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS.Change

        ' Other income = sum of column 2 over filled rows minus the 57(iia) deduction; a local
        ' Double accumulates instead of reparsing the text box on each row.
        txtOtherIncome.Text = 0
        Dim TotOSAmount As Double = 0
        Dim k As Short

        For k = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            TotOSAmount = TotOSAmount + Val(sprOS_Sheet1.Cells(k, 2).Value)
        Next
        txtOtherIncome.Text = TotOSAmount - Val(txtDed57iia.Text)

    End Sub

    Private Sub sprOS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS.Advance
        If e.AdvanceNext Then
            sprOS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSalAllowance_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalAllowance.Advance
        If e.AdvanceNext Then
            sprSalAllowance_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GGA_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.EditChange
        ' Keeps column 9 equal to cash (col 7) plus other mode (col 8) for the edited row.
        spr80GGA_Sheet1.Cells(e.Row, 9).Value = Val(spr80GGA_Sheet1.Cells(e.Row, 7).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 8).Value)
    End Sub

    Private Sub spr80GGA_MouseDown(sender As Object, e As MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA
    End Sub

    Private Sub txtDed57iia_TextChanged(sender As Object, e As EventArgs) Handles txtDed57iia.TextChanged

        ' Same calculation as sprOS_Change, so changing the deduction alone also refreshes other
        ' income.
        Dim TotOSAmount As Double = 0
        Dim k As Short

        For k = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            TotOSAmount = TotOSAmount + Val(sprOS_Sheet1.Cells(k, 2).Value)
        Next
        txtOtherIncome.Text = TotOSAmount - Val(txtDed57iia.Text)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/Instructions_ITR_1_AY_2019-20.pdf")

    End Sub

    Private Sub txtHealthInsPremSlfFam_TextChanged(sender As Object, e As EventArgs) Handles txtHealthInsPremSlfFam.TextChanged, txtPrevHlthChckUpSlfFam.TextChanged
        ' Caps preventive health check-up at 5000. Writing the capped value re-enters this handler
        ' once, and that pass finds the value within the cap.
        If Val(txtPrevHlthChckUpSlfFam.Text) >= 5001 Then
            txtPrevHlthChckUpSlfFam.Text = 5000
        End If
        txtSelfAndFamily.Text = Val(txtHealthInsPremSlfFam.Text) + Val(txtPrevHlthChckUpSlfFam.Text)

        ' Caps the combined self-and-family figure at 25000. Premium 22000 and check-up 7000 give
        ' 22000 + 5000 = 27000, which is then cut to 25000.
        If Val(txtSelfAndFamily.Text) >= 25001 Then
            txtSelfAndFamily.Text = 25000
        End If
    End Sub
End Class
