' Loads saved depreciation and section 35 deduction figures for the current assessee into three
' grids on the form. Depreciation rows for Plant & Machinery are summed into sprDPM by rate, and
' rows for every other asset block are summed into sprDOA by block and rate, with each stored
' field going to a fixed grid row. Section 35 totals are grouped by section name and written into
' fixed rows of sprDeduction35. intAssesseeNo, strFY and strAY must be set before FillDepreciation
' runs, and it ends by calling both depreciation grids' change handlers once all values are in
' place.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    Dim i As Integer
    ''' <summary>
    ''' Reads from the database through GetTable and writes straight into grid cells; the class
    ''' field strsql is reused for each of the three queries.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim intC As Integer
        Dim intRC As Integer
        Dim dt As New DataTable
        ' Single quotes in strFY are doubled so the FY literal stays one SQL string, and
        ' AssesseeNo goes in as number text.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset='Plant & Machinery'"
        dt = GetTable(strsql)
        ' The grid is reset only when matching rows exist, so with no rows the sprDPM cells keep
        ' whatever they held before.
        If dt.Rows.Count > 0 Then
            ' Column 0 is not touched by the reset; only columns 1 and up are set to zero so the
            ' sums below start fresh.
            For intRow As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For intCol As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(intRow, intCol).Value = 0
                Next
            Next
            ' Each rate maps to one fixed column, for example a DepRate of 40 goes to column 3 and
            ' 100 to column 7; any other rate, such as 20, gives -1 and the row is skipped.
            For intRow As Integer = 0 To dt.Rows.Count - 1
                ' CDbl throws if the DepRate text is not a number, which would stop the whole
                ' fill.
                If CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 15 Then
                    intC = 1
                ElseIf CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 30 Then
                    intC = 2
                ElseIf CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 40 Then
                    intC = 3
                ElseIf CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 50 Then
                    intC = 4
                ElseIf CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 60 Then
                    intC = 5
                ElseIf CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 80 Then
                    intC = 6
                ElseIf CDbl(dt.Rows(intRow).Item("DepRate").ToString) = 100 Then
                    intC = 7
                Else
                    intC = -1
                End If
                ' Values are added to the cell rather than assigned, so several rows at the same
                ' rate are summed. For example, two rows at 15 with OpeningBal 1000 and 500 leave
                ' cell (0,1) at 1500. Grid rows 3, 6 and 11 are not written here and stay at zero
                ' after the reset.
                If intC <> -1 Then
                    sprDPM_Sheet1.Cells(0, intC).Value = Val(sprDPM_Sheet1.Cells(0, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("OpeningBal").ToString), 0, dt.Rows(intRow).Item("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(1, intC).Value = Val(sprDPM_Sheet1.Cells(1, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("AddBef30Sep").ToString), 0, dt.Rows(intRow).Item("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(2, intC).Value = Val(sprDPM_Sheet1.Cells(2, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("SaleBef30Sep").ToString), 0, dt.Rows(intRow).Item("SaleBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(4, intC).Value = Val(sprDPM_Sheet1.Cells(4, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("AddAft30Sep").ToString), 0, dt.Rows(intRow).Item("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, intC).Value = Val(sprDPM_Sheet1.Cells(5, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("SaleAft30Sep").ToString), 0, dt.Rows(intRow).Item("SaleAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(7, intC).Value = Val(sprDPM_Sheet1.Cells(7, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("DeprOn30Sep").ToString), 0, dt.Rows(intRow).Item("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, intC).Value = Val(sprDPM_Sheet1.Cells(8, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("DeprOn31Mar").ToString), 0, dt.Rows(intRow).Item("DeprOn31Mar").ToString)
                    sprDPM_Sheet1.Cells(9, intC).Value = Val(sprDPM_Sheet1.Cells(9, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("DeprOnBefore30Sep").ToString), 0, dt.Rows(intRow).Item("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(10, intC).Value = Val(sprDPM_Sheet1.Cells(10, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("DeprOnAfter30Sep").ToString), 0, dt.Rows(intRow).Item("DeprOnAfter30Sep").ToString)
                    ' Expenditure goes through Val, so empty or non-numeric text adds 0 instead of
                    ' failing.
                    sprDPM_Sheet1.Cells(12, intC).Value = Val(sprDPM_Sheet1.Cells(12, intC).Value) + Val(dt.Rows(intRow).Item("Expenditure").ToString)
                    sprDPM_Sheet1.Cells(13, intC).Value = Val(sprDPM_Sheet1.Cells(13, intC).Value) + IIf(IsDBNull(dt.Rows(intRow).Item("CapitalGainOrLoss").ToString), 0, dt.Rows(intRow).Item("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        Dim dt1 As New DataTable
        ' Takes every row whose block is not Plant & Machinery, using the same assessee and FY
        ' filter as the first query.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        dt1 = GetTable(strsql)
        ' As with sprDPM, the sprDOA grid is cleared only when rows were found.
        If dt1.Rows.Count > 0 Then
            For intRow As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For intCol As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(intRow, intCol).Value = 0
                Next
            Next
            For intRow As Integer = 0 To dt1.Rows.Count - 1
                ' A column is chosen only when both rate and block name match. Building at 10 goes
                ' to column 2 while Furniture & Fittings at 10 goes to column 4, and a pair not
                ' listed, such as Ships at 25, gives -1 and is skipped.
                If CDbl(dt1.Rows(intRow).Item("DepRate").ToString) = 5 And dt1.Rows(intRow).Item("BlockOfAsset").ToString = "Building" Then
                    intC = 1
                ElseIf CDbl(dt1.Rows(intRow).Item("DepRate").ToString) = 10 And dt1.Rows(intRow).Item("BlockOfAsset").ToString = "Building" Then
                    intC = 2
                ElseIf CDbl(dt1.Rows(intRow).Item("DepRate").ToString) = 100 And dt1.Rows(intRow).Item("BlockOfAsset").ToString = "Building" Then
                    intC = 3
                ElseIf CDbl(dt1.Rows(intRow).Item("DepRate").ToString) = 10 And dt1.Rows(intRow).Item("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    intC = 4
                ElseIf CDbl(dt1.Rows(intRow).Item("DepRate").ToString) = 25 And dt1.Rows(intRow).Item("BlockOfAsset").ToString = "Intangible Assets" Then
                    intC = 5
                ElseIf CDbl(dt1.Rows(intRow).Item("DepRate").ToString) = 20 And dt1.Rows(intRow).Item("BlockOfAsset").ToString = "Ships" Then
                    intC = 6
                Else
                    intC = -1
                End If
                ' The same field-to-row layout as the sprDPM grid is used, and values are summed
                ' per column in the same way.
                If intC <> -1 Then
                    sprDOA_Sheet1.Cells(0, intC).Value = Val(sprDOA_Sheet1.Cells(0, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("OpeningBal").ToString), 0, dt1.Rows(intRow).Item("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, intC).Value = Val(sprDOA_Sheet1.Cells(1, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("AddBef30Sep").ToString), 0, dt1.Rows(intRow).Item("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, intC).Value = Val(sprDOA_Sheet1.Cells(2, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("SaleBef30Sep").ToString), 0, dt1.Rows(intRow).Item("SaleBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(4, intC).Value = Val(sprDOA_Sheet1.Cells(4, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("AddAft30Sep").ToString), 0, dt1.Rows(intRow).Item("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, intC).Value = Val(sprDOA_Sheet1.Cells(5, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("SaleAft30Sep").ToString), 0, dt1.Rows(intRow).Item("SaleAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(7, intC).Value = Val(sprDOA_Sheet1.Cells(7, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("DeprOn30Sep").ToString), 0, dt1.Rows(intRow).Item("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, intC).Value = Val(sprDOA_Sheet1.Cells(8, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("DeprOn31Mar").ToString), 0, dt1.Rows(intRow).Item("DeprOn31Mar").ToString)
                    sprDOA_Sheet1.Cells(9, intC).Value = Val(sprDOA_Sheet1.Cells(9, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("DeprOnBefore30Sep").ToString), 0, dt1.Rows(intRow).Item("DeprOnBefore30Sep").ToString)
                    sprDOA_Sheet1.Cells(10, intC).Value = Val(sprDOA_Sheet1.Cells(10, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("DeprOnAfter30Sep").ToString), 0, dt1.Rows(intRow).Item("DeprOnAfter30Sep").ToString)
                    sprDOA_Sheet1.Cells(12, intC).Value = Val(sprDOA_Sheet1.Cells(12, intC).Value) + Val(dt1.Rows(intRow).Item("Expenditure").ToString)
                    sprDOA_Sheet1.Cells(13, intC).Value = Val(sprDOA_Sheet1.Cells(13, intC).Value) + IIf(IsDBNull(dt1.Rows(intRow).Item("CapitalGainOrLoss").ToString), 0, dt1.Rows(intRow).Item("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        Dim SectionName As String = ""
        Dim dt35sec As New DataTable
        ' Unlike the depreciation queries this one filters on strAY rather than strFY. It sums
        ' AmtDebited and AmtAllowable for each distinct SectionName.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' group by SectionName "
        dt35sec = GetTable(strsql)
        ' sprDeduction35 is never cleared, so rows for sections missing from the result keep their
        ' earlier values.
        If dt35sec.Rows.Count > 0 Then
            For intRowCnt As Int16 = 0 To CInt(dt35sec.Rows.Count - 1)
                ' When SectionName is empty, the variable keeps the value set by the previous row,
                ' and this row's amounts go to that section's grid row.
                If dt35sec.Rows(intRowCnt).Item("SectionName").ToString <> "" Then
                    ' Only the text before the first hyphen is kept, so a name like
                    ' "35(2AB)-something" becomes "35(2AB)". Trim then removes surrounding spaces
                    ' before matching.
                    SectionName = dt35sec.Rows(intRowCnt).Item("SectionName").ToString.Split("-")(0)
                End If
                ' Each case assigns rather than adds. If two stored names share the same prefix,
                ' the later row overwrites the earlier one's amounts. Names that match no case are
                ' ignored.
                Select Case Trim(SectionName)
                    Case "35(1)(i)"
                        ' DBNull amounts become 0; otherwise Val turns the summed value into a
                        ' number for column 1 (debited) and column 2 (allowable).
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35(1)(ii)"
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35(1)(iia)"
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35(1)(iii)"
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35(1)(iv)"
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35(2AA)"
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35(2AB)"
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35CCC"
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                    Case "35CCD"
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtDebited")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dt35sec.Rows(intRowCnt).Item("AmtAllowable")) = True, 0, dt35sec.Rows(intRowCnt).Item("AmtAllowable")))
                End Select
            Next
        End If
        ' The change handlers are called with Nothing for sender and event arguments, and only
        ' after both depreciation grids are fully loaded.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub
End Class
