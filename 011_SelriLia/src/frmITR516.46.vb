' Loads an assessee's saved depreciation and section 35 deduction figures for the current year
' into three spreadsheet grids on the form. FillDepreciation reads FinDepreciationSheet twice:
' once for the Plant & Machinery block and once for every other block. For each row it picks a
' grid column from the rate (and, for other blocks, the block name) and adds the row's amounts
' into fixed grid rows, so rows that share a column are summed. It then reads DeductionSec35
' totals per section name and writes them into the deduction grid by section prefix. Depreciation
' queries filter on intAssesseeNo and strFY, deductions on intAssesseeNo and strAY, and the two
' depreciation grids' change handlers run last.
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "Fill Details"

    ''' <summary>
    ''' Needs intAssesseeNo, strFY and strAY set before it runs. Each query overwrites the shared
    ''' strsql field.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim flg As Int32
        Dim dtDPM As New DataTable
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' AND BlockOfAsset='Plant & Machinery'"
        dtDPM = Connect.GetTable(strsql)
        ' With no matching rows this grid is neither cleared nor filled, so whatever it showed
        ' before stays.
        If dtDPM.Rows.Count > 0 Then
            ' Clearing is needed because the loop below adds onto existing cell values; without it
            ' a second load would double every figure. Column 0 is skipped here and never written
            ' by this method.
            For k As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For j As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(k, j).Value = 0
                Next
            Next
            For i As Integer = 0 To dtDPM.Rows.Count - 1
                ' The rate text is compared with a number, so VB converts it to a number first,
                ' and a rate stored as 15.00 still matches 15. Rates 15, 30, 40, 50, 60, 80 and
                ' 100 give columns 1 to 7. Any other rate gives -1 and the row is dropped.
                If dtDPM.Rows(i)("DepRate").ToString = 15 Then
                    flg = 1
                ElseIf dtDPM.Rows(i)("DepRate").ToString = 30 Then
                    flg = 2
                ElseIf dtDPM.Rows(i)("DepRate").ToString = 40 Then
                    flg = 3
                ElseIf dtDPM.Rows(i)("DepRate").ToString = 50 Then
                    flg = 4
                ElseIf dtDPM.Rows(i)("DepRate").ToString = 60 Then
                    flg = 5
                ElseIf dtDPM.Rows(i)("DepRate").ToString = 80 Then
                    flg = 6
                ElseIf dtDPM.Rows(i)("DepRate").ToString = 100 Then
                    flg = 7
                Else
                    flg = -1
                End If
                If Not flg = -1 Then
                    ' Each amount is added to what the cell already holds, so two 15% rows with
                    ' opening balances 1000 and 500 leave 1500 in row 0, column 1. Grid rows used:
                    ' 0 opening, 1 and 2 additions and sales before 30 Sep, 4 and 5 after, 7 to 10
                    ' depreciation columns, 12 expenditure, 13 capital gain or loss. Rows 3, 6 and
                    ' 11 are not written and stay at the zero set above.
                    sprDPM_Sheet1.Cells(0, flg).Value = Val(sprDPM_Sheet1.Cells(0, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("OpeningBal").ToString), 0, dtDPM.Rows(i)("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(1, flg).Value = Val(sprDPM_Sheet1.Cells(1, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("AddBef30Sep").ToString), 0, dtDPM.Rows(i)("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(2, flg).Value = Val(sprDPM_Sheet1.Cells(2, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("SaleBef30Sep").ToString), 0, dtDPM.Rows(i)("SaleBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(4, flg).Value = Val(sprDPM_Sheet1.Cells(4, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("AddAft30Sep").ToString), 0, dtDPM.Rows(i)("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, flg).Value = Val(sprDPM_Sheet1.Cells(5, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("SaleAft30Sep").ToString), 0, dtDPM.Rows(i)("SaleAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(7, flg).Value = Val(sprDPM_Sheet1.Cells(7, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("DeprOn30Sep").ToString), 0, dtDPM.Rows(i)("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, flg).Value = Val(sprDPM_Sheet1.Cells(8, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("DeprOn31Mar").ToString), 0, dtDPM.Rows(i)("DeprOn31Mar").ToString)

                    sprDPM_Sheet1.Cells(9, flg).Value = Val(sprDPM_Sheet1.Cells(9, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("DeprOnBefore30Sep").ToString), 0, dtDPM.Rows(i)("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(10, flg).Value = Val(sprDPM_Sheet1.Cells(10, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("DeprOnAfter30Sep").ToString), 0, dtDPM.Rows(i)("DeprOnAfter30Sep").ToString)

                    ' Expenditure goes through Val, so empty or non-numeric text counts as 0 here.
                    sprDPM_Sheet1.Cells(12, flg).Value = Val(sprDPM_Sheet1.Cells(12, flg).Value) + Val(dtDPM.Rows(i)("Expenditure").ToString)
                    sprDPM_Sheet1.Cells(13, flg).Value = Val(sprDPM_Sheet1.Cells(13, flg).Value) + IIf(IsDBNull(dtDPM.Rows(i)("CapitalGainOrLoss").ToString), 0, dtDPM.Rows(i)("CapitalGainOrLoss").ToString)
                End If
            Next
        End If

        Dim flg1 As Int32
        Dim dtDOA As New DataTable
        ' Every block other than Plant & Machinery is returned, including blocks the mapping below
        ' has no column for; those rows are read but skipped.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        dtDOA = Connect.GetTable(strsql)
        If dtDOA.Rows.Count > 0 Then
            ' Same clear-then-accumulate rule as the Plant & Machinery grid, applied to
            ' sprDOA_Sheet1 and again only when rows were found.
            For k As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For j As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(k, j).Value = 0
                Next
            Next
            For i As Integer = 0 To dtDOA.Rows.Count - 1
                ' Both rate and block name pick the column. Building at 5, 10 or 100 gives columns
                ' 1 to 3, Furniture & Fittings at 10 gives 4, Intangible Assets at 25 gives 5, and
                ' Ships at 20 gives 6. A Building row at 10 goes to column 2 but a Furniture row
                ' at 10 goes to column 4, so the rate alone cannot decide. And does not
                ' short-circuit, so both tests are evaluated every time.
                If dtDOA.Rows(i)("DepRate").ToString = 5 And dtDOA.Rows(i)("BlockOfAsset").ToString = "Building" Then
                    flg1 = 1
                ElseIf dtDOA.Rows(i)("DepRate").ToString = 10 And dtDOA.Rows(i)("BlockOfAsset").ToString = "Building" Then
                    flg1 = 2
                ElseIf dtDOA.Rows(i)("DepRate").ToString = 100 And dtDOA.Rows(i)("BlockOfAsset").ToString = "Building" Then
                    flg1 = 3
                ElseIf dtDOA.Rows(i)("DepRate").ToString = 10 And dtDOA.Rows(i)("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    flg1 = 4
                ElseIf dtDOA.Rows(i)("DepRate").ToString = 25 And dtDOA.Rows(i)("BlockOfAsset").ToString = "Intangible Assets" Then
                    flg1 = 5
                ElseIf dtDOA.Rows(i)("DepRate").ToString = 20 And dtDOA.Rows(i)("BlockOfAsset").ToString = "Ships" Then
                    flg1 = 6
                Else
                    flg1 = -1
                End If
                If Not flg1 = -1 Then
                    ' Uses the same grid-row layout as the Plant & Machinery grid, again adding to
                    ' the cleared cells so rows with the same block and rate are summed.
                    sprDOA_Sheet1.Cells(0, flg1).Value = Val(sprDOA_Sheet1.Cells(0, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("OpeningBal").ToString), 0, dtDOA.Rows(i)("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, flg1).Value = Val(sprDOA_Sheet1.Cells(1, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("AddBef30Sep").ToString), 0, dtDOA.Rows(i)("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, flg1).Value = Val(sprDOA_Sheet1.Cells(2, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("SaleBef30Sep").ToString), 0, dtDOA.Rows(i)("SaleBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(4, flg1).Value = Val(sprDOA_Sheet1.Cells(4, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("AddAft30Sep").ToString), 0, dtDOA.Rows(i)("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, flg1).Value = Val(sprDOA_Sheet1.Cells(5, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("SaleAft30Sep").ToString), 0, dtDOA.Rows(i)("SaleAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(7, flg1).Value = Val(sprDOA_Sheet1.Cells(7, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("DeprOn30Sep").ToString), 0, dtDOA.Rows(i)("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, flg1).Value = Val(sprDOA_Sheet1.Cells(8, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("DeprOn31Mar").ToString), 0, dtDOA.Rows(i)("DeprOn31Mar").ToString)

                    sprDOA_Sheet1.Cells(9, flg1).Value = Val(sprDOA_Sheet1.Cells(9, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("DeprOnBefore30Sep").ToString), 0, dtDOA.Rows(i)("DeprOnBefore30Sep").ToString)
                    sprDOA_Sheet1.Cells(10, flg1).Value = Val(sprDOA_Sheet1.Cells(10, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("DeprOnAfter30Sep").ToString), 0, dtDOA.Rows(i)("DeprOnAfter30Sep").ToString)

                    sprDOA_Sheet1.Cells(12, flg1).Value = Val(sprDOA_Sheet1.Cells(12, flg1).Value) + Val(dtDOA.Rows(i)("Expenditure").ToString)
                    sprDOA_Sheet1.Cells(13, flg1).Value = Val(sprDOA_Sheet1.Cells(13, flg1).Value) + IIf(IsDBNull(dtDOA.Rows(i)("CapitalGainOrLoss").ToString), 0, dtDOA.Rows(i)("CapitalGainOrLoss").ToString)
                End If
            Next
        End If

        Dim strsecname As String = ""
        Dim dtDed35 As New DataTable
        ' Amounts are summed per full SectionName in the query, so each distinct name yields one
        ' row. This query filters on strAY rather than strFY.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' group by SectionName "
        dtDed35 = Connect.GetTable(strsql)
        If dtDed35.Rows.Count > 0 Then
            For i As Int16 = 0 To dtDed35.Rows.Count - 1
                ' An empty SectionName keeps the prefix from the previous row, so that row's
                ' totals are written over the previous section's cells. On the first row an empty
                ' name matches no case.
                If Not dtDed35.Rows(i)("SectionName").ToString = "" Then
                    ' Only the text before the first hyphen is kept. For example, "35CCC -
                    ' anything" gives "35CCC ", which the Trim below turns into "35CCC", selecting
                    ' grid row 7.
                    strsecname = dtDed35.Rows(i)("SectionName").ToString.Split("-"c)(0)
                End If

                ' Prefixes with no matching case are ignored and their totals are not shown
                ' anywhere.
                Select Case Trim(strsecname)
                    Case "35(1)(i)"
                        ' Values are assigned, not added, and this grid is never cleared first. If
                        ' two section names share a prefix, the later row overwrites the earlier
                        ' one, and rows with no data keep their previous values. Column 1 takes
                        ' the debited amount and column 2 the allowable amount.
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35(1)(ii)"
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35(1)(iia)"
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35(1)(iii)"
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35(1)(iv)"
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35(2AA)"
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35(2AB)"
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35CCC"
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                    Case "35CCD"
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtDebited")), 0, dtDed35.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtDed35.Rows(i)("AmtAllowable")), 0, dtDed35.Rows(i)("AmtAllowable")))
                End Select
            Next
        End If
        ' The change handlers are called directly with Nothing as sender and event arguments, so
        ' they must not depend on either. They run even when every query above returned no rows.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub

#End Region
End Class
