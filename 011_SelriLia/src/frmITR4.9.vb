' Loads the saved loss set-off figures for the assessee and assessment year held in intAssesseeNo
' and strAY from four tables into four grids, then calls each grid's Change handler once its cells
' are written. The current-year set-off grid is filled first, then the brought-forward set-off
' grid, then the yearly brought-forward loss grid, then unabsorbed depreciation. The order matters
' because the carry-forward grid's row 9 can be derived from the brought-forward set-off grid,
' which must already hold its loaded values. A second routine spreads one set-off amount across
' the four amount columns of a row in sprSetOffCY.
Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class frmITR4
	Inherits System.Windows.Forms.Form

    Private Sub FillScheduleCYLA_BFLA_CFL_UD()
        Dim rssetOff As New DataTable
        Dim i As Integer
        ' These totals hold either the stored "SetOffCY" row of BfLosses or figures summed from
        ' the brought-forward set-off grid. Either way, they end up in row 9 of sprBfCfLosses.
        Dim dblTaxBefore15 As Double
        Dim dblTaxBefore30 As Double
        Dim dblTaxOtherSource As Double
        Dim dblTaxL10 As Double
        Dim dblTaxL20 As Double
        Dim dblTaxHse As Double
        Dim dblTaxBuss As Double
        Dim dblTaxSpec As Double
        Dim dblTaxSpec1 As Double
        Dim dblbuss3_lossAmortyear As Double
        Dim dblTaxBussAllowance As Double
        Dim dblTaxSpec3_Lossamort As Double
        strsql = "select * from CurrSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rssetOff = GetTable(strsql)
        ' i is the target grid row for each record. The Select maps each source-of-income label to
        ' a fixed row from 1 to 12, so the records can arrive in any order.
        i = 0
        If rssetOff.Rows.Count > 0 Then
            For intIndex As Integer = 0 To rssetOff.Rows.Count - 1
                Select Case rssetOff.Rows(intIndex).Item("SourceOfIncome")
                    Case "Salaries"
                        i = 1
                    Case "House Property"
                        i = 2
                    Case "Business/Profession"
                        i = 3
                    Case "Speculation Business"
                        i = 4
                    Case "Specified Business"
                        i = 5
                    Case "STCG Taxable @ 15 %"
                        i = 6
                    Case "STCG Taxable @ 30%"
                        i = 7
                    Case "STCG Taxable @ Normal Rates"
                        i = 8
                    Case "LTCG Taxable @10%"
                        i = 9
                    Case "LTCG Taxable @20%"
                        i = 10
                    Case "Other Source"
                        i = 11
                    Case "Owning Race Horses"
                        i = 12
                End Select
                sprCurrYearSetoff_Sheet1.Cells(i, 1).Text = rssetOff.Rows(intIndex).Item("IncomeOfCurIncome").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 2).Text = rssetOff.Rows(intIndex).Item("HPLossSetOff").ToString
                ' Row 4 (Speculation Business) never gets its column 3 written from the record.
                ' That cell keeps whatever it already held.
                If i <> 4 Then
                    sprCurrYearSetoff_Sheet1.Cells(i, 3).Text = rssetOff.Rows(intIndex).Item("BussLoss").ToString
                End If
                sprCurrYearSetoff_Sheet1.Cells(i, 4).Text = rssetOff.Rows(intIndex).Item("OSLOss").ToString
                sprCurrYearSetoff_Sheet1.Cells(i, 5).Text = rssetOff.Rows(intIndex).Item("CurrYearIncome").ToString
            Next
        End If
        ' Called with no sender or event arguments, after every record is placed, so the handler
        ' sees the whole loaded grid rather than one edited cell.
        sprCurrYearSetoff_Change(Nothing, Nothing)
        Dim rssetoffbf As New DataTable
        strsql = "select * from BfLossesSetOff where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        rssetoffbf = GetTable(strsql)
        i = 0
        If rssetoffbf.Rows.Count > 0 Then
            For intIndex As Integer = 0 To rssetoffbf.Rows.Count - 1
                ' The rows here are one lower than in the current-year grid because there is no
                ' Salaries row. Any label not listed skips the record through Continue For, so
                ' nothing is written for it.
                Select Case rssetoffbf.Rows(intIndex).Item("SourceOfIncome")
                    Case "House Property"
                        i = 1
                    Case "Business/Profession"
                        i = 2
                    Case "Speculation Business"
                        i = 3
                    Case "Specified Business"
                        i = 4
                    Case "STCG Taxable @ 15 %"
                        i = 5
                    Case "STCG Taxable @ 30%"
                        i = 6
                    Case "STCG Taxable @ Normal Rates"
                        i = 7
                    Case "LTCG Taxable @10%"
                        i = 8
                    Case "LTCG Taxable @20%"
                        i = 9
                    Case "Other Source"
                        i = 10
                    Case "Owning Race Horses"
                        i = 11
                    Case Else
                        Continue For
                End Select
                sprSetoffBfLosses_Sheet1.Cells(i, 1).Text = rssetoffbf.Rows(intIndex).Item("IncomeAfterSetOff").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 2).Text = rssetoffbf.Rows(intIndex).Item("BFLoss").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 3).Text = rssetoffbf.Rows(intIndex).Item("BFDepriciation").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 4).Text = rssetoffbf.Rows(intIndex).Item("BFAllowance").ToString
                sprSetoffBfLosses_Sheet1.Cells(i, 5).Text = rssetoffbf.Rows(intIndex).Item("CurrYearIncome").ToString
            Next
        End If
        sprSetoffBfLosses_Change(Nothing, Nothing)
        Dim rsBFLoss As DataTable
        Dim blnFlagBFSetOFf As Boolean
        blnFlagBFSetOFf = False
        ' Ordering by RowId is required because the loop below pairs each record with the grid row
        ' of the same index.
        strsql = "select * from BfLosses where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' order by RowId"
        rsBFLoss = New DataTable
        rsBFLoss = GetTable(strsql)
        If rsBFLoss.Rows.Count > 0 Then
            For intBFLossRow As Integer = 0 To rsBFLoss.Rows.Count - 1
                ' A record fills a row only when column 0 of that row already shows the record's
                ' LossAY. This means the grid's year labels must be in the same sequence as the
                ' RowId order. For example, record 0 with LossAY matching the text in cell (0,0)
                ' fills row 0.
                If sprBfCfLosses_Sheet1.Cells(intBFLossRow, 0).Text = rsBFLoss.Rows(intBFLossRow).Item("LossAY").ToString Then
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 1).Text = rsBFLoss.Rows(intBFLossRow).Item("RetDate").ToString
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 2).Text = rsBFLoss.Rows(intBFLossRow).Item("HPLoss").ToString
                    ' Business loss and depreciation loss share one grid column. For example, 4000
                    ' and 1500 display as 5500.
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 3).Text = Val(rsBFLoss.Rows(intBFLossRow).Item("BussLoss").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 4).Text = rsBFLoss.Rows(intBFLossRow).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 5).Text = rsBFLoss.Rows(intBFLossRow).Item("SpecifiedLoss").ToString
                    ' The three short-term gain loss fields are combined into column 6 and the two
                    ' long-term fields into column 7, matching the stored split.
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 6).Text = Val(rsBFLoss.Rows(intBFLossRow).Item("STCG15").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("STCG30").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 7).Text = Val(rsBFLoss.Rows(intBFLossRow).Item("LTCG10").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(intBFLossRow, 8).Text = rsBFLoss.Rows(intBFLossRow).Item("RaceHorseLoss").ToString
                End If
                ' A record whose LossAY equals the current assessment year goes to the fixed row
                ' 10 instead. Column 5 of that row is not written here.
                If rsBFLoss.Rows(intBFLossRow).Item("LossAY").ToString = strAY Then
                    sprBfCfLosses_Sheet1.Cells(10, 2).Text = rsBFLoss.Rows(intBFLossRow).Item("HPLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 3).Text = Val(rsBFLoss.Rows(intBFLossRow).Item("BussLoss").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("DepreciationLoss").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 4).Text = rsBFLoss.Rows(intBFLossRow).Item("SpeculationLoss").ToString
                    sprBfCfLosses_Sheet1.Cells(10, 6).Text = Val(rsBFLoss.Rows(intBFLossRow).Item("STCG15").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("STCG30").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("STCGOther").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 7).Text = Val(rsBFLoss.Rows(intBFLossRow).Item("LTCG10").ToString) + Val(rsBFLoss.Rows(intBFLossRow).Item("LTCG20").ToString)
                    sprBfCfLosses_Sheet1.Cells(10, 8).Text = rsBFLoss.Rows(intBFLossRow).Item("RaceHorseLoss").ToString
                ElseIf rsBFLoss.Rows(intBFLossRow).Item("LossAY").ToString = "SetOffCY" Then
                    blnFlagBFSetOFf = True
                    dblTaxBefore15 = Val(rsBFLoss.Rows(intBFLossRow).Item("STCG15").ToString)
                    dblTaxBefore30 = Val(rsBFLoss.Rows(intBFLossRow).Item("STCG30").ToString)
                    dblTaxOtherSource = Val(rsBFLoss.Rows(intBFLossRow).Item("STCGOther").ToString)
                    dblTaxL10 = Val(rsBFLoss.Rows(intBFLossRow).Item("LTCG10").ToString)
                    dblTaxL20 = Val(rsBFLoss.Rows(intBFLossRow).Item("LTCG20").ToString)
                    dblTaxBuss = Val(rsBFLoss.Rows(intBFLossRow).Item("BussLoss").ToString)
                    dblbuss3_lossAmortyear = Val(rsBFLoss.Rows(intBFLossRow).Item("DepreciationLoss").ToString)
                    dblTaxBussAllowance = Val(rsBFLoss.Rows(intBFLossRow).Item("BussAllowanceLoss").ToString)
                    dblTaxSpec = Val(rsBFLoss.Rows(intBFLossRow).Item("SpeculationLoss").ToString)
                    dblTaxSpec3_Lossamort = Val(rsBFLoss.Rows(intBFLossRow).Item("SpecifiedLoss").ToString)
                    dblTaxHse = Val(rsBFLoss.Rows(intBFLossRow).Item("HPLoss").ToString)
                    dblTaxSpec1 = Val(rsBFLoss.Rows(intBFLossRow).Item("RaceHorseLoss").ToString)
                End If
            Next
        End If
        ' Without a stored row, each head in row 9 is the sum of columns 2 to 4 of its row in the
        ' brought-forward set-off grid. For example, house property at 1000, 500 and 0 puts 1500
        ' in cell (9,2).
        If blnFlagBFSetOFf = False Then
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = Val(sprSetoffBfLosses_Sheet1.Cells(1, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(1, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprSetoffBfLosses_Sheet1.Cells(2, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(2, 4).Value)
            ' Speculation set-off gets its own column only when row 8, column 4 is positive.
            ' Otherwise it is added to the business total already in (9,3). For example, a
            ' business total of 2000 plus a speculation set-off of 300 becomes 2300.
            If Val(sprBfCfLosses_Sheet1.Cells(8, 4).Value) > 0 Then
                sprBfCfLosses_Sheet1.Cells(9, 4).Value = Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            Else
                sprBfCfLosses_Sheet1.Cells(9, 3).Value = Val(sprBfCfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(3, 4).Value)
            End If
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = Val(sprSetoffBfLosses_Sheet1.Cells(4, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(4, 4).Value)
            ' The same variables are reused to hold the short-term and long-term set-off totals of
            ' rows 5 to 9 of the set-off grid. These feed the combined columns 6 and 7 below.
            dblTaxBefore15 = Val(sprSetoffBfLosses_Sheet1.Cells(5, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(5, 4).Value)
            dblTaxBefore30 = Val(sprSetoffBfLosses_Sheet1.Cells(6, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(6, 4).Value)
            dblTaxOtherSource = Val(sprSetoffBfLosses_Sheet1.Cells(7, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(7, 4).Value)
            dblTaxL10 = Val(sprSetoffBfLosses_Sheet1.Cells(8, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(8, 4).Value)
            dblTaxL20 = Val(sprSetoffBfLosses_Sheet1.Cells(9, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(9, 4).Value)
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = dblTaxBefore15 + dblTaxBefore30 + dblTaxOtherSource
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = dblTaxL10 + dblTaxL20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = Val(sprSetoffBfLosses_Sheet1.Cells(10, 2).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 3).Value) + Val(sprSetoffBfLosses_Sheet1.Cells(10, 4).Value)
        Else
            ' code to print the tax before added
            sprBfCfLosses_Sheet1.Cells(9, 2).Value = dblTaxHse
            ' In the stored path, the business column adds three stored fields, including the
            ' allowance loss, which the year rows above do not include.
            sprBfCfLosses_Sheet1.Cells(9, 3).Value = dblTaxBuss + dblbuss3_lossAmortyear + dblTaxBussAllowance
            sprBfCfLosses_Sheet1.Cells(9, 4).Value = dblTaxSpec
            sprBfCfLosses_Sheet1.Cells(9, 5).Value = dblTaxSpec3_Lossamort
            sprBfCfLosses_Sheet1.Cells(9, 6).Value = dblTaxBefore15 + dblTaxBefore30 + dblTaxOtherSource
            sprBfCfLosses_Sheet1.Cells(9, 7).Value = dblTaxL10 + dblTaxL20
            sprBfCfLosses_Sheet1.Cells(9, 8).Value = dblTaxSpec1
        End If
        ' Runs last in this block, so the handler sees both the per-year rows and the row 9
        ' totals.
        sprBfCfLosses_Change(Nothing, Nothing)
        ' I1 starts at 1 because row 0 is set aside for the "2015-16" record. Other years fill
        ' rows 1, 2 and onward in record order.
        Dim I1 As Short = 1
        Dim rsUD As New DataTable

        strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        rsUD = GetTable(strsql)


        ' The grid grows so that it always keeps at least one row past the current index. For
        ' example, with RowCount 3 and J = 2, RowCount becomes 4.
        For J As Short = 0 To rsUD.Rows.Count - 1
            If J >= sprSchUD_Sheet1.RowCount - 1 Then
                sprSchUD_Sheet1.RowCount += 1
            End If
            ' For the "2015-16" record, only the two carried-forward amounts are written, into row
            ' 0. Its brought-forward and set-off columns are left untouched, and I1 does not
            ' advance.
            If rsUD.Rows(J).Item("DepYear").ToString = "2015-16" Then
                ' A null field becomes 0 before Val converts it, so empty database values display
                ' as zero.
                sprSchUD_Sheet1.Cells(0, 3).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("DepAmtCarriedForward")), 0, rsUD.Rows(J).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(0, 6).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("AllowAmtCarriedForward")), 0, rsUD.Rows(J).Item("AllowAmtCarriedForward")))
            Else
                ' A null year is shown as 0 in the year column.
                sprSchUD_Sheet1.Cells(I1, 0).Text = IIf(IsDBNull(rsUD.Rows(J).Item("DepYear")), 0, rsUD.Rows(J).Item("DepYear"))
                sprSchUD_Sheet1.Cells(I1, 1).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("DepAmtofBroForward")), 0, rsUD.Rows(J).Item("DepAmtofBroForward")))
                sprSchUD_Sheet1.Cells(I1, 2).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("DepAmtofSetoff")), 0, rsUD.Rows(J).Item("DepAmtofSetoff")))
                sprSchUD_Sheet1.Cells(I1, 3).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("DepAmtCarriedForward")), 0, rsUD.Rows(J).Item("DepAmtCarriedForward")))
                sprSchUD_Sheet1.Cells(I1, 4).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("AllowAmtofBroForward")), 0, rsUD.Rows(J).Item("AllowAmtofBroForward")))
                sprSchUD_Sheet1.Cells(I1, 5).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("AllowAmtofSetoff")), 0, rsUD.Rows(J).Item("AllowAmtofSetoff")))
                sprSchUD_Sheet1.Cells(I1, 6).Value = Val(IIf(IsDBNull(rsUD.Rows(J).Item("AllowAmtCarriedForward")), 0, rsUD.Rows(J).Item("AllowAmtCarriedForward")))
                I1 += 1
            End If
        Next
        ' Called after every depreciation row is placed.
        sprSchUD_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Spreads the set-off in column 5 of row intBFLARow of the brought-forward set-off grid over
    ''' columns 1 to 4 of row intCGRow in sprSetOffCY. Each of the first three columns is used up to
    ''' its current value before the remainder moves on.
    ''' </summary>
    Private Sub FillCGQuartlyBreakUp(ByVal intBFLARow As Short, ByVal intCGRow As Short)
        Dim dblSetOff As Double
        ' dblSetOff is the amount still to be placed. It shrinks by each column it fully uses.
        dblSetOff = Val(sprSetoffBfLosses_Sheet1.Cells(intBFLARow, 5).Value)
        ' If the amount exceeds column 1, that column keeps its value and the rest carries
        ' forward. If the amount is equal or smaller, column 1 is overwritten with the amount and
        ' nothing remains. For example, 60 against 100 sets column 1 to 60.
        If dblSetOff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value) Then
            dblSetOff = dblSetOff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value)
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 1).Value = dblSetOff
            dblSetOff = 0
        End If
        If dblSetOff > 0 Then
            ' Column 2 follows the same rule. For example, 250 against columns of 100 and 80
            ' leaves 70 after column 2.
            If dblSetOff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value) Then
                dblSetOff = dblSetOff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = dblSetOff
                dblSetOff = 0
            End If
        Else
            ' Once the amount is used up, every later column is cleared so that no earlier figure
            ' survives in them.
            sprSetOffCY_Sheet1.Cells(intCGRow, 2).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        If dblSetOff > 0 Then
            ' Column 3 follows the same rule. Continuing the example, 70 against 50 leaves 20.
            If dblSetOff > Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value) Then
                dblSetOff = dblSetOff - Val(sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value)
            Else
                sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = dblSetOff
                dblSetOff = 0
            End If
        Else
            sprSetOffCY_Sheet1.Cells(intCGRow, 3).Value = 0
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
        If dblSetOff > 0 Then
            ' Column 4 takes the whole remainder without a cap. In the example it becomes 20,
            ' whatever it held before.
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = dblSetOff
            dblSetOff = 0
        Else
            ' If nothing remains, column 4 is cleared, even when the earlier branches have already
            ' set it to 0.
            sprSetOffCY_Sheet1.Cells(intCGRow, 4).Value = 0
        End If
    End Sub

End Class
