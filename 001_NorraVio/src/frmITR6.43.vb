' Keeps the derived figures of an income tax return form current as the user types. Each
' TextChanged or grid Change handler reads its inputs with Val, which turns blank or non-numeric
' text into 0, and writes a sum, difference, maximum or 3 percent cess into another box. Writing a
' box's Text raises that box's own TextChanged, so handlers chain: normal and special-rate tax
' feed tax payable, which feeds cess and gross liability, which feed gross tax payable. The grid
' handlers total rows into boxes, append rows or columns when the user advances past the end, and
' fill two columns from a pick-list sub editor.
Imports ReportWritingWrapper
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Interactions
Imports Microsoft.Office.Interop
Imports Microsoft
Imports System.Math


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cess is 3 percent of deemed tax plus surcharge, rounded by Math.Round, which sends halves to
    ''' the even neighbour. For 12345 and 0 this gives Round(370.35) = 370, and deemed tax becomes
    ''' 12715. Setting txtdeemedEducation runs its own handler first, so deemed tax is written twice
    ''' with the same result.
    ''' </summary>
    Private Sub txtDeemedSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtDeemedSurcharge.TextChanged
        txtdeemedEducation.Text = Round((Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text)) * 0.03)
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)

    End Sub

    ''' <summary>
    ''' Lets a cess typed by hand flow into the deemed total until the surcharge changes again.
    ''' </summary>
    Private Sub txtdeemedEducation_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedEducation.TextChanged
        txtdeemedTax.Text = Val(txtdeemedIncome.Text) + Val(txtDeemedSurcharge.Text) + Val(txtdeemedEducation.Text)
    End Sub
    ''' <summary>
    ''' This handler and its twin below share one formula, so either input refreshes tax payable,
    ''' which then drives cess and gross liability.
    ''' </summary>
    Private Sub txtNormalRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtNormalRateTax.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text)
    End Sub

    Private Sub txtSplRateTax_TextChanged(sender As Object, e As EventArgs) Handles txtSplRateTax.TextChanged
        txtTaxPayableOnTotalIncome.Text = Val(txtNormalRateTax.Text) + Val(txtSplRateTax.Text)
    End Sub

    ''' <summary>
    ''' Cess is Round of 3 percent of tax plus surcharge, and liability adds all three. For 100000
    ''' and 10000 that gives 3300 and 113300. Cess is written before liability reads it, so the new
    ''' cess is counted.
    ''' </summary>
    Private Sub txtTaxPayableOnTotalIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayableOnTotalIncome.TextChanged
        txtEduCess.Text = Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' Gross tax payable is the larger of deemed tax and gross liability, so 50000 against 42000
    ''' shows 50000. The copy goes through Val, so "500x" becomes 500.
    ''' </summary>
    Private Sub txtdeemedTax_TextChanged(sender As Object, e As EventArgs) Handles txtdeemedTax.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        txtTaxUs115JBCurrAssYr.Text = Val(txtdeemedTax.Text)
    End Sub

    ''' <summary>
    ''' Uses the same comparison as the deemed handler, so the maximum stays current whichever side
    ''' changes last. On a tie both values are equal.
    ''' </summary>
    Private Sub txtGrossTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtGrossTaxLiability.TextChanged
        txtGrossTaxPayable.Text = IIf(Val(txtdeemedTax.Text) > Val(txtGrossTaxLiability.Text), Val(txtdeemedTax.Text), Val(txtGrossTaxLiability.Text))
        txtTaxOthProvCurrAssYr.Text = Val(txtGrossTaxLiability.Text)
    End Sub

    '****OtherIncome****
    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtDividendsIncome.TextChanged
        ' This sum is repeated in the three handlers below, so any of the four inputs refreshes
        ' the total, which then recalculates the balance.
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

    ''' <summary>
    ''' A single handler covers all six special-rate inputs.
    ''' </summary>
    Private Sub txtOthIncomeUndXIIA_TextChanged(sender As Object, e As EventArgs) Handles txtOthIncomeUndXIIA.TextChanged, txtOS115BBG.TextChanged, _
        txtOS115BBF.TextChanged, txtOS115BBE.TextChanged, txtDTAA.TextChanged, txtWinningFromLotteries.TextChanged
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text) + Val(txtOS115BBE.Text) + Val(txtOS115BBG.Text) + Val(txtOS115BBF.Text)
    End Sub

    ''' <summary>
    ''' With 80000 in total and 20000 at special rates, the balance is 60000.
    ''' </summary>
    Private Sub txtTotalOtherSourcesIncome_TextChanged(sender As Object, e As EventArgs) Handles txtTotalOtherSourcesIncome.TextChanged
        txtBalanceOtherSources.Text = Val(txtTotalOtherSourcesIncome.Text) - Val(txtIncChrgAtSpecialRate.Text)
    End Sub

    Private Sub txtExpensesSec57_TextChanged(sender As Object, e As EventArgs) Handles txtExpensesSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub
    Private Sub txtDepreciationSec57_TextChanged(sender As Object, e As EventArgs) Handles txtDepreciationSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' Any of its four inputs recomputes the result: the balance less the section 57 total, with
    ''' the 58 and 59 amounts added.
    ''' </summary>
    Private Sub txtBalanceOtherSources_TextChanged(sender As Object, e As EventArgs) Handles txtBalanceOtherSources.TextChanged, txtTotalSec57.TextChanged, txtOSDed58.TextChanged, txtOSDed59.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtBalanceOtherSources.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub

    ''' <summary>
    ''' Receipts less the section 57 deduction, with the 59 and 58 amounts added, recomputed from
    ''' any of its four inputs.
    ''' </summary>
    Private Sub txtReceiptRaceHorse_TextChanged(sender As Object, e As EventArgs) Handles txtReceiptRaceHorse.TextChanged, txtOSDed58RaceHor.TextChanged, txtOSDed59RaceHor.TextChanged, txtDeductionSec57RaceHorse.TextChanged
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text) + Val(txtOSDed59RaceHor.Text) + Val(txtOSDed58RaceHor.Text)
    End Sub

    ''' <summary>
    ''' Recomputed only when txtOtherIncomeOthSource changes.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncomeOthSource.TextChanged
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + Val(txtBalanceRaceHorseIncome.Text)
    End Sub
    '80G
    Private Sub spr80GA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GA.Change
        ' Both totals restart at 0 and are rebuilt from the first row to the last non-empty row,
        ' adding column 6 and column 7. Each write leaves the running sum in the box for the next
        ' pass. The GB, GD and GC handlers repeat this on their own grids.
        txtTotal80GA.Text = 0 : txtElgAmtTotal80GA.Text = 0
        For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
            txtTotal80GA.Text = Val(txtTotal80GA.Text) + spr80GA_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GA.Text = Val(txtElgAmtTotal80GA.Text) + spr80GA_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    Private Sub spr80GB_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GB.Change
        txtTotal80GB.Text = 0 : txtElgAmtTotal80GB.Text = 0
        For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
            txtTotal80GB.Text = Val(txtTotal80GB.Text) + spr80GB_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GB.Text = Val(txtElgAmtTotal80GB.Text) + spr80GB_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    Private Sub spr80GD_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GD.Change
        txtTotal80GD.Text = 0 : txtElgAmtTotal80GD.Text = 0
        For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
            txtTotal80GD.Text = Val(txtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GD.Text = Val(txtElgAmtTotal80GD.Text) + spr80GD_Sheet1.Cells(i, 7).Value
        Next
    End Sub

    Private Sub spr80GC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles spr80GC.Change
        txtTotal80GC.Text = 0 : txtElgAmtTotal80GC.Text = 0
        For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
            txtTotal80GC.Text = Val(txtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 6).Value
            txtElgAmtTotal80GC.Text = Val(txtElgAmtTotal80GC.Text) + spr80GC_Sheet1.Cells(i, 7).Value
        Next
    End Sub
    Private Sub txtInterestExmptIncome_TextChanged(sender As Object, e As EventArgs) Handles txtInterestExmptIncome.TextChanged, txtLTCGExmptIncome.TextChanged, _
        txtDividendExmptIncome.TextChanged, txtOtherExemptIncome.TextChanged, txtNetAgriIncome.TextChanged
        ' A negative agricultural income is clamped to 0. Writing "0" re-enters this handler,
        ' which computes the totals, and the outer call then computes them again with the same
        ' values. For -500, both the exempt total and txtAgriIncome see 0.
        If Val(txtNetAgriIncome.Text) < 0.0 Then
            txtNetAgriIncome.Text = 0
        End If
        txtISchEITotal.Text = Val(txtInterestExmptIncome.Text) + Val(txtDividendExmptIncome.Text) + Val(txtLTCGExmptIncome.Text) + Val(txtNetAgriIncome.Text) + Val(txtOtherExemptIncome.Text)
        txtAgriIncome.Text = txtNetAgriIncome.Text
    End Sub

    ''' <summary>
    ''' Only forward advancing appends a row, so entry can continue below the last row.
    ''' </summary>
    Private Sub sprBusinessActivity_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBusinessActivity.Advance
        If e.AdvanceNext = True Then
            sprBusinessActivity_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' After the column 0 pick list closes with a selection and at least one row, the active row's
    ''' column 3 (labelled Code) goes into column 0 and its column 2 (SubSector) into column 1 of
    ''' the edited row.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorClosed(sender As Object, e As FarPoint.Win.Spread.SubEditorClosedEventArgs) Handles sprBusinessActivity.SubEditorClosed
        Dim sprNature As FarPoint.Win.Spread.FpSpread = e.SubEditor
        If sprNature.ActiveSheet.SelectionCount > 0 Then
            Select Case e.Column
                Case 0
                    If sprNature.ActiveSheet.NonEmptyRowCount = 0 Then Exit Sub
                    sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = sprNature.ActiveSheet.Cells(sprNature.ActiveSheet.ActiveRowIndex, 3).Text
                    sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = sprNature.ActiveSheet.Cells(sprNature.ActiveSheet.ActiveRowIndex, 2).Text
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Only column 0 gets this styling: a hidden first column, sized and labelled Sector, SubSector
    ''' and Code columns, and merged repeated sectors. Clearing the active row and column leaves no
    ''' row preselected.
    ''' </summary>
    Private Sub sprBusinessActivity_SubEditorOpening(sender As Object, e As FarPoint.Win.Spread.SubEditorOpeningEventArgs) Handles sprBusinessActivity.SubEditorOpening
        If e.Column <> 0 Then Exit Sub
        Dim sprNature As FarPoint.Win.Spread.FpSpread = e.SubEditor
        sprNature.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        sprNature.Width = 545 : sprNature.Height = 0
        sprNature.ActiveSheet.Columns(0).Visible = False
        sprNature.ActiveSheet.ColumnHeader.Columns(1).ForeColor = Color.Navy
        sprNature.ActiveSheet.ColumnHeader.Columns(2).ForeColor = Color.Navy
        sprNature.ActiveSheet.ColumnHeader.Columns(3).ForeColor = Color.Navy
        sprNature.ActiveSheet.Columns(1).Label = "Sector"
        sprNature.ActiveSheet.Columns(2).Label = "SubSector"
        sprNature.ActiveSheet.Columns(3).Label = "Code"
        sprNature.ActiveSheet.Columns(1).Width = 150 : sprNature.ActiveSheet.Columns(2).Width = 250 : sprNature.ActiveSheet.Columns(3).Width = 50
        sprNature.ActiveSheet.Columns(1).MergePolicy = FarPoint.Win.Spread.Model.MergePolicy.Always
        sprNature.ActiveSheet.ActiveRowIndex = -1
        sprNature.ActiveSheet.ActiveColumnIndex = -1
    End Sub

    '****DDT*****
    Private Sub sprDDT_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDDT.Advance
        ' On this grid, advancing forward adds a column rather than a row.
        If e.AdvanceNext = True Then
            DDTAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' The new column copies the previous column's header width and font. For each row up to the
    ''' last non-empty one it also copies the font, cell type and formula text as is. The label is
    ''' the column count less 4, so growing from 5 to 6 columns labels the new column "2".
    ''' </summary>
    Private Sub DDTAdvanceNext()
        sprDDT_Sheet1.ColumnCount += 1
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Width = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Width
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Label = (sprDDT_Sheet1.ColumnCount - 4).ToString
        sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.ColumnHeader.Columns.Get(sprDDT_Sheet1.ColumnCount - 2).Font
        For i = 0 To sprDDT_Sheet1.NonEmptyRowCount - 1
            sprDDT_Sheet1.Cells(i, sprDDT_Sheet1.ColumnCount - 1).Font = sprDDT_Sheet1.Cells(i, sprDDT_Sheet1.ColumnCount - 2).Font
            sprDDT_Sheet1.Cells(i, sprDDT_Sheet1.ColumnCount - 1).CellType = sprDDT_Sheet1.Cells(i, sprDDT_Sheet1.ColumnCount - 2).CellType
            sprDDT_Sheet1.Cells(i, sprDDT_Sheet1.ColumnCount - 1).Formula = sprDDT_Sheet1.Cells(i, sprDDT_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub

    '***BBS*******
    Private Sub sprBBS_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBBS.Advance
        If e.AdvanceNext = True Then
            BBSAdvanceNext()
        End If
    End Sub

    ''' <summary>
    ''' Same routine as DDTAdvanceNext, applied to sprBBS_Sheet1.
    ''' </summary>
    Private Sub BBSAdvanceNext()
        sprBBS_Sheet1.ColumnCount += 1
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Width = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Width
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Label = (sprBBS_Sheet1.ColumnCount - 4).ToString
        sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.ColumnHeader.Columns.Get(sprBBS_Sheet1.ColumnCount - 2).Font
        For i = 0 To sprBBS_Sheet1.NonEmptyRowCount - 1
            sprBBS_Sheet1.Cells(i, sprBBS_Sheet1.ColumnCount - 1).Font = sprBBS_Sheet1.Cells(i, sprBBS_Sheet1.ColumnCount - 2).Font
            sprBBS_Sheet1.Cells(i, sprBBS_Sheet1.ColumnCount - 1).CellType = sprBBS_Sheet1.Cells(i, sprBBS_Sheet1.ColumnCount - 2).CellType
            sprBBS_Sheet1.Cells(i, sprBBS_Sheet1.ColumnCount - 1).Formula = sprBBS_Sheet1.Cells(i, sprBBS_Sheet1.ColumnCount - 2).Formula
        Next
    End Sub
    '*115JD*****
    Private Sub txtRelief90_TextChanged(sender As Object, e As EventArgs) Handles txtRelief90.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
    End Sub
    ''' <summary>
    ''' Net liability subtracts only relief 91 from the 115JD tax, floored at 0. So 5000 less 7000
    ''' gives 0, and 5000 less 2000 gives 3000. The 115JD handler applies the same rule.
    ''' </summary>
    Private Sub txtRelief91_TextChanged(sender As Object, e As EventArgs) Handles txtRelief91.TextChanged
        txtTotalRelief.Text = Val(txtRelief89.Text) + Val(txtRelief90.Text) + Val(txtRelief91.Text)
        If Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text) < 0.0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If
    End Sub
    '*Other Tax Related Info
    Private Sub txtInt234A_TextChanged(sender As Object, e As EventArgs) Handles txtInt234A.TextChanged, txtInt234B.TextChanged, txtInt234C.TextChanged, txtInt234F.TextChanged
        txtTotalInterest.Text = Val(txtInt234A.Text) + Val(txtInt234B.Text) + Val(txtInt234C.Text) + Val(txtInt234F.Text)
    End Sub
    Private Sub txtTaxPayable115JD_TextChanged(sender As Object, e As EventArgs) Handles txtTaxPayable115JD.TextChanged
        If Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text) < 0.0 Then
            txtNetTaxLiability.Text = 0
        Else
            txtNetTaxLiability.Text = Val(txtTaxPayable115JD.Text) - Val(txtRelief91.Text)
        End If

    End Sub

    ''' <summary>
    ''' This sum is repeated in the interest handler below, so 3000 and 450 give 3450 whichever
    ''' changes.
    ''' </summary>
    Private Sub txtNetTaxLiability_TextChanged(sender As Object, e As EventArgs) Handles txtNetTaxLiability.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub

    Private Sub txtTotalInterest_TextChanged(sender As Object, e As EventArgs) Handles txtTotalInterest.TextChanged
        txtAggregateLiability.Text = Val(txtNetTaxLiability.Text) + Val(txtTotalInterest.Text)
    End Sub
    ''' <summary>
    ''' Forward advancing appends a row, as on the business activity grid.
    ''' </summary>
    Private Sub sprBP1_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBP1.Advance
        If e.AdvanceNext = True Then
            sprBP1_Sheet1.RowCount += 1
        End If
    End Sub
    Private Sub txtTotalTCS_TextChanged(sender As Object, e As EventArgs) Handles txtTotalTCS.TextChanged
        txtTCSPaid.Text = Val(txtTotalTCS.Text)
    End Sub
    '***OtherSources Gross*****
    Private Sub sprOSOther_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        ' Blank text reads as 0 through Val, and each clear fires the dependent totals.
        ' txtOS115BBE and txtDTAA are left as they are.
        txtOtherGrossIncome.Text = ""
        txtOthIncomeUndXIIA.Text = ""
        txtOS115BBF.Text = ""
        txtOS115BBG.Text = ""

        ' Each row is bucketed by its column 0 text. The 115BBDA label adds to txtOS115BBF and the
        ' 115BBG label to txtOS115BBG. "Others" adds to neither special bucket, and any other text
        ' goes to txtOthIncomeUndXIIA. Column 1 always adds to gross. Rows ("Others", 1000) and
        ' (115BBG, 500) give 500, nothing, and 1500 gross.
        For i = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            Select Case sprOSOther_Sheet1.Cells(i, 0).Text
                Case "115BBDA -Dividend income from domestic company"
                    txtOS115BBF.Text = Val(txtOS115BBF.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
                Case "115BBG -Tax on income from transfer of carbon credits"
                    txtOS115BBG.Text = Val(txtOS115BBG.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
                Case "Others"
                Case Else
                    txtOthIncomeUndXIIA.Text = Val(txtOthIncomeUndXIIA.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
            End Select
            txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOSOther_Sheet1.Cells(i, 1).Value)
        Next
        ' Cells (0,1) and (7,1) of sprOtherGross are added after the loop.
        txtOtherGrossIncome.Text = Val(txtOtherGrossIncome.Text) + Val(sprOtherGross_Sheet1.Cells(0, 1).Value) + Val(sprOtherGross_Sheet1.Cells(7, 1).Value)
    End Sub

    ''' <summary>
    ''' Same formula as the tax payable handler, so a change on either side updates cess and
    ''' liability.
    ''' </summary>
    Private Sub txtSurcharge_TextChanged(sender As Object, e As EventArgs) Handles txtSurcharge.TextChanged
        txtEduCess.Text = Round((Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text)) * 0.03)
        txtGrossTaxLiability.Text = Val(txtTaxPayableOnTotalIncome.Text) + Val(txtSurcharge.Text) + Val(txtEduCess.Text)
    End Sub

    ''' <summary>
    ''' The same total is computed when either advance tax or TDS changes.
    ''' </summary>
    Private Sub txtAdvTaxPaid_TextChanged(sender As Object, e As EventArgs) Handles txtAdvTaxPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub

    Private Sub txtTDSPaid_TextChanged(sender As Object, e As EventArgs) Handles txtTDSPaid.TextChanged
        txtTotalTaxesPaid.Text = Val(txtAdvTaxPaid.Text) + Val(txtTDSPaid.Text) + Val(txtTCSPaid.Text) + Val(txtSATaxPaid.Text)
    End Sub
End Class
