' Loads an assessee's saved figures for one assessment year from the database into this form's
' text boxes and grids. FillTaxDetails copies tax, rebate, surcharge, paid-tax, agricultural,
' relief and interest values, and picks the return code from the due and filing dates.
' FillScheduleCYLA_BFLA_CFL fills the current-year set-off grid, then the brought-forward set-off
' grid, then the carried-forward loss grid. That order matters because each later grid reads cells
' of the one before. It also calls FillCGQuartlyBreakUp to spread each capital-gain row's balance
' across columns of sprSetOffCY_Sheet1. Every query is keyed on intAssesseeNo and strAY.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtRelief89 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxPayableOnTotalIncome As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate As System.Windows.Forms.TextBox
    Friend WithEvents txtNormalRateTax As System.Windows.Forms.TextBox
    Friend WithEvents sprSetOffCY_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Holds the ReturnFileOn text from the last InterestDetails row read by FillTaxDetails; it
    ''' keeps its previous value when no such row exists.
    ''' </summary>
    Dim strVerDate As String

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit inside a quoted literal in
    ''' the SQL strings built below. Backslashes are replaced first, so the quotes added by the
    ''' second pass are not touched again.
    ''' </summary>
    Private Function SqlText(ByVal strValue As String) As String
        Return Replace(Replace(strValue, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Every value is read from the first row of dtTaxDetails only, and each is converted with Val,
    ''' so a non-numeric cell becomes 0. If any step raises an error, the handler at L1 runs and the
    ''' remaining boxes are left unfilled.
    ''' </summary>
    Private Sub FillTaxDetails()
        On Error GoTo L1

        Dim RegularTax As Double
        Dim TaxOnTotalIncome As Double
        Dim LTCGTax As Double
        Dim IncomeTax As Double

        If dtTaxDetails.Rows.Count > 0 Then
            TaxOnTotalIncome = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            RegularTax = Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString)
            LTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)

            If TaxOnTotalIncome + LTCGTax > 0 Then
                ' This branch is empty. When only LTCGTax is positive, the normal-rate tax and
                ' rebate boxes are left as they were.
                If TaxOnTotalIncome = 0 Then
                ElseIf TaxOnTotalIncome <= RegularTax Or Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString) > 0 Then
                    txtNormalRateTax.Text = RegularTax
                    txtRebate.Text = Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString)
                Else
                    txtNormalRateTax.Text = TaxOnTotalIncome
                End If
            End If

            strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & SqlText(strAY) & "' and Description='Regular Income'"
            IncomeTax = Val(Getsqlvalue(strsql, Nothing).ToString)

            ' Runs after the choice above and can override it. With no rebate, the normal-rate tax
            ' becomes the 'Regular Income' tax from TaxDetailsOther. With a rebate but a zero
            ' 'Regular Income' tax, both boxes are cleared to 0.
            If Val(txtRebate.Text) = 0 Then
                txtNormalRateTax.Text = IncomeTax
            ElseIf IncomeTax = 0 And Val(txtRebate.Text) > 0 Then
                txtNormalRateTax.Text = 0
                txtRebate.Text = 0
            End If

            txtRebate87A.Text = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString)

            ' Caps the rebate at the tax payable. Example: a stored rebate of 12500 against tax
            ' payable of 9000 shows 9000.
            If Val(txtRebate87A.Text) > Val(txtTaxPayableOnTotalIncome.Text) Then txtRebate87A.Text = Val(txtTaxPayableOnTotalIncome.Text)

            txtSurcharge.Text = Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString)
            ' Takes 60% of txtOSTot115BBE and then 25% of that, which is 15% overall, rounded to a
            ' whole number. Example: 100000 gives 15000. Math.Round uses banker's rounding on
            ' exact halves.
            txtSurcharge25per.Text = Math.Round(Val(txtOSTot115BBE.Text) * 0.6 * 0.25)

            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString)
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString)
            ' The self-assessment box shows SAPaid plus TaxPaidBeforeSA, so the two stored amounts
            ' are reported together.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString)

            txtNetAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString)
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString)
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString)

            ' ReliefDetails is queried only when the summary row has a positive Relief. Each row
            ' is routed by its Section text to one of three boxes. If a section appears more than
            ' once, the last row wins, and rows with other sections are ignored.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & SqlText(strAY.ToString) & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)

                For intM = 0 To dt1.Rows.Count - 1

                    If dt1.Rows(intM)("Section").ToString = "89" Then
                        txtRelief89.Text = Val(dt1.Rows(intM)("Amount").ToString)
                    ElseIf dt1.Rows(intM)("Section").ToString = "90" Then
                        txtRelief90.Text = Val(dt1.Rows(intM)("Amount").ToString)
                    ElseIf dt1.Rows(intM)("Section").ToString = "91" Then
                        txtRelief91.Text = Val(dt1.Rows(intM)("Amount").ToString)
                    End If

                Next
            End If
        End If

        ' Interest details are loaded even when dtTaxDetails has no rows.
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & SqlText(strAY) & "' ;"
        dt1 = New DataTable
        dt1 = GetTable(strsql)

        If dt1.Rows.Count > 0 Then
            ' For each interest head, a Tic flag of 1 or more shows the user-entered amount;
            ' otherwise the system-computed amount is shown.
            If Val(dt1.Rows(0)("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dt1.Rows(0)("Int234AUser").ToString
            Else
                txtInt234A.Text = dt1.Rows(0)("Int234ASystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dt1.Rows(0)("Int234BUser").ToString
            Else
                txtInt234B.Text = dt1.Rows(0)("Int234BSystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dt1.Rows(0)("Int234CUser").ToString
            Else
                txtInt234C.Text = dt1.Rows(0)("Int234CSystem").ToString
            End If

            If Val(dt1.Rows(0)("Int234FTic").ToString) >= 1 Then
                txtInt234F.Text = dt1.Rows(0)("Int234FUser").ToString
            Else
                txtInt234F.Text = dt1.Rows(0)("Int234FSystem").ToString
            End If

            strVerDate = dt1.Rows(0)("ReturnFileOn").ToString

            ' Applies only to an Original return whose two dates both parse. Index 0 is chosen
            ' when the return was filed on or before the due date, and index 1 when it was filed
            ' after. Otherwise the current selection is kept.
            If cboReturnType.Text = "Original" And IsDate(dt1.Rows(0)("DueDate").ToString) And IsDate(dt1.Rows(0)("ReturnFileOn").ToString) Then
                If CDate(dt1.Rows(0)("DueDate").ToString) >= CDate(dt1.Rows(0)("ReturnFileOn").ToString) Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If

        End If

L0:     Exit Sub
' Logs and reports the failure, then resumes at L0, which exits the sub without retrying the
' failed step.
L1:     LogError("frmITR2 - FillTaxDetails") : ReportErrors() : Resume L0
    End Sub

    ''' <summary>
    ''' Fills three loss grids in sequence. Grid edits made here do not fire their change handlers,
    ''' so each handler is called explicitly with Nothing arguments to recompute totals before the
    ''' next grid reads them.
    ''' </summary>
    Private Sub FillScheduleCYLA_BFLA_CFL()
        On Error GoTo L1
        Dim i As Integer
        Dim dtCYLA As DataTable
        Dim dtBFLA As DataTable
        Dim intRow As Integer
        Dim bolFilled As Boolean
        Dim dtCG As DataTable

        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & SqlText(strAY) & "'"
        dtCYLA = GetTable(strsql)
        intRow = 0

        For i = 0 To dtCYLA.Rows.Count - 1
            ' Maps each SourceOfIncome text to a fixed grid row, with some row numbers skipped.
            ' Unknown sources are skipped with Continue For, so a stale intRow from an earlier row
            ' is never written.
            Select Case dtCYLA.Rows(i)("SourceOfIncome")
                Case "Salaries"
                    intRow = 1
                Case "House Property"
                    intRow = 2
                Case "STCG Taxable @ 15 %"
                    intRow = 3
                Case "STCG Taxable @ 30%"
                    intRow = 4
                Case "STCG Taxable @ Normal Rates"
                    intRow = 5
                Case "LTCG Taxable @10%"
                    intRow = 7
                Case "LTCG Taxable @20%"
                    intRow = 8
                Case "Other Source"
                    intRow = 10
                Case "Owning Race Horses"
                    intRow = 11
                Case Else
                    Continue For
            End Select
            ' For any capital-gain source, all five capital-gain rows are copied from column 10 of
            ' sprCGSetOffLOsses_Sheet1 instead of from the table. Its rows 1, 2, 3, 5 and 6 map to
            ' rows 3, 4, 5, 7 and 8 here.
            If intRow = 3 Or intRow = 4 Or intRow = 5 Or intRow = 7 Or intRow = 8 Then
                sprCurrYearSetoff_Sheet1.Cells(3, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(1, 10).Value)
                sprCurrYearSetoff_Sheet1.Cells(4, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(2, 10).Value)
                sprCurrYearSetoff_Sheet1.Cells(5, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(3, 10).Value)
                sprCurrYearSetoff_Sheet1.Cells(7, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(5, 10).Value)
                sprCurrYearSetoff_Sheet1.Cells(8, 1).Value = Val(sprCGSetOffLOsses_Sheet1.Cells(6, 10).Value)
            Else
                sprCurrYearSetoff_Sheet1.Cells(intRow, 1).Text = dtCYLA.Rows(i)("IncomeOfCurIncome").ToString
            End If
            sprCurrYearSetoff_Sheet1.Cells(intRow, 2).Text = dtCYLA.Rows(i)("HPLossSetOff").ToString
            sprCurrYearSetoff_Sheet1.Cells(intRow, 3).Text = dtCYLA.Rows(i)("OSLOss").ToString
        Next

        sprCurrYearSetoff_Change(Nothing, Nothing)

        dtBFLA = New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & SqlText(strAY) & "'"
        dtBFLA = GetTable(strsql)

        intRow = 0

        If dtBFLA.Rows.Count > 0 Then
            For i = 0 To dtBFLA.Rows.Count - 1
                ' Business, speculation and specified-business rows have no place in this grid and
                ' are skipped. Rows shift down by one compared with the current-year grid.
                Select Case dtBFLA.Rows(i)("SourceOfIncome")
                    Case "House Property"
                        intRow = 1
                    Case "Business/Profession"
                        Continue For
                    Case "Speculation Business"
                        Continue For
                    Case "Specified Business"
                        Continue For
                    Case "STCG Taxable @ 15 %"
                        intRow = 2
                    Case "STCG Taxable @ 30%"
                        intRow = 3
                    Case "STCG Taxable @ Normal Rates"
                        intRow = 4
                    Case "LTCG Taxable @10%"
                        intRow = 6
                    Case "LTCG Taxable @20%"
                        intRow = 7
                    Case "Other Source"
                        intRow = 9
                    Case "Owning Race Horses"
                        intRow = 10
                    Case Else
                        Continue For
                End Select
                sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = sprCurrYearSetoff_Sheet1.Cells(1, 4).Value
                ' Capital-gain rows keep column 1 untouched and receive only the brought-forward
                ' loss in column 2.
                If intRow = 2 Or intRow = 3 Or intRow = 4 Or intRow = 6 Or intRow = 7 Then
                Else
                    sprSetoffBfLosses_Sheet1.Cells(intRow, 1).Text = dtBFLA.Rows(i)("IncomeAfterSetOff").ToString
                End If
                sprSetoffBfLosses_Sheet1.Cells(intRow, 2).Text = dtBFLA.Rows(i)("BFLoss").ToString
            Next
        End If
        ' Row 0 always takes the current-year grid's cell (1,4), even when BfLossesSetOff has no
        ' rows.
        sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = Val(sprCurrYearSetoff_Sheet1.Cells(1, 4).Value)
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(11, 2).Value)

        ' Each call pairs a capital-gain row of the brought-forward grid (2, 3, 4, 6, 7) with a
        ' row of sprSetOffCY_Sheet1 (0, 1, 2, 4, 5). These calls must follow the fill above,
        ' because they read its column 3.
        FillCGQuartlyBreakUp(2, 0)
        FillCGQuartlyBreakUp(3, 1)
        FillCGQuartlyBreakUp(4, 2)
        FillCGQuartlyBreakUp(6, 4)
        FillCGQuartlyBreakUp(7, 5)

        bolFilled = False
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & SqlText(strAY) & "' order by RowId"
        dtCG = GetTable(strsql)

        If dtCG.Rows.Count > 0 Then
            For i = 0 To dtCG.Rows.Count - 1

                ' Rows come back ordered by RowId and are matched by position. Row i is written
                ' only when the grid's year label in column 0 equals that row's LossAY, so a
                ' misaligned row is skipped.
                If sprBfCfLosses_Sheet1.Cells(i, 0).Text = dtCG.Rows(i)("LossAY").ToString Then
                    sprBfCfLosses_Sheet1.Cells(i, 1).Text = dtCG.Rows(i)("RetDate").ToString
                    sprBfCfLosses_Sheet1.Cells(i, 2).Text = dtCG.Rows(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(i, 3).Text = Val(dtCG.Rows(i)("STCG15").ToString) + Val(dtCG.Rows(i)("STCG30").ToString) + Val(dtCG.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(i, 4).Text = Val(dtCG.Rows(i)("LTCG10").ToString) + Val(dtCG.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(i, 5).Text = dtCG.Rows(i)("RaceHorseLoss").ToString
                End If

                ' The row for the current year goes to grid row 10, and a row labelled SetOffCY
                ' goes to row 9. In each, the three short-term heads are summed into column 3 and
                ' the two long-term heads into column 4.
                If dtCG.Rows(i)("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dtCG.Rows(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(dtCG.Rows(i)("STCG15").ToString) + Val(dtCG.Rows(i)("STCG30").ToString) + Val(dtCG.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = Val(dtCG.Rows(i)("LTCG10").ToString) + Val(dtCG.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = dtCG.Rows(i)("RaceHorseLoss").ToString
                End If

                If dtCG.Rows(i)("LossAY").ToString = "SetOffCY" Then
                    bolFilled = True
                    sprBfCfLosses_Sheet1.Cells(9, 2).Text = dtCG.Rows(i)("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(9, 3).Text = Val(dtCG.Rows(i)("STCG15").ToString) + Val(dtCG.Rows(i)("STCG30").ToString) + Val(dtCG.Rows(i)("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(9, 4).Text = Val(dtCG.Rows(i)("LTCG10").ToString) + Val(dtCG.Rows(i)("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(9, 5).Text = dtCG.Rows(i)("RaceHorseLoss").ToString
                End If
            Next
        End If
        ' Without a stored SetOffCY row, row 9 is derived from column 2 of the brought-forward
        ' grid. House property comes from row 1, short-term from rows 2 to 4, long-term from rows
        ' 6 to 7, and race horses from row 10.
        If bolFilled = False Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value)
        End If

        sprBfCfLosses_Change(Nothing, Nothing)
        ' Current-year losses are the sum of grid row 10, columns 2 to 5, read after the change
        ' handler has run.
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value)
L0:     Exit Sub
L1:     LogError("frmITR3 - FillScheduleCYLA") : ReportErrors() : Resume L0
    End Sub

    ''' <summary>
    ''' Spreads the balance from column 3 of the given brought-forward row over columns 5, 4, 3 and
    ''' 2 of the given sprSetOffCY_Sheet1 row, in that order. A column is kept while the balance
    ''' exceeds it. The first column that meets the balance is overwritten with what remains, and
    ''' every later column is zeroed. Any leftover goes into column 1. Example: balance 100 with
    ''' columns 5, 4, 3 holding 30, 50, 40 ends as 30, 50, 20, with columns 2 and 1 set to 0.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim dblBalance As Double

        dblBalance = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 3).Value)

        ' The comparison is strict, so a balance equal to the cell keeps that value and ends the
        ' spread. A zero balance writes 0 into column 5.
        If dblBalance > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value) Then
            dblBalance = dblBalance - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 5).Value = dblBalance
            dblBalance = 0
        End If

        If dblBalance > 0 Then
            If dblBalance > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value) Then
                dblBalance = dblBalance - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblBalance
                dblBalance = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If

        If dblBalance > 0 Then
            If dblBalance > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblBalance = dblBalance - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblBalance
                dblBalance = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
        End If


        If dblBalance > 0 Then
            If dblBalance > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblBalance = dblBalance - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblBalance
                dblBalance = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
        End If

        ' Column 1 is not compared. It receives whatever balance is still left after columns 5 to
        ' 2; for example, 200 against 30, 50, 40 and 20 puts 60 there.
        If dblBalance > 0 Then
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblBalance
            dblBalance = 0
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = 0
        End If

    End Sub

End Class
