' Fills several schedule grids on the return form from database tables for the current assessee
' and assessment year, using the shared strsql, dt1, intAssesseeNo and strAY members and GetTable.
' FillScheduleSPI_IP first gathers gains and other special-rate amounts and writes them as rate,
' income and tax rows into sprIncChargebleIT3, then totals those rows into two text boxes. It then
' lists minor and relative income in sprMinorIncome and copies firm partnership rows into
' sprSchIFPartenerDetail. Finally it calls that grid's change handler directly.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports ClsRtf
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    Private Sub FillScheduleSPI_IP()
        Dim intTemp As Int16 = 0
        strsql = "select * from TaxLTCGDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        Dim dblShareUnits As Double
        Dim dblMF As Double
        Dim dblSharesSTT As Double
        Dim dblSharesSTTTax As Double
        Dim dblMFSTT As Double
        Dim dblMFSTTTax As Double

        If dt1.Rows.Count > 0 Then
            ' intTemp tracks row position, not positive rows: it advances on every row. A positive
            ' LTCG in the first row goes to dblShareUnits, in the second to dblMF, and later rows
            ' are ignored.
            intTemp = 1
            For intM = 0 To dt1.Rows.Count - 1
                If Val(dt1.Rows(intM)("LTCG").ToString) > 0 Then

                    If intTemp = 1 Then
                        dblShareUnits = Val(dt1.Rows(intM)("LTCG").ToString)
                    ElseIf intTemp = 2 Then
                        dblMF = Val(dt1.Rows(intM)("LTCG").ToString)

                    End If
                End If
                intTemp = intTemp + 1
            Next

        End If
        strsql = "select * from TaxDetailsOther where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "'"
        dt1 = New DataTable
        dt1 = GetTable(strsql)
        If dt1.Rows.Count > 0 Then
            For intM = 0 To dt1.Rows.Count - 1


                ' Rows are matched on exact Description text; if several rows match, the last one
                ' read wins.
                If dt1.Rows(intM)("Description").ToString = "STCG Taxable@15%" Then
                    dblSharesSTT = Val(dt1.Rows(intM)("Income").ToString)
                    dblSharesSTTTax = Val(dt1.Rows(intM)("Tax").ToString)

                ElseIf dt1.Rows(intM)("Description").ToString = "Winning Receipts" Then
                    dblMFSTT = Val(dt1.Rows(intM)("Income").ToString)
                    dblMFSTTTax = Val(dt1.Rows(intM)("Tax").ToString)

                End If
            Next
        End If
        ' Output rows are packed from row 0, and only positive amounts are written, so a skipped
        ' category leaves no gap. For example, with no share gains and dblMF = 50000, row 0 gets
        ' 0.2, 50000 and 10000.
        intTemp = 0
        If dblShareUnits > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "112 proviso (LTCG on listed securities/ units without indexation)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.1
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblShareUnits
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = dblShareUnits * 0.1
            intTemp = intTemp + 1
        End If
        If dblMF > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "112 (LTCG on others)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.2
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblMF
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = dblMF * 0.2
            intTemp = intTemp + 1
        End If
        ' The row appears only when the stored tax is positive, but the tax cell is recomputed as
        ' income times 0.15 (200000 gives 30000) rather than copied from dblSharesSTTTax.
        If dblSharesSTTTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "111A (STCG on shares where STT paid)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.15
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblSharesSTT
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = dblSharesSTT * 0.15
            intTemp = intTemp + 1
        End If
        If dblMFSTTTax > 0 Then
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 0).Text = "115BB (Winnings from lotteries, puzzles, races, games etc.)"
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 1).Text = 0.3
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Text = dblMFSTT
            ' Only this tax is rounded. For example, 10001 * 0.3 = 3000.3, which becomes 3000.
            sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Text = Math.Round(dblMFSTT * 0.3)
            intTemp = intTemp + 1
        End If
        ' Both totals are blanked first so that Val reads them as 0 before the running sums below.
        txtSchdSITotal.Text = ""
        txtSITAXTotal.Text = ""
        For intTemp = 0 To sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1

            txtSchdSITotal.Text = Val(txtSchdSITotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intTemp, 2).Value)
            txtSITAXTotal.Text = Val(txtSITAXTotal.Text) + Val(sprIncChargebleIT3_Sheet1.Cells(intTemp, 3).Value)
        Next
        'Minor Income
        Dim dt As New DataTable
        ' intP defaults to 0 and is the next free row of the minor grid; the relative-income
        ' section reuses it, so those rows follow the minor rows.
        Dim intP As Int16
        strsql = "Select * From OthPersonIncome Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & strAY.ToString & "'"
        dt = GetTable(strsql)

        For intTemp = 0 To dt.Rows.Count - 1
            ' The grid grows by one row only when the next row would fall past its end.
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            sprMinorIncome_Sheet1.Cells(intP, 0).Text = dt.Rows(intTemp)("MinorName").ToString
            sprMinorIncome_Sheet1.Cells(intP, 1).Text = dt.Rows(intTemp)("MinorPAN").ToString
            sprMinorIncome_Sheet1.Cells(intP, 2).Text = dt.Rows(intTemp)("Relation").ToString
            sprMinorIncome_Sheet1.Cells(intP, 3).Text = dt.Rows(intTemp)("NatureOfIncome").ToString
            sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(intTemp)("Income").ToString)
            ' 1500 is taken off each minor's income, with a floor of 0. For example, 4000 becomes
            ' 2500 and 1200 becomes 0.
            If Val(sprMinorIncome_Sheet1.Cells(intP, 4).Value) > 1500 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(sprMinorIncome_Sheet1.Cells(intP, 4).Value) - 1500
            Else
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = 0
            End If
            intP += 1
        Next
        'Spouce Income
        strsql = "select * from OthIncOfRelative where AssesseeNo='" & intAssesseeNo.ToString & "'  and AY='" & strAY.ToString & "'"
        dt = New DataTable
        dt = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            ' Only the first row of the result is read. Each nonzero amount gets its own row with
            ' just column 4 filled. The row count is raised before the zero check, so a blank row
            ' can be added.
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dt.Rows(0)("SpouceIncome").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(0)("SpouceIncome").ToString)
                intP += 1
            End If
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dt.Rows(0)("AssetToSpouce").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(0)("AssetToSpouce").ToString)
                intP += 1
            End If
            If intP >= sprMinorIncome_Sheet1.RowCount Then sprMinorIncome_Sheet1.RowCount += 1
            If Val(dt.Rows(0)("AssetToSunsWife").ToString) <> 0 Then
                sprMinorIncome_Sheet1.Cells(intP, 4).Value = Val(dt.Rows(0)("AssetToSunsWife").ToString)
                intP += 1
            End If

        End If

        strsql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "'"
        dt = New DataTable
        dt = GetTable(strsql)

        ' The grid's data is cleared before refilling, so firms from an earlier fill do not
        ' linger.
        sprSchIFPartenerDetail_Sheet1.ClearRange(0, 0, sprSchIFPartenerDetail_Sheet1.RowCount - 1, sprSchIFPartenerDetail_Sheet1.ColumnCount - 1, True)

        If dt.Rows.Count > 0 Then
            For r As Integer = 0 To dt.Rows.Count - 1
                If r >= sprSchIFPartenerDetail_Sheet1.RowCount Then sprSchIFPartenerDetail_Sheet1.RowCount += 1
                sprSchIFPartenerDetail_Sheet1.Cells(r, 0).Text = dt.Rows(r)("FirmName").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(r, 1).Text = dt.Rows(r)("FirmPAN").ToString
                ' Only the first character is kept (for example, "Yes" becomes "Y"). The empty
                ' check avoids Substring failing on an empty string.
                If dt.Rows(r)("FirmAudited").ToString <> "" Then
                    sprSchIFPartenerDetail_Sheet1.Cells(r, 2).Text = dt.Rows(r)("FirmAudited").ToString.Substring(0, 1)
                End If
                If dt.Rows(r)("Sec92EFlag").ToString <> "" Then sprSchIFPartenerDetail_Sheet1.Cells(r, 3).Text = dt.Rows(r)("Sec92EFlag").ToString.Substring(0, 1)
                ' The stored percentage is written as a fraction, so 25 becomes 0.25.
                sprSchIFPartenerDetail_Sheet1.Cells(r, 4).Value = Val(dt.Rows(r)("ProfitPercent").ToString) / 100
                sprSchIFPartenerDetail_Sheet1.Cells(r, 5).Value = dt.Rows(r)("ProfitShare").ToString
                sprSchIFPartenerDetail_Sheet1.Cells(r, 6).Value = dt.Rows(r)("CapitalBalanceOn31stMarch").ToString

            Next
            ' The firm count is the number of rows returned, so duplicate rows are each counted.
            txtNumberOfFirms.Text = Val(dt.Rows.Count)
            ' The change handler is called directly with a new view and cell (0, 0), so whatever
            ' it derives from the grid runs after this programmatic fill.
            sprSchIFPartenerDetail_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprSchIFPartenerDetail), 0, 0))
        End If
    End Sub
End Class
