' Fills the special-rate income schedule grid and the minor/spouse clubbed-income grid for the
' current assessee and assessment year from database tables. The LTCG amounts and the other
' special-rate incomes are read first, then written into rows of sprIncChargebleIT3_Sheet1 with a
' rate, an income and a rounded tax. The income and tax columns of that grid are then summed into
' two totals. Finally sprMinorIncome_Sheet1 gets one row per OthPersonIncome record plus up to
' three spouse-related amounts. The method relies on strsql, dt1, intM, intAssesseeNo and strAY,
' which are not declared in it.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleSI_SPI()
        ' Any runtime error jumps to ERR1, which logs and reports it and then leaves the method,
        ' so the grids can stay partly filled.
        On Error GoTo ERR1
        Dim LtcgAmt As Double
        Dim LtcgAmt20 As Double
        Dim TaxSTCGSpeci As Double
        Dim taxSTCG30 As Double
        Dim WinningIncome As Double
        Dim WinningTax As Double
        Dim DivTax As Double
        Dim DivIncome As Double
        Dim Section68 As Double
        Dim TaxwithCurrYear As Double
        Dim RowI As Short
        Dim dt As DataTable
        Dim iRow As Short

        ' Only the rows whose description is LTCG10 or LTCG20 are used; if several rows match, the
        ' last one wins, because each match overwrites the amount.
        strsql = "select Desctiption,LTCG from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If dt1.Rows(intM).Item("Desctiption").ToString() = "LTCG10" Then
                    LtcgAmt = Val(dt1.Rows(intM).Item("LTCG").ToString)
                Else
                    If dt1.Rows(intM).Item("Desctiption").ToString() = "LTCG20" Then
                        LtcgAmt20 = Val(dt1.Rows(intM).Item("LTCG").ToString)
                    End If
                End If
            Next
        End If
        ' iRow is the next free row of the schedule grid, so the rows below are written in a fixed
        ' order with no gaps.
        iRow = 0
        ' The section text depends on residential status, but the rate stays 10%; for example, an
        ' LTCG of 250000 puts 25000 in the tax column.
        If LtcgAmt > 0 Then
            If cboResStatus.Text = "Non-Resident" Then
                sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)"
            Else
                sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            End If
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = LtcgAmt
            ' Math.Round with no mode uses banker's rounding, so a tax ending in exactly .5 rounds
            ' to the nearest even rupee.
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(LtcgAmt * 0.1)
            iRow = iRow + 1
        End If

        ' This row is written only for a positive amount, so a zero or negative LTCG20 adds no
        ' row.
        If LtcgAmt20 > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = LtcgAmt20
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(LtcgAmt20 * 0.2)
            iRow = iRow + 1
        End If

        ' Unlike the LTCG query, this one quotes AssesseeNo; each description fills its own income
        ' and tax pair, and a later matching row overwrites an earlier one.
        strsql = "select Description,Income,Tax from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = Connect.GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1
                If dt1.Rows(intM).Item("Description").ToString() = "STCG Taxable@15%" Then
                    ' Despite its name, taxSTCG30 holds the 111A income, and TaxSTCGSpeci holds
                    ' the tax stored with it.
                    taxSTCG30 = Val(dt1.Rows(intM).Item("Income").ToString)
                    TaxSTCGSpeci = Val(dt1.Rows(intM).Item("Tax").ToString)
                Else
                    If dt1.Rows(intM).Item("Description").ToString() = "Winning Receipts" Then
                        WinningIncome = Val(dt1.Rows(intM).Item("Income").ToString)
                        WinningTax = Val(dt1.Rows(intM).Item("Tax").ToString)
                    Else
                        If dt1.Rows(intM).Item("Description").ToString() = "Dividend u/s 115BBDA" Then
                            DivIncome = Val(dt1.Rows(intM).Item("Income").ToString)
                            DivTax = Val(dt1.Rows(intM).Item("Tax").ToString)
                        Else
                            ' For the 115BBE and 115BBF rows only Income is read, and the rows
                            ' below test that income rather than a stored tax.
                            If dt1.Rows(intM).Item("Description").ToString() = "Deemed Income u/s 115BBE" Then
                                Section68 = Val(dt1.Rows(intM).Item("Income").ToString)
                            Else
                                If dt1.Rows(intM).Item("Description").ToString() = "Income u/s 115BBF" Then
                                    TaxwithCurrYear = Val(dt1.Rows(intM).Item("Income").ToString)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If


        ' The 111A row is always written. With a positive stored tax, the income goes to column 2
        ' and the tax is recomputed at 15%, so 200000 gives 30000.
        If TaxSTCGSpeci > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = taxSTCG30
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(taxSTCG30 * 0.15)
            iRow = iRow + 1
        Else
            ' When the stored tax is zero or less, the income goes to column 4 and the tax is 0,
            ' so the amount is left out of the column-2 total below.
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(iRow, 4).Text = taxSTCG30
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = 0
            iRow = iRow + 1
        End If
        ' The row appears only when the stored winnings tax is positive, yet the shown tax is
        ' recomputed as 30% of the income and the stored value is not used.
        If WinningTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.3
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = WinningIncome
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(WinningIncome * 0.3)
            iRow = iRow + 1
        End If
        ' The row is gated on the stored dividend tax, but the amount shown is 10% of the income.
        If DivTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "115BBDA -Dividend income from domestic company"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = DivIncome
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(DivIncome * 0.1)
            iRow = iRow + 1
        End If

        ' Gated on the income itself; 100000 gives a tax of 60000 at the 60% rate.
        If Section68 > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "115BBE - Tax on income referred to in sections 68 or 69 or 69A or 69B or 69C or 69D"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.6
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = Section68
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(Section68 * 0.6)
            iRow = iRow + 1
        End If

        If TaxwithCurrYear > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(iRow, 0).Text = "115BBF -Tax on income from patent"
            sprIncChargebleIT3_Sheet1.Cells(iRow, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(iRow, 2).Text = TaxwithCurrYear
            sprIncChargebleIT3_Sheet1.Cells(iRow, 3).Text = Math.Round(TaxwithCurrYear * 0.1)
            iRow = iRow + 1
        End If

        ' Clearing the boxes first makes Val start from 0, because Val of an empty string is 0.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        ' The loop sums every non-empty row of the sheet, not only the rows written above, and Val
        ' turns any blank or non-numeric cell into 0.
        For RowI = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1
            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(RowI, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(RowI, 3).Value)
        Next

        'minor and spouse income
        Dim row As Short
        ' The variable row starts at 0 by default and is the next free row of the minor-income
        ' grid; it carries on into the spouse section.
        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        dt = Connect.GetTable(strsql)
        For RowI = 0 To dt.Rows.Count - 1
            ' The grid grows by one row only when the write position reaches its current row
            ' count.
            If row >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            sprMinorIncome_Sheet1.Cells(row, 0).Text = dt.Rows(RowI).Item("MinorName").ToString
            sprMinorIncome_Sheet1.Cells(row, 1).Text = dt.Rows(RowI).Item("MinorPAN").ToString
            sprMinorIncome_Sheet1.Cells(row, 2).Text = dt.Rows(RowI).Item("Relation").ToString
            sprMinorIncome_Sheet1.Cells(row, 3).Text = dt.Rows(RowI).Item("NatureOfIncome").ToString
            sprMinorIncome_Sheet1.Cells(row, 4).Value = Val(dt.Rows(RowI).Item("Income").ToString)
            ' Each income is reduced by 1500 and floored at zero: 5000 becomes 3500, and 1200
            ' becomes 0.
            If Val(sprMinorIncome_Sheet1.Cells(row, 4).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(row, 4).Value = Val(sprMinorIncome_Sheet1.Cells(row, 4).Value) - 1500
            Else
                sprMinorIncome_Sheet1.Cells(row, 4).Value = 0
            End If

            row = row + 1
        Next RowI

        ' Only the first returned row is read, and its three amounts each go into column 4 of the
        ' next free row.
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = Connect.GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' The grid is grown before the zero check, so a zero amount can still leave one extra
            ' empty row at the end.
            If row >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            ' A non-zero amount takes a row, and row advances only then, so zero amounts leave no
            ' gap between the rows that are written.
            If Val(dt.Rows(0).Item("SpouceIncome").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(row, 4).Value = Val(dt.Rows(0).Item("SpouceIncome").ToString)
                row = row + 1
            End If
            If row >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            If Val(dt.Rows(0).Item("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(row, 4).Value = Val(dt.Rows(0).Item("AssetToSpouce").ToString)
                row = row + 1
            End If
            If row >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount = sprMinorIncome_Sheet1.RowCount + 1
            If Val(dt.Rows(0).Item("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(row, 4).Value = Val(dt.Rows(0).Item("AssetToSunsWife").ToString)
                row = row + 1
            End If
        End If
' This is the single exit point, reached either by normal completion or through Resume from the
' error handler.
EXIT1:
        Exit Sub
' LogError is called before ReportErrors, and then control resumes at EXIT1 so the method returns
' normally.
ERR1:
        ClsError.LogError("frmITR3 - FillScheduleSI")
        ClsError.ReportErrors()
        Resume EXIT1
    End Sub

End Class
