' These handlers keep the totals on this tax-return form in step across its FarPoint Spread grids
' and text boxes. A Change event on one sheet reads fixed cells, sums them with Val (an empty cell
' counts as 0), and writes the result into another sheet or a text box. Some handlers call another
' handler directly with Nothing arguments, so the handler being called must not use its sender or
' event args. Advance events add a row to a grid, popup detail panels post their sums into the
' capital-gains sheet, and the shared flag blnAutoCalculate controls whether profit-and-loss
' figures overwrite schedule BP.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When a description is picked in column 0, looks up its percentage and writes it as a
    ''' fraction into column 1 of the same row. For example, picking "111A (STCG on shares where STT
    ''' paid)" gives 15, so column 1 becomes 0.15. The case strings must match the combo item text
    ''' exactly, including spacing.
    ''' </summary>
    Private Sub sprIncChargebleIT3_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncChargebleIT3.ComboCloseUp
        ' An empty selection skips the whole update, so the rate already in column 1 stays as it
        ' was.
        If sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text <> "" Then
            If e.Column = 0 Then
                Dim strDescription As String
                Dim intRatepct As Integer
                strDescription = sprIncChargebleIT3_Sheet1.Cells(e.Row, e.Column).Text
                Select Case strDescription
                    Case "111A (STCG on shares where STT paid)"
                        intRatepct = 15
                    Case "115AD (STCG for FIIs on securities where STT not paid)"
                        intRatepct = 30
                    Case "112 proviso (LTCG on listed securities/ units without indexation)"
                        intRatepct = 10
                    Case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
                        intRatepct = 10
                    Case "115AC (LTCG for non-resident on bonds/GDR)"
                        intRatepct = 10
                    Case "115ACA (LTCG for an employee of specified company on GDR)"
                        intRatepct = 10
                    Case "115AD (LTCG for FIIs on securities)"
                        intRatepct = 10
                    Case "115E(b) - Income by way of long term capital gains"
                        intRatepct = 10
                    Case "112 (LTCG on others)"
                        intRatepct = 20
                    Case "115BB (Winnings from lotteries, puzzles, races, games etc.)"
                        intRatepct = 30
                    Case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident"
                        intRatepct = 10
                    ' A description that matches no case leaves intRatepct at its default of 0, so
                    ' column 1 is set to 0.
                    Case Else
                End Select
                ' The VB "/" operator returns a Double, so 10 / 100 gives 0.1 and not an integer
                ' result of 0.
                sprIncChargebleIT3_Sheet1.Cells(e.Row, 1).Text = intRatepct / 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds txtLossesOfCrYear as the sum of row 10, columns 2 to 8. It is reset to 0 first so
    ''' the loop starts from zero and does not add onto the old total.
    ''' </summary>
    Private Sub sprBfCfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBfCfLosses.Change
        Dim intCtr As Short
        txtLossesOfCrYear.Text = 0
        For intCtr = 2 To 8
            txtLossesOfCrYear.Text = Val(txtLossesOfCrYear.Text) + Val(sprBfCfLosses_Sheet1.Cells(10, intCtr).Value)
        Next intCtr
    End Sub

    Private Sub sprCurrYearSetoff_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCurrYearSetoff.Change
        Dim intCtr As Integer
        ' Shows the total of row 12, columns 2 to 4 as current-year losses. A total of zero or
        ' less is shown as 0.
        If Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value) > 0 Then
            txtLossesOfCurrentYear.Text = Val(sprCurrYearSetoff_Sheet1.Cells(12, 2).Value + sprCurrYearSetoff_Sheet1.Cells(12, 3).Value + sprCurrYearSetoff_Sheet1.Cells(12, 4).Value)
        Else
            txtLossesOfCurrentYear.Text = 0
        End If
        ' Copies the last column of rows 1 to NonEmptyRowCount-2 into column 1 of
        ' sprSetoffBfLosses, one row higher. For example, with 14 non-empty rows, source rows 1 to
        ' 12 land in target rows 0 to 11. With fewer than 3 non-empty rows, nothing is copied.
        For intCtr = 1 To sprCurrYearSetoff_Sheet1.NonEmptyRowCount - 2
            sprSetoffBfLosses_Sheet1.Cells(intCtr - 1, 1).Text = sprCurrYearSetoff_Sheet1.Cells(intCtr, sprCurrYearSetoff_Sheet1.ColumnCount - 1).Text
        Next intCtr
        ' Carries row 13, columns 2 and 3 into row 10 of sprBfCfLosses, which is the row that
        ' sprBfCfLosses_Change totals.
        sprBfCfLosses_Sheet1.Cells(10, 2).Value = Val(sprCurrYearSetoff_Sheet1.Cells(13, 2).Value)
        sprBfCfLosses_Sheet1.Cells(10, 3).Value = Val(sprCurrYearSetoff_Sheet1.Cells(13, 3).Value)
    End Sub

    ''' <summary>
    ''' Posts the total in cell (9,3) to schedule BP at row 40, column 5.
    ''' </summary>
    Private Sub sprDeduction35_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDeduction35.Change
        sprSchBP_Sheet1.Cells(40, 5).Value = Val(sprDeduction35_Sheet1.Cells(9, 3).Value)
    End Sub

    Private Sub sprLTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprLTCG.Change
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' Handles both sprMAT15 and sprMAT but reads only sprMAT_Sheet1, so an edit on either control
    ''' refreshes the boxes from sprMAT. Row 43 is clamped at zero, while row 44 is copied as it is,
    ''' negatives included. The P&amp;L handlers also call this directly with Nothing arguments.
    ''' </summary>
    Private Sub sprMAT_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMAT15.Change, sprMAT.Change
        txtDeemedncome115JB.Text = If(Val(sprMAT_Sheet1.Cells(43, 4).Value) <= 0, 0, Val(sprMAT_Sheet1.Cells(43, 4).Value))
        txtdeemedIncome.Text = Val(sprMAT_Sheet1.Cells(44, 4).Value)
    End Sub

    ''' <summary>
    ''' The two P&amp;L sheets keep their figures in different columns (5 here, 6 in sprIndPL), and
    ''' each row total combines both sheets. With blnAutoCalculate off, schedule BP row 25 keeps
    ''' whatever value it had or was typed in.
    ''' </summary>
    Private Sub sprPLAccount_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccount.Change
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(25, 5).Value = Val(sprPLAccount_Sheet1.Cells(135, 5).Value) + Val(sprIndPL_Sheet1.Cells(135, 6).Value)
        End If
        ' Row 139 feeds the MAT sheet whatever blnAutoCalculate is set to. sprMAT_Change is then
        ' called directly so the deemed-income boxes show the new value.
        sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(139, 5).Value) + Val(sprIndPL_Sheet1.Cells(139, 6).Value)
        sprMAT_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same as sprPLAccount_Change, so an edit on either sheet recomputes the combined totals. Keep
    ''' the two handlers identical.
    ''' </summary>
    Private Sub sprIndPL_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIndPL.Change
        If blnAutoCalculate = True Then
            sprSchBP_Sheet1.Cells(25, 5).Value = Val(sprPLAccount_Sheet1.Cells(135, 5).Value) + Val(sprIndPL_Sheet1.Cells(135, 6).Value)
        End If
        sprMAT_Sheet1.Cells(0, 4).Value = Val(sprPLAccount_Sheet1.Cells(139, 5).Value) + Val(sprIndPL_Sheet1.Cells(139, 6).Value)
        sprMAT_Change(Nothing, Nothing)
    End Sub

    Private Sub sprSetoffBfLosses_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSetoffBfLosses.Change
        ' Brought-forward losses set off is the sum of row 11, columns 2 to 4.
        txtBfLossesSetOff.Text = Val(Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(11, 4).Value))
    End Sub

    ''' <summary>
    ''' Short-term and long-term gain edits both go to CalculateTotalCG for the combined
    ''' capital-gains figures.
    ''' </summary>
    Private Sub sprSTCG_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSTCG.Change
        CalculateTotalCG()
    End Sub

    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the end of the sheet, so a blank row is
    ''' added for the next entry. Moving backward adds nothing. The Advance handlers below follow
    ''' the same pattern.
    ''' </summary>
    Private Sub sprSchBA_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchBA.Advance
        If e.AdvanceNext Then
            sprSchBA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprTenantDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTenantDetails.Advance
        If e.AdvanceNext Then
            sprTenantDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchdFSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchdFSI.Advance
        If e.AdvanceNext Then
            sprITR2SchdFSI_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAB_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAB.Advance
        If e.AdvanceNext Then
            sprITR2SchFAB_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAC.Advance
        If e.AdvanceNext Then
            sprITR2SchFAC_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAD_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAD.Advance
        If e.AdvanceNext Then
            sprITR2SchFAD_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAE_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAE.Advance
        If e.AdvanceNext Then
            sprITR2SchFAE_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAF_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAF.Advance
        If e.AdvanceNext Then
            sprITR2SchFAF_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprITR2SchFAG_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprITR2SchFAG.Advance
        If e.AdvanceNext Then
            sprITR2SchFAG_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprOS2_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOS2.Advance
        If e.AdvanceNext Then
            sprOS2_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Same add-a-row-on-forward-advance behaviour as the other schedule grids.
    ''' </summary>
    Private Sub sprSchITR2FAA_Advance1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSchITR2FAA.Advance
        If e.AdvanceNext Then
            sprSchITR2FAA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub PicUploadReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicUploadReturn.Click
        ' Sends the PAN, the e-filing password held in strefilingPwd, and the masked date-of-birth
        ' text to DITLogin.
        TPITRMod1.DITLogin(txtPAN.Text, strefilingPwd, mskDOB.Text)
    End Sub

    Private Sub sprHouseProperty_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprHouseProperty.Advance
        ' Forward advance on the house-property grid goes to HPAdvanceNext instead of simply
        ' adding a row.
        If e.AdvanceNext = True Then
            HPAdvanceNext()
        End If
    End Sub

    Private Sub sprHouseProperty_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprHouseProperty.Change
        ' Column 0 is not recalculated. Properties sit one per column from column 1, which is also
        ' where the totals loop in HPCalculation starts.
        If e.Column > 0 Then
            HPCalculation(e.Column)
        End If
        ' Runs after HPCalculation. When the row 4 flag is "False", row 5 is reset to 1; row 5 is
        ' used as a multiplier only when the flag is "True".
        If sprHouseProperty_Sheet1.Cells(4, e.Column).Value = "False" Then
            sprHouseProperty_Sheet1.Cells(5, e.Column).Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Recomputes one property column, then re-totals every property column into the summary boxes.
    ''' Worked example: row 9 = 100000, row 10 = 0, row 11 = 10000 gives row 12 = 10000 and row 13 =
    ''' 90000. With flag "False", row 14 = 90000 and row 15 = 27000 (30%). With row 16 = 50000, row
    ''' 17 = 77000 and row 18 = 13000.
    ''' </summary>
    Private Sub HPCalculation(ByVal intCol As Short)
        Dim douTotalAnnualValue, douTotalRealized, dou30Per, douTaxPaidLocal, douTotalBalance As Double
        Dim douHousePropIncome, douTotalBPlusC, douInterestPayable, douTotalHoupPropIncome As Double

        douTotalAnnualValue = Val(sprHouseProperty_Sheet1.Cells(9, intCol).Value)
        douTotalRealized = Val(sprHouseProperty_Sheet1.Cells(10, intCol).Value)
        douInterestPayable = Val(sprHouseProperty_Sheet1.Cells(11, intCol).Value)

        ' Rows 10 and 11 are deducted together from the annual value in row 9.
        douTotalBPlusC = douTotalRealized + douInterestPayable

        sprHouseProperty_Sheet1.Cells(12, intCol).Value = douTotalBPlusC

        douTotalBalance = douTotalAnnualValue - douTotalBPlusC

        sprHouseProperty_Sheet1.Cells(13, intCol).Value = douTotalBalance

        ' Row 4 is compared with the text "True". When it matches, row 5 scales the balance; for
        ' example, 0.5 × 90000 puts 45000 in row 14.
        If sprHouseProperty_Sheet1.Cells(4, intCol).Value = "True" Then
            ' Reads row 13 back from the cell written just above, so it equals douTotalBalance.
            douHousePropIncome = Val(sprHouseProperty_Sheet1.Cells(5, intCol).Value) * Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value)
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(douHousePropIncome)
        Else
            sprHouseProperty_Sheet1.Cells(14, intCol).Value = Math.Round(Val(sprHouseProperty_Sheet1.Cells(13, intCol).Value))
        End If

        ' The 30% amount is taken only from a positive row 14. A loss gets 0 in row 15, so row 18
        ' carries the full negative figure.
        If Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) > 0 Then
            douTotalHoupPropIncome = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) * 0.3
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = Math.Round(douTotalHoupPropIncome)
        Else
            sprHouseProperty_Sheet1.Cells(15, intCol).Value = 0
        End If

        ' Row 17 adds row 15 to row 16, and row 18 subtracts that sum from row 14.
        sprHouseProperty_Sheet1.Cells(17, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(15, intCol).Value) + Val(sprHouseProperty_Sheet1.Cells(16, intCol).Value)
        sprHouseProperty_Sheet1.Cells(18, intCol).Value = Val(sprHouseProperty_Sheet1.Cells(14, intCol).Value) - Val(sprHouseProperty_Sheet1.Cells(17, intCol).Value)

        Dim intTotalCol As Double
        Dim intCtr As Integer

        ' The boxes are cleared to "" so Val reads them as 0 when the summing loop starts.
        txtTotalAnnualLetableValue.Text = ""
        txtRentUnrealised.Text = ""
        txtTaxesPaidToLA.Text = ""
        txtTotalBPlusC.Text = ""
        txtTotalBalance.Text = ""
        txTownedPropertyValue.Text = ""
        txtTotal30Perct.Text = ""
        txtTotalInterestPayable.Text = ""
        txtTotalHPIncome.Text = ""
        txtTotalHousePropIncome.Text = ""

        ' Sums columns 1 to NonEmptyColumnCount-1. Rows 14 and 18 are rounded again as they are
        ' added into their totals.
        For intCtr = 1 To sprHouseProperty_Sheet1.NonEmptyColumnCount - 1

            txtTotalAnnualLetableValue.Text = Val(txtTotalAnnualLetableValue.Text) + Val(sprHouseProperty_Sheet1.Cells(9, intCtr).Value)
            txtRentUnrealised.Text = Val(txtRentUnrealised.Text) + Val(sprHouseProperty_Sheet1.Cells(10, intCtr).Value)
            txtTaxesPaidToLA.Text = Val(txtTaxesPaidToLA.Text) + Val(sprHouseProperty_Sheet1.Cells(11, intCtr).Value)
            txtTotalBPlusC.Text = Val(txtTotalBPlusC.Text) + Val(sprHouseProperty_Sheet1.Cells(12, intCtr).Value)
            txtTotalBalance.Text = Val(txtTotalBalance.Text) + Val(sprHouseProperty_Sheet1.Cells(13, intCtr).Value)
            txTownedPropertyValue.Text = Val(txTownedPropertyValue.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(14, intCtr).Value))
            txtTotal30Perct.Text = Val(txtTotal30Perct.Text) + Val(sprHouseProperty_Sheet1.Cells(15, intCtr).Value)
            txtTotalInterestPayable.Text = Val(txtTotalInterestPayable.Text) + Val(sprHouseProperty_Sheet1.Cells(16, intCtr).Value)
            txtTotalHPIncome.Text = Val(txtTotalHPIncome.Text) + Val(sprHouseProperty_Sheet1.Cells(17, intCtr).Value)
            txtTotalHousePropIncome.Text = Val(txtTotalHousePropIncome.Text) + Math.Round(Val(sprHouseProperty_Sheet1.Cells(18, intCtr).Value))
        Next intCtr
    End Sub

    Private Sub btnTenantDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTenantDetails.Click
        ' Shows or hides the tenant group box. Each time it is shown, it is moved, sized and
        ' brought in front of overlapping controls.
        If grbTenant.Visible = False Then
            grbTenant.Visible = True
            grbTenant.Location = New Point(11, 56)
            grbTenant.BringToFront()
            grbTenant.Size = New Size(428, 155)
        Else
            grbTenant.Visible = False
        End If
    End Sub

    Private Sub btnLTCG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG1.Click
        ' Each numbered LTCG button passes its own detail sheet and a fixed row, column pair to
        ' TotalLTCGDetails, then hides its popup panel.
        TotalLTCGDetails(sprDeduct1_Sheet1, 11, 4)
        pnlLTCG1.Visible = False
    End Sub

    Private Sub btnLTCG2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG2.Click
        TotalLTCGDetails(sprDeduct2_Sheet1, 17, 4)
        pnlLTCG2.Visible = False
    End Sub

    Private Sub btnLTCG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG3.Click
        TotalLTCGDetails(sprDeduct3_Sheet1, 27, 4)
        pnlLTCG3.Visible = False
    End Sub

    Private Sub btnLTCG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG4.Click
        TotalLTCGDetails(sprDeduct4_Sheet1, 37, 4)
        pnlLTCG4.Visible = False
    End Sub

    Private Sub btnLTCG5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG5.Click
        TotalLTCGDetails(sprDeduct5_Sheet1, 42, 4)
        pnlLTCG5.Visible = False
    End Sub

    Private Sub btnLTCG6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG6.Click
        TotalLTCGDetails(sprDeduct6_Sheet1, 57, 4)
        pnlLTCG6.Visible = False
    End Sub

    Private Sub btnLTCG7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG7.Click
        TotalLTCGDetails(sprDeduct7_Sheet1, 72, 4)
        pnlLTCG7.Visible = False
    End Sub

    ''' <summary>
    ''' Sums its detail sheet directly, unlike buttons 1 to 7. The total becomes both the caption of
    ''' a button cell and its value at sprLTCG (75,4), so the cell can be clicked again and still
    ''' holds a number. sprLTCG_Change is then called to re-run CalculateTotalCG.
    ''' </summary>
    Private Sub btnLTCG8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG8.Click
        Dim intCtr As Short
        Dim douColSum As Double
        Dim blnButton As New FarPoint.Win.Spread.CellType.ButtonCellType

        pnlLTCG8.Visible = False
        douColSum = 0
        ' Sums column 4 over rows 0 to NonEmptyRowCount-1. Blank rows in that range add 0.
        For intCtr = 0 To sprDeduct8_Sheet1.NonEmptyRowCount - 1
            douColSum = douColSum + Val(sprDeduct8_Sheet1.Cells(intCtr, 4).Value)
        Next intCtr
        blnButton.Text = douColSum
        sprLTCG_Sheet1.Cells(75, 4).CellType = blnButton
        sprLTCG_Sheet1.Cells(75, 4).Value = douColSum
        sprLTCG_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same flow as btnLTCG8, but it sums column 5 and writes to row 78.
    ''' </summary>
    Private Sub btnLTCG9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLTCG9.Click
        Dim intCtr As Short
        Dim douColSum As Double
        Dim blnButton As New FarPoint.Win.Spread.CellType.ButtonCellType

        pnlLTCG9.Visible = False
        douColSum = 0
        For intCtr = 0 To sprDeduct9_Sheet1.NonEmptyRowCount - 1
            douColSum = douColSum + Val(sprDeduct9_Sheet1.Cells(intCtr, 5).Value)
        Next intCtr
        blnButton.Text = douColSum
        sprLTCG_Sheet1.Cells(78, 4).CellType = blnButton
        sprLTCG_Sheet1.Cells(78, 4).Value = douColSum
        sprLTCG_Change(Nothing, Nothing)
    End Sub

    Private Sub txtDTAA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDTAA.TextChanged
        ' Special-rate income is lotteries plus XIIA income plus DTAA. It is recomputed only when
        ' txtDTAA changes, so editing the other two boxes does not update it here.
        txtIncChrgAtSpecialRate.Text = Val(txtWinningFromLotteries.Text) + Val(txtOthIncomeUndXIIA.Text) + Val(txtDTAA.Text)
    End Sub

    Private Sub picValidateXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picValidateXML.Click
        Dim objXMLValidation As New XMLValidation
        ' Runs XML validation with return type "6" and an empty second argument.
        objXMLValidation.ITRSelection("6", "")
    End Sub

    Private Sub picValidateXML_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picValidateXML.MouseEnter
        ToolTip1.SetToolTip(picValidateXML, "Validate XML File with XML Validator [F7]")
    End Sub

    Private Sub sprOS2_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOS2.Change
        Dim intCtr As Short
        ' Rebuilds txtDTAA from column 6 of sprOS2. Each assignment raises txtDTAA_TextChanged, so
        ' special-rate income follows every step of the sum, ending on the final total.
        txtDTAA.Text = 0
        For intCtr = 0 To sprOS2_Sheet1.NonEmptyRowCount - 1
            txtDTAA.Text = Val(txtDTAA.Text) + Val(sprOS2_Sheet1.Cells(intCtr, 6).Value)
        Next intCtr
    End Sub

    Private Sub sprMATC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprMATC.Change
        ' MAT credit figures come from row 11, columns 5 and 6 of sprMATC.
        txtAmtTaxCredUs115JAA.Text = Val(sprMATC_Sheet1.Cells(11, 5).Value)
        txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Val(sprMATC_Sheet1.Cells(11, 6).Value)
    End Sub

End Class
