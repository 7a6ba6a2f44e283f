' Fills the second page of the return's Crystal Reports preview from this form's controls. Amount
' boxes pass through Val, so blank or non-numeric text prints as 0, while bank, verification and
' preparer fields are passed as typed. Bank account rows for the current assessee and year are
' read from IT_TablePrint and bound to the BankAccount subreport. ReportToPreview must already
' hold a loaded ReportDocument before this runs.
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPage2()
        ' Any failure, such as a missing report field, a failed query or an absent subreport, is
        ' skipped silently, so the remaining fields are still set.
        On Error Resume Next
        Dim i As Integer
        Dim dt As DataTable
        ' Val reads only the leading numeric part of the text, so "1,200" becomes 1 and "abc"
        ' becomes 0.
        SetCrText(ReportToPreview, "txtNormalRateTax", Val(txtNormalRateTax.Text))
        SetCrText(ReportToPreview, "txtSplRateTax", Val(txtSplRateTax.Text))
        SetCrText(ReportToPreview, "txtRebate", Val(txtRebate.Text))
        SetCrText(ReportToPreview, "txtTaxPayableOnTotalIncome", Val(txtTaxPayableOnTotalIncome.Text))
        SetCrText(ReportToPreview, "txt87A", Val(txtRebate87A.Text))
        SetCrText(ReportToPreview, "txtTaxAfterRebate", Val(txtTaxPybleOnRebate.Text))
        SetCrText(ReportToPreview, "txtSurcharge", Val(txtSurcharge.Text))
        SetCrText(ReportToPreview, "txtEduCess", Val(txtEduCess.Text))
        SetCrText(ReportToPreview, "txtGrossTaxLiability", Val(txtGrossTaxLiability.Text))
        SetCrText(ReportToPreview, "txtRelief89", Val(txtRelief89.Text))
        SetCrText(ReportToPreview, "txtRelief90", Val(txtRelief90.Text))
        SetCrText(ReportToPreview, "txtRelief91", Val(txtRelief91.Text))
        SetCrText(ReportToPreview, "txtTotalRelief", Val(txtTotalRelief.Text))
        SetCrText(ReportToPreview, "txtNetTaxLiability", Val(txtNetTaxLiability.Text))
        SetCrText(ReportToPreview, "txtInt234A", Val(txtInt234A.Text))
        SetCrText(ReportToPreview, "txtInt234B", Val(txtInt234B.Text))
        SetCrText(ReportToPreview, "txtInt234C", Val(txtInt234C.Text))
        SetCrText(ReportToPreview, "txtTotalInterest", Val(txtTotalInterest.Text))
        SetCrText(ReportToPreview, "txtAggregateLiability", Val(txtAggregateLiability.Text))
        SetCrText(ReportToPreview, "txtAdvTaxPaid", Val(txtAdvTaxPaid.Text))
        SetCrText(ReportToPreview, "txtTDSPaid", Val(txtTDSPaid.Text))
        SetCrText(ReportToPreview, "txtSATaxPaid", Val(txtSATaxPaid.Text))
        SetCrText(ReportToPreview, "txtTotalTaxesPaid", Val(txtTotalTaxesPaid.Text))
        SetCrText(ReportToPreview, "txtTaxPayable", Val(txtTaxPayable.Text))
        SetCrText(ReportToPreview, "txtRefund", Val(txtRefund.Text))
        SetCrText(ReportToPreview, "txtAccountNo", txtBankAcNumber.Text)
        SetCrText(ReportToPreview, "txtIFSCCode", txtIFSC.Text)
        SetCrText(ReportToPreview, "txtNoofBankAcc", txtNoofBankAcc.Text)
        SetCrText(ReportToPreview, "txtNoofBankAcc", txtNoofBankAcc.Text)
        ' The match is exact and case-sensitive, so any other text leaves both boxes unticked; the
        ' same character serves as the tick mark everywhere on this page.
        If cboAccType.Text = "Savings" Then
            SetCrText(ReportToPreview, "chkSavings", "ü")
        ElseIf cboAccType.Text = "Current" Then
            SetCrText(ReportToPreview, "chkCurrent", "ü")
        End If
        SetCrText(ReportToPreview, "txtTick", "ü")
        ' i stays 0, so every field name below ends in "1", for example "txtIFS1".
        i = 0
        SetCrText(ReportToPreview, "txtIFS" & (i + 1).ToString, txtIFSC.Text)
        SetCrText(ReportToPreview, "txtNameOfB" & (i + 1).ToString, txtBankName.Text)
        SetCrText(ReportToPreview, "txtAccount" & (i + 1).ToString, txtBankAcNumber.Text)
        SetCrText(ReportToPreview, "txtType" & (i + 1).ToString, cboAccType.Text)
        dt = New DataTable
        ' Single quotes in the year are doubled so the value stays inside its SQL literal; the
        ' assessee number is an integer and is appended as is.
        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & Replace(strAY.ToString, "'", "''") & "'   AND Description='BankAccount'"
        dt = Connect.GetTable(strsql)

        ' The cast gives access to Subreports; if no subreport is named BankAccount, the error is
        ' skipped and the list stays empty.
        CType(ReportToPreview, ReportDocument).Subreports("BankAccount").SetDataSource(dt)

        ' The refund-outside-India choice ticks exactly one box only for "Yes" or "No".
        If cboYNOutsideIndia.Text = "Yes" Then
            SetCrText(ReportToPreview, "chkRefundYes1", "ü")
        ElseIf cboYNOutsideIndia.Text = "No" Then
            SetCrText(ReportToPreview, "chkRefundNo1", "ü")
        End If

        SetCrText(ReportToPreview, "txtFullName", txtFullName.Text)
        SetCrText(ReportToPreview, "txtFatherName", txtFatherName.Text)
        SetCrText(ReportToPreview, "txtVerificationPAN", txtVerificationPAN.Text)
        SetCrText(ReportToPreview, "txtFormPlace", txtFormPlace.Text)
        SetCrText(ReportToPreview, "mskFormDate", mskFormDate.Text)
        SetCrText(ReportToPreview, "txtTRPIDNo", txtTRPIDNo.Text)
        SetCrText(ReportToPreview, "txtTRPName", txtTRPName.Text)
        SetCrText(ReportToPreview, "txtTRPAmount", txtTRPAmount.Text)
    End Sub
End Class
