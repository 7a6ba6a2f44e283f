' Fills one preview page of the report. PreviewPage7 reads the form's text boxes and one combo
' box, and writes each value into a named text object of ReportToPreview through SetCrText.
' Amounts go through Val first, so they reach the report as numbers. Names, PAN, place, date, TRP
' id and the bank account count go in as typed text.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage7()
        ' With On Error Resume Next, any call that raises an error is skipped and the following
        ' lines still run. The page is filled as far as possible and nothing signals which field
        ' failed.
        On Error Resume Next
        ' Val reads only the leading numeric part of the text and returns 0 for blank or
        ' non-numeric input. For example, "1500abc" gives 1500 and "" gives 0, so empty amount
        ' boxes print as 0.
        SetCrText(ReportToPreview, "txtTaxPayableAtDeemed", Val(txtdeemedIncome.Text))
        '208-210
        SetCrText(ReportToPreview, "txtEducationCess", Val(txtDeemedSurcharge.Text))
        '208-221
        SetCrText(ReportToPreview, "txtTotalTaxPayable", Val(txtdeemedEducation.Text))
        '209-221
        SetCrText(ReportToPreview, "Text1127", Val(txtdeemedTax.Text))
        'Total Tax Payable

        SetCrText(ReportToPreview, "txtNormalRateTax", Val(txtNormalRateTax.Text))
        '211-218
        SetCrText(ReportToPreview, "txtSpecialRateTax", Val(txtSplRateTax.Text))
        '212-221
        SetCrText(ReportToPreview, "Text1126", Val(txtRebate.Text))
        '214
        SetCrText(ReportToPreview, "Text795", Val(txtTaxPayableOnTotalIncome.Text))
        '215
        SetCrText(ReportToPreview, "Text1130", Val(txtRebate87A.Text))
        '215
        SetCrText(ReportToPreview, "Text1134", Val(txtTaxPybleOnRebate.Text))
        '216-218
        SetCrText(ReportToPreview, "Text1139", Val(txtSurcharge.Text))
        SetCrText(ReportToPreview, "Text1186", Val(txtEduCess.Text))
        SetCrText(ReportToPreview, "Text745", Val(txtGrossTaxLiability.Text))
        '219-221
        SetCrText(ReportToPreview, "Text601", Val(txtGrossTaxPayable.Text))
        '222
        SetCrText(ReportToPreview, "Text600", Val(txtTaxPaid115JD.Text))
        '225
        SetCrText(ReportToPreview, "Text537", Val(txtTaxPayable115JD.Text))
        '226-228
        SetCrText(ReportToPreview, "Text1336", Val(txtRelief89.Text))
        SetCrText(ReportToPreview, "Text1337", Val(txtRelief90.Text))
        SetCrText(ReportToPreview, "Text1338", Val(txtRelief91.Text))
        '226
        SetCrText(ReportToPreview, "txtTotalRelief", Val(txtTotalRelief.Text))
        '229
        SetCrText(ReportToPreview, "txtNetTaxLiability", Val(txtNetTaxLiability.Text))
        '230
        '231-232
        SetCrText(ReportToPreview, "txtInt234A", Val(txtInt234A.Text))
        SetCrText(ReportToPreview, "txtInt234B", Val(txtInt234B.Text))
        SetCrText(ReportToPreview, "txtInt234C", Val(txtInt234C.Text))
        '233-239
        SetCrText(ReportToPreview, "txtTotalInterest", Val(txtTotalInterest.Text))
        '240
        SetCrText(ReportToPreview, "txtaggregateLiability", Val(txtAggregateLiability.Text))
        SetCrText(ReportToPreview, "txtAdvTaxPaid", Val(txtAdvTaxPaid.Text))
        '241-246
        SetCrText(ReportToPreview, "txtTDSPaid", Val(txtTDSPaid.Text))
        SetCrText(ReportToPreview, "txtTCSPaid", Val(txtTCSPaid.Text))
        SetCrText(ReportToPreview, "txtSATaxPaid", Val(txtSATaxPaid.Text))
        SetCrText(ReportToPreview, "txtTotalTaxesPaid", Val(txtTotalTaxesPaid.Text))
        '247
        SetCrText(ReportToPreview, "txtAmtPayable", Val(txtTaxPayable.Text))
        '253
        SetCrText(ReportToPreview, "txtRefund", Val(txtRefund.Text))

        '261-27
        SetCrText(ReportToPreview, "Text3823", txtNoofBankAcc.Text)

        ' Only one of the two boxes gets the mark. The test is an exact text match, so anything
        ' other than "Yes", including an empty combo, marks chkNo.
        If cboYNOutsideIndia.Text = "Yes" Then
            SetCrText(ReportToPreview, "chkYes", "ü")
        Else
            SetCrText(ReportToPreview, "chkNo", "ü")
        End If

        ' These identity and verification fields skip Val, so their text reaches the report
        ' unchanged, leading zeros and letters included.
        SetCrText(ReportToPreview, "txtFullName", txtFullName.Text)
        SetCrText(ReportToPreview, "txtFatherName", txtFatherName.Text)
        SetCrText(ReportToPreview, "txtVerificationPAN", txtVerificationPAN.Text)
        SetCrText(ReportToPreview, "txtFormPlace", txtFormPlace.Text)
        SetCrText(ReportToPreview, "mskFormDate", mskFormDate.Text)
        SetCrText(ReportToPreview, "txtTRPId", txtTRPIDNo.Text)
        SetCrText(ReportToPreview, "txtNameOfTRP", txtTRPName.Text)
        ' Unlike the other TRP fields, the amount goes through Val, so a blank entry prints as 0
        ' rather than staying empty.
        SetCrText(ReportToPreview, "txtTRPAmount", Val(txtTRPAmount.Text))
    End Sub
End Class
