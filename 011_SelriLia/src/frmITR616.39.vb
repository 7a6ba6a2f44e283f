' Keeps the computed boxes of the form in step with what the user types. Each handler reads other
' text boxes through Val, which counts blank or non-numeric text as zero, and writes a derived
' figure into another box. Writing a box's Text raises that box's own TextChanged, so the handlers
' form chains: normal-rate tax feeds total tax payable, which feeds cess and gross liability,
' which feeds gross tax payable. The text boxes are the only shared state, so each handler works
' from whatever the other boxes hold at that moment. Grid handlers add up two columns, or add a
' row or column when the user advances.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop.Word

Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread
Imports FarPoint.Excel

Imports MySql.Data.MySqlClient
Imports System.Math

Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium
Imports VB = Microsoft.VisualBasic


Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Balance = gross total minus both deductions, floored at zero. For example, 500,000 − 50,000
    ''' − 480,000 gives 0, not −30,000. The twin handler below repeats the same rule, so editing
    ''' either deduction gives the same result.
    ''' </summary>
    Private Sub txtDeduction10A_TextChanged(sender As Object, e As EventArgs) Handles txtDeduction10A.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub


    Private Sub txtDeductionChapVIA_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionChapVIA.TextChanged
        If Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text) < 0 Then
            txtBalanceTotalIncome.Text = 0
        Else
            txtBalanceTotalIncome.Text = Val(txtGrossTotalIncome.Text) - Val(txtDeduction10A.Text) - Val(txtDeductionChapVIA.Text)
        End If
    End Sub

    ''' <summary>
    ''' Writing the rounded value back into this box raises this handler again. The second pass
    ''' starts from the already-rounded text, and only then is the normal-rate figure recomputed.
    ''' </summary>
    Private Sub txtBalanceTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceTotalIncome.TextChanged
        txtBalanceTotalIncome.Text = RoundNumberToNearest10(Val(txtBalanceTotalIncome.Text))
        ' Income chargeable at normal rate is the balance minus the Schedule SI total, kept at
        ' zero or above. The same rule runs when either box changes.
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
            txtIncChargeableNormalRate.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)
        Else
            txtIncChargeableNormalRate.Text = 0
        End If
    End Sub

    Private Sub txtSchSITotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSchSITotalIncome.TextChanged
        If Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text) > 0 Then
            txtIncChargeableNormalRate.Text = Val(txtBalanceTotalIncome.Text) - Val(txtSchSITotalIncome.Text)
        Else
            txtIncChargeableNormalRate.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' CalSurcharge runs first, so the cess and tax here use the surcharge for the new income. Its
    ''' write to txtDeemedSurcharge also fires that box's handler, which computes the same cess and
    ''' tax. Writing them again here leaves the same values.
    ''' </summary>
    Private Sub txtdeemedIncome_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedIncome.TextChanged
        CalSurcharge()
        ' Cess is 3% of income plus surcharge. For example, 2,000,000 + 70,000 gives 62,100, and
        ' the deemed tax becomes 2,132,100. Math.Round on a Double rounds halves to the even
        ' number.
        txtdeemedEducation.Text = Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub


    ''' <summary>
    ''' Chooses a surcharge band from txtDeemedncome115JB but takes the rate base from
    ''' txtdeemedIncome. The ElseIf order matters: each narrow capped range is tested before the
    ''' wider open range with the same rate. Values at or below 10,000,000 get no surcharge. CLng
    ''' rounds to the nearest whole number.
    ''' </summary>
    Private Sub CalSurcharge()
        Dim surcharge, surcharge1 As Long

        ' In this range the surcharge is the smaller of 12% of deemed income and the capped
        ' formula below. For example, 101,000,000 with deemed income 15,000,000 gives 1,800,000
        ' against 17,500,000, so 1,800,000 is kept.
        If Val(txtDeemedncome115JB.Text) >= 100000010 And Val(txtDeemedncome115JB.Text) <= 102238810 Then
            surcharge = CLng(Val(txtdeemedIncome.Text) * 0.12)
            surcharge1 = CLng(1500000 + (Val(txtDeemedncome115JB.Text) - 100000000 - (Val(txtdeemedIncome.Text) - 30000000)))
            If surcharge1 < surcharge Then
                surcharge = surcharge1
            End If
        ElseIf Val(txtDeemedncome115JB.Text) > 100000000 Then
            surcharge = CLng(Val(txtdeemedIncome.Text) * 0.12)
        ElseIf Val(txtDeemedncome115JB.Text) >= 10000010 And Val(txtDeemedncome115JB.Text) <= 10218980 Then
            surcharge = CLng(Val(txtdeemedIncome.Text) * 0.07)
            surcharge1 = CLng((Val(txtDeemedncome115JB.Text) - 10000000) * 0.7)
            If surcharge1 < surcharge Then
                surcharge = surcharge1
            End If
        ElseIf Val(txtDeemedncome115JB.Text) > 10000000 Then
            surcharge = CLng(Val(txtdeemedIncome.Text) * 0.07)
        Else
            surcharge = 0
        End If
        ' Assigning this box triggers txtDeemedSurcharge_TextChanged, which refreshes cess and
        ' deemed tax.
        txtDeemedSurcharge.Text = surcharge
    End Sub



    Private Sub txtDeemedSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged
        txtdeemedEducation.Text = Math.Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    ''' <summary>
    ''' Fired by the cess writes above, so the total deemed tax is always rebuilt from the three
    ''' parts on screen.
    ''' </summary>
    Private Sub txtdeemedEducation_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedEducation.TextChanged
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub

    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text)
    End Sub

    Private Sub txtSplRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtSplRateTax.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text)
    End Sub

    ''' <summary>
    ''' Cess is 3% of tax payable plus whatever txtSurcharge currently holds. Writing gross
    ''' liability then fires its handler, which updates gross tax payable.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        txtEduCess.Text = Math.Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Gross tax payable is the larger of deemed tax and gross liability. IIf evaluates both
    ''' branches, which is harmless here. Deemed tax is also copied to its own current-year field.
    ''' </summary>
    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        txtTaxUs115JBCurrAssYr.Text = Val(txtdeemedTax.Text)
    End Sub

    ''' <summary>
    ''' Mirror of the deemed-tax handler: same larger-of choice, but this one copies gross liability
    ''' into the other-provisions field.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        txtTaxOthProvCurrAssYr.Text = Val(txtGrossTaxLiability.Text)
    End Sub

    ''' <summary>
    ''' The four source boxes each recompute the same sum, so the order of edits does not matter.
    ''' Writing the total fires the handler that subtracts the special-rate income.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDividendsIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    Private Sub txtInterestIncome_TextChanged(sender As Object, e As EventArgs) Handles txtInterestIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    Private Sub txtRentalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtRentalIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub
    Private Sub txtOtherGrossIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherGrossIncome.TextChanged
        txtTotalOtherSourcesIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtOtherGrossIncome.Text)
    End Sub

    Private Sub txtWinningFromLotteries_TextChanged(sender As Object, e As EventArgs) Handles txtWinningFromLotteries.TextChanged
        ' txtDTAA is included in the special-rate sum even though only the lottery and XIIA boxes
        ' trigger it here.
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub
    Private Sub txtOthIncomeUndXIIA_TextChanged(sender As Object, e As EventArgs) Handles txtOthIncomeUndXIIA.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub

    Private Sub txtTotalOtherSourcesIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged
        ' No floor is applied, so a special-rate figure above the total leaves a negative balance
        ' here and in the income derived from it.
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
    End Sub

    Private Sub txtExpensesSec57_TextChanged(sender As Object, e As EventArgs) Handles txtExpensesSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub
    Private Sub txtDepreciationSec57_TextChanged(sender As Object, e As EventArgs) Handles txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' Other-source income = balance minus the section 57 total. It is recomputed when either box
    ''' changes, and a negative result is kept.
    ''' </summary>
    Private Sub txtBalanceOtherSources_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceOtherSources.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    Private Sub txtTotalSec57_TextChanged(sender As Object, e As EventArgs) Handles txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text)
    End Sub

    ''' <summary>
    ''' Net race-horse income is receipts minus deductions, with no floor. The result feeds the
    ''' other-source sum only when txtOtherIncomeOthSource changes.
    ''' </summary>
    Private Sub txtReceiptRaceHorse_TextChanged(sender As Object, e As EventArgs) Handles txtReceiptRaceHorse.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub
    Private Sub txtDeductionSec57RaceHorse_TextChanged(sender As Object, e As EventArgs) Handles txtDeductionSec57RaceHorse.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text)
    End Sub

    Private Sub txtOtherIncomeOthSource_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncomeOthSource.TextChanged
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
    End Sub

    ''' <summary>
    ''' Each cell change resets both totals to zero and re-adds columns 6 and 7 for rows 0 to
    ''' NonEmptyRowCount − 1. With no filled rows the totals stay 0. The 80GB, 80GD and 80GC grids
    ''' below follow the same pattern.
    ''' </summary>
    Private Sub spr80GA_Change(sender As Object, e As ChangeEventArgs) Handles spr80GA.Change
        txtTotal80GA.Text = 0
        txtElgAmtTotal80GA.Text = 0
        For r As Integer = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(r, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(r, 7).Value

        Next
    End Sub

    Private Sub spr80GB_Change(sender As Object, e As ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0
        txtElgAmtTotal80GB.Text = 0
        For r As Integer = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(r, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(r, 7).Value
        Next
    End Sub
    Private Sub spr80GD_Change(sender As Object, e As ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0
        txtElgAmtTotal80GD.Text = 0
        For r As Integer = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(r, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(r, 7).Value
        Next
    End Sub

    Private Sub spr80GC_Change(sender As Object, e As ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0
        txtElgAmtTotal80GC.Text = 0
        For r As Integer = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(r, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(r, 7).Value
        Next
    End Sub

    ''' <summary>
    ''' One handler serves all five exempt-income boxes. A negative agricultural figure is replaced
    ''' with 0, which fires this handler again. That second pass sums using the zeroed value.
    ''' </summary>
    Private Sub txtInterestExmptIncome_TextChanged(sender As Object, e As EventArgs) Handles txtInterestExmptIncome.TextChanged, txtDividendExmptIncome.TextChanged,
                    txtLTCGExmptIncome.TextChanged, txtOtherExemptIncome.TextChanged, txtNetAgriIncome.TextChanged
        If Val(txtNetAgriIncome.Text) < 0 Then
            txtNetAgriIncome.Text = 0
        End If
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtNetAgriIncome.Text) + Val(txtOtherExemptIncome.Text)
        ' The cleaned agricultural figure is also copied as text into txtAgriIncome.
        txtAgriIncome.Text = txtNetAgriIncome.Text
    End Sub

    ''' <summary>
    ''' When the Advance event reports forward movement, one row is appended so the user can keep
    ''' entering business activities.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext = True Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' After a pick in the column-0 drop-down list, the chosen row's column 3 (labelled Code when
    ''' the list opens) goes to grid column 0. Its column 2 (SubSector) goes to column 1. Nothing is
    ''' copied if the list has no filled rows or nothing is selected.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorClosed(sender As Object, e As SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed

        Dim spr As FarPoint.Win.Spread.FpSpread
        spr = e.SubEditor

        If spr.ActiveSheet.SelectionCount > 0 Then

            Select Case e.Column

                Case 0

                    If spr.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub

                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = spr.ActiveSheet.Cells(spr.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = spr.ActiveSheet.Cells(spr.ActiveSheet.ActiveRowIndex, 2).Text

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Sets up the drop-down list for column 0: the first column is hidden, the headers are
    ''' labelled and sized, repeated Sector values are merged, and no row or column starts active.
    ''' Any error jumps to L1, which resumes at L0 and leaves quietly, so setup can stop partway
    ''' without telling the user.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorOpening(sender As Object, e As SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        Dim spr As FarPoint.Win.Spread.FpSpread
        On Error GoTo L1
        spr = e.SubEditor
        Select Case e.Column

            Case 0

                spr.BorderStyle = BorderStyle.FixedSingle
                spr.Width = 545
                spr.Height = 0

                spr.ActiveSheet.Columns(0).Visible = False

                spr.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
                spr.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
                spr.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy

                spr.ActiveSheet.Columns(1).Label = "Sector"
                spr.ActiveSheet.Columns(2).Label = "SubSector"
                spr.ActiveSheet.Columns(3).Label = "Code"

                spr.ActiveSheet.Columns(1).Width = 150
                spr.ActiveSheet.Columns(2).Width = 250
                spr.ActiveSheet.Columns(3).Width = 50

                spr.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always

                spr.ActiveSheet.ActiveRowIndex = -1
                spr.ActiveSheet.ActiveColumnIndex = -1


        End Select
L0:
        Exit Sub
L1:
        Resume L0
    End Sub

    ''' <summary>
    ''' Entering a column-0 cell gives that row the mcbBusinessCode cell type, so the picker is set
    ''' up row by row as rows are reached.
    ''' </summary>
    Private Sub sprBusinessActivity_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprBusinessActivity.EnterCell

        Select Case e.Column
            Case 0
                Me.sprBusinessActivity_Sheet1.Cells(e.Row, 0).CellType = mcbBusinessCode
        End Select

    End Sub

    Private Sub sprDDT_Advance(sender As Object, e As AdvanceEventArgs) Handles sprDDT.Advance
        If e.AdvanceNext = True Then
            Call DDTAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Appends a column that copies width and header font from the previous last column. Its label
    ''' is ColumnCount − 4; for example, growing to 6 columns labels the new one "2". It needs at
    ''' least one column already present. Each filled row also copies font, cell type and formula
    ''' text from the previous column.
    ''' </summary>
    Private Sub DDTAdvanceNext()
        sprDDT_Sheet1.ColumnCount += 1
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Width = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Width
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Label = (sprDDT_Sheet1.ColumnCount - 4).ToString
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Font

        For r As Integer = 0 To sprDDT_Sheet1.NonEmptyRowCount - 1
            sprDDT_Sheet1.Cells(r, sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.Cells(r, sprDDT_Sheet1.ColumnCount - 2).Font
            sprDDT_Sheet1.Cells(r, sprDDT_Sheet1.ColumnCount - 1).CellType = sprDDT_Sheet1.Cells(r, sprDDT_Sheet1.ColumnCount - 2).CellType
            sprDDT_Sheet1.Cells(r, sprDDT_Sheet1.ColumnCount - 1).Formula = sprDDT_Sheet1.Cells(r, sprDDT_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub
    Private Sub sprBBS_Advance(sender As Object, e As AdvanceEventArgs) Handles sprBBS.Advance
        If e.AdvanceNext = True Then
            Call BBSAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Same column-growing steps as DDTAdvanceNext, applied to the BBS grid.
    ''' </summary>
    Private Sub BBSAdvanceNext()
        sprBBS_Sheet1.ColumnCount += 1
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Width = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Width
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Label = (sprBBS_Sheet1.ColumnCount - 4).ToString
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Font

        For r As Integer = 0 To sprBBS_Sheet1.NonEmptyRowCount - 1
            sprBBS_Sheet1.Cells(r, sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.Cells(r, sprBBS_Sheet1.ColumnCount - 2).Font
            sprBBS_Sheet1.Cells(r, sprBBS_Sheet1.ColumnCount - 1).CellType = sprBBS_Sheet1.Cells(r, sprBBS_Sheet1.ColumnCount - 2).CellType
            sprBBS_Sheet1.Cells(r, sprBBS_Sheet1.ColumnCount - 1).Formula = sprBBS_Sheet1.Cells(r, sprBBS_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub


    ''' <summary>
    ''' Total relief adds the three relief boxes. Only the 90 and 91 handlers here refresh it.
    ''' </summary>
    Private Sub txtRelief90_TextChanged(sender As Object, e As EventArgs) Handles txtRelief90.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub

    ''' <summary>
    ''' Besides the total, net tax liability is the 115JD tax minus relief 91, floored at zero. For
    ''' example, 50,000 − 60,000 gives 0.
    ''' </summary>
    Private Sub txtRelief91_TextChanged(sender As Object, e As EventArgs) Handles txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)

        If Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text) < 0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If
    End Sub

    ''' <summary>
    ''' Total interest adds the 234A, 234B and 234C boxes whenever A or B changes.
    ''' </summary>
    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

    Private Sub txtInt234B_TextChanged(sender As Object, e As EventArgs) Handles txtInt234B.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text)
    End Sub

End Class
