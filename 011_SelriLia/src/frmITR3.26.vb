' Loads an assessee's saved tax figures for the year in strAY into this form's text boxes and
' spreadsheet grids. FillTaxDetails reads the first row of dtTaxDetails and then the
' TaxDetailsOther, ReliefDetails and InterestDetails tables, choosing between computed and
' user-entered values and setting the return code from the due and filing dates.
' FillScheduleCYLA_BFLA_CFL fills the current-year set-off grid first and runs its change handler.
' It then fills the brought-forward set-off grid, partly from the first grid, and finally the
' carried-forward losses grid, whose totals feed txtBfLossesSetOff and txtLossesOfCrYear. Both
' routines rely on the shared intAssesseeNo and strAY being set before they run, and on any error
' they log it, report it and exit.
Option Strict Off
Option Explicit On
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the ReturnFileOn text from the InterestDetails row; FillTaxDetails sets it, and it is
    ''' left unchanged when no interest row exists.
    ''' </summary>
    Dim strVerDate As String

    ''' <summary>
    ''' Each Int234 box shows either the user-entered or the system-computed amount, depending on
    ''' that amount's tick column in InterestDetails.
    ''' </summary>
    Friend WithEvents txtInt234C As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234B As System.Windows.Forms.TextBox
    Friend WithEvents txtInt234A As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The three relief boxes are filled only when the tax row's Relief is positive and a
    ''' ReliefDetails row exists for that section.
    ''' </summary>
    Friend WithEvents txtRelief91 As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief90 As System.Windows.Forms.TextBox
    Friend WithEvents txtRelief89 As System.Windows.Forms.TextBox
    Friend WithEvents txtRebate As System.Windows.Forms.TextBox
    Friend WithEvents txtNormalRateTax As System.Windows.Forms.TextBox
    Friend WithEvents txtAdvTaxPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtSATaxPaid As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the sum of columns 2 to 6 of row 10 of the carried-forward losses grid.
    ''' </summary>
    Friend WithEvents txtLossesOfCrYear As System.Windows.Forms.TextBox

#Region "FillTaxDetails"
    Private Sub FillTaxDetails()
        ' Any runtime error jumps to L1, so fields already filled before the failure keep their
        ' values.
        On Error GoTo L1
        Dim curr_netTax, curr_RegularTax, curr_LTCGTax, curr_RegularIncome As Double
        ' The tax, rebate, payment and relief fields are filled only when dtTaxDetails has a row;
        ' the interest section below runs either way.
        If dtTaxDetails.Rows.Count > 0 Then
            curr_netTax = Val(dtTaxDetails.Rows(0).Item("TaxOnTotalIncome").ToString)
            curr_RegularTax = Val(dtTaxDetails.Rows(0).Item("RegularTax").ToString) 'NTAX
            curr_LTCGTax = Val(dtTaxDetails.Rows(0).Item("LTCGTax").ToString)
            ' With no positive tax the normal-rate and rebate boxes are not touched here. Example:
            ' net tax 50,000, regular tax 40,000 and no agriculture tax put 50,000 in the
            ' normal-rate box.
            If (curr_netTax + curr_LTCGTax) > 0 Then
                If curr_netTax = 0 Then 'Rebate may be for of agri. So net tax 0 
                Else
                    ' Either condition shows the regular tax and moves AgricultureTax into the
                    ' rebate box, even when AgricultureTax is zero.
                    If curr_netTax <= curr_RegularTax Or Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString) > 0 Then
                        txtNormalRateTax.Text = curr_RegularTax
                        txtRebate.Text = Val(dtTaxDetails.Rows(0).Item("AgricultureTax").ToString)
                    Else
                        txtNormalRateTax.Text = curr_netTax
                    End If
                End If
            End If
            'Rebate and  TAX on regular income
            strsql = "select Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and Description='Regular Income'"
            ' This Regular Income tax decides the final normal-rate amount. When the rebate box
            ' reads zero (a blank box also gives zero through Val), it replaces whatever was set
            ' above.
            curr_RegularIncome = Val(Getsqlvalue(strsql, Nothing).ToString)
            If Val(txtRebate.Text) = 0 Then
                txtNormalRateTax.Text = curr_RegularIncome
            Else
                ' With a rebate but no Regular Income tax, both boxes are zeroed. With both
                ' present, the values set above stay.
                If curr_RegularIncome = 0 And Val(txtRebate.Text) > 0 Then
                    txtNormalRateTax.Text = 0
                    txtRebate.Text = 0
                End If
            End If
            txtRebate87A.Text = Val(dtTaxDetails.Rows(0).Item("Rebate88E").ToString())
            txtSurcharge.Text = Val(dtTaxDetails.Rows(0).Item("SurCharge").ToString())

            ' Compares the year strings as text, which works for the "YYYY-YY" form; for example
            ' "2018-19" sorts after "2017-18".
            If strAY >= "2017-18" Then
                ' Example: 100,000 in txtOS115BBE gives 100,000 × 0.6 × 0.25 = 15,000. Math.Round
                ' rounds to a whole number, with halves going to the even value.
                txtSurcharge25per.Text = Math.Round(Val(txtOS115BBE.Text) * 0.6 * 0.25)
            Else
                txtSurcharge25per.Text = ""
            End If
            txtAdvTaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("AdvTaxPaid").ToString())
            txtSATaxPaid.Text = Val(dtTaxDetails.Rows(0).Item("SAPaid").ToString())
            ' Adds TaxPaidBeforeSA to the SAPaid amount written just above, so the order of these
            ' two lines matters. For example, 2,000 plus 500 shows 2,500.
            txtSATaxPaid.Text = Val(txtSATaxPaid.Text) + Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString())
            txtNetAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriReceipts").ToString())
            txtExpenditureIncome.Text = Val(dtTaxDetails.Rows(0).Item("AgriExpenses").ToString())
            txtUnabsorbedAgriIncome.Text = Val(dtTaxDetails.Rows(0).Item("UnabAgriLoss").ToString())
            txtTotalDeductionAllowable.Text = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString())
            ' A Section other than 89, 90 or 91 is ignored. If a section appears twice, its last
            ' row's amount is what the box keeps.
            If Val(dtTaxDetails.Rows(0).Item("Relief").ToString()) > 0 Then
                strsql = "Select * from ReliefDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "'"
                dt1 = New DataTable
                dt1 = GetTable(strsql)
                If dt1.Rows.Count > 0 Then
                    For intM = 0 To dt1.Rows.Count - 1
                        If dt1.Rows(intM).Item("Section").ToString() = "89" Then
                            txtRelief89.Text = Val(dt1.Rows(intM).Item("Amount").ToString())
                        ElseIf dt1.Rows(intM).Item("Section").ToString() = "90" Then
                            txtRelief90.Text = Val(dt1.Rows(intM).Item("Amount").ToString())
                        ElseIf dt1.Rows(intM).Item("Section").ToString() = "91" Then
                            txtRelief91.Text = Val(dt1.Rows(intM).Item("Amount").ToString())
                        End If
                    Next
                End If
            End If
        End If
        'Interest 
        strsql = "Select * FROM InterestDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' ;"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' A tick of 1 or more selects the user amount. The text is copied as it is, without
            ' Val, so a blank stays blank.
            If Val(dt1.Rows(0).Item("Int234ATic").ToString) >= 1 Then
                txtInt234A.Text = dt1.Rows(0).Item("Int234AUser").ToString
            Else
                txtInt234A.Text = dt1.Rows(0).Item("Int234ASystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234BTic").ToString) >= 1 Then
                txtInt234B.Text = dt1.Rows(0).Item("Int234BUser").ToString
            Else
                txtInt234B.Text = dt1.Rows(0).Item("Int234BSystem").ToString
            End If
            If Val(dt1.Rows(0).Item("Int234CTic").ToString) >= 1 Then
                txtInt234C.Text = dt1.Rows(0).Item("Int234CUser").ToString
            Else
                txtInt234C.Text = dt1.Rows(0).Item("Int234CSystem").ToString
            End If
            strVerDate = dt1.Rows(0).Item("ReturnFileOn").ToString
            ' The return code is set only for an Original return with two dates that parse. A
            ' return filed on or before the due date gets index 0; a later one gets index 1. The
            ' string arguments to Date.Compare are converted implicitly because Option Strict is
            ' Off.
            If cboReturnType.Text = "Original" And IsDate(dt1.Rows(0).Item("DueDate").ToString) And IsDate(dt1.Rows(0).Item("ReturnFileOn").ToString) Then
                If Date.Compare(dt1.Rows(0).Item("DueDate").ToString, dt1.Rows(0).Item("ReturnFileOn").ToString) >= 0 Then
                    cboReturnCode.SelectedIndex = 0
                Else
                    cboReturnCode.SelectedIndex = 1
                End If
            End If
        End If

' Single exit point, reached normally or through Resume after an error.
L0:
        Exit Sub
L1:
        LogError("frmITR3 - FillTaxDetails")
        ReportErrors()
        ' Resume clears the error state before leaving through L0.
        Resume L0
    End Sub
#End Region

#Region "Schedule CYLA BFLA CFL"
    Private Sub FillScheduleCYLA_BFLA_CFL()
        ' Collect the SetOffCY row of BfLosses, which supplies row 9 of the carried-forward grid
        ' when that row exists.
        Dim curHP15, curHP30, curHPO, curLTCG10, curLTCG20, curHPLoss, curRHLoss, curBusLoss As Double
        On Error GoTo L1
        'Current Year Set Off Form CYLA
        Dim dtCurrSetoff As New DataTable
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtCurrSetoff = GetTable(strsql)
        Dim intSNo As Integer = 0
        If dtCurrSetoff.Rows.Count > 0 Then
            For intM As Integer = 0 To dtCurrSetoff.Rows.Count - 1
                ' Maps each source name to a grid row from 1 to 10. The names must match exactly,
                ' spacing included (for example "STCG Taxable @ 15 %"). Unknown names are skipped,
                ' so their rows keep their prior contents.
                Select Case dtCurrSetoff.Rows(intM).Item("SourceOfIncome")
                    Case "Salaries"
                        intSNo = 1
                    Case "House Property"
                        intSNo = 2
                    Case "Business/Profession"
                        intSNo = 3

                    Case "STCG Taxable @ 15 %"
                        intSNo = 4
                    Case "STCG Taxable @ 30%"
                        intSNo = 5
                    Case "STCG Taxable @ Normal Rates"
                        intSNo = 6

                    Case "LTCG Taxable @10%"
                        intSNo = 7
                    Case "LTCG Taxable @20%"
                        intSNo = 8

                    Case "Other Source"
                        intSNo = 9
                    Case "Owning Race Horses"
                        intSNo = 10
                    Case Else
                        Continue For
                End Select
                ' Columns 1 to 4 receive the current income and the house property, business and
                ' other-source losses set off against it.
                sprCurrYearSetoff_Sheet1.Cells(intSNo, 1).Text = dtCurrSetoff.Rows(intM).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(intSNo, 2).Text = dtCurrSetoff.Rows(intM).Item("HPLossSetOff").ToString
                sprCurrYearSetoff_Sheet1.Cells(intSNo, 3).Text = dtCurrSetoff.Rows(intM).Item("BussLoss").ToString
                sprCurrYearSetoff_Sheet1.Cells(intSNo, 4).Text = dtCurrSetoff.Rows(intM).Item("OSLOss").ToString
            Next
        End If
        ' The change handler is called directly with no sender or arguments, before the
        ' brought-forward grid reads cells from this grid.
        sprCurrYearSetoff_Change(Nothing, Nothing)


        'Brought Forward Losses Setoff Schedule BFLA
        Dim dtBFSetoff As New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dtBFSetoff = GetTable(strsql)
        intSNo = 0
        If dtBFSetoff.Rows.Count > 0 Then
            For intM As Integer = 0 To dtBFSetoff.Rows.Count - 1
                ' This grid has no Salaries row, so every source sits one row higher than in the
                ' current-year grid. Speculation Business is skipped on purpose.
                Select Case dtBFSetoff.Rows(intM).Item("SourceOfIncome")
                    Case "House Property"
                        intSNo = 1
                    Case "Business/Profession"
                        intSNo = 2
                    Case "Speculation Business"
                        Continue For

                    Case "STCG Taxable @ 15 %"
                        intSNo = 3
                    Case "STCG Taxable @ 30%"
                        intSNo = 4
                    Case "STCG Taxable @ Normal Rates"
                        intSNo = 5

                    Case "LTCG Taxable @10%"
                        intSNo = 6
                    Case "LTCG Taxable @20%"
                        intSNo = 7

                    Case "Other Source"
                        intSNo = 8

                    Case "Owning Race Horses"
                        intSNo = 9

                    Case Else
                        Continue For
                End Select
                ' Row 0 is written on every matched row here, but after the loop it is set again
                ' from column 5 of row 1 of the current-year grid.
                sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = sprCurrYearSetoff_Sheet1.Cells(1, 4).Value
                sprSetoffBfLosses_Sheet1.Cells(intSNo, 1).Text = dtBFSetoff.Rows(intM).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(intSNo, 2).Text = dtBFSetoff.Rows(intM).Item("BFLoss").ToString
            Next
        End If

        'transfer All Income available for Setoff to Set off col during initilisation 
        sprSetoffBfLosses_Sheet1.Cells(0, 1).Value = Val(sprCurrYearSetoff_Sheet1.Cells(1, 5).Value)
        ' Takes the brought-forward set-off total from row 10, column 2.
        txtBfLossesSetOff.Text = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value)

        ' Pairs rows 3 to 7 of the brought-forward grid (the three STCG rows and the two LTCG
        ' rows) with indices 0 to 4.
        FillCGQuartlyBreakUp(3, 0)
        FillCGQuartlyBreakUp(4, 1)
        FillCGQuartlyBreakUp(5, 2)
        FillCGQuartlyBreakUp(6, 3)
        FillCGQuartlyBreakUp(7, 4)

        'Carried Forward Losses Set off Schedule CFL
        Dim flgBCFLwrite As Boolean = False
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowId"
        Dim dt As New DataTable
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For intM As Integer = 0 To dt.Rows.Count - 1
                ' Matches LossAY against the year labels in column 0 of rows 0 to 7 and fills only
                ' the first match. A year with no label there is not placed in these rows.
                For i As Short = 0 To 7
                    If sprBfCfLosses_Sheet1.Cells(i, 0).Text = dt.Rows(intM).Item("LossAY").ToString Then
                        sprBfCfLosses_Sheet1.Cells(i, 1).Text = dt.Rows(intM).Item("RetDate").ToString
                        sprBfCfLosses_Sheet1.Cells(i, 2).Text = dt.Rows(intM).Item("HPLoss").ToString
                        sprBfCfLosses_Sheet1.Cells(i, 3).Text = dt.Rows(intM).Item("BussLoss").ToString
                        ' The three STCG losses share one column, and the two LTCG losses share
                        ' the next. For example, 1,000 + 2,000 + 0 shows 3,000.
                        sprBfCfLosses_Sheet1.Cells(i, 4).Text = Val(dt.Rows(intM).Item("STCG15").ToString) + Val(dt.Rows(intM).Item("STCG30").ToString) + Val(dt.Rows(intM).Item("STCGOther").ToString)
                        sprBfCfLosses_Sheet1.Cells(i, 5).Text = Val(dt.Rows(intM).Item("LTCG10").ToString) + Val(dt.Rows(intM).Item("LTCG20").ToString)
                        sprBfCfLosses_Sheet1.Cells(i, 6).Text = dt.Rows(intM).Item("RaceHorseLoss").ToString
                        Exit For
                    End If
                Next
                ' The row for the current year goes to row 10 (losses of this year). The SetOffCY
                ' row is only captured here and written to row 9 after the loop.
                If dt.Rows(intM).Item("LossAY").ToString() = strAY Then
                    flgBCFLwrite = True
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = dt.Rows(intM).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = dt.Rows(intM).Item("BussLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = Val(dt.Rows(intM).Item("STCG15").ToString) + Val(dt.Rows(intM).Item("STCG30").ToString) + Val(dt.Rows(intM).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 5).Text = Val(dt.Rows(intM).Item("LTCG10").ToString) + Val(dt.Rows(intM).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = dt.Rows(intM).Item("RaceHorseLoss").ToString
                ElseIf dt.Rows(intM).Item("LossAY").ToString() = "SetOffCY" Then
                    flgBCFLwrite = True
                    curHP15 = Val(dt.Rows(intM).Item("STCG15").ToString)
                    curHP30 = Val(dt.Rows(intM).Item("STCG30").ToString)
                    curHPO = Val(dt.Rows(intM).Item("STCGOther").ToString)
                    curLTCG10 = Val(dt.Rows(intM).Item("LTCG10").ToString)
                    curLTCG20 = Val(dt.Rows(intM).Item("LTCG20").ToString)
                    curHPLoss = Val(dt.Rows(intM).Item("HPLoss").ToString)
                    curRHLoss = Val(dt.Rows(intM).Item("RaceHorseLoss").ToString)
                    curBusLoss = Val(dt.Rows(intM).Item("BussLoss").ToString)
                End If
            Next
        End If
        ' With neither special row, row 9 is built from column 2 of the brought-forward grid: row
        ' 1 for house property, row 2 for business, rows 3 to 5 summed for STCG, rows 6 and 7
        ' summed for LTCG, and row 9 for race horses.
        If Not flgBCFLwrite Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value)
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value)
        Else
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = curHPLoss
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = curBusLoss
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = curHP15 + curHP30 + curHPO
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = curLTCG10 + curLTCG20
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = curRHLoss
        End If
        ' Example: row 10 holding 100, 0, 300, 0 and 0 gives 400.
        txtLossesOfCrYear.Text = Val(sprBfCfLosses_Sheet1.Cells(10, 2).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 3).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 4).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 5).Value) + Val(sprBfCfLosses_Sheet1.Cells(10, 6).Value)

L0:
        Exit Sub
L1:
        ' The logged label names only the CYLA part, although the error may come from any of the
        ' three schedules.
        LogError("frmITR3 - FillScheduleCYLA")
        ReportErrors()
        Resume L0
    End Sub
#End Region

End Class
