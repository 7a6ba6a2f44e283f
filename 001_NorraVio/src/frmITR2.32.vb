' Loads the saved tax computation, relief, interest, loss set-off and carried-forward loss figures
' for the current assessee (intAssesseeNo) and assessment year (strAY) into the form's text boxes
' and spreadsheet grids. FillTaxDetails reads row 0 of dtTaxDetails, then queries TaxDetailsOther,
' ReliefDetails and InterestDetails. FillScheduleCYLA_BFLA_CFL fills the current-year set-off
' grid, then the brought-forward set-off grid, and passes five capital-gains rows to
' FillCGQuartlyBreakUp. It then fills the loss grid, so later steps read cells that earlier steps
' wrote. Both fill methods share the form-level strsql, and any runtime error is logged through
' ClsError and ends the method early.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the tax summary, rebate, surcharge, prepaid tax, agricultural income, relief, interest
    ''' and return-code controls.
    ''' </summary>
    Private Sub FillTaxDetails()


        ' Any failure jumps to Err_Renamed and skips every remaining assignment, so controls not
        ' yet reached keep whatever they held before.
        On Error GoTo Err_Renamed
        Dim Val1, Val2, Val3, Val4 As Double


        If dtTaxDetails.Rows.Count > 0 Then

            ' Val reads the leading number in the text and returns 0 for empty or non-numeric
            ' text, so a null column becomes 0 instead of raising an error.
            Val1 = Val(dtTaxDetails.Rows.Item(0)("TaxOnTotalIncome").ToString)
            Val2 = Val(dtTaxDetails.Rows.Item(0)("RegularTax").ToString)
            Val3 = Val(dtTaxDetails.Rows.Item(0)("LTCGTax").ToString)


            ' Normal-rate tax is set here only when TaxOnTotalIncome plus LTCGTax is positive;
            ' when TaxOnTotalIncome is 0, the empty branch leaves the box unchanged.
            If (Val1 + Val3) > 0 Then

                If Val1 = 0 Then

                Else

                    ' Example: TaxOnTotalIncome 50000 and RegularTax 60000 show 60000, and
                    ' AgricultureTax goes to txtRebate; with 70000 and 60000 and no agriculture
                    ' tax, the box shows 70000 and txtRebate is untouched.
                    If Val1 <= Val2 Or Val(dtTaxDetails.Rows.Item(0)("AgricultureTax").ToString) > 0 Then

                        txtNormalRateTax.Text = Val2
                        txtRebate.Text = Val(dtTaxDetails.Rows.Item(0)("AgricultureTax").ToString)
                    Else

                        txtNormalRateTax.Text = Val1
                    End If

                End If

            End If

            ' Val2 is reused for the 'Regular Income' tax from TaxDetailsOther, which can override
            ' the value chosen above.
            strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
            Val2 = Val(Connect.Getsqlvalue(strsql, Nothing).ToString)
            If Val(txtRebate.Text) = 0 Then
                txtNormalRateTax.Text = Val2
            ElseIf Val2 = 0 And Val(txtRebate.Text) > 0 Then
                txtNormalRateTax.Text = "0"
                txtRebate.Text = "0"
            End If
            txtRebate87A.Text = Val(dtTaxDetails.Rows.Item(0)("Rebate88E").ToString)
            ' Caps the rebate at whatever txtTaxPayableOnTotalIncome already holds; for example, a
            ' rebate of 12500 against 8000 payable becomes 8000.
            If Val(txtRebate87A.Text) > Val(txtTaxPayableOnTotalIncome.Text) Then
                txtRebate87A.Text = Val(txtTaxPayableOnTotalIncome.Text)
            End If
            txtSurcharge.Text = Val(dtTaxDetails.Rows.Item(0)("SurCharge").ToString)
            ' 25% of 60% of the txtOS115BBE amount: 100000 gives 15000. Math.Round rounds a half
            ' to the even whole number.
            txtSurcharge25per.Text = Math.Round(Val(txtOS115BBE.Text) * 0.6 * 0.25)
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows.Item(0)("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows.Item(0)("SAPaid").ToString)
            ' Self-assessment tax shown is SAPaid plus TaxPaidBeforeSA; 3000 and 2000 give 5000.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows.Item(0)("TaxPaidBeforeSA").ToString)

            txtNetAgriIncome.Text = Val(dtTaxDetails.Rows.Item(0)("AgriReceipts").ToString)
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows.Item(0)("AgriExpenses").ToString)
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows.Item(0)("UnabAgriLoss").ToString)

            ' Relief rows are fetched only when the Relief total is positive. Sections other than
            ' 89, 90 and 91 are ignored, and a repeated section keeps its last row's amount.
            If Val(dtTaxDetails.Rows.Item(0)("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = Connect.GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows.Item(intM)("Section").ToString = "89" Then
                            txtRelief89.Text = Val(dt1.Rows.Item(intM)("Amount").ToString)
                        ElseIf dt1.Rows.Item(intM)("Section").ToString = "90" Then
                            txtRelief90.Text = Val(dt1.Rows.Item(intM)("Amount").ToString)
                        ElseIf dt1.Rows.Item(intM)("Section").ToString = "91" Then
                            txtRelief91.Text = Val(dt1.Rows.Item(intM)("Amount").ToString)
                        End If
                    Next
                End If

            End If

        End If

        ' Runs whether or not dtTaxDetails had rows.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString() & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then

            ' A flag of 1 or more selects the user-entered interest, otherwise the system figure;
            ' these values are copied as raw text without Val.
            If Val(dt1.Rows.Item(0)("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dt1.Rows.Item(0)("Int234AUser").ToString
            Else
                txtInt234A.Text = dt1.Rows.Item(0)("Int234ASystem").ToString
            End If

            If Val(dt1.Rows.Item(0)("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dt1.Rows.Item(0)("Int234BUser").ToString
            Else
                txtInt234B.Text = dt1.Rows.Item(0)("Int234BSystem").ToString
            End If

            If Val(dt1.Rows.Item(0)("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dt1.Rows.Item(0)("Int234CUser").ToString
            Else
                txtInt234C.Text = dt1.Rows.Item(0)("Int234CSystem").ToString
            End If

            If Val(dt1.Rows.Item(0)("Int234FTic").ToString) >= 1 Then
                txtInt234F.Text = dt1.Rows.Item(0)("Int234FUser").ToString
            Else
                txtInt234F.Text = dt1.Rows.Item(0)("Int234FSystem").ToString
            End If

            strVerDate = dt1.Rows.Item(0)("ReturnFileOn").ToString

            ' The return code is chosen only for Original returns whose due and filing dates both
            ' parse: index 0 when filed on or before the due date, 1 when late. Otherwise the
            ' selection is left unchanged.
            If cboReturnType.Text = "Original" And IsDate(dt1.Rows.Item(0)("DueDate").ToString) And IsDate(dt1.Rows.Item(0)("ReturnFileOn").ToString) Then
                If CDate(dt1.Rows.Item(0)("DueDate").ToString) >= CDate(dt1.Rows.Item(0)("ReturnFileOn").ToString) Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If
        End If

Exit_Renamed:
        Exit Sub
Err_Renamed:
        Call ClsError.LogError("frmITR2 - FillTaxDetails")
        Call ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Fills the current-year set-off, brought-forward set-off, capital-gains breakup and loss
    ''' carry-forward grids, in that order, because each later grid reads cells of the earlier ones.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL()
        On Error GoTo Err_Renamed

        Dim dt As DataTable
        Dim dtB As DataTable
        Dim bmatch As Boolean
        Dim dt1 As DataTable
        Dim i As Integer
        Dim intRowId As Integer
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt = Connect.GetTable(strsql)
        intRowId = 0
        ' Each income label maps to a fixed grid row from 1 to 9 and must match the text exactly,
        ' spacing included; unknown labels are skipped, and row 0 is never written here.
        For i = 0 To dt.Rows.Count - 1
            Select Case dt.Rows.Item(i)("SourceOfIncome")
                Case "Salaries"
                    intRowId = 1
                Case "House Property"
                    intRowId = 2
                Case "STCG Taxable @ 15 %"
                    intRowId = 3
                Case "STCG Taxable @ 30%"
                    intRowId = 4
                Case "STCG Taxable @ Normal Rates"
                    intRowId = 5
                Case "LTCG Taxable @10%"
                    intRowId = 6
                Case "LTCG Taxable @20%"
                    intRowId = 7
                Case "Other Source"
                    intRowId = 8
                Case "Owning Race Horses"
                    intRowId = 9
                Case Else
                    Continue For
            End Select
            ' Columns 1 to 3 receive income, house-property loss set off and other-source loss.
            sprCurrYearSetoff_Sheet1.Cells(intRowId, 1).Text = dt.Rows.Item(i)("IncomeOfCurIncome").ToString
            sprCurrYearSetoff_Sheet1.Cells(intRowId, 2).Text = dt.Rows.Item(i)("HPLossSetOff").ToString
            sprCurrYearSetoff_Sheet1.Cells(intRowId, 3).Text = dt.Rows.Item(i)("OSLOss").ToString

        Next
        sprCurrYearSetoff_Change(Nothing, Nothing)

        dtB = New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtB = Connect.GetTable(strsql)
        intRowId = 0
        If dtB.Rows.Count > 0 Then
            For i = 0 To dtB.Rows.Count - 1
                ' Rows here sit one lower than in the current-year grid because there is no
                ' Salaries row; the business categories have no row and are skipped.
                Select Case dtB.Rows.Item(i)("SourceOfIncome")
                    Case "House Property"
                        intRowId = 1
                    Case "Business/Profession"
                        Continue For
                    Case "Speculation Business"
                        Continue For
                    Case "Specified Business"
                        Continue For
                    Case "STCG Taxable @ 15 %"
                        intRowId = 2
                    Case "STCG Taxable @ 30%"
                        intRowId = 3
                    Case "STCG Taxable @ Normal Rates"
                        intRowId = 4
                    Case "LTCG Taxable @10%"
                        intRowId = 5
                    Case "LTCG Taxable @20%"
                        intRowId = 6
                    Case "Other Source"
                        intRowId = 7
                    Case "Owning Race Horses"
                        intRowId = 8
                    Case Else
                        Continue For
                End Select
                sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = sprCurrYearSetoff_Sheet1.Cells(1, 4).Value
                sprSetoffBfLosses_Sheet1.Cells(intRowId, 1).Text = dtB.Rows.Item(i)("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intRowId, 2).Text = dtB.Rows.Item(i)("BFLoss").ToString

            Next

        End If

        ' Row 0 takes row 1 column 4 of the current-year grid as a number, even when
        ' BfLossesSetOff returned no rows.
        sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = Val(sprCurrYearSetoff_Sheet1.Cells(1, 4).Value)
        ' No row of this grid is filled from the query above, so row 9 column 2 shows whatever the
        ' grid already holds.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value)

        ' Brought-forward grid rows 2 to 6 (the three STCG rows, then LTCG at 10% and 20%) pair
        ' with breakup rows 0 to 4, and must run after column 3 of those rows is filled.
        Call FillCGQuartlyBreakUp(2, 0)
        Call FillCGQuartlyBreakUp(3, 1)
        Call FillCGQuartlyBreakUp(4, 2)
        Call FillCGQuartlyBreakUp(5, 3)
        Call FillCGQuartlyBreakUp(6, 4)

        'Loss of Current Year
        '==========================================
        bmatch = False
        ' Ordering by RowId lets result row i line up with grid row i, and values are copied only
        ' when that grid row's column 0 already shows the same LossAY.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowId"
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For i = 0 To dt1.Rows.Count - 1
                If sprBfCfLosses_Sheet1.Cells(i, 0).Text = dt1.Rows.Item(i)("LossAY").ToString Then
                    sprBfCfLosses_Sheet1.Cells(i, 1).Text = dt1.Rows.Item(i)("RetDate").ToString
                    sprBfCfLosses_Sheet1.Cells(i, 2).Text = dt1.Rows.Item(i)("HPLoss").ToString
                    ' The three STCG loss columns are summed into one cell, for example 1000 + 0 +
                    ' 500 = 1500, and the two LTCG columns likewise.
                    sprBfCfLosses_Sheet1.Cells(i, 3).Text = Val(dt1.Rows.Item(i)("STCG15").ToString) + Val(dt1.Rows.Item(i)("STCG30").ToString) + Val(dt1.Rows.Item(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(i, 4).Text = Val(dt1.Rows.Item(i)("LTCG10").ToString) + Val(dt1.Rows.Item(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(i, 5).Text = dt1.Rows.Item(i)("RaceHorseLoss").ToString
                End If
                ' The row whose LossAY equals the current year also fills grid row 10, and a
                ' "SetOffCY" row fills row 9.
                If dt1.Rows.Item(i)("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dt1.Rows.Item(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dt1.Rows.Item(i)("STCG15").ToString) + Val(dt1.Rows.Item(i)("STCG30").ToString) + Val(dt1.Rows.Item(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = Val(dt1.Rows.Item(i)("LTCG10").ToString) + Val(dt1.Rows.Item(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = dt1.Rows.Item(i)("RaceHorseLoss").ToString
                End If
                If dt1.Rows.Item(i)("LossAY").ToString = "SetOffCY" Then
                    bmatch = True
                    sprBfCfLosses_Sheet1.Cells(9, 2).Text = dt1.Rows.Item(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(9, 3).Text = Val(dt1.Rows.Item(i)("STCG15").ToString) + Val(dt1.Rows.Item(i)("STCG30").ToString) + Val(dt1.Rows.Item(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(9, 4).Text = Val(dt1.Rows.Item(i)("LTCG10").ToString) + Val(dt1.Rows.Item(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(9, 5).Text = dt1.Rows.Item(i)("RaceHorseLoss").ToString
                End If
            Next
        End If
        'added to take values from Current year setoff, if bfcf grid not filled
        If bmatch = False Then
            ' Without a "SetOffCY" row, row 9 is built from the brought-forward grid: row 1 for
            ' house property, rows 2 to 4 summed for STCG, rows 5 and 6 for LTCG, and row 8 for
            ' race horses.
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value)
        End If

        ' Current-year loss is the sum of row 10 columns 2 to 5; 10000, 5000, 0 and 2000 give
        ' 17000.
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value)

Exit_Renamed:
        Exit Sub
Err_Renamed:
        ' This tag names frmITR3, so logged entries from this method carry that name.
        Call ClsError.LogError("frmITR3 - FillScheduleCYLA")
        Call ClsError.ReportErrors()
        Resume Exit_Renamed
    End Sub
    ''' <summary>
    ''' Spreads the column 3 amount of one brought-forward row across columns 5 down to 1 of a
    ''' breakup row, filling the latest column first. It has no error handler, so a failure is
    ''' caught by the calling method.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Int16, ByVal intCGRow As Int16)
        Dim Val1 As Double
        Val1 = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 3).Value)
        ' A larger amount keeps column 5 and carries the excess on; otherwise column 5 is cut down
        ' to the amount. Example: 700 against columns 5 to 1 of 500, 300, 200, 100 and 50 gives
        ' 500, 200, 0, 0, 0.
        If Val1 > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value) Then
            Val1 = Val1 - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY17_Sheet1.Cells(intCGRow, 5).Value = Val1
            Val1 = 0
        End If

        If Val1 > 0 Then
            If Val1 > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value) Then
                Val1 = Val1 - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value = Val1
                Val1 = 0
            End If
        Else
            ' Once the amount is used up, every earlier column is zeroed so the row's total equals
            ' the amount set off.
            sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY17_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        If Val1 > 0 Then
            If Val1 > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value) Then
                Val1 = Val1 - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value = Val1
                Val1 = 0
            End If
        Else
            sprSetOffCY17_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value = 0
        End If

        If Val1 > 0 Then
            If Val1 > Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value) Then
                Val1 = Val1 - Val(sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value = Val1
                Val1 = 0
            End If
        Else
            sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY17_Sheet1.Cells(intCGRow, 2).Value = 0

        End If

        ' Anything still left after column 2 all goes to column 1, even above its previous value.
        If Val1 > 0 Then
            sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value = Val1
            Val1 = 0
        Else
            sprSetOffCY17_Sheet1.Cells(intCGRow, 1).Value = 0
        End If
    End Sub
End Class
