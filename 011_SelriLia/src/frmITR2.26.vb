' Fills page one of the Crystal report held in ReportToPreview from the values entered on this
' form. Each value goes through TPITRMod1.SetCrText, keyed by the name of a report object. Plain
' text boxes are copied as they are, and amount boxes are passed through Val. Each choice control
' is turned into the marker string "ü", written into whichever box object of its group matches the
' current selection. All of the writing depends on ReportToPreview being set up before
' PreviewPage1 is called.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage1()
        ' With this in place, any call that raises an error is skipped and the next line still
        ' runs. A failing object name therefore leaves that field blank rather than stopping the
        ' preview.
        On Error Resume Next
        Dim BoolReturnFiledFor1 As Boolean
        Dim strFullName As String

        ' Builds the footer name by appending the middle and last names only when they are
        ' non-empty. For example, first "F", middle "", last "L" gives "F L". Trim removes the
        ' leading space left when the first name is empty, so first "", middle "M", last "L" gives
        ' "M L".
        strFullName = txtFirstName.Text
        If txtMiddleName.Text <> vbNullString Then strFullName = strFullName & " " & txtMiddleName.Text
        If txtLastName.Text <> vbNullString Then strFullName = strFullName & " " & txtLastName.Text
        TPITRMod1.SetCrText(ReportToPreview, "txtPageFooter", Trim(strFullName) & " - A.Y. " & txtAY.Text)
        'AY added to output
        TPITRMod1.SetCrText(ReportToPreview, "txtAY", txtAY.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtFirstName", txtFirstName.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtMiddleName", txtMiddleName.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtLastName", txtLastName.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtPAN", txtPAN.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtAddress1", txtAddress1.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtAddress2", txtAddress2.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtAddress3", txtAddress3.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtAddress4", txtAddress4.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtCity", txtCity.Text)
        TPITRMod1.SetCrText(ReportToPreview, "cbostate", cboState.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtcountry", cboCountry.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtPIN", txtPIN.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtSTDCode", txtSTDCode.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtPhoneNo", txtPhoneNo.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtMobile1", txtMobileNo1.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtMobile2", txtMobileNo2.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtEmail", txtEmail1.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtEmail2", txtEmail2.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtWard", txtAssDesignation.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtAadharNo", txtAadharNo.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtPassport", txtPassport.Text)
        ' SelectedIndex 0 marks chkYes; every other index marks chkNo, including -1 when nothing
        ' is selected.
        If cboAadhar.SelectedIndex = 0 Then
            TPITRMod1.SetCrText(ReportToPreview, "chkYes", "ü")
        Else
            TPITRMod1.SetCrText(ReportToPreview, "chkNo", "ü")
        End If
        ' Text matching is exact, so any category other than the three listed marks no box.
        If cboEmployerCategory.Text = "Government" Then
            TPITRMod1.SetCrText(ReportToPreview, "chkGovt", "ü")
        ElseIf cboEmployerCategory.Text = "PSU" Then
            TPITRMod1.SetCrText(ReportToPreview, "chkPSU", "ü")
        ElseIf cboEmployerCategory.Text = "Others" Then
            TPITRMod1.SetCrText(ReportToPreview, "chkOthers", "ü")
        End If
        ' As with the Aadhar choice, index 0 marks chkIndividual and anything else, including no
        ' selection, marks chkHUF.
        If cboStatus.SelectedIndex = 0 Then
            TPITRMod1.SetCrText(ReportToPreview, "chkIndividual", "ü")
        Else
            TPITRMod1.SetCrText(ReportToPreview, "chkHUF", "ü")
        End If
        TPITRMod1.SetCrText(ReportToPreview, "mskDOB", mskDOB.Text)
        ' Sex text other than "Male" or "Female" leaves both boxes unmarked.
        If cboSex.Text = "Male" Then
            TPITRMod1.SetCrText(ReportToPreview, "chkMale", "ü")
        ElseIf cboSex.Text = "Female" Then
            TPITRMod1.SetCrText(ReportToPreview, "chkFemale", "ü")
        End If
        ' Marks the employer category a second time from the same text: "Others" here targets the
        ' object "chkOther", and "NA" writes nothing.
        Select Case cboEmployerCategory.Text
            Case "Government"
                TPITRMod1.SetCrText(ReportToPreview, "chkGovt", "ü")
            Case "PSU"
                TPITRMod1.SetCrText(ReportToPreview, "chkPSU", "ü")
            Case "Others"
                TPITRMod1.SetCrText(ReportToPreview, "chkOther", "ü")
            Case "NA"
        End Select
        ' Return codes are matched against the full combo text, so the box and flag depend on the
        ' text staying identical to these literals. Text that matches no case marks nothing and
        ' leaves BoolReturnFiledFor1 at its default of False. The report boxes are not numbered in
        ' code order; for example, code 17 marks chkReturnFiled3.
        Select Case cboReturnCode.Text
            Case "11-On or Before due date-139(1)"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled1", "ü")
                BoolReturnFiledFor1 = True
            Case "12-After due date-139(4)"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled2", "ü")
                BoolReturnFiledFor1 = True
            Case "13-In Response to Notice-u/s 142(1)"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled7", "ü")
                BoolReturnFiledFor1 = False
            Case "14-In Response to Notice-u/s 148"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled8", "ü")
                BoolReturnFiledFor1 = False
            Case "15-In Response to Notice-u/s 153A"
                ' Code 15 only clears the flag and marks no report box.
                BoolReturnFiledFor1 = False
            Case "16-Response to Notice-u/s 153C r/w153A"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled9", "ü")
                BoolReturnFiledFor1 = False
            Case "17-Revised Return-139(5)"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled3", "ü")
                BoolReturnFiledFor1 = False
            Case "18-Response to Notice-u/s 139(9)"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled6", "ü")
                BoolReturnFiledFor1 = False
            Case "19-Modified Return-92CD"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled4", "ü")
                BoolReturnFiledFor1 = False
            Case "20-u/s 119(2)(b)"
                TPITRMod1.SetCrText(ReportToPreview, "chkReturnFiled5", "ü")
                BoolReturnFiledFor1 = False
        End Select
        TPITRMod1.SetCrText(ReportToPreview, "txtReceiptNo", txtReceiptNo.Text)
        TPITRMod1.SetCrText(ReportToPreview, "mskRetDate", mskRetDate.Text)
        TPITRMod1.SetCrText(ReportToPreview, "mskNoticeDate", mskNoticeDate.Text)
        ' "R-NOR" is written to the object named chkROR; any other text marks none of the three.
        Select Case cboResStatus.Text
            Case "Resident"
                TPITRMod1.SetCrText(ReportToPreview, "chkResident", "ü")
            Case "Non-Resident"
                TPITRMod1.SetCrText(ReportToPreview, "chkNonResident", "ü")
            Case "R-NOR"
                TPITRMod1.SetCrText(ReportToPreview, "chkROR", "ü")
        End Select
        ' Any civil-code text other than exactly "Yes", including an empty one, marks chkNo1.
        If cboCivilCode.Text = "Yes" Then
            TPITRMod1.SetCrText(ReportToPreview, "chkYes1", "ü")
        Else
            TPITRMod1.SetCrText(ReportToPreview, "chkNo1", "ü")
        End If
        ' The two radio checks are separate, so neither box is marked when neither button is
        ' checked.
        If rdoYes.Checked = True Then
            TPITRMod1.SetCrText(ReportToPreview, "ChkCapacityReprYes", "ü")
        End If
        If rdoNo.Checked = True Then
            TPITRMod1.SetCrText(ReportToPreview, "ChkCapacityReprNo", "ü")
        End If
        TPITRMod1.SetCrText(ReportToPreview, "txtReprName", txtReprName.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtReprAddress", txtReprAddress.Text)
        TPITRMod1.SetCrText(ReportToPreview, "txtReprPAN", mskReprPAN.Text)
        ' Val reads only the leading numeric part of the text, so "" gives 0 and "1500abc" gives
        ' 1500. Each figure on the report is therefore numeric even when the box holds stray
        ' characters.
        TPITRMod1.SetCrText(ReportToPreview, "txtSalIncome", Val(txtSalIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtHPIncome", Val(txtHPIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtSTCG15", Val(txtSTCG15Per.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtSTCG30", Val(txtSTCG30Per.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtSTCGApp", Val(txtSTCGAppRate.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtTotalSTCG", Val(txtTotalSTCG.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtLTCG10", Val(txtLTCG10Per.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtLTCG20", Val(txtLTCG20Per.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtTotalLTCG", Val(txtLTCG.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtCGIncome", Val(txtCGIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtOtherIncome", Val(txtOtherIncome.Text))
        ' The report's lottery field is filled from txtIncSplRate, not from a control with a
        ' matching name.
        TPITRMod1.SetCrText(ReportToPreview, "txtLotteryIncome", Val(txtIncSplRate.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtRaceHorseIncome", Val(txtRaceHorseIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtTotalOtherSourceIncome", Val(txtTotalOtherSourceIncome.Text))
        ' The report's total income comes from txtTotal, so the report shows whatever sum that box
        ' already holds and no totals are computed here.
        TPITRMod1.SetCrText(ReportToPreview, "txtTotalIncome", Val(txtTotal.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtLossesOfCurrentYear", Val(txtLossesOfCurrentYear.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtBalanceAftSetOff", Val(txtBalanceAftSetOff.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtBfLossesSetOff", Val(txtBfLossesSetOff.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtGrossTotalIncome", Val(txtGrossTotalIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtSplIncome", Val(txtSplIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtDeductionChapVIA", Val(txtDeductionChapVIA.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtBalanceTotalIncome", Val(txtBalanceTotalIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtSchSITotalIncome", Val(txtSchSITotalIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtAgriIncome", Val(txtAgriIncome.Text))
        TPITRMod1.SetCrText(ReportToPreview, "txtAggregateIncome", Val(txtAggregateIncome.Text))
        ' Current-year losses are written to two report objects from two different boxes:
        ' txtLossesOfCurrentYear earlier and txtLossesOfCrYear here.
        TPITRMod1.SetCrText(ReportToPreview, "txtLossesOfCrYear", Val(txtLossesOfCrYear.Text))
    End Sub


End Class
