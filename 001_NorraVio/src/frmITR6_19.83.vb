' Event handlers that keep the return form's derived figures current, plus one XML import helper.
' Each handler reads its inputs with Val, which gives 0 for blank or non-numeric text, and writes
' a total into a text box or a spreadsheet cell. Writing to a text box raises that box's
' TextChanged, so totals cascade: the section boxes feed txtOSTot115BBE, which feeds txtOSTotSI;
' gross income feeds txtIncomeFrmOthSrc, then txtOtherIncomeOthSource, then txtOtherSourceIncome.
' Advance handlers add a row when the user moves forward past the last cell. ImportCGDeduction
' turns one XML element into a row of one of eight deduction tables.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the five income boxes into the gross figure. That write fires
    ''' txtOtherGrossIncome_TextChanged, which subtracts the section 57 total.
    ''' </summary>
    Private Sub txtDividendsIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOSOthers.TextChanged, txtTot562x.TextChanged, txtDividendsIncome.TextChanged, txtInterestIncome.TextChanged, txtRentalIncome.TextChanged
        txtOtherGrossIncome.Text = Val(txtDividendsIncome.Text) + Val(txtInterestIncome.Text) + Val(txtRentalIncome.Text) + Val(txtTot562x.Text) + Val(txtOSOthers.Text)
    End Sub

    ''' <summary>
    ''' Resets the total to 0, then adds column 1 of each row from 0 to NonEmptyRowCount - 1. Each
    ''' partial write fires txtWinningFromLotteries_TextChanged, so the special-rate total is
    ''' recomputed once per row.
    ''' </summary>
    Private Sub sprOSSI_Change(sender As Object, e As ChangeEventArgs) Handles sprOSSI.Change
        Dim i As Int16

        txtIncChrgAtSpecialRate.Text = 0
        For i = 0 To sprOSSI_Sheet1.NonEmptyRowCount - 1
            txtIncChrgAtSpecialRate.Text = Val(txtIncChrgAtSpecialRate.Text) + Val(sprOSSI_Sheet1.Cells(i, 1).Value)
        Next
    End Sub

    ''' <summary>
    ''' Special-rate total. txtOSTot115BBE and txtIncChrgAtSpecialRate are themselves computed by
    ''' other handlers, so the total follows edits to any of their inputs too.
    ''' </summary>
    Private Sub txtWinningFromLotteries_TextChanged(sender As Object, e As EventArgs) Handles txtOSTot115BBE.TextChanged, txtOSPFIncome.TextChanged, txtIncChrgAtSpecialRate.TextChanged, txtWinningFromLotteries.TextChanged, txtOS_SI_PassIncome.TextChanged
        txtOSTotSI.Text = Val(txtWinningFromLotteries.Text) + Val(txtOSTot115BBE.Text) + Val(txtOSPFIncome.Text) + Val(txtOS_SI_PassIncome.Text) + Val(txtIncChrgAtSpecialRate.Text)
    End Sub

    ''' <summary>
    ''' Six section boxes summed into txtOSTot115BBE, which in turn re-fires the special-rate total
    ''' above.
    ''' </summary>
    Private Sub txtOS68_TextChanged(sender As Object, e As EventArgs) Handles txtOS69D.TextChanged, txtOS68.TextChanged, txtOS69.TextChanged, txtOS69A.TextChanged, txtOS69B.TextChanged, txtOS69C.TextChanged
        txtOSTot115BBE.Text = Val(txtOS68.Text) + Val(txtOS69.Text) + Val(txtOS69A.Text) + Val(txtOS69B.Text) + Val(txtOS69C.Text) + Val(txtOS69D.Text)
    End Sub


    ''' <summary>
    ''' AdvanceNext is True only when moving forward, so stepping back past the first cell adds no
    ''' row.
    ''' </summary>
    Private Sub sprOS2_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext = True Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same reset-then-accumulate pattern as sprOSSI_Change, but summing column 0 into txtDTAA.
    ''' </summary>
    Private Sub sprOS2_Change(sender As Object, e As ChangeEventArgs) Handles sprOS2.Change
        Dim i As Int16
        Dim intNumRows As Int16

        i = 0
        txtDTAA.Text = 0
        intNumRows = sprOS2_Sheet1.NonEmptyRowCount - 1
        For i = 0 To intNumRows
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(i, 0).Value)
        Next

    End Sub

    ''' <summary>
    ''' A chosen combo entry of the form "A - B" is split at the hyphen: "A" stays in column 2 and
    ''' "B" goes to column 3. With more than one hyphen, only the first two pieces are kept. The
    ''' original text is saved first because column 2 is overwritten before column 3 is filled.
    ''' </summary>
    Private Sub sprOS2_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprOS2.ComboCloseUp
        Dim strCountry As String

        strCountry = ""
        If (sprOS2_Sheet1.Cells(e.Row, 2).Text.Contains("-")) Then
            strCountry = sprOS2_Sheet1.Cells(e.Row, 2).Text
            sprOS2_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strCountry, "-")(0))
            sprOS2_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strCountry, "-")(1))
        End If
    End Sub

    Private Sub txtExpensesSec57_TextChanged(sender As Object, e As EventArgs) Handles txtDepreciationSec57.TextChanged, txtExpensesSec57.TextChanged
        txtTotalSec57.Text = Val(txtExpensesSec57.Text) + Val(txtDepreciationSec57.Text)
    End Sub

    ''' <summary>
    ''' Net other-source income is gross minus the section 57 total, plus the 58 and 59 boxes.
    ''' Example: 1000 - 200 + 50 + 0 = 850.
    ''' </summary>
    Private Sub txtOtherGrossIncome_TextChanged(sender As Object, e As EventArgs) Handles txtOtherGrossIncome.TextChanged, txtOSDed59.TextChanged, txtOSDed58.TextChanged, txtTotalSec57.TextChanged
        txtIncomeFrmOthSrc.Text = Val(txtOtherGrossIncome.Text) - Val(txtTotalSec57.Text) + Val(txtOSDed58.Text) + Val(txtOSDed59.Text)
    End Sub

    ''' <summary>
    ''' A positive result goes to txtOtherIncome and set-off cell (13,1), with (0,4) cleared. Zero
    ''' or a loss instead puts the loss magnitude in (0,4): -300 gives 300 there and 0 in (13,1).
    ''' </summary>
    Private Sub txtIncomeFrmOthSrc_TextChanged(sender As Object, e As EventArgs) Handles txtOSTotSI.TextChanged, txtIncomeFrmOthSrc.TextChanged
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
        ' Only the positive part of the net income is added to the special-rate total. With 500
        ' special-rate and -300 net, the result is 500. The write fires
        ' txtOtherIncomeOthSource_TextChanged.
        txtOtherIncomeOthSource.Text = (Val(txtOSTotSI.Text) + IIf((Val(txtIncomeFrmOthSrc.Text)) < 0, 0, Val(txtIncomeFrmOthSrc.Text)))

    End Sub

    Private Sub txtReceiptRaceHorse_TextChanged(sender As Object, e As EventArgs) Handles txtOSDed59RaceHor.TextChanged, txtOSDed58RaceHor.TextChanged, txtDeductionSec57RaceHorse.TextChanged, txtReceiptRaceHorse.TextChanged
        ' Same formula shape as the general net-income line, applied to the race-horse figures.
        txtBalanceRaceHorseIncome.Text = Val(txtReceiptRaceHorse.Text) - Val(txtDeductionSec57RaceHorse.Text) + Val(txtOSDed58RaceHor.Text) + Val(txtOSDed59RaceHor.Text)
    End Sub

    Private Sub txtOtherIncomeOthSource_TextChanged(sender As Object, e As EventArgs) Handles txtOtherIncomeOthSource.TextChanged, txtBalanceRaceHorseIncome.TextChanged
        ' Negative balances display as 0. Set-off cell (14,1) is written only for a balance of 0
        ' or more, so after a loss it keeps its previous value.
        txtRaceHorseIncome.Text = IIf((Val(txtBalanceRaceHorseIncome.Text) < 0), 0, Val(txtBalanceRaceHorseIncome.Text))
        If Val(txtBalanceRaceHorseIncome.Text) >= 0 Then
            sprCurrYearSetoff_Sheet1.Cells(14, 1).Value = Val(txtBalanceRaceHorseIncome.Text)
        End If

        ' A zero or negative race-horse balance adds nothing to the final other-source total.
        txtOtherSourceIncome.Text = Val(txtOtherIncomeOthSource.Text) + IIf((Val(txtBalanceRaceHorseIncome.Text) > 0), Val(txtBalanceRaceHorseIncome.Text), 0)
    End Sub

    Private Sub txtGrossAgri_TextChanged(sender As Object, e As EventArgs) Handles txtNetAgriIncRelateToRule7.TextChanged, txtUnabsorbedAgriIncome.TextChanged, txtExpenditureIncome.TextChanged, txtGrossAgri.TextChanged
        ' Net agricultural income: gross minus expenditure minus unabsorbed, plus the Rule 7
        ' figure.
        txtNetAgriIncome.Text = Val(txtGrossAgri.Text) - Val(txtExpenditureIncome.Text) - Val(txtUnabsorbedAgriIncome.Text) + Val(txtNetAgriIncRelateToRule7.Text)
    End Sub

    Private Sub sprOtherExemptDetails_Advance(sender As Object, e As AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        If e.AdvanceNext = True Then
            sprOtherExemptDetails_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each column-1 value is rounded before adding. Math.Round defaults to round-half-to-even, so
    ''' 2.5 adds 2 and 3.5 adds 4. The box is cleared to "" because Val("") is 0.
    ''' </summary>
    Private Sub sprOtherExemptDetails_Change(sender As Object, e As ChangeEventArgs) Handles sprOtherExemptDetails.Change
        Dim i As Int16
        txtOtherExemptIncome.Text = ""
        For i = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
            txtOtherExemptIncome.Text = Val(txtOtherExemptIncome.Text) + Math.Round(Val(sprOtherExemptDetails_Sheet1.Cells(i, 1).Value))
        Next
    End Sub

    ''' <summary>
    ''' strTag must be one of the eight cases below, or dr is still Nothing when its fields are
    ''' assigned. A null root or a root without children adds no row.
    ''' </summary>
    Private Sub ImportCGDeduction(strTag As String, strVar As String, RootNode As XmlNode)
        Dim dr As DataRow = Nothing
        Dim ChildNode As XmlNode = Nothing
        Dim Idx As Integer = 0
        Dim strData As String = ""

        If RootNode Is Nothing Then
            Exit Sub
        End If

        If RootNode.HasChildNodes Then

            Select Case strTag
                Case "LTCG_2dDed"
                    dr = dtLTCG_2dDed.NewRow

                Case "LTCG_3dDed"
                    dr = dtLTCG_3dDed.NewRow

                Case "LTCG_4dDed"
                    dr = dtLTCG_4dDed.NewRow

                Case "LTCG_5eDed"
                    dr = dtLTCG_5eDed.NewRow

                Case "LTCG_6bDed"
                    dr = dtLTCG_6bDed.NewRow

                Case "LTCG_7dDed"
                    dr = dtLTCG_7dDed.NewRow

                Case "LTCG_8eDed"
                    dr = dtLTCG_8eDed.NewRow

                Case "LTCG_9dDed"
                    dr = dtLTCG_9dDed.NewRow
            End Select

            dr("AssesseeNo") = intAssesseeNo
            dr("AY") = strAY
            dr("Description") = strTag

            ' Child names have strVar removed before matching: with strVar "P", "PExemptionAmount"
            ' becomes "ExemptionAmount". Unmatched children are ignored, and a repeated child
            ' overwrites the earlier value.
            For Idx = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes.Item(Idx)
                If Not ChildNode Is Nothing Then
                    strData = ChildNode.Name.Replace(strVar, "")
                    Select Case strData
                        Case "ExemptionSecCode"
                            dr("Col1") = ChildNode.InnerText

                        Case "ExemptionAmount"
                            dr("Col2") = ChildNode.InnerText

                    End Select
                End If
            Next

            dr("ITRType") = "ITR-6"

            ' The row is added to the same table that created it with NewRow, and only after every
            ' column is filled.
            Select Case strTag
                Case "LTCG_2dDed"
                    dtLTCG_2dDed.Rows.Add(dr)
                Case "LTCG_3dDed"
                    dtLTCG_3dDed.Rows.Add(dr)
                Case "LTCG_4dDed"
                    dtLTCG_4dDed.Rows.Add(dr)
                Case "LTCG_5eDed"
                    dtLTCG_5eDed.Rows.Add(dr)
                Case "LTCG_6bDed"
                    dtLTCG_6bDed.Rows.Add(dr)
                Case "LTCG_7dDed"
                    dtLTCG_7dDed.Rows.Add(dr)
                Case "LTCG_8eDed"
                    dtLTCG_8eDed.Rows.Add(dr)
                Case "LTCG_9dDed"
                    dtLTCG_9dDed.Rows.Add(dr)
            End Select
        End If
    End Sub



    ''' <summary>
    ''' Column 6 subtotals are computed in dependency order. Rows 3, 10 and 18 come before row 19,
    ''' which reads them; row 23 comes before row 24 = 19 - 23. Reordering these lines would use
    ''' stale subtotals.
    ''' </summary>
    Private Sub sprManuAc_Change(sender As Object, e As ChangeEventArgs) Handles sprManuAc.Change
        sprManuAc_Sheet1.Cells(3, 6).Text = Val(sprManuAc_Sheet1.Cells(1, 6).Value) + Val(sprManuAc_Sheet1.Cells(2, 6).Value)
        sprManuAc_Sheet1.Cells(10, 6).Text = Val(sprManuAc_Sheet1.Cells(7, 6).Value) + Val(sprManuAc_Sheet1.Cells(8, 6).Value) + Val(sprManuAc_Sheet1.Cells(9, 6).Value)
        sprManuAc_Sheet1.Cells(18, 6).Text = Val(sprManuAc_Sheet1.Cells(12, 6).Value) + Val(sprManuAc_Sheet1.Cells(13, 6).Value) + Val(sprManuAc_Sheet1.Cells(14, 6).Value) + Val(sprManuAc_Sheet1.Cells(15, 6).Value) + Val(sprManuAc_Sheet1.Cells(16, 6).Value) + Val(sprManuAc_Sheet1.Cells(17, 6).Value)
        sprManuAc_Sheet1.Cells(19, 6).Text = Val(sprManuAc_Sheet1.Cells(3, 6).Value) + Val(sprManuAc_Sheet1.Cells(4, 6).Value) + Val(sprManuAc_Sheet1.Cells(5, 6).Value) + Val(sprManuAc_Sheet1.Cells(10, 6).Value) + Val(sprManuAc_Sheet1.Cells(18, 6).Value)
        sprManuAc_Sheet1.Cells(23, 6).Text = Val(sprManuAc_Sheet1.Cells(21, 6).Value) + Val(sprManuAc_Sheet1.Cells(22, 6).Value)
        sprManuAc_Sheet1.Cells(24, 6).Text = Val(sprManuAc_Sheet1.Cells(19, 6).Value) - Val(sprManuAc_Sheet1.Cells(23, 6).Value)
        ' The manufacturing result goes into trading cell (40,6). The trading change handler is
        ' then called directly with Nothing for both sender and e.
        sprTrading_Sheet1.Cells(40, 6).Value = Val(sprManuAc_Sheet1.Cells(24, 6).Value)
        Call sprTrading_Change(Nothing, Nothing)
    End Sub

    Private Sub sprFrnCompImmediatePrntCompDtls_Advance(sender As Object, e As AdvanceEventArgs) Handles sprFrnCompImmediatePrntCompDtls.Advance
        If e.AdvanceNext = True Then
            sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprFrnCompUltimatePrntCompDtls_Advance(sender As Object, e As AdvanceEventArgs) Handles sprFrnCompUltimatePrntCompDtls.Advance
        If e.AdvanceNext = True Then
            sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes column 8 of the edited row only, as column 6 plus column 7.
    ''' </summary>
    Private Sub spr80RA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr80RA.EditChange
        spr80RA_Sheet1.Cells(e.Row, 8).Value = Val(spr80RA_Sheet1.Cells(e.Row, 6).Value) + Val(spr80RA_Sheet1.Cells(e.Row, 7).Value)
    End Sub

    ''' <summary>
    ''' Recomputes one row in dependency order. Column 4 = col2 × col3 and column 9 = col2 × col8,
    ''' both rounded to 2 places. Column 7 is the smaller of col4 and col9; column 5 is the larger
    ''' of col7 and col6. Then col13 = col11 + col12 + col5 and col14 = col4 - col13. Example: 100 ×
    ''' 50 = 5000 and 100 × 40 = 4000, so col7 = 4000. With col6 = 4500, col5 = 4500; with col11 =
    ''' 100, col13 = 4600 and col14 = 400.
    ''' </summary>
    Private Sub Cal_Capital115AD(ByVal intRow As Int16)
        sprCG115AD_Sheet1.Cells(intRow, 4).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 3).Value), 2)
        ' Column 10 mirrors column 4 after rounding.
        sprCG115AD_Sheet1.Cells(intRow, 10).Value = Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value)
        sprCG115AD_Sheet1.Cells(intRow, 9).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 2).Value) * Val(sprCG115AD_Sheet1.Cells(intRow, 8).Value), 2)

        sprCG115AD_Sheet1.Cells(intRow, 7).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value) > Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 9).Value))
        sprCG115AD_Sheet1.Cells(intRow, 5).Value = IIf(Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value) < Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 6).Value), Val(sprCG115AD_Sheet1.Cells(intRow, 7).Value))
        sprCG115AD_Sheet1.Cells(intRow, 13).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 11).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 12).Value) + Val(sprCG115AD_Sheet1.Cells(intRow, 5).Value), 2)
        sprCG115AD_Sheet1.Cells(intRow, 14).Value = Math.Round(Val(sprCG115AD_Sheet1.Cells(intRow, 4).Value) - Val(sprCG115AD_Sheet1.Cells(intRow, 13).Value), 2)

    End Sub


End Class
