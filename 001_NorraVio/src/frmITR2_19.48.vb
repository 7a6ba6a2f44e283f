' Keeps this form's totals in step with what the user types into its text boxes and grids, and
' saves the form's data on request. Most handlers re-add a fixed set of boxes or one grid column
' with Val, so blank or non-numeric text counts as 0, and write the sum into a total box. Setting
' that total's Text fires the total's own TextChanged handler, so one edit can flow down a chain.
' For example, a grid change updates txtOSOthers, then txtOtherGrossIncome, then
' txtIncomeFrmOthSrc. No running totals are stored: every total is rebuilt from its sources on
' each event, so the order in which boxes are filled does not matter.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not-chargeable STCG is the total minus the part at the special rate, e.g. 50000 - 20000
    ''' gives 30000. The typed text is then mirrored unchanged into txtSTCGSpecialRateDTAA. Only
    ''' edits to this box trigger it, so a later change to txtTotalSTCGDTAA alone leaves the
    ''' difference stale.
    ''' </summary>
    Private Sub txtSTCGSpecialRateIndiaDTAA_TextChanged(sender As Object, e As EventArgs) Handles txtSTCGSpecialRateIndiaDTAA.TextChanged
        txtSTCGNotChargeableToTaxDTAA.Text = Val(txtTotalSTCGDTAA.Text) - Val(txtSTCGSpecialRateIndiaDTAA.Text)
        txtSTCGSpecialRateDTAA.Text = txtSTCGSpecialRateIndiaDTAA.Text
    End Sub

    ''' <summary>
    ''' Same as the STCG handler for the long-term figures. Not-chargeable LTCG is the total minus
    ''' the special-rate part, and the typed text is copied into txtLTCGSpecialRateDTAA.
    ''' </summary>
    Private Sub txtLTCGSpecialRateIndiaDTAA_TextChanged(sender As Object, e As EventArgs) Handles txtLTCGSpecialRateIndiaDTAA.TextChanged
        txtLTCGNotChargeableTaxDTAA.Text = Val(txtTotalLTCGDTAA.Text) - Val(txtLTCGSpecialRateIndiaDTAA.Text)
        txtLTCGSpecialRateDTAA.Text = txtLTCGSpecialRateIndiaDTAA.Text
    End Sub


    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell. Adding one row there
    ''' lets entry carry on without a fixed row limit. The Advance handlers of the other grids below
    ''' work the same way.
    ''' </summary>
    Private Sub sprCGDeduction54_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the section 54 total from column 4 of every row up to the last non-empty one. Blank
    ''' rows in between add 0 through Val. Clearing the box first restarts the sum at 0, because Val
    ''' of "" is 0. With no rows the box stays empty.
    ''' </summary>
    Private Sub sprCGDeduction54_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54.Change
        txtTotalDeduction54.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54_Sheet1.NonEmptyRowCount - 1
            ' Each row is rounded before it is added. Math.Round uses banker's rounding, so 1200.5
            ' becomes 1200 and 300.6 becomes 301. Each assignment also fires the
            ' combined-deduction handler, which re-adds all seven deduction totals.
            txtTotalDeduction54.Text = Val(txtTotalDeduction54.Text) + Math.Round(Val(sprCGDeduction54_Sheet1.Cells(result, 4).Value), 0)

        Next
    End Sub

    Private Sub sprCGDeduction54B_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54B.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the section 54 grid: resize on advance and sum column 4 with rounding into
    ''' the 54B total.
    ''' </summary>
    Private Sub sprCGDeduction54B_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54B.Change
        txtTotalDeduction54B.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54B.Text = Val(txtTotalDeduction54B.Text) + Math.Round(Val(sprCGDeduction54B_Sheet1.Cells(result, 4).Value), 0)

        Next
    End Sub

    Private Sub sprCGDeduction54EC_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54EC.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The 54EC grid keeps its amount in column 3, not column 4.
    ''' </summary>
    Private Sub sprCGDeduction54EC_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54EC.Change
        txtTotalDeduction54EC.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Math.Round(Val(sprCGDeduction54EC_Sheet1.Cells(result, 3).Value), 0)

        Next
    End Sub

    Private Sub sprCGDeduction54F_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54F.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 4 of the 54F grid into its total, rounding each row the same way.
    ''' </summary>
    Private Sub sprCGDeduction54F_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54F.Change
        txtTotalDeduction54F.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54F.Text = Val(txtTotalDeduction54F.Text) + Math.Round(Val(sprCGDeduction54F_Sheet1.Cells(result, 4).Value), 0)

        Next
    End Sub
    Private Sub sprCGDeduction54GB_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction54GB.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction54GB_Sheet1.RowCount = sprCGDeduction54GB_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The 54GB grid takes its amount from column 7.
    ''' </summary>
    Private Sub sprCGDeduction54GB_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction54GB.Change
        txtTotalDeduction54GB.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction54GB_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54GB.Text = Val(txtTotalDeduction54GB.Text) + Math.Round(Val(sprCGDeduction54GB_Sheet1.Cells(result, 7).Value), 0)

        Next
    End Sub


    Private Sub sprCGDeduction115F_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCGDeduction115F.Advance
        If e.AdvanceNext = True Then
            sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' The 115F grid takes its amount from column 3.
    ''' </summary>
    Private Sub sprCGDeduction115F_Change(sender As Object, e As ChangeEventArgs) Handles sprCGDeduction115F.Change
        txtTotalDeduction115F.Text = ""

        Dim result As Integer

        For result = 0 To sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction115F.Text = Val(txtTotalDeduction115F.Text) + Math.Round(Val(sprCGDeduction115F_Sheet1.Cells(result, 3).Value), 0)

        Next
    End Sub


    ''' <summary>
    ''' A single handler serves all seven deduction totals, including txtTotalDeduction54EE, which
    ''' no grid in this file fills. Whichever box changed, the full sum is recomputed, so the claim
    ''' total never depends on which event came last.
    ''' </summary>
    Private Sub txtTotalDeduction54_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction54.TextChanged, txtTotalDeduction54B.TextChanged, txtTotalDeduction54EC.TextChanged, txtTotalDeduction54F.TextChanged, txtTotalDeduction54GB.TextChanged, txtTotalDeduction115F.TextChanged, txtTotalDeduction54EE.TextChanged
        txtTotalDeductClaim.Text = Val(txtTotalDeduction54.Text) + Val(txtTotalDeduction54B.Text) + Val(txtTotalDeduction54EC.Text) + Val(txtTotalDeduction54F.Text) + Val(txtTotalDeduction54GB.Text) + Val(txtTotalDeduction115F.Text) + Val(txtTotalDeduction54EE.Text)

    End Sub

    ''' <summary>
    ''' Re-adds every deduction amount box on any change to one of them. All three 80D amount boxes
    ''' (health insurance, medical expenditure, preventive check-up) feed this total separately. Val
    ''' stops at the first non-numeric character, so "1,500" counts as 1.
    ''' </summary>
    Private Sub txt80CAmt_TextChanged(sender As Object, e As EventArgs) Handles txt80EAmt.TextChanged, txt80GAmt.TextChanged, txt80TTAAmt.TextChanged, txt80QQBAmt.TextChanged, txt80RRBAmt.TextChanged, txt80UAmt.TextChanged, txt80TTBAmt.TextChanged, txt80EEAmt.TextChanged, txt80DDBAmt.TextChanged, txt80DDAmt.TextChanged, txt80DHealthInsuranceAmt.TextChanged, txt80DMedicalExpenditureAmt.TextChanged, txt80DPreventiveHealthCheckupAmt.TextChanged, txt80CCD1BAmt.TextChanged, txt80CCD1EmployeeAmt.TextChanged, txt80CCD2EmployerAmt.TextChanged, txt80GGCAmt.TextChanged, txt80GGAmt.TextChanged, txt80GGAAmt.TextChanged, txt80CCGAmt.TextChanged, txt80CAmt.TextChanged, txt80CCCAmt.TextChanged
        txtTotalDeduction.Text = Val(txt80CAmt.Text) + Val(txt80CCCAmt.Text) + Val(txt80CCD1EmployeeAmt.Text) + Val(txt80CCD1BAmt.Text) + Val(txt80CCD2EmployerAmt.Text) + Val(txt80CCGAmt.Text) + Val(txt80DHealthInsuranceAmt.Text) + Val(txt80DMedicalExpenditureAmt.Text) + Val(txt80DPreventiveHealthCheckupAmt.Text) + Val(txt80DDAmt.Text) + Val(txt80DDBAmt.Text) + Val(txt80EAmt.Text) + Val(txt80EEAmt.Text) + Val(txt80GAmt.Text) + Val(txt80GGAmt.Text) + Val(txt80GGAAmt.Text) + Val(txt80GGCAmt.Text) + Val(txt80QQBAmt.Text) + Val(txt80RRBAmt.Text) + Val(txt80TTAAmt.Text) + Val(txt80TTBAmt.Text) + Val(txt80UAmt.Text)
    End Sub

    ''' <summary>
    ''' Totals the allowable boxes. Here 80D has a single allowable box rather than three, so this
    ''' total need not equal the amount total above.
    ''' </summary>
    Private Sub txt80CAllowable_TextChanged(sender As Object, e As EventArgs) Handles txt80CAllowable.TextChanged, txt80CCCAllowable.TextChanged, txt80CCD1EmployeeAllowable.TextChanged, txt80CCD1BAllowable.TextChanged, txt80CCD2EmployerAllowable.TextChanged, txt80CCGAllowable.TextChanged, txt80DAllowable.TextChanged, txt80DDAllowable.TextChanged, txt80DDBAllowable.TextChanged, txt80EAllowable.TextChanged, txt80EEAllowable.TextChanged, txt80GAllowable.TextChanged, txt80GGAllowable.TextChanged, txt80GGAAllowable.TextChanged, txt80GGCAllowable.TextChanged, txt80QQBAllowable.TextChanged, txt80RRBAllowable.TextChanged, txt80UAllowable.TextChanged, txt80TTAAllowable.TextChanged, txt80TTBAllowable.TextChanged
        txtTotalDeductionAllowable.Text = Val(txt80CAllowable.Text) + Val(txt80CCCAllowable.Text) + Val(txt80CCD1EmployeeAllowable.Text) + Val(txt80CCD1BAllowable.Text) + Val(txt80CCD2EmployerAllowable.Text) + Val(txt80CCGAllowable.Text) + Val(txt80DAllowable.Text) + Val(txt80DDAllowable.Text) + Val(txt80DDBAllowable.Text) + Val(txt80EAllowable.Text) + Val(txt80EEAllowable.Text) + Val(txt80GAllowable.Text) + Val(txt80GGAllowable.Text) + Val(txt80GGAAllowable.Text) + Val(txt80GGCAllowable.Text) + Val(txt80QQBAllowable.Text) + Val(txt80RRBAllowable.Text) + Val(txt80TTAAllowable.Text) + Val(txt80UAllowable.Text) + Val(txt80TTBAllowable.Text)
    End Sub

    Private Sub sprOtherExemptDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        If e.AdvanceNext = True Then
            sprOtherExemptDetails_Sheet1.RowCount = sprOtherExemptDetails_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Sums column 1 of the exempt-income grid, rounded per row, into txtOtherExemptIncome.
    ''' Clearing the box first makes each change a full recount rather than an increment.
    ''' </summary>
    Private Sub sprOtherExemptDetails_Change(sender As Object, e As ChangeEventArgs) Handles sprOtherExemptDetails.Change
        txtOtherExemptIncome.Text = ""

        Dim result As Integer

        For result = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Math.Round(Val(sprOtherExemptDetails_Sheet1.Cells(result, 1).Value), 0)

        Next
    End Sub

    ''' <summary>
    ''' The eligible donation total is copied as text into the 80G allowable box. That change in
    ''' turn fires the allowable-total handler.
    ''' </summary>
    Private Sub txtTotalElgDonation_TextChanged(sender As Object, e As EventArgs) Handles txtTotalElgDonation.TextChanged
        txt80GAllowable.Text = txtTotalElgDonation.Text
    End Sub

    ''' <summary>
    ''' When a combo choice of the form "A - B" closes, the cell is split on the hyphen. The part
    ''' before goes to column 2 and the part after to column 3, both trimmed, so "X1 - Y2" gives
    ''' "X1" and "Y2". Only the first two pieces are kept. Cells with no hyphen are left as chosen.
    ''' </summary>
    Private Sub sprSTCG2_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSTCG2.ComboCloseUp
        Dim stPANNum As String = ""
        If sprSTCG2_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
            stPANNum = sprSTCG2_Sheet1.Cells(e.Row, 2).Text
            sprSTCG2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(stPANNum, "-")(0))
            sprSTCG2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(stPANNum, "-")(1))
        End If
    End Sub
    ''' <summary>
    ''' Clicking the picture box runs PopulateWordAcknowledgement16 with no arguments.
    ''' </summary>
    Private Sub PicNonEReturnAckno_Click(sender As Object, e As EventArgs) Handles PicNonEReturnAckno.Click
        PopulateWordAcknowledgement16()
    End Sub

    ''' <summary>
    ''' Any mouse press on this grid sets the form-level activeSpread field to it, before the grid
    ''' processes the click.
    ''' </summary>
    Private Sub sprOtherAllowanceDetails_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOtherAllowanceDetails.MouseDown
        activeSpread = sprOtherAllowanceDetails
    End Sub

    Private Sub sprOS2_MouseDown(sender As Object, e As MouseEventArgs) Handles sprOS2.MouseDown
        activeSpread = sprOS2
    End Sub

    ''' <summary>
    ''' On every editor change, column 14 of the edited row is recomputed as col4 + col5 + col7 -
    ''' col8 - col10. For example, 1000 + 200 + 50 - 300 - 100 gives 850. Other rows are not
    ''' touched.
    ''' </summary>
    Private Sub sprTDS16A_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS16A.EditChange
        sprTDS16A_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS16A_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS16A_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS16A_Sheet1.Cells(e.Row, 10).Value)
    End Sub

    ''' <summary>
    ''' Applies the same column 14 formula to the 26QB grid, for the edited row only.
    ''' </summary>
    Private Sub sprTDS26QB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprTDS26QB.EditChange
        sprTDS26QB_Sheet1.Cells(e.Row, 14).Value = Val(sprTDS26QB_Sheet1.Cells(e.Row, 4).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 5).Value) + Val(sprTDS26QB_Sheet1.Cells(e.Row, 7).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 8).Value) - Val(sprTDS26QB_Sheet1.Cells(e.Row, 10).Value)

    End Sub

    ''' <summary>
    ''' Works as a pair with the Leave handler: MaximiseSpread is called when focus enters this
    ''' grid, and MinimisedSprad when it leaves.
    ''' </summary>
    Private Sub sprOSOther_Enter(sender As Object, e As EventArgs) Handles sprOSOther.Enter
        MaximiseSpread(sprOSOther)


    End Sub

    Private Sub sprOSOther_Leave(sender As Object, e As EventArgs) Handles sprOSOther.Leave
        MinimisedSprad(sprOSOther)

    End Sub

    ''' <summary>
    ''' Interest income is the sum of savings, term deposit, other interest, tax refund and the
    ''' txtOSPassInc box. Its change then triggers the gross other-income handler.
    ''' </summary>
    Private Sub txtOSbnksaving_TextChanged(sender As Object, e As EventArgs) Handles txtOSbnksaving.TextChanged, txtOSTermDeposit.TextChanged, txtOSotherinterest.TextChanged, txtOSTaxRefund.TextChanged, txtOSPassInc.TextChanged
        txtInterestIncome.Text = Val(txtOSbnksaving.Text) + Val(txtOSTermDeposit.Text) + Val(txtOSTaxRefund.Text) + Val(txtOSotherinterest.Text) + Val(txtOSPassInc.Text)


    End Sub
    ''' <summary>
    ''' Which save class is used depends on blnIsMySql, and both are called with "2". When
    ''' blnImportITR is set, the save runs without asking and without a success message. Otherwise
    ''' the user must confirm that existing computation data will be replaced, and nothing is saved
    ''' on No.
    ''' </summary>
    Private Sub btnSaveToComputation_Click(sender As Object, e As EventArgs) Handles btnSaveToComputation.Click
        If blnImportITR = True Then
            If blnIsMySql = False Then
                Dim objClsSaveMysqlData As New clsSaveData
                objClsSaveMysqlData.SaveToDataBase("2")
                objClsSaveMysqlData = Nothing
            Else
                Dim objClsSaveMysqlData As New clsSaveMysqlData
                objClsSaveMysqlData.SaveToDataBase("2")
                objClsSaveMysqlData = Nothing
            End If
        Else
            If MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If blnIsMySql = False Then
                    Dim objClsSaveMysqlData As New clsSaveData
                    objClsSaveMysqlData.SaveToDataBase("2")
                    objClsSaveMysqlData = Nothing
                Else
                    Dim objClsSaveMysqlData As New clsSaveMysqlData
                    objClsSaveMysqlData.SaveToDataBase("2")
                    objClsSaveMysqlData = Nothing
                End If
                MsgBox("Data Saved Successfully..")

            End If
        End If
    End Sub

    ''' <summary>
    ''' The sub-status list is always cleared and the non-resident group disabled before the
    ''' selected index is checked. Only index 1 re-enables the group. With no selection (index -1)
    ''' the list stays empty and the group disabled.
    ''' </summary>
    Private Sub cboResStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboResStatus.SelectedIndexChanged
        cboSubResident.Items.Clear()
        grbnonResident.Enabled = False
        Select Case cboResStatus.SelectedIndex
            Case 0
                cboSubResident.Items.Add("You were in India for 182 days or more during the previous year [section 6(1)(a)]")
                cboSubResident.Items.Add("You were in India for 60 days or more during the previous year, and have been in India for 365 days or more within the 4 preceding years [section (6)(1)(c)] [where Explanation 1 is not applicable]")
            Case 1
                cboSubResident.Items.Add("You were a non-resident during the previous year")
                grbnonResident.Enabled = True
            Case 2
                cboSubResident.Items.Add("You have been a non-resident in India in 9 out of 10 preceding years [section 6(6)(a)]")
                cboSubResident.Items.Add("You have been in India for 729 days or less during the 7 preceding years [section 6(6)(a)]")
        End Select
    End Sub


    ''' <summary>
    ''' Gross other income adds dividends, interest, rental, the 56(2)(x) total and the
    ''' other-sources total. Each of these is itself kept up to date by the handlers here.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtRentalIncome.TextChanged, txtInterestIncome.TextChanged, txtDividendsIncome.TextChanged, txtTot562x.TextChanged, txtOSOthers.TextChanged
        txtOtherGrossIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtTot562x.Text) + Val(txtOSOthers.Text)
    End Sub

    ''' <summary>
    ''' Adds the five value-without-consideration and inadequate-consideration boxes into
    ''' txtTot562x, which then feeds gross other income.
    ''' </summary>
    Private Sub txtOSaggrtvaluewithoutcons562x_TextChanged(sender As Object, e As EventArgs) Handles txtOSaggrtvaluewithoutcons562x.TextChanged, txtimmovpropwithoutcons562x.TextChanged, txtimmovpropinadeqcons562x.TextChanged, txtanyotherpropwithoutcons562x.TextChanged, txtanyotherpropinadeqcons562x.TextChanged
        txtTot562x.Text = Val(txtOSaggrtvaluewithoutcons562x.Text) + Val(txtimmovpropwithoutcons562x.Text) + Val(txtimmovpropinadeqcons562x.Text) + Val(txtanyotherpropwithoutcons562x.Text) + Val(txtanyotherpropinadeqcons562x.Text)
    End Sub

    ''' <summary>
    ''' Starts from 0 and adds column 1 of each row up to the last non-empty one, without rounding.
    ''' It then adds the family pension box, so that amount is always part of txtOSOthers.
    ''' </summary>
    Private Sub sprOSOther_Change(sender As Object, e As ChangeEventArgs) Handles sprOSOther.Change
        Dim i As Short
        txtOSOthers.Text = 0
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1

            txtOSOthers.Text = Val(txtOSOthers.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)

        Next
        txtOSOthers.Text = Val(txtOSOthers.Text) + Val(txtFamilyPension.Text)

    End Sub

    Private Sub txtFamilyPension_TextChanged(sender As Object, e As EventArgs) Handles txtFamilyPension.TextChanged
        ' Reuses the grid handler so the pension and the grid rows are re-added together. Passing
        ' Nothing works because the handler never reads sender or e.
        sprOSOther_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Totals the six section 68 to 69D boxes into txtOSTot115BBE.
    ''' </summary>
    Private Sub txtOS68_TextChanged(sender As Object, e As EventArgs) Handles txtOS68.TextChanged, txtOS69.TextChanged, txtOS69A.TextChanged, txtOS69B.TextChanged, txtOS69C.TextChanged, txtOS69D.TextChanged
        txtOSTot115BBE.Text = Val(txtOS68.Text) + Val(txtOS69.Text) + Val(txtOS69A.Text) + Val(txtOS69B.Text) + Val(txtOS69C.Text) + Val(txtOS69D.Text)
    End Sub

    ''' <summary>
    ''' Sums column 1 of the special-rate grid, unrounded, into txtIncChrgAtSpecialRate. Resetting
    ''' the box to 0 first makes each change a full recount.
    ''' </summary>
    Private Sub sprOSSI_Change(sender As Object, e As ChangeEventArgs) Handles sprOSSI.Change
        Dim i As Short
        txtIncChrgAtSpecialRate.Text = 0
        For i = 0 To sprOSSI_Sheet1.NonEmptyRowCount - 1

            txtIncChrgAtSpecialRate.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(sprOSSI_Sheet1.Cells(i, 1).Value)

        Next


    End Sub

    ''' <summary>
    ''' Net other-source income is gross minus txtTotalSec57, plus the 58 and 59 boxes. For example,
    ''' 10000 - 2000 + 0 + 0 gives 8000.
    ''' </summary>
    Private Sub txtOtherGrossIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherGrossIncome.TextChanged, txtTotalSec57.TextChanged, txtOSDed58.TextChanged, txtOSDed59.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtOtherGrossIncome.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub

    ''' <summary>
    ''' Resets the four donation totals to 0, then walks every row up to the last non-empty one.
    ''' Columns 6, 7, 8 and 9 are added into the cash, other, total and eligible boxes respectively.
    ''' The raw cell values are added to the Val of the running text.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        Dim i As Short

        txtAmtDonationA.Text = 0
        txtELgAmtDonationA.Text = 0
        txtCashDonationA.Text = 0
        txtOthDonationA.Text = 0
        For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtCashDonationA.Text = Val(txtCashDonationA.Text) + spr80GA_Sheet1.Cells(i, 6).Value
            txtOthDonationA.Text = Val(txtOthDonationA.Text) + spr80GA_Sheet1.Cells(i, 7).Value
            txtAmtDonationA.Text = Val(txtAmtDonationA.Text) + spr80GA_Sheet1.Cells(i, 8).Value
            txtELgAmtDonationA.Text = Val(txtELgAmtDonationA.Text) + spr80GA_Sheet1.Cells(i, 9).Value

        Next
    End Sub

    ''' <summary>
    ''' Keeps column 8 of the edited row equal to cash plus other, e.g. 500 + 1500 gives 2000. That
    ''' column is what the Change handler adds into txtAmtDonationA.
    ''' </summary>
    Private Sub spr80GA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GA.EditChange
        spr80GA_Sheet1.Cells(e.Row, 8).Value = Val(spr80GA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GA_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ''' <summary>
    ''' Same column layout as the 80GA grid, feeding the B-series totals. Only the loop counter type
    ''' differs.
    ''' </summary>
    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        Dim i As Integer

        txtAmtDonationB.Text = 0
        txtELgAmtDonationB.Text = 0
        txtCashDonationB.Text = 0
        txtOthDonationB.Text = 0
        For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtCashDonationB.Text = Val(txtCashDonationB.Text) + spr80GB_Sheet1.Cells(i, 6).Value
            txtOthDonationB.Text = Val(txtOthDonationB.Text) + spr80GB_Sheet1.Cells(i, 7).Value
            txtAmtDonationB.Text = Val(txtAmtDonationB.Text) + spr80GB_Sheet1.Cells(i, 8).Value
            txtELgAmtDonationB.Text = Val(txtELgAmtDonationB.Text) + spr80GB_Sheet1.Cells(i, 9).Value

        Next
    End Sub

    ''' <summary>
    ''' Column 8 of the edited row is recomputed as column 6 plus column 7, exactly as in the 80GA
    ''' grid.
    ''' </summary>
    Private Sub spr80GB_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80GB.EditChange
        spr80GB_Sheet1.Cells(e.Row, 8).Value = Val(spr80GB_Sheet1.Cells(e.Row, 6).Value) + Val(spr80GB_Sheet1.Cells(e.Row, 7).Value)

    End Sub
End Class
