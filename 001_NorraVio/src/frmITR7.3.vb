' Fills two spreadsheet schedules on the form for the current assessee and assessment year.
' FillScheduleCYLA copies CurrSetOff rows into fixed rows of the current-year set-off sheet and
' runs that sheet's change handler. It then reads LTCG and 15% STCG figures from two other tables
' and writes one line per positive amount into the special-income sheet. Finally, it sums that
' sheet's income and tax columns into two text boxes. Any runtime error is logged and reported
' through ClsError, and the method then exits.
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both are held at form level; FillScheduleCYLA reassigns dt1 for each query and uses intM as
    ''' its LTCG loop counter.
    ''' </summary>
    Dim dt1 As DataTable
    Dim intM As Short
    Friend WithEvents sprCurrYearSetoff_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtSITAXTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtSchdSITotal As System.Windows.Forms.TextBox
    Friend WithEvents sprIncChargebleIT3_Sheet1 As FarPoint.Win.Spread.SheetView

    Private Sub FillScheduleCYLA()
        ' On any error, control jumps to L1, which logs and reports it and resumes at L0 to exit,
        ' so later steps are skipped.
        On Error GoTo L1
        Dim i As Short, dt As New DataTable

        Dim dblIncomeIT1, dblHPIT1, dblBussIT1, dblSplIT1, dblCurrYearIncIT1 As Double
        Dim dblIncomeIT3, dblHPIT3, dblBussIT3, dblSplIT3, dblCurrYearIncIT3 As Double
        Dim ind As Integer = 0
        Dim dblLTCG10, dblLTCG20, dblSTCG15Inc, dblSTCG15Tax As Double


        ' The assessment year passes through MySqlHelper.EscapeString before it is embedded in the
        ' quoted SQL literal.
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "'"
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Each income source maps to a fixed sheet row. The three STCG variants share row
                ' 5, and both LTCG variants share row 6.
                Select Case dt.Rows(i).Item("SourceOfIncome")
                    Case "House Property"
                        ind = 1
                    Case "Business/Profession" : ind = 2
                    Case "Speculation Business" : ind = 3
                    Case "Specified Business" : ind = 4
                    Case "STCG Taxable @ 15 %" : ind = 5
                    Case "STCG Taxable @ 30%" : ind = 5
                    Case "STCG Taxable @ Normal Rates" : ind = 5
                    Case "LTCG Taxable @10%" : ind = 6
                    Case "LTCG Taxable @20%" : ind = 6
                    Case "Other Source" : ind = 7
                    Case "Owning Race Horses" : ind = 8
                End Select
                If ind < 1 Then Continue For
                ' Rows 5 and 6 receive several sources, so their columns are running totals rather
                ' than the last row read. For example, STCG incomes of 1000 and 500 show 1500 in
                ' column 1. The string values convert to Double implicitly, and a non-numeric
                ' value raises an error that goes to L1.
                If ind = 5 Then
                    dblIncomeIT1 = dblIncomeIT1 + dt.Rows(i).Item("IncomeOfCurIncome").ToString
                    dblHPIT1 = dblHPIT1 + dt.Rows(i).Item("HPLossSetOff").ToString
                    dblBussIT1 = dblBussIT1 + dt.Rows(i).Item("BussLoss").ToString
                    dblSplIT1 = dblSplIT1 + dt.Rows(i).Item("OSLOss").ToString
                    dblCurrYearIncIT1 = dblCurrYearIncIT1 + dt.Rows(i).Item("CurrYearIncome").ToString

                    sprCurrYearSetoff_Sheet1.Cells(ind, 1).Text = dblIncomeIT1
                    sprCurrYearSetoff_Sheet1.Cells(ind, 2).Text = dblHPIT1
                    sprCurrYearSetoff_Sheet1.Cells(ind, 3).Text = dblBussIT1
                    sprCurrYearSetoff_Sheet1.Cells(ind, 4).Text = dblSplIT1
                    sprCurrYearSetoff_Sheet1.Cells(ind, 5).Text = dblCurrYearIncIT1
                ElseIf ind = 6 Then
                    dblIncomeIT3 = dblIncomeIT3 + dt.Rows(i).Item("IncomeOfCurIncome").ToString
                    dblHPIT3 = dblHPIT3 + dt.Rows(i).Item("HPLossSetOff").ToString
                    dblBussIT3 = dblBussIT3 + dt.Rows(i).Item("BussLoss").ToString
                    dblSplIT3 = dblSplIT3 + dt.Rows(i).Item("OSLOss").ToString
                    dblCurrYearIncIT3 = dblCurrYearIncIT3 + dt.Rows(i).Item("CurrYearIncome").ToString

                    sprCurrYearSetoff_Sheet1.Cells(ind, 1).Text = dblIncomeIT3
                    sprCurrYearSetoff_Sheet1.Cells(ind, 2).Text = dblHPIT3
                    sprCurrYearSetoff_Sheet1.Cells(ind, 3).Text = dblBussIT3
                    sprCurrYearSetoff_Sheet1.Cells(ind, 4).Text = dblSplIT3
                    sprCurrYearSetoff_Sheet1.Cells(ind, 5).Text = dblCurrYearIncIT3
                Else
                    sprCurrYearSetoff_Sheet1.Cells(ind, 1).Text = dt.Rows(i).Item("IncomeOfCurIncome").ToString
                    sprCurrYearSetoff_Sheet1.Cells(ind, 2).Text = dt.Rows(i).Item("HPLossSetOff").ToString
                    sprCurrYearSetoff_Sheet1.Cells(ind, 3).Text = dt.Rows(i).Item("BussLoss").ToString
                    sprCurrYearSetoff_Sheet1.Cells(ind, 4).Text = dt.Rows(i).Item("OSLOss").ToString
                    sprCurrYearSetoff_Sheet1.Cells(ind, 5).Text = dt.Rows(i).Item("CurrYearIncome").ToString
                End If
            Next
        End If
        ' The change handler is called directly because it is not passed a real event; both
        ' arguments are Nothing.
        sprCurrYearSetoff_Change(Nothing, Nothing)
        i = 0
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        ' Position in the result set chooses the slot. The row at index 1 feeds the 10% figure and
        ' index 2 the 20% figure, each only when its LTCG is positive.
        For intM = 0 To dt1.Rows.Count - 1
            If Val(dt1.Rows(intM).Item("LTCG").ToString) > 0.0 Then
                If i = 1 Then
                    dblLTCG10 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                ElseIf i = 2 Then
                    dblLTCG20 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                End If
            End If
            i = i + 1
        Next
        strsql = "select Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(strAY) & "' and Description='STCG Taxable@15%'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            ' The stored Tax value only decides whether the line appears. The tax written later is
            ' recomputed from Income.
            If Val(dt1.Rows(0)("Tax").ToString) > 0.0 Then
                dblSTCG15Inc = Val(dt1.Rows(0)("Income").ToString)
                dblSTCG15Tax = Val(dt1.Rows(0)("Tax").ToString)
            End If
        End If
        i = 0
        ' Lines are packed upward from row 0 as i advances, so absent items leave no gaps.
        If dblLTCG10 > 0.00 Then
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblLTCG10
            ' For example, an LTCG of 50000 is written as 50000 in column 2 and 5000 in column 3.
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = dblLTCG10 * 0.1
            i = i + 1
        End If
        If dblLTCG20 > 0.00 Then
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblLTCG20
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = dblLTCG20 * 0.2
            i = i + 1
        End If
        If dblSTCG15Tax > 0.00 Then
            sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = dblSTCG15Inc
            ' Here the tax is 15% of the stored Income. For example, an income of 20000 gives
            ' 3000.
            sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = dblSTCG15Inc * 0.15
            i = i + 1
        End If
        ' The text boxes are cleared first because the loop adds each cell to the box's current
        ' value.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        ' NonEmptyRowCount bounds the loop to the lines just written. Val turns empty cells into
        ' 0.
        For i = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(i, 3).Value)
        Next
L0:
        Exit Sub
L1:
        ClsError.LogError("frmITR7 - FillScheduleCYLA")
        ClsError.ReportErrors()
        Resume L0
    End Sub
End Class
