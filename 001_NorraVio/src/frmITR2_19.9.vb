' Keeps the derived figures of an income-tax form in step with what the user types. Each
' TextChanged handler reads its source boxes through Val, so blank or non-numeric text counts as
' 0, then writes the result back as text, which Option Strict Off allows. Writing a result box
' fires that box's own handler, so changes cascade. For example, gross tax flows to net liability
' and then to aggregate liability. A few results are also copied into cells of the FarPoint Spread
' sheets.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

#Region "COMPILE TIME DECLARATIONS AND PROPERTIES"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to their TextChanged events;
    ''' several of them are both written by one handler and watched by another.
    ''' </summary>
    Friend WithEvents txtRaceHorseIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtIncSplRate As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtAgriIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234C As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234B As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234A As System.Windows.Forms.TextBox
    Friend WithEvents txtGrossTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtTDSPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtAggregateLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalInterest As System.Windows.Forms.TextBox
    Friend WithEvents txtNetTaxLiability As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalRelief As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalTaxesPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234F As System.Windows.Forms.TextBox
#Region "XML DECLARATIONS"

#End Region
#End Region

#Region "CONTROL EVENTS"
    ''' <summary>
    ''' Payable takes the larger of the two inputs: gross 5000 and deemed 7000 give 7000. Net
    ''' liability is gross minus relief, floored at 0, so gross 5000 with relief 6000 gives 0.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossTaxLiability.TextChanged, txtdeemedTax.TextChanged
        If Val(txtGrossTaxLiability.Text) > Val(txtdeemedTax.Text) Then
            txtGrossTaxPayable.Text = Val(txtGrossTaxLiability.Text)
        Else
            txtGrossTaxPayable.Text = Val(txtdeemedTax.Text)
        End If
        ' Writing txtNetTaxLiability here fires txtNetTaxLiability_TextChanged, which refreshes
        ' txtAggregateLiability.
        If Val(Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)) > 0 Then
            txtNetTaxLiability.Text = Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)
        Else
            txtNetTaxLiability.Text = 0
        End If
        ' Column 5 of the AMTC sheet receives the raw values: deemed tax in row 0 and gross tax in
        ' row 1.
        sprSchAMTC_Sheet1.Cells(0, 5).Value = Val(txtdeemedTax.Text)
        sprSchAMTC_Sheet1.Cells(1, 5).Value = Val(txtGrossTaxLiability.Text)
    End Sub

    ''' <summary>
    ''' Repeats the net calculation so that editing relief alone also updates net liability and,
    ''' through it, the aggregate.
    ''' </summary>
    Private Sub txtTotalRelief_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalRelief.TextChanged
        If Val(Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)) > 0 Then
            txtNetTaxLiability.Text = Val(txtGrossTaxLiability.Text) - Val(txtTotalRelief.Text)
        Else
            txtNetTaxLiability.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs when 234A, 234B or 234C changes, and also reads the current txtInt234F value; 100 + 200
    ''' + 0 + 50 gives 350.
    ''' </summary>
    Private Sub txtInt234A_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)
    End Sub

    ''' <summary>
    ''' Aggregate is net liability plus total interest, for example 1000 + 350 = 1350.
    ''' </summary>
    Private Sub txtNetTaxLiability_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtNetTaxLiability.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    ''' <summary>
    ''' Same formula as the net-liability handler, so the aggregate stays current whichever operand
    ''' changes.
    ''' </summary>
    Private Sub txtTotalInterest_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtAdvTaxPaid_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAdvTaxPaid.TextChanged, txtSATaxPaid.TextChanged, txtTCSPaid.TextChanged, txtTDSPaid.TextChanged
        ' Sum of the four paid amounts, recalculated when any one of them changes.
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtExpensesSec57_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtDepreciationSec57.TextChanged, txtExpensesSec57.TextChanged
        ' Recalculated on changes to expenses or depreciation; the 57(iia) value is read as it
        ' stands at that moment.
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text) + Val(txtDeductionUs57iia.Text)
    End Sub

    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged, txtOSTotSI.TextChanged
        ' A positive amount is copied over and the set-off cell is cleared. Zero or a loss sets
        ' txtOtherIncome to 0 and stores the negated amount in cell (0, 3), so -2500 is stored as
        ' 2500.
        If Val(txtIncomeFrmOthSrc.Text) > 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = ""
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = -(Val(txtIncomeFrmOthSrc.Text))
        End If
        ' Only a positive amount is added to the special-rate total: OSTotSI 1000 with income
        ' -2500 gives 1000.
        txtOtherIncomeOthSource.Text = Val(txtOSTotSI.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
        txtIncSplRate.Text = Val(txtOSTotSI.Text)
    End Sub

    Private Sub txtReceiptRaceHorse_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtDeductionSec57RaceHorse.TextChanged, txtOSDed58RaceHor.TextChanged, txtOSDed59RaceHor.TextChanged
        ' Receipts 10000 minus 2000, plus 500 and 300, gives 8800; setting the balance fires
        ' txtOtherIncomeOthSource_TextChanged.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text) + Val(txtOSDed58RaceHor.Text) + Val(txtOSDed59RaceHor.Text)

    End Sub

    Private Sub txtOtherIncomeOthSource_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        ' A negative balance counts as 0 in both results; a balance of -400 leaves other-source
        ' income equal to txtOtherIncomeOthSource.
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + IIf(Val(txtBalanceRaceHorseIncome.Text) > 0, Val(txtBalanceRaceHorseIncome.Text), 0)
    End Sub

    Private Sub txtCashDonationA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCashDonationA.TextChanged, txtCashDonationB.TextChanged, txtCashDonationC.TextChanged, txtCashDonationd.TextChanged
        ' Total of the four cash donation boxes.
        txtTotalCashDonat80G.Text = Val(txtCashDonationA.Text) + Val(txtCashDonationB.Text) + Val(txtCashDonationC.Text) + Val(txtCashDonationd.Text)
    End Sub

    Private Sub txtOthDonationA_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOthDonationA.TextChanged, txtOthDonationB.TextChanged, txtOthDonationC.TextChanged, txtOthDonationD.TextChanged
        ' Total of the four other donation boxes.
        txtTotalOthDonat80G.Text = Val(txtOthDonationA.Text) + Val(txtOthDonationB.Text) + Val(txtOthDonationC.Text) + Val(txtOthDonationD.Text)
    End Sub

    Private Sub txtGrossAgri_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtGrossAgri.TextChanged, txtInterestExmptIncome.TextChanged, txtDividendExmptIncome.TextChanged, txtOtherExemptIncome.TextChanged, txtExemptDTAA.TextChanged, txtExemptPass.TextChanged
        ' Agricultural income is floored at 0, but the exempt total below adds the unfloored
        ' value, so gross -100 gives 0 here and reduces the total by 100.
        txtAgriIncome.Text = IIf(Val(txtGrossAgri.Text) < 0, 0, Val(txtGrossAgri.Text))
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtOtherExemptIncome.Text) + Val(txtExemptDTAA.Text) + Val(txtExemptPass.Text) + Val(txtGrossAgri.Text)
    End Sub
#End Region

#Region "USER-DEFINED FUNCTIONS"

#End Region
End Class
