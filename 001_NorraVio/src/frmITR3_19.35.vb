' Recomputes the other-sources income totals whenever a contributing textbox or grid changes, with
' each handler writing into a field that another handler watches. The general chain runs from
' dividends, interest, rental and other amounts to gross income, then net income from other
' sources, and finally the grand total. The special-rate chain runs from the six 68–69D fields and
' the special-rate grid into txtOSTotSI. Both chains feed the current-year set-off grid. Val turns
' blank or non-numeric text into 0.
Imports System
Imports System.IO.StringWriter
Imports System.Xml.XPath
Imports System.Xml.Serialization
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accumulates into txtOSOthers.Text itself, so each pass raises its TextChanged and recomputes
    ''' the gross total. Only the first NonEmptyRowCount rows are read, from column 1.
    ''' </summary>
    Private Sub sprOSOther_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSOther.Change
        Dim I As Short
        txtOSOthers.Text = 0
        For I = 0 To sprOSOther_Sheet1.NonEmptyRowCount - 1
            txtOSOthers.Text = Val(txtOSOthers.Text) + Val(sprOSOther_Sheet1.Cells(I, 1).Value)
        Next I
        txtOSOthers.Text = Val(txtOSOthers.Text) + Val(txtFamilyPension.Text)
    End Sub
    ''' <summary>
    ''' Family pension is part of the other-income total, so a pension edit re-runs the grid sum.
    ''' </summary>
    Private Sub txtFamilyPension_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFamilyPension.TextChanged
        Call sprOSOther_Change(Nothing, Nothing)
    End Sub
    Private Sub sprOSSI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOSSI.Change
        Dim I As Short
        txtIncChrgAtSpecialRate.Text = 0
        For I = 0 To sprOSSI_Sheet1.NonEmptyRowCount - 1
            txtIncChrgAtSpecialRate.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(sprOSSI_Sheet1.Cells(I, 1).Value)
        Next I
    End Sub
    ''' <summary>
    ''' Gross less txtTotalSec57, plus the 58 and 59 fields. For example, 1000, 200, 50 and 0 give
    ''' 850.
    ''' </summary>
    Private Sub txtOtherGrossIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOSDed58.TextChanged, txtOSDed59.TextChanged, txtTotalSec57.TextChanged, txtOtherGrossIncome.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtOtherGrossIncome.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub
    Private Sub txtDividendsIncome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDividendsIncome.TextChanged, txtOSOthers.TextChanged, txtTot562x.TextChanged, txtRentalIncome.TextChanged, txtInterestIncome.TextChanged
        txtOtherGrossIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtTot562x.Text) + Val(txtOSOthers.Text)
    End Sub
    Private Sub txtOS68_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOS69D.TextChanged, txtOS69C.TextChanged, txtOS69B.TextChanged, txtOS69A.TextChanged, txtOS69.TextChanged, txtOS68.TextChanged
        txtOSTot115BBE.Text = Val(txtOS68.Text) + Val(txtOS69.Text) + Val(txtOS69A.Text) + Val(txtOS69B.Text) + Val(txtOS69C.Text) + Val(txtOS69D.Text)
    End Sub
    Private Sub txtWinningFromLotteries_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOSTot115BBE.TextChanged, txtOS_SI_PassIncome.TextChanged, txtOSPFIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged, txtWinningFromLotteries.TextChanged
        txtOSTotSI.Text = Val(txtWinningFromLotteries.Text) + Val(txtOSTot115BBE.Text) + Val(txtOSPFIncome.Text) + Val(txtOS_SI_PassIncome.Text) + Val(txtIncChrgAtSpecialRate.Text)
    End Sub
    ''' <summary>
    ''' A negative race-horse balance shows as 0 and adds nothing to the total. A balance of 400 is
    ''' shown and added.
    ''' </summary>
    Private Sub txtOtherIncomeOthSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        txtRaceHorseIncome.Text = IIf(Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Val(txtBalanceRaceHorseIncome.Text))
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + IIf(Val(txtBalanceRaceHorseIncome.Text) > 0, Val(txtBalanceRaceHorseIncome.Text), 0)
    End Sub
    ''' <summary>
    ''' Zero takes the Else branch. A loss of -300 puts 0 in other income and row 13, and 300 in
    ''' loss cell (0,4).
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIncomeFrmOthSrc.TextChanged, txtOSTotSI.TextChanged
        If Val(txtIncomeFrmOthSrc.Text) > 0 Then
            txtOtherIncome.Text = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(13, 1).Value = Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = 0
        Else
            txtOtherIncome.Text = 0
            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = -Val(txtIncomeFrmOthSrc.Text)
            sprCurrYearSetoff_Sheet1.Cells(13, 1).Value = 0
        End If
        txtIncSplRate.Text = Val(txtOSTotSI.Text)
        ' Special-rate income plus only positive normal income. For example, 500 and -300 give
        ' 500.
        txtOtherIncomeOthSource.Text = Val(txtOSTotSI.Text) + IIf(Val(txtIncomeFrmOthSrc.Text) < 0, 0, Val(txtIncomeFrmOthSrc.Text))
    End Sub
End Class
