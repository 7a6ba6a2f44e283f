' Keeps the tax return form's totals in step with what the user types, and handles its navigation,
' loading and saving. Each grid Change handler zeroes its target text boxes and re-sums the grid's
' non-empty rows. TextChanged handlers chain the text-box arithmetic, so a change in a salary or
' house-property input flows through to the income boxes that depend on it. MouseDown handlers
' record the clicked grid in the shared activeSpread field, and Enter/Leave handlers enlarge and
' shrink some grids. Amounts are read through Val, so blank or non-numeric text counts as zero.
Imports GalreRen
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Net.Mail

Partial Public Class frmITR1_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each grid's MouseDown handler here writes the same shared activeSpread field, so it always
    ''' holds whichever grid was clicked last.
    ''' </summary>
    Private Sub spr80GC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GC.MouseDown
        activeSpread = spr80GC
    End Sub


    ''' <summary>
    ''' The four totals are rebuilt from scratch on every change. Zeroing them first stops the loop
    ''' from adding onto the previous totals. Columns 6, 7, 8 and 9 feed the cash, other-mode, total
    ''' and eligible boxes. With no filled rows the loop does not run and all four boxes stay 0.
    ''' </summary>
    Private Sub spr80GD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change

        Dim lngCntr As Integer
        'Total Donation
        txtAmtDonationD.Text = 0
        txtELgAmtDonationD.Text = 0
        txtCashDonationd.Text = 0
        txtOthDonationD.Text = 0

        For lngCntr = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            ' Each text box acts as the running accumulator: it is read back through Val and the
            ' cell is added. For example, two rows holding 500 and 1500 in column 6 leave 2000 in
            ' the cash box.
            txtCashDonationd.Text = Val(txtCashDonationd.Text) + spr80GD_Sheet1.Cells(lngCntr, 6).Value
            txtOthDonationD.Text = Val(txtOthDonationD.Text) + spr80GD_Sheet1.Cells(lngCntr, 7).Value
            txtAmtDonationD.Text = Val(txtAmtDonationD.Text) + spr80GD_Sheet1.Cells(lngCntr, 8).Value
            txtELgAmtDonationD.Text = Val(txtELgAmtDonationD.Text) + spr80GD_Sheet1.Cells(lngCntr, 9).Value
        Next lngCntr
    End Sub


    Private Sub spr80GD_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GD.EditChange
        ' Keeps column 8 of the edited row equal to columns 6 plus 7, so the Change handler totals
        ' a consistent row. For example, 300 cash plus 700 other mode gives 1000.
        spr80GD_Sheet1.Cells(e.Row, 8).Value = Val(spr80GD_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GD_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    Private Sub spr80GD_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GD.MouseDown
        activeSpread = spr80GD
    End Sub

    Private Sub sprSchBA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSchBA.MouseDown
        activeSpread = sprSchBA
    End Sub

    Private Sub sprTDS16A_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTDS16A.CellClick

    End Sub

    Private Sub sprDeduction_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprDeduction.MouseDown
        activeSpread = sprDeduction
    End Sub

    Private Sub sprTxPayment_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTxPayment.CellClick

    End Sub

    Private Sub sprTxPayment_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTxPayment.MouseDown
        activeSpread = sprTxPayment
    End Sub

    Private Sub Label92_Click(sender As System.Object, e As System.EventArgs) Handles Label92.Click
        System.Diagnostics.Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/DownloadUtil/ITR_Validation_Rules/ITR-1/ITR_1_Rules_AY_2019-20_V1.4.pdf")

    End Sub

    Private Sub btnPrev_Click(sender As System.Object, e As System.EventArgs) Handles btnPrev.Click
        ' The bounds check stops the index from going below the first tab; on the first tab the
        ' button does nothing.
        If ITRTab.SelectedIndex > 0 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex - 1)
        End If
    End Sub

    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        ' The upper bound is TabCount - 1, so on the last tab the button does nothing.
        If ITRTab.SelectedIndex < ITRTab.TabCount - 1 Then
            ITRTab.SelectTab(ITRTab.SelectedIndex + 1)
        End If
    End Sub

    Private Sub PicDSC_Click(sender As Object, e As System.EventArgs) Handles PicDSC.Click
        ' Uses the form's default instance, so repeated clicks show and raise the same window
        ' rather than opening new ones.
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub

    Private Sub lblDITLogin_Click(sender As Object, e As System.EventArgs) Handles lblDITLogin.Click
        ' Fills the browser form's labels with date of birth, return number 1, the stored
        ' password, the PAN as user id, and the joined name. Trim removes only outer spaces, so an
        ' empty middle name still leaves two spaces inside the name.
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    Private Sub lblChrome_Click(sender As System.Object, e As System.EventArgs)
        ' The upload runs on a BackgroundWorker so the form's thread is not held while it works.
        ' The completion handler is empty, so nothing happens on the form when the work ends.
        Dim bw As New System.ComponentModel.BackgroundWorker
        AddHandler bw.DoWork, New System.ComponentModel.DoWorkEventHandler(AddressOf bwDitLogin_DoWork)
        AddHandler bw.RunWorkerCompleted, New System.ComponentModel.RunWorkerCompletedEventHandler(AddressOf bwDitLogin_RunWorkerCompleted)
        bw.RunWorkerAsync()
    End Sub
    Private Sub bwDitLogin_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Runs on the worker thread: it loads the login object with the assessee, assessment year,
        ' PAN, password, return file, browser, form and task, then starts the upload.
        Dim clsLogin As New ElvaTec.clsLogin
        clsLogin.intAssesseeNo = intAssesseeNo
        clsLogin.strAY = strAY
        clsLogin.strPAN = txtPAN.Text
        clsLogin.strPWD = strefilingPwd
        clsLogin.strXMLFile = strITRFile
        clsLogin.strWebBrowser = "Chrome"
        clsLogin.strITR = "ITR-1"
        clsLogin.strTask = "Upload"
        clsLogin.DIT_Upload_Return()

    End Sub

    Private Sub bwDitLogin_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub

    Private Sub sprExemptIncome_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExemptIncome.Advance
        ' AdvanceNext is true when the user moves forward past the last cell, so one row is
        ' appended and entry can continue.
        If e.AdvanceNext = True Then
            sprExemptIncome_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprExemptIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprExemptIncome.MouseDown
        activeSpread = sprExemptIncome
    End Sub

    Private Sub txtSal_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSal.TextChanged, txtSalLieu.TextChanged, txtSalPer.TextChanged, txtSalAllow.TextChanged

        ' Bound to all four salary inputs. For example, net salary = 500000 + 20000 (perquisites)
        ' + 0 (in lieu) - 30000 (allowances) = 490000. Writing txtSalNet raises the next handler,
        ' so the income box updates in the same chain.
        txtSalNet.Text = Val(txtSal.Text) + Val(txtSalPer.Text) + Val(txtSalLieu.Text) - Val(txtSalAllow.Text)
    End Sub

    Private Sub txtSalNet_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSalNet.TextChanged, txtSal16iaDed.TextChanged, txtSal16iiiDed.TextChanged, txtSal16iiDed.TextChanged
        ' For example, 490000 minus deductions of 50000, 0 and 2500 gives 437500.
        txtSalIncome.Text = Val(txtSalNet.Text) - Val(txtSal16iaDed.Text) - Val(txtSal16iiDed.Text) - Val(txtSal16iiiDed.Text)
    End Sub

    Private Sub txtHPRent_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHPRent.TextChanged, txtHPMuncipal.TextChanged
        ' Writing the annual value raises txtHPAnnu_TextChanged, which recomputes the 30% amount
        ' and the house income.
        txtHPAnnu.Text = Val(txtHPRent.Text) - Val(txtHPMuncipal.Text)
    End Sub

    Private Sub txtHPAnnu_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHPAnnu.TextChanged, txtHpInterest.TextChanged, txtHPUnrealiseRent.TextChanged, txtHP30.TextChanged
        ' Math.Round on a Double rounds halves to even. For example, an annual value of 12345
        ' gives 3703.5, which becomes 3704.
        txtHP30.Text = Math.Round(Val(txtHPAnnu.Text) * 0.3)
        ' For example, annual value 100000, minus 30000, minus interest 20000, plus unrealised
        ' rent 0, gives 50000.
        txtHouseIncome.Text = Val(txtHPAnnu.Text) - Val(txtHP30.Text) - Val(txtHpInterest.Text) + Val(txtHPUnrealiseRent.Text)
    End Sub

    Private Sub sprTCS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        ' AddRows at NonEmptyRowCount inserts the new row directly after the last filled row. The
        ' other grids instead grow RowCount at the end.
        If e.AdvanceNext = True Then sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprTCS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        Dim LngCntr As Short
        ' Column 5 holds each row's amount. The total is then copied into the paid box.
        txtTotalTCS.Text = 0
        For LngCntr = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(LngCntr, 5).Value)
        Next
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub

    Private Sub sprTCS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub

    Private Sub txtTotalTCS_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalTCS.TextChanged
        ' Keeps the paid box equal to the total even when the total is set outside the grid's
        ' Change handler.
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub


    Private Sub PicNonEReturnAckno_Click(sender As System.Object, e As System.EventArgs) Handles PicNonEReturnAckno.Click
        Call PopulateWordAcknowledgement()
    End Sub


    Private Sub sprTDS26QC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QC.Change
        Dim LngCntr As Short
        txtTDS26QC.Text = 0
        For LngCntr = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            txtTDS26QC.Text = Val(txtTDS26QC.Text) + Val(sprTDS26QC_Sheet1.Cells(LngCntr, 5).Value)
        Next
        ' TDS paid = salary TDS + other claimed TDS + this grid's column 5 total. For example,
        ' 10000 + 2000 + 500 = 12500. This sum is recomputed only when this grid changes.
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub

    Private Sub sprTDS26QC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QC.MouseDown
        activeSpread = sprTDS26QC
    End Sub

    Private Sub sprTDS26QC_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QC.Advance
        If e.AdvanceNext = True Then sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1)
    End Sub

    Private Sub sprExemptIncome_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExemptIncome.Change
        Dim LngCntr As Short
        txtExemptOth.Text = 0
        For LngCntr = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            ' Sums column 2 of every filled row. An empty grid leaves 0 in the box.
            txtExemptOth.Text = Val(txtExemptOth.Text) + Val(sprExemptIncome_Sheet1.Cells(LngCntr, 2).Value)
        Next
    End Sub

    Private Sub txt80DHealth_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt80DHealth.TextChanged, txt80DMedical.TextChanged, txt80DPreventive.TextChanged

        ' All three 80D inputs go through the same routine, so the deduction totals never depend
        ' on which box changed.
        CallDeduction()
    End Sub
    ''' <summary>
    ''' Builds two parallel totals: grid column 1 into txtDeduction and column 2 into
    ''' txtTotalDeduction. The three 80D inputs are then added to the first and the capped 80D total
    ''' to the second. For example, rows (150000, 150000) and (10000, 10000) with 25000 in the
    ''' health box give 185000 and 160000 plus the 80D total.
    ''' </summary>
    Private Sub CallDeduction()

        txtDeduction.Text = 0
        txtTotalDeduction.Text = 0
        For lngCntr As Integer = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeduction.Text = Val(txtDeduction.Text) + Val(sprDeduction_Sheet1.Cells(lngCntr, 1).Value)
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(lngCntr, 2).Value)
        Next
        txtDeduction.Text = Val(txtDeduction.Text) + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(txtTotal80DDeduction.Text)
    End Sub

    Private Sub txtTotal80DDeduction_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotal80DDeduction.TextChanged
        ' Caps the 80D total at 100000. Setting the text re-enters this handler, but the value is
        ' no longer above the limit, so the recursion stops after one step. For example, 120000 is
        ' replaced by 100000.
        If Val(txtTotal80DDeduction.Text) > 100000 Then
            txtTotal80DDeduction.Text = 100000
        End If
        CallDeduction()
    End Sub

    Private Sub cboReturnType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        On Error GoTo Err_Handler
        ' blnFormLoad suppresses the loading and prompting while the form is being populated.
        If blnFormLoad = True Then
            Exit Sub
        End If
        streReturnFile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "D"

        If cboReturnType.Text = "Revised" Then
            ' Dir returns an empty string when no file matches, so a non-empty result means a
            ' saved return of this type exists and is imported.
            If Dir(streReturnFileRevised, FileAttribute.Normal) <> "" Then
                Call ImportITRReturn(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Violet
            Else
                ' Without a saved file, answering No clears the form. Yes keeps the data already
                ' shown and marks it as original.
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet
                End If
            End If
            ' Revised and defective returns also fix the return code. All three non-original types
            ' copy in the acknowledgement number and date.
            cboReturnCode.Text = "17-Revised u/s 139(5)"
            txtAcknowNo.Text = strAckNo
            txtRetDate.Text = strAckDate

        ElseIf cboReturnType.Text = "Rectification" Then
            txtLastName.Focus()
            If Dir(streReturnFileIntimation, FileAttribute.Normal) <> "" Then
                Call ImportITRReturn(streReturnFileIntimation)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Blue
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet
                End If
            End If
            txtAcknowNo.Text = strAckNo
            txtRetDate.Text = strAckDate
        ElseIf cboReturnType.Text = "Defective Return u/s139(9)" Then
            If Dir(streReturnFileDefective, FileAttribute.Normal) <> "" Then
                Call ImportITRReturn(streReturnFileDefective)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                If MsgBox("Do You want to retain the Original Data", MsgBoxStyle.YesNo, "GalreRen IT") = MsgBoxResult.No Then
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
            ' For any other return type text, an existing base file is imported. Otherwise nothing
            ' is cleared and no prompt is shown.
            If Dir(streReturnFile, FileAttribute.Normal) <> "" Then
                Call ImportITRReturn(streReturnFile)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Filled from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If

        End If
Exit_Handler:
        Exit Sub
Err_Handler:
        Dim strProcName As String
        strProcName = ""
        strProcName = "frmITR1 - cboFormType()"
        ' Logs under a fixed procedure name, then reports. Resume Exit_Handler clears the error
        ' state and leaves the routine.
        Call LogError(strProcName)
        Call ReportErrors()
        Resume Exit_Handler
    End Sub

    Private Sub btnSaveToComputation_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveToComputation.Click
        ' When blnImportITR is true, the save happens without a confirmation prompt and without a
        ' success message. Otherwise the user must confirm replacing the computation data first.
        If blnImportITR = True Then
            ' blnIsMySql chooses which of the two saver classes runs. Both are called with the
            ' same argument "1".
            If blnIsMySql = False Then
                Dim clsSaveData As New clsSaveData
                clsSaveData.SaveToDataBase("1")
                clsSaveData = Nothing
            Else
                Dim clsSaveMysqlData As New clsSaveMysqlData
                clsSaveMysqlData.SaveToDataBase("1")
                clsSaveMysqlData = Nothing
            End If
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If blnIsMySql = False Then
                    Dim clsSaveData As New clsSaveData
                    clsSaveData.SaveToDataBase("1")
                    clsSaveData = Nothing
                Else
                    Dim clsSaveMysqlData As New clsSaveMysqlData
                    clsSaveMysqlData.SaveToDataBase("1")
                    clsSaveMysqlData = Nothing
                End If
                MsgBox("Data Saved Successfully..")
            End If
        End If
    End Sub

    Private Sub sprSalAllowance_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSalAllowance.Change
        Dim LngCntr As Short
        ' Writing txtSalAllow raises txtSal_TextChanged, so net salary and salary income are
        ' recomputed from the new allowance total.
        txtSalAllow.Text = 0
        For LngCntr = 0 To sprSalAllowance_Sheet1.NonEmptyRowCount - 1
            txtSalAllow.Text = Val(txtSalAllow.Text) + Val(sprSalAllowance_Sheet1.Cells(LngCntr, 2).Value)
        Next
    End Sub

    Private Sub spr80GGA_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles spr80GGA.Advance
        If e.AdvanceNext = True Then
            spr80GGA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub spr80GGA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GGA.Change
        Dim LngCntr As Short
        ' Same pattern as the 80G grid, but over columns 7 to 10 for cash, other mode, total and
        ' eligible.
        txt80GGACash.Text = 0
        txt80GGADonation.Text = 0
        txt80GGAEligibleDon.Text = 0
        txt80GGAOthMode.Text = 0

        For LngCntr = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
            txt80GGACash.Text = Val(txt80GGACash.Text) + Val(spr80GGA_Sheet1.Cells(LngCntr, 7).Value)
            txt80GGAOthMode.Text = Val(txt80GGAOthMode.Text) + Val(spr80GGA_Sheet1.Cells(LngCntr, 8).Value)
            txt80GGADonation.Text = Val(txt80GGADonation.Text) + Val(spr80GGA_Sheet1.Cells(LngCntr, 9).Value)
            txt80GGAEligibleDon.Text = Val(txt80GGAEligibleDon.Text) + Val(spr80GGA_Sheet1.Cells(LngCntr, 10).Value)
        Next
    End Sub

    Private Sub sprSalAllowance_Enter(sender As System.Object, e As System.EventArgs) Handles sprSalAllowance.Enter
        ' The grid is enlarged while it has focus and shrunk again by the Leave handler. The
        ' sales-allowance, other-sources and exempt-income grids each use this pair.
        Call MaximiseSpread(sprSalAllowance)
    End Sub

    Private Sub sprSalAllowance_Leave(sender As System.Object, e As System.EventArgs) Handles sprSalAllowance.Leave
        Call MinimisedSprad(sprSalAllowance)
    End Sub

    Private Sub sprSalAllowance_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprSalAllowance.MouseDown
        activeSpread = sprSalAllowance
    End Sub

    Private Sub sprOS_Enter(sender As System.Object, e As System.EventArgs) Handles sprOS.Enter
        Call MaximiseSpread(sprOS)
    End Sub

    Private Sub sprOS_Leave(sender As System.Object, e As System.EventArgs) Handles sprOS.Leave
        Call MinimisedSprad(sprOS)
    End Sub

    Private Sub sprOS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprOS.MouseDown
        activeSpread = sprOS
    End Sub

    Private Sub sprExemptIncome_Enter(sender As System.Object, e As System.EventArgs) Handles sprExemptIncome.Enter
        Call MaximiseSpread(sprExemptIncome)
    End Sub

    Private Sub sprExemptIncome_Leave(sender As System.Object, e As System.EventArgs) Handles sprExemptIncome.Leave
        Call MinimisedSprad(sprExemptIncome)
    End Sub

    Private Sub sprOS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS.Change
        Dim LngCntr As Short
        Dim dblOtherIncome As Double
        txtOtherIncome.Text = 0
        For LngCntr = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            ' A local Double accumulates the sum instead of the text box.
            dblOtherIncome += Val(sprOS_Sheet1.Cells(LngCntr, 2).Value)
        Next
        ' For example, rows of 40000 and 10000 with a deduction of 15000 give 35000.
        txtOtherIncome.Text = dblOtherIncome - Val(txtDed57iia.Text)
    End Sub

    Private Sub sprOS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS.Advance
        If e.AdvanceNext = True Then
            sprOS_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprSalAllowance_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSalAllowance.Advance
        If e.AdvanceNext = True Then sprSalAllowance_Sheet1.RowCount += 1
    End Sub

    Private Sub spr80GGA_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles spr80GGA.EditChange
        ' Keeps column 9 equal to columns 7 plus 8, so the Change handler's column 9 total matches
        ' the cash and other-mode totals.
        spr80GGA_Sheet1.Cells(e.Row, 9).Value = Val(spr80GGA_Sheet1.Cells(e.Row, 7).Value) + Val(spr80GGA_Sheet1.Cells(e.Row, 8).Value)
    End Sub

    Private Sub spr80GGA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles spr80GGA.MouseDown
        activeSpread = spr80GGA
    End Sub

    ''' <summary>
    ''' Repeats the other-income calculation so that changing the deduction alone also updates the
    ''' result.
    ''' </summary>
    Private Sub txtDed57iia_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDed57iia.TextChanged
        Dim LngCntr As Short
        Dim dblOtherIncome As Double

        For LngCntr = 0 To sprOS_Sheet1.NonEmptyRowCount - 1
            dblOtherIncome += Val(sprOS_Sheet1.Cells(LngCntr, 2).Value)
        Next
        txtOtherIncome.Text = dblOtherIncome - Val(txtDed57iia.Text)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start with an address opens it in the system's default handler.
        System.Diagnostics.Process.Start("https://www.incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/Instructions_ITR_1_AY_2019-20.pdf")
    End Sub

End Class
