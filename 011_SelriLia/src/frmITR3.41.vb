' Copies the tax return form's entered values into the text objects of the report being previewed,
' split by report page. PreviewPage2 covers income, tax computation, payments and the refund bank
' details, and also binds the BankAccount subreport to rows fetched for the current assessee and
' assessment year. PreviewPage3 covers the verification and return preparer fields. Both write
' into ReportToPreview by object name through SetCrText, so the report must already be loaded
' before either is called. They can run in either order because they fill separate report objects.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so event handlers elsewhere in the class can attach
    ''' to them with Handles clauses.
    ''' </summary>
    Friend WithEvents txtRaceHorseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtIncSplRate As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtAgriIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSchSITotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayableOnTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtSplRateTax As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalRelief As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox

    Private Sub PreviewPage2()
        ' With On Error Resume Next, a call that fails, such as one naming an object absent from
        ' the report, is skipped and the remaining fields are still filled.
        On Error Resume Next
        Dim t2 As DataTable
        ' Each amount goes through Val and back through CStr, so the report gets a plain number:
        ' "1500" stays "1500", "12abc" becomes "12" and an empty box becomes "0".
        SetCrText([ReportToPreview], "txtOtherIncome", CStr(Val(txtOtherIncome.Text)))
        ' Report object names do not always match the control names, as here and for
        ' txtChargableIncome and txtAgriculture, so this list is the only mapping between the two.
        SetCrText([ReportToPreview], "txtLottery", CStr(Val(txtIncSplRate.Text)))

        SetCrText([ReportToPreview], "txtRaceHorseIncome", CStr(Val(txtRaceHorseIncome.Text)))
        SetCrText([ReportToPreview], "txtTotalOtherSourceIncome", CStr(Val(txtTotalOtherSourceIncome.Text)))
        SetCrText([ReportToPreview], "txtTotalIncome6", CStr(Val(txtTotal.Text)))

        SetCrText([ReportToPreview], "txtLossesOfCurrentYear", CStr(Val(txtLossesOfCurrentYear.Text)))
        SetCrText([ReportToPreview], "txtBalanceAftSetOff", CStr(Val(txtBalanceAftSetOff.Text)))

        SetCrText([ReportToPreview], "txtBfLossesSetOff", CStr(Val(txtBfLossesSetOff.Text)))
        SetCrText([ReportToPreview], "txtGrossTotalIncome", CStr(Val(txtGrossTotalIncome.Text)))
        SetCrText([ReportToPreview], "txtChargableIncome", CStr(Val(txtSplIncome.Text)))
        SetCrText([ReportToPreview], "txtDeductionChapVIA", CStr(Val(txtDeductionChapVIA.Text)))
        SetCrText([ReportToPreview], "txtBalanceTotalIncome", CStr(Val(txtBalanceTotalIncome.Text)))


        SetCrText([ReportToPreview], "txtIncome13", CStr(Val(txtSchSITotalIncome.Text)))
        SetCrText([ReportToPreview], "txtAgriIncome", CStr(Val(txtAgriIncome.Text)))
        SetCrText([ReportToPreview], "txtAggregateIncome", CStr(Val(txtAggregateIncome.Text)))
        SetCrText([ReportToPreview], "txtLossesOfCrYear", CStr(Val(txtLossesOfCrYear.Text)))

        t2 = New DataTable
        ' Single quotes in the assessment year are doubled so the value stays inside its SQL
        ' string literal. Rows are limited to the BankAccount description for this assessee and
        ' year.
        strsql = "SELECT  * from IT_TablePrint Where AssesseeNo = " & intAssesseeNo.ToString & " And AY  ='" & strAY.ToString.Replace("'", "''") & "'   AND Description='BankAccount'"
        t2 = GetTable(strsql)
        ' The subreport is bound to the fetched table, so if no rows match it shows no bank
        ' entries.
        ReportToPreview.Subreports("BankAccount").SetDataSource(t2)

        SetCrText([ReportToPreview], "txtNormalRateTax", CStr(Val(txtNormalRateTax.Text)))
        SetCrText([ReportToPreview], "txtSplRateTax", CStr(Val(txtSplRateTax.Text)))
        SetCrText([ReportToPreview], "txtAgriculture", CStr(Val(txtRebate.Text)))
        SetCrText([ReportToPreview], "txtTaxPayableOnTotalIncome", CStr(Val(txtTaxPayableOnTotalIncome.Text)))


        SetCrText([ReportToPreview], "txtRebate87A", CStr(Val(txtRebate87A.Text)))
        SetCrText([ReportToPreview], "txtTaxPybleOnRebate", CStr(Val(txtTaxPybleOnRebate.Text)))
        SetCrText([ReportToPreview], "txtSurchargeon3", CStr(Val(txtSurcharge.Text)))
        SetCrText([ReportToPreview], "txtEduCess5", CStr(Val(txtEduCess.Text)))
        SetCrText([ReportToPreview], "txtGrossTaxLiability6", CStr(Val(txtGrossTaxLiability.Text)))

        SetCrText([ReportToPreview], "txtRelief89", CStr(Val(txtRelief89.Text)))
        SetCrText([ReportToPreview], "txtRelief90", CStr(Val(txtRelief90.Text)))
        SetCrText([ReportToPreview], "txtRelief91", CStr(Val(txtRelief91.Text)))
        SetCrText([ReportToPreview], "txtTotalRelief", CStr(Val(txtTotalRelief.Text)))
        SetCrText([ReportToPreview], "txtNetTaxLibility8", CStr(Val(txtNetTaxLiability.Text)))

        SetCrText([ReportToPreview], "txtInt234A", CStr(Val(txtInt234A.Text)))
        SetCrText([ReportToPreview], "txtInt234B", CStr(Val(txtInt234B.Text)))
        SetCrText([ReportToPreview], "txtInt234C9", CStr(Val(txtInt234C.Text)))
        SetCrText([ReportToPreview], "txtTotalInterest", CStr(Val(txtTotalInterest.Text)))

        SetCrText([ReportToPreview], "txtAggregateLiability", CStr(Val(txtAggregateLiability.Text)))
        SetCrText([ReportToPreview], "txtAdvTaxPaid", CStr(Val(txtAdvTaxPaid.Text)))
        SetCrText([ReportToPreview], "txtTDSPaid", CStr(Val(txtTDSPaid.Text)))
        SetCrText([ReportToPreview], "txtTCSPaid", CStr(Val(txtTCSPaid.Text)))
        SetCrText([ReportToPreview], "txtSATPaid", CStr(Val(txtSATaxPaid.Text)))
        SetCrText([ReportToPreview], "txtTotalTaxesPaid", CStr(Val(txtTotalTaxesPaid.Text)))
        SetCrText([ReportToPreview], "txtTaxPayable", CStr(Val(txtTaxPayable.Text)))
        SetCrText([ReportToPreview], "txtRefund", CStr(Val(txtRefund.Text)))

        ' Account number and IFSC skip Val so leading zeros and letters survive; Val("00123")
        ' would give "123".
        SetCrText([ReportToPreview], "txtBankAccountNo", txtBankAcNumber.Text)
        SetCrText([ReportToPreview], "txtIFS", txtIFSC.Text)

        ' Only the exact text "Savings" or "Current" marks a box, so any other or empty choice
        ' leaves both unmarked.
        If cboAccType.Text = "Savings" Then
            SetCrText([ReportToPreview], "chkSaving", "ü")
        ElseIf cboAccType.Text = "Current" Then
            SetCrText([ReportToPreview], "chkCurrent", "ü")
        End If

        ' Anything other than exactly "Yes", including an empty choice, marks the No box.
        If cboYNOutsideIndia.Text = "Yes" Then
            SetCrText([ReportToPreview], "chkRefundYes1", "ü")

        Else
            SetCrText([ReportToPreview], "chkRefundNo1", "ü")

        End If

    End Sub

    Private Sub PreviewPage3()
        On Error Resume Next

        ' Verification and preparer values are passed as typed, with no numeric conversion, so the
        ' report shows the text exactly as entered.
        SetCrText([ReportToPreview], "txtFullName", txtFullName.Text)
        SetCrText([ReportToPreview], "txtFatherName", txtFatherName.Text)
        SetCrText([ReportToPreview], "txtVerificationPAN", txtVerificationPAN.Text)
        SetCrText([ReportToPreview], "txtFormPlace", txtFormPlace.Text)
        SetCrText([ReportToPreview], "txtFromDate", mskFormDate.Text)
        SetCrText([ReportToPreview], "Text2371", txtAY.Text)


        SetCrText([ReportToPreview], "txtTRPIDNo", txtTRPIDNo.Text)
        SetCrText([ReportToPreview], "txtTRPName", txtTRPName.Text)
        SetCrText([ReportToPreview], "txtTRPAmount", txtTRPAmount.Text)
    End Sub
End Class
