''' <summary>
''' A form that shows one assessee's past figures in a single spread sheet, in one of two modes
''' chosen by the public blnDed flag. Because Load reads blnDed, the caller must set it before the
''' form is shown. When it is True, the sheet lists the Deduction rows for strPrevAY; otherwise each
''' assessment year up to strAY becomes one column of 24 fixed income and tax rows. After either
''' loader runs, Load colours alternating rows and puts dtAssessee's first AssesseeName in the
''' title, so dtAssessee must hold at least one row.
''' </summary>
Public Class frmPreviousYearData
    Public blnDed As Boolean
    Private Sub frmPreviousYearData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBackColor(Panel1)
        MouseLeaveEvent(btnOk)

        ' Only one of the two loaders runs, so the sheet shows either deductions or year-wise tax
        ' data, never both.
        If blnDed = True Then
            LoadDeduction()
        Else
            LoadPreviousYearData()
        End If
        SetSpreadAlternatingRowColor(Me.sprPreviousYearData_Sheet1)
        Me.Text = "TaxPro IT Previous Year's Data - " + dtAssessee.Rows(0)("AssesseeName").ToString
    End Sub

    Private Sub LoadDeduction()
        Dim dtDed As DataTable
        ' Setting RowCount to 0 and then to 2 clears rows left from design and leaves two rows,
        ' which stay blank when no deductions match.
        sprPreviousYearData_Sheet1.RowCount = 0
        sprPreviousYearData_Sheet1.RowCount = 2

        ' Backslashes are doubled and single quotes doubled so the year text stays inside its SQL
        ' string literal.
        StrSql = "Select * from Deduction where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strPrevAY, "\", "\\"), "'", "''") & "'"
        dtDed = Connect.GetTable(StrSql)
        sprPreviousYearData_Sheet1.ColumnHeader.Columns(0).Label = "Descriptions"
        sprPreviousYearData_Sheet1.Columns(0).Width = 300
        sprPreviousYearData_Sheet1.ColumnHeader.Columns(1).Label = "Amount"
        sprPreviousYearData_Sheet1.ColumnHeader.Columns(2).Label = "Allowable Amount"
        ' Rows grow one at a time once j passes the current count, so 3 deductions fill the two
        ' existing rows and then add a third.
        For j As Int16 = 0 To dtDed.Rows.Count - 1
            If j >= Me.sprPreviousYearData_Sheet1.RowCount Then
                sprPreviousYearData_Sheet1.RowCount += 1
            End If
            sprPreviousYearData_Sheet1.Cells(j, 0).Text = dtDed.Rows(j)("Deduction").ToString
            sprPreviousYearData_Sheet1.Cells(j, 1).Text = dtDed.Rows(j)("DedGrossAmt").ToString
            sprPreviousYearData_Sheet1.Cells(j, 2).Text = dtDed.Rows(j)("DeductibleAmt").ToString
        Next
    End Sub
    Private Sub LoadPreviousYearData()
        Dim dtAllAY As New DataTable
        Dim intC As Int16
        ' For 2015-16 nothing is queried, intC stays 1, and the ColumnCount step below trims the
        ' sheet to column 0 alone.
        If strAY = "2015-16" Then
            intC = 1
        Else
            intC = 1
            ' Years are sorted newest first, so column 1 receives strAY itself, if it has a row,
            ' and older years follow to the right.
            StrSql = "SELECT * FROM TaxDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " and AY <='" & Replace(Replace(strAY.ToString, "\", "\\"), "'", "''") & "'" & "order by AY desc "
            dtAllAY = New DataTable
            dtAllAY = Connect.GetTable(StrSql)
            ' Each TaxDetails row becomes one column starting at column 1, and intC tracks the
            ' next column to fill.
            For i As Int32 = 0 To dtAllAY.Rows.Count - 1
                ' The sheet is widened only when the next column does not exist yet, so columns
                ' already present are reused.
                If intC >= sprPreviousYearData_Sheet1.ColumnCount Then
                    sprPreviousYearData_Sheet1.ColumnCount += 1
                End If
                ' Columns after the first data column copy the width of their left neighbour, so
                ' added columns match column 1.
                If intC <> 1 Then
                    sprPreviousYearData_Sheet1.ColumnHeader.Columns.Get(intC).Width = sprPreviousYearData_Sheet1.ColumnHeader.Columns.Get(intC - 1).Width
                End If
                sprPreviousYearData_Sheet1.ColumnHeader.Columns.Get(intC).Label = dtAllAY.Rows(i).Item("AY").ToString
                sprPreviousYearData_Sheet1.ColumnHeader.Columns.Get(intC).Font = sprPreviousYearData_Sheet1.ColumnHeader.Columns.Get(i - 1).Font

                ' A DBNull is swapped for an empty string, and Val of an empty string is 0, so
                ' missing amounts show as 0. The sheet must already have 24 rows, because rows are
                ' never added here.
                sprPreviousYearData_Sheet1.Cells(0, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("SalIncome")), "", dtAllAY.Rows(i).Item("SalIncome")))
                sprPreviousYearData_Sheet1.Cells(1, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("HPIncome")), "", dtAllAY.Rows(i).Item("HPIncome")))
                sprPreviousYearData_Sheet1.Cells(2, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("BussIncome")), "", dtAllAY.Rows(i).Item("BussIncome")))
                ' Row 3 adds the four short-term gain columns. DBNull.ToString gives an empty
                ' string, so a null counts as 0: 1000, null, 500 and 0 total 1500.
                sprPreviousYearData_Sheet1.Cells(3, intC).Value = Val(dtAllAY.Rows(i).Item("STCG111A").ToString) + Val(dtAllAY.Rows(i).Item("STCG30").ToString) + Val(dtAllAY.Rows(i).Item("STCGOther").ToString) + Val(dtAllAY.Rows(i).Item("STCG20").ToString)
                sprPreviousYearData_Sheet1.Cells(4, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("OthIncome")), "", dtAllAY.Rows(i).Item("OthIncome")))
                sprPreviousYearData_Sheet1.Cells(5, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("SpeculationProfit")), "", dtAllAY.Rows(i).Item("SpeculationProfit")))
                sprPreviousYearData_Sheet1.Cells(6, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("CasualIncome")), "", dtAllAY.Rows(i).Item("CasualIncome")))
                sprPreviousYearData_Sheet1.Cells(7, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("RaceHorsesProfit")), "", dtAllAY.Rows(i).Item("RaceHorsesProfit")))
                sprPreviousYearData_Sheet1.Cells(8, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("ClubbingIncome")), "", dtAllAY.Rows(i).Item("ClubbingIncome")))
                sprPreviousYearData_Sheet1.Cells(9, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("Deduction")), "", dtAllAY.Rows(i).Item("Deduction")))
                sprPreviousYearData_Sheet1.Cells(10, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("IncomeAfterSetOff")), "", dtAllAY.Rows(i).Item("IncomeAfterSetOff")))
                ' Row 11 adds the three long-term gain columns in the same way, with nulls counted
                ' as 0.
                sprPreviousYearData_Sheet1.Cells(11, intC).Value = Val(dtAllAY.Rows(i).Item("LTCG10").ToString) + Val(dtAllAY.Rows(i).Item("LTCG20").ToString) + Val(dtAllAY.Rows(i).Item("LTCG125").ToString)
                sprPreviousYearData_Sheet1.Cells(12, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("AgriIncome")), "", dtAllAY.Rows(i).Item("AgriIncome")))
                sprPreviousYearData_Sheet1.Cells(13, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("TaxOnTotalIncome")), "", dtAllAY.Rows(i).Item("TaxOnTotalIncome")))
                sprPreviousYearData_Sheet1.Cells(14, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("LTCGTax")), "", dtAllAY.Rows(i).Item("LTCGTax")))
                sprPreviousYearData_Sheet1.Cells(15, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("Rebate88E")), "", dtAllAY.Rows(i).Item("Rebate88E")))
                sprPreviousYearData_Sheet1.Cells(16, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("TaxAfterRebate")), "", dtAllAY.Rows(i).Item("TaxAfterRebate")))
                sprPreviousYearData_Sheet1.Cells(17, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("TaxPlusCess")), "", dtAllAY.Rows(i).Item("TaxPlusCess")))
                sprPreviousYearData_Sheet1.Cells(18, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("TDSTCS")), "", dtAllAY.Rows(i).Item("TDSTCS")))
                sprPreviousYearData_Sheet1.Cells(19, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("TaxAfterTDS")), "", dtAllAY.Rows(i).Item("TaxAfterTDS")))
                sprPreviousYearData_Sheet1.Cells(20, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("AdvTaxPaid")), "", dtAllAY.Rows(i).Item("AdvTaxPaid")))
                sprPreviousYearData_Sheet1.Cells(21, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("NetTaxPayable")), "", dtAllAY.Rows(i).Item("NetTaxPayable")))
                sprPreviousYearData_Sheet1.Cells(22, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("SAPayable")), "", dtAllAY.Rows(i).Item("SAPayable")))
                sprPreviousYearData_Sheet1.Cells(23, intC).Value = Val(IIf(IsDBNull(dtAllAY.Rows(i).Item("SAPaid")), "", dtAllAY.Rows(i).Item("SAPaid")))
                intC += 1
            Next
        End If
        ' intC is one past the last filled column, so 3 years give intC = 4 and the sheet keeps
        ' columns 0 to 3, which drops any spare columns.
        sprPreviousYearData_Sheet1.ColumnCount = intC
        ' Column 1 holds the first year returned, the newest, so that year is shown in blue.
        sprPreviousYearData_Sheet1.Columns(1).ForeColor = Color.Blue

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub btnOk_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.MouseLeave
        ' The handler passes the button to the shared MouseLeaveEvent helper, which Load also
        ' calls to set the button's first look.
        MouseLeaveEvent(DirectCast(sender, Button))
    End Sub

    Private Sub btnOk_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.MouseHover
        MouseHoverEvent(DirectCast(sender, Button))
    End Sub
End Class
