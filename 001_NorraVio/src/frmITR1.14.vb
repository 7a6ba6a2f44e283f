' Event handlers for the ITR-1 return form. They open helper forms, pass the assessee's login
' details to a web-browser form or to a background upload, and keep total boxes up to date from
' their input boxes and grid sheets. They also reload a saved return when the return type changes,
' and save the form data back to the computation database. Many totals cascade: setting one text
' box's Text raises its TextChanged handler, which writes further boxes. Module-level values such
' as intAssesseeNo, strAY, strefilingPwd and activeSpread are shared with code elsewhere in the
' program.
Imports ElvaTec
Imports System.ComponentModel

Partial Public Class frmITR1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The picture and the label below both show and raise the same default instance of frmITR80C.
    ''' </summary>
    Private Sub PicDSC_Click(sender As Object, e As EventArgs) Handles PicDSC.Click
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub
    Private Sub lblDSCUseManual_Click(sender As Object, e As EventArgs) Handles lblDSCUseManual.Click
        frmITR80C.Show()
        frmITR80C.BringToFront()
    End Sub

    ''' <summary>
    ''' The login values travel to frmWebBrowser through its labels, so they must be set before
    ''' Show. Trim only strips the ends, so an empty middle name leaves two inner spaces: "A", "",
    ''' "B" gives "A  B".
    ''' </summary>
    Private Sub lblDITLogin_Click(sender As Object, e As EventArgs) Handles lblDITLogin.Click
        frmWebBrowser.lblDOB.Text = mskDOB.Text
        frmWebBrowser.lblITR.Text = 1
        frmWebBrowser.lblPWD.Text = strefilingPwd
        frmWebBrowser.lblUseID.Text = txtPAN.Text
        frmWebBrowser.lblName.Text = Trim(txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text)
        frmWebBrowser.Show()
        frmWebBrowser.BringToFront()
    End Sub

    ''' <summary>
    ''' A new BackgroundWorker is created per click, so the upload runs off the UI thread and
    ''' repeated clicks can start overlapping uploads.
    ''' </summary>
    Private Sub lblChrome_Click(sender As Object, e As EventArgs) Handles lblChrome.Click
        Dim bw As New BackgroundWorker
        AddHandler bw.DoWork, AddressOf Me.bwDitLogin_DoWork
        AddHandler bw.RunWorkerCompleted, AddressOf Me.bwDitLogin_RunWorkerCompleted
        Call bw.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Copies the PAN, password, year and assessee number into a clsLogin. It then runs
    ''' DIT_Upload_Return with Chrome as the browser and ITR-1 as the form.
    ''' </summary>
    Private Sub bwDitLogin_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim objDitUpload As New clsLogin
        objDitUpload.intAssesseeNo = intAssesseeNo
        objDitUpload.strAY = strAY
        objDitUpload.strPAN = txtPAN.Text
        objDitUpload.strPWD = strefilingPwd
        objDitUpload.strWebBrowser = "Chrome"
        objDitUpload.strITR = "ITR-1"
        objDitUpload.strTask = "Upload"
        objDitUpload.DIT_Upload_Return()
    End Sub
    ''' <summary>
    ''' Runs when the worker ends. Any exception thrown in DoWork arrives in e.Error, which this
    ''' empty handler does not read.
    ''' </summary>
    Private Sub bwDitLogin_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)

    End Sub
#Region "Schedule S1"
    ''' <summary>
    ''' When navigation advances past the last cell, one row is appended at the end of the sheet.
    ''' The TCS and TDS grids instead insert after the last non-empty row.
    ''' </summary>
    Private Sub sprExemptIncome_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprExemptIncome.Advance
        If e.AdvanceNext Then
            sprExemptIncome_Sheet1.RowCount += 1
        End If
    End Sub
    ''' <summary>
    ''' The grid is enlarged on Enter and shrunk again on Leave.
    ''' </summary>
    Private Sub sprExemptIncome_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprExemptIncome.Enter
        Call MaximiseSpread(sprExemptIncome)
    End Sub
    Private Sub sprExemptIncome_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles sprExemptIncome.Leave
        Call MinimisedSprad(sprExemptIncome)
    End Sub
    ''' <summary>
    ''' activeSpread records the grid last clicked, for code elsewhere that acts on the active grid.
    ''' </summary>
    Private Sub sprExemptIncome_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprExemptIncome.MouseDown
        activeSpread = sprExemptIncome
    End Sub
    ''' <summary>
    ''' Val reads only the leading number and gives 0 for blank text. For example, 500000 + 20000 +
    ''' 0 + 10000 - 50000 puts 480000 in txtSalIncome.
    ''' </summary>
    Private Sub txtSal_TextChanged(sender As Object, e As EventArgs) Handles txtSal.TextChanged, txtSalAllow.TextChanged, txtSalDed.TextChanged, txtSalLieu.TextChanged, txtSalPer.TextChanged
        txtSalIncome.Text = Val(txtSal.Text) + Val(txtSalAllow.Text) + Val(txtSalLieu.Text) + Val(txtSalPer.Text) - Val(txtSalDed.Text)
    End Sub
#End Region
#Region "Schedule HP"
    ''' <summary>
    ''' Writing txtHPAnnu raises txtHPAnnu_TextChanged, which recomputes the 30% allowance and the
    ''' house income.
    ''' </summary>
    Private Sub txtHPRent_TextChanged(sender As Object, e As EventArgs) Handles txtHPRent.TextChanged, txtHPMuncipal.TextChanged
        txtHPAnnu.Text = Val(txtHPRent.Text) - Val(txtHPMuncipal.Text)
    End Sub
    ''' <summary>
    ''' This handler also listens to txtHP30 and writes to it, so a manual edit of txtHP30 is
    ''' overwritten with 30% of the annual value. Re-entry stops because a second pass writes the
    ''' same text. Example: an annual value of 100000 gives 30000, and with 20000 interest the house
    ''' income is 50000.
    ''' </summary>
    Private Sub txtHPAnnu_TextChanged(sender As Object, e As EventArgs) Handles txtHPAnnu.TextChanged, txtHpInterest.TextChanged, txtHP30.TextChanged
        txtHP30.Text = Math.Round(Val(txtHPAnnu.Text) * 0.3)
        txtHouseIncome.Text = Val(txtHPAnnu.Text) - Val(txtHP30.Text) - Val(txtHpInterest.Text)
    End Sub
#End Region
#Region "Schedule TCS"
    ''' <summary>
    ''' Inserting at NonEmptyRowCount places the new row directly after the last filled row.
    ''' </summary>
    Private Sub sprTCS_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTCS.Advance
        If e.AdvanceNext Then
            sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    Private Sub sprTCS_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTCS.Change
        txtTotalTCS.Text = 0
        For iCntRow As Int16 = 0 To sprTCS_Sheet1.NonEmptyRowCount - 1
            txtTotalTCS.Text = Val(txtTotalTCS.Text) + Val(sprTCS_Sheet1.Cells(iCntRow, 5).Value)
        Next
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub
    Private Sub sprTCS_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTCS.MouseDown
        activeSpread = sprTCS
    End Sub
#End Region
#Region "Schedule Total Tax Created"
    ''' <summary>
    ''' Keeps txtTCSPaid equal to the TCS total whenever that total changes by any path.
    ''' </summary>
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub
#End Region
    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        PopulateWordAcknowledgement16()
    End Sub
#Region "Schedule TDS"
    ''' <summary>
    ''' After summing column index 5, TDS paid becomes salary TDS plus the other TDS claimed plus
    ''' this grid's total.
    ''' </summary>
    Private Sub sprTDS26QC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprTDS26QC.Change
        txtTDS26QC.Text = 0
        For iCntRow As Int16 = 0 To sprTDS26QC_Sheet1.NonEmptyRowCount - 1
            txtTDS26QC.Text = Val(txtTDS26QC.Text) + Val(sprTDS26QC_Sheet1.Cells(iCntRow, 5).Value)
        Next
        txtTDSPaid.Text = Val(txtTotTaxDeductedFrmSal.Text) + Val(txtTotAmtClaimed.Text) + Val(txtTDS26QC.Text)
    End Sub
    Private Sub sprTDS26QC_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprTDS26QC.MouseDown
        activeSpread = sprTDS26QC
    End Sub
    Private Sub sprTDS26QC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTDS26QC.Advance
        If e.AdvanceNext Then
            sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1)
        End If
    End Sub
    ''' <summary>
    ''' Exempt income sums column index 2, unlike the TCS and TDS grids, which read column 5.
    ''' </summary>
    Private Sub sprExemptIncome_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExemptIncome.Change
        txtExemptOth.Text = 0
        For iCntRow As Int16 = 0 To sprExemptIncome_Sheet1.NonEmptyRowCount - 1
            txtExemptOth.Text = Val(txtExemptOth.Text) + Val(sprExemptIncome_Sheet1.Cells(iCntRow, 2).Value)
        Next
    End Sub
#End Region
#Region "Chapter VI-A"
    ''' <summary>
    ''' Editing any of the three 80D parts recomputes both deduction totals.
    ''' </summary>
    Private Sub txt80DHealth_TextChanged(sender As Object, e As EventArgs) Handles txt80DHealth.TextChanged, txt80DMedical.TextChanged, txt80DPreventive.TextChanged
        CallDeduction()
    End Sub
    ''' <summary>
    ''' Builds two totals from the grid: column 1 into txtDeduction and column 2 into
    ''' txtTotalDeduction. It then adds the three 80D parts to the first and the 80D total to the
    ''' second. Example: grid rows 150000/150000 and 80D parts 25000+0+5000 with an 80D total of
    ''' 30000 give 180000 and 180000.
    ''' </summary>
    Private Sub CallDeduction()
        txtDeduction.Text = 0
        txtTotalDeduction.Text = 0
        For iCntRow As Integer = 0 To (sprDeduction_Sheet1.NonEmptyRowCount - 1)
            txtDeduction.Text = Val(txtDeduction.Text) + Val(sprDeduction_Sheet1.Cells(iCntRow, 1).Value)
            txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(sprDeduction_Sheet1.Cells(iCntRow, 2).Value)
        Next
        txtDeduction.Text = Val(txtDeduction.Text) + Val(txt80DHealth.Text) + Val(txt80DMedical.Text) + Val(txt80DPreventive.Text)
        txtTotalDeduction.Text = Val(txtTotalDeduction.Text) + Val(txtTotal80DDeduction.Text)
    End Sub

    ''' <summary>
    ''' Values above 60000 are capped. Writing the capped text raises this handler again, so
    ''' CallDeduction runs twice when capping. For example, 75000 becomes 60000.
    ''' </summary>
    Private Sub txtTotal80DDeduction_TextChanged(sender As Object, e As EventArgs) Handles txtTotal80DDeduction.TextChanged
        If Val(txtTotal80DDeduction.Text) > 60000 Then
            txtTotal80DDeduction.Text = 60000
        End If
        CallDeduction()
    End Sub
#End Region
    Private Sub cboReturnType_SelectedIndexChanged(sender As Object, e As EventArgs)
        On Error GoTo Herr
        If blnFormLoad = True Then Exit Sub
        streReturnFile = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY
        streReturnFileRevised = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "R"
        streReturnFileIntimation = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "I"
        streReturnFileDefective = DBPath & "\ITR\ITR-1 " & intAssesseeNo & " " & strAY & "D"
        ' For each non-original type, a saved file found by Dir is imported. Otherwise the user
        ' chooses between clearing the form and keeping the data already shown. The
        ' acknowledgement number and date are always copied from strAckNo and strAckDate.
        If cboReturnType.Text = "Revised" Then
            If Dir(streReturnFileRevised) <> "" Then
                ImportITRReturn(streReturnFileRevised)
                lblFillFrom.Text = "Fill from Saved Data"
                lblFillFrom.ForeColor = Color.Violet
            Else
                If MsgBox("Do You want to retain the Original Data", vbYesNo, "GalreRen IT") = MsgBoxResult.No Then
                    Call ClearForm()
                Else
                    lblFillFrom.Text = "Filled from Original Data"
                    lblFillFrom.ForeColor = Color.Violet
                End If
            End If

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

            ' For the original return, a missing saved file leaves the fields as they are and only
            ' relabels the source as the computation.
            If Dir(streReturnFile) <> "" Then
                ImportITRReturn(streReturnFile)
                lblFillFrom.Text = "Filled from Saved Data"
                lblFillFrom.ForeColor = Color.Red
            Else
                lblFillFrom.Text = "Filled from Computation"
                lblFillFrom.ForeColor = Color.Blue
            End If

        End If
Hexit:
        Exit Sub
' Any runtime error in the handler is logged and reported, then the handler exits through Hexit.
Herr:
        ClsError.LogError("frmITR1 - cboFormType()")
        Call ClsError.ReportErrors()
        Resume Hexit
    End Sub
    ''' <summary>
    ''' blnIsMySql picks which saver class writes to the database, and both are passed "1". When
    ''' blnImportITR is true, the save runs with no confirmation and no success message. Otherwise
    ''' the user must confirm replacing the existing computation data first.
    ''' </summary>
    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        If blnImportITR = True Then
            If blnIsMySql = False Then
                Dim ObjSave As New clsSaveData
                ObjSave.SaveToDataBase("1")
                ObjSave = Nothing
            Else
                Dim ObjSave As New clsSaveMysqlData
                ObjSave.SaveToDataBase("1")
                ObjSave = Nothing
            End If
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ",
                                "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If blnIsMySql = False Then
                    Dim ObjSave As New clsSaveData
                    ObjSave.SaveToDataBase("1")
                    ObjSave = Nothing
                Else
                    Dim ObjSave As New clsSaveMysqlData
                    ObjSave.SaveToDataBase("1")
                    ObjSave = Nothing
                End If
                MsgBox("Data Saved Successfully..")
            End If
        End If
    End Sub
End Class
