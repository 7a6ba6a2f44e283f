' Loads the saved depreciation schedules and section 35 deductions for one assessee from the
' database and copies them into three spreadsheet grids on this partial form. Each query is built
' from the form-level intAssesseeNo with strFY (depreciation) or strAY (deductions), is run
' through Connect.GetTable, and its rows are routed to grid columns by depreciation rate or
' section name and summed into fixed rows. The shared strsql field is overwritten by each query in
' turn. After the grids are filled, four change handlers are called directly. Any runtime error is
' logged and reported through ClsError.
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    Private Sub FillDepreciation()
        ' Any failure, such as CDbl on a non-numeric DepRate, jumps to ErrPart and leaves the
        ' grids partly filled with whatever was written before the error.
        On Error GoTo ErrPart
        Dim tableDPM As New DataTable
        Dim tableDOA As DataTable

        '*************************************Fill Plant & Machinery block****************************************
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" + intAssesseeNo.ToString + " and FY='" & strFY & "' AND BlockOfAsset='Plant & Machinery'"
        ' Only rows whose block is exactly 'Plant & Machinery' come back here; every other block
        ' is read by the second query, so the two grids never share a database row.
        tableDPM = Connect.GetTable(strsql)
        Dim c As Integer
        ' The grid is cleared only when data exists, so with no saved rows the grid keeps its
        ' earlier values rather than being zeroed.
        If tableDPM.Rows.Count > 0 Then
            For r = 0 To sprDPM_Sheet1.RowCount - 1
                ' Column 0 is skipped during the reset, so whatever it holds is left untouched,
                ' while every data column from 1 onward starts at zero before the sums below.
                For Col = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(r, Col).Value = 0
                Next
            Next
            ' Each rate owns one grid column: 15 goes to column 1 and 100 to column 7. For
            ' example, a row with DepRate 30 lands in column 2, and a second row at 30 is added to
            ' the same cells rather than replacing them.
            For i As Integer = 0 To tableDPM.Rows.Count - 1
                If CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 15 Then
                    c = 1
                ElseIf CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 30 Then
                    c = 2
                ElseIf CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 40 Then
                    c = 3
                ElseIf CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 50 Then
                    c = 4
                ElseIf CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 60 Then
                    c = 5
                ElseIf CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 80 Then
                    c = 6
                ElseIf CDbl((tableDPM.Rows(i).Item("DepRate").ToString)) = 100 Then
                    c = 7
                Else
                    ' A rate outside the seven listed values gets -1, and that row is dropped
                    ' without being shown anywhere.
                    c = -1
                End If
                If c <> -1 Then
                    ' Cells are read back through Val before adding, so a blank or non-numeric
                    ' cell counts as 0. Rows 3, 6 and 12 are not written in this block and stay at
                    ' the zero set by the reset.
                    sprDPM_Sheet1.Cells(0, c).Value = Val(sprDPM_Sheet1.Cells(0, c).Value) + Val(tableDPM.Rows(i).Item("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(1, c).Value = Val(sprDPM_Sheet1.Cells(1, c).Value) + Val(tableDPM.Rows(i).Item("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(2, c).Value = Val(sprDPM_Sheet1.Cells(2, c).Value) + Val(tableDPM.Rows(i).Item("SaleBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(4, c).Value = Val(sprDPM_Sheet1.Cells(4, c).Value) + Val(tableDPM.Rows(i).Item("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, c).Value = Val(sprDPM_Sheet1.Cells(5, c).Value) + Val(tableDPM.Rows(i).Item("SaleAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(7, c).Value = Val(sprDPM_Sheet1.Cells(7, c).Value) + Val(tableDPM.Rows(i).Item("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, c).Value = Val(sprDPM_Sheet1.Cells(8, c).Value) + Val(tableDPM.Rows(i).Item("DeprOn31Mar").ToString)
                    sprDPM_Sheet1.Cells(9, c).Value = Val(sprDPM_Sheet1.Cells(9, c).Value) + Val(tableDPM.Rows(i).Item("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(10, c).Value = Val(sprDPM_Sheet1.Cells(10, c).Value) + Val(tableDPM.Rows(i).Item("DeprOnAfter30Sep").ToString)
                    ' This is a string comparison, so it holds for year labels in the same
                    ' 'yyyy-yy' form that sort at or after '2017-18'; for earlier years row 11
                    ' stays at zero.
                    If strAY >= "2017-18" Then
                        sprDPM_Sheet1.Cells(11, c).Value = Val(sprDPM_Sheet1.Cells(11, c).Value) + Val(tableDPM.Rows(i).Item("AdditionalDep180Days").ToString)
                    End If
                    sprDPM_Sheet1.Cells(13, c).Value = Val(sprDPM_Sheet1.Cells(13, c).Value) + Val(tableDPM.Rows(i).Item("Expenditure").ToString)
                    sprDPM_Sheet1.Cells(14, c).Value = Val(sprDPM_Sheet1.Cells(14, c).Value) + Val(tableDPM.Rows(i).Item("CapitalGainOrLoss").ToString)
                    ' The check uses the running total for the column, so as soon as the summed
                    ' capital gain or loss is non-zero, row 15 of that column is forced back to 0.
                    If Val(sprDPM_Sheet1.Cells(14, c).Value) <> 0 Then
                        sprDPM_Sheet1.Cells(15, c).Value = 0
                    End If
                End If
            Next
        End If
        '*************************************Fill other than Plant & Machinery block****************************************
        Dim j As Integer
        tableDOA = New DataTable
        ' NOT IN with a single value picks up every remaining block, but only the block and rate
        ' pairs tested below reach the grid.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" + intAssesseeNo.ToString + " and FY='" & strFY & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        tableDOA = Connect.GetTable(strsql)
        If tableDOA.Rows.Count > 0 Then
            For r = 0 To sprDOA_Sheet1.RowCount - 1
                For Col = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(r, Col).Value = 0
                Next
            Next
            ' Here a column depends on both rate and block name. For example, rate 10 goes to
            ' column 2 for 'Building' but to column 4 for 'Furniture & Fittings'; any other
            ' pairing gets -1 and is skipped.
            For i As Integer = 0 To tableDOA.Rows.Count - 1
                If CDbl((tableDOA.Rows(i).Item("DepRate").ToString)) = 5 And (tableDOA.Rows(i).Item("BlockOfAsset").ToString) = "Building" Then
                    j = 1
                ElseIf CDbl((tableDOA.Rows(i).Item("DepRate").ToString)) = 10 And (tableDOA.Rows(i).Item("BlockOfAsset").ToString) = "Building" Then
                    j = 2
                ElseIf CDbl((tableDOA.Rows(i).Item("DepRate").ToString)) = 100 And (tableDOA.Rows(i).Item("BlockOfAsset").ToString) = "Building" Then
                    j = 3
                ElseIf CDbl((tableDOA.Rows(i).Item("DepRate").ToString)) = 10 And (tableDOA.Rows(i).Item("BlockOfAsset").ToString) = "Furniture & Fittings" Then
                    j = 4
                ElseIf CDbl((tableDOA.Rows(i).Item("DepRate").ToString)) = 25 And (tableDOA.Rows(i).Item("BlockOfAsset").ToString) = "Intangible Assets" Then
                    j = 5
                ElseIf CDbl((tableDOA.Rows(i).Item("DepRate").ToString)) = 20 And (tableDOA.Rows(i).Item("BlockOfAsset").ToString) = "Ships" Then
                    j = 6
                Else
                    j = -1
                End If
                If j <> -1 Then
                    sprDOA_Sheet1.Cells(0, j).Value = Val(sprDOA_Sheet1.Cells(0, j).Value) + Val(tableDOA.Rows(i).Item("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, j).Value = Val(sprDOA_Sheet1.Cells(1, j).Value) + Val(tableDOA.Rows(i).Item("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, j).Value = Val(sprDOA_Sheet1.Cells(2, j).Value) + Val(tableDOA.Rows(i).Item("SaleBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(4, j).Value = Val(sprDOA_Sheet1.Cells(4, j).Value) + Val(tableDOA.Rows(i).Item("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, j).Value = Val(sprDOA_Sheet1.Cells(5, j).Value) + Val(tableDOA.Rows(i).Item("SaleAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(7, j).Value = Val(sprDOA_Sheet1.Cells(7, j).Value) + Val(tableDOA.Rows(i).Item("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, j).Value = Val(sprDOA_Sheet1.Cells(8, j).Value) + Val(tableDOA.Rows(i).Item("DeprOn31Mar").ToString)
                    sprDOA_Sheet1.Cells(9, j).Value = Val(sprDOA_Sheet1.Cells(9, j).Value) + Val(tableDOA.Rows(i).Item("DeprOnBefore30Sep").ToString)
                    sprDOA_Sheet1.Cells(10, j).Value = Val(sprDOA_Sheet1.Cells(10, j).Value) + Val(tableDOA.Rows(i).Item("DeprOnAfter30Sep").ToString)
                    ' The layout of this grid differs from the plant grid. There is no
                    ' additional-depreciation row, so expenditure is summed into row 12 and
                    ' capital gain or loss into row 13, one row higher than in the plant grid.
                    sprDOA_Sheet1.Cells(12, j).Value = Val(sprDOA_Sheet1.Cells(12, j).Value) + Val(tableDOA.Rows(i).Item("Expenditure").ToString)
                    sprDOA_Sheet1.Cells(13, j).Value = Val(sprDOA_Sheet1.Cells(13, j).Value) + Val(tableDOA.Rows(i).Item("CapitalGainOrLoss").ToString)
                    ' As with the plant grid, a non-zero running total for gain or loss zeroes the
                    ' cell directly beneath it, here row 14.
                    If sprDOA_Sheet1.Cells(13, j).Value <> 0 Then
                        sprDOA_Sheet1.Cells(14, j).Value = 0
                    End If
                End If
            Next
        End If
        '*************************************Fill Deduction 35(1) ***************************************
        Dim secname As String = ""
        Dim Tabler35 As New DataTable
        ' Amounts are summed per SectionName in SQL, so each distinct name yields one row, and
        ' duplicate entries for a section are already merged before they reach the grid.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 " +
            "WHERE AssesseeNo = " + intAssesseeNo.ToString + " AND AY = '" + strAY + "' group by SectionName "
        Tabler35 = Connect.GetTable(strsql)
        If Tabler35.Rows.Count > 0 Then
            Dim i As Int16
            For i = 0 To CShort(Tabler35.Rows.Count - 1)
                ' Only the text before the first hyphen is kept. For example, a name of the form
                ' '35(1)(i) - text' becomes '35(1)(i) ' with its trailing space, which is why
                ' every Case label below ends in a space. A name with no hyphen is kept whole and
                ' matches only if it is written that way.
                If (Tabler35.Rows(i).Item("SectionName").ToString) <> "" Then
                    secname = (Tabler35.Rows(i).Item("SectionName").ToString).Split("-"c)(0)
                End If

                ' Each section maps to one grid row, with column 1 for the amount debited and
                ' column 2 for the amount allowable. This grid is not reset first, so rows for
                ' sections that have no data keep their previous values.
                Select Case secname
                    Case "35(1)(i) "
                        ' IIf evaluates both branches, but the DBNull test means a null sum is
                        ' written as 0 instead of reaching CDbl.
                        sprDeduction35_Sheet1.Cells(0, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(0, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35(1)(ii) "
                        sprDeduction35_Sheet1.Cells(1, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(1, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35(1)(iia) "
                        sprDeduction35_Sheet1.Cells(2, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(2, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35(1)(iii) "
                        sprDeduction35_Sheet1.Cells(3, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(3, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35(1)(iv) "
                        sprDeduction35_Sheet1.Cells(4, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(4, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35(2AA) "
                        sprDeduction35_Sheet1.Cells(5, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(5, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35(2AB) "
                        sprDeduction35_Sheet1.Cells(6, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(6, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35CCC "
                        sprDeduction35_Sheet1.Cells(7, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(7, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                    Case "35CCD "
                        sprDeduction35_Sheet1.Cells(8, 1).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtDebited"))), 0, (Tabler35.Rows(i).Item("AmtDebited"))))
                        sprDeduction35_Sheet1.Cells(8, 2).Value = CDbl(IIf(IsDBNull((Tabler35.Rows(i).Item("AmtAllowable"))), 0, (Tabler35.Rows(i).Item("AmtAllowable"))))
                End Select
            Next
        End If
        ' The handlers are called with Nothing for sender and arguments, so they must not use
        ' either. They run after all three grids are loaded, in this order, so they work from the
        ' newly filled values.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
        sprDEP_Change(Nothing, Nothing)
        sprDCG_Change(Nothing, Nothing)
ExitPart:
        Exit Sub
' The error is logged with the form and method name and then reported. Resume ExitPart clears the
' error state and leaves through the normal exit, so the error is not passed on to the caller.
ErrPart:
        ClsError.LogError("frmITR616 - FillDepreciation")
        ClsError.ReportErrors()
        Resume ExitPart
    End Sub
End Class
