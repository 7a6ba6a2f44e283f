' Fills three grids on the form from saved data for the current assessee. Depreciation rows from
' FinDepreciationSheet for the year strFY go to two grids. Plant & Machinery rows go to sprDPM and
' rows for every other block go to sprDOA, each summed into a column chosen by rate. Section 35
' deduction totals for the year strAY go to sprDeduction35. intAssesseeNo, strFY and strAY must be
' set before the call. After filling, both depreciation grids' change handlers run so that
' anything they derive reflects the new figures.
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Dim i As Int32

#Region "FillDepreciation"
    ''' <summary>
    ''' Loads the grids in a fixed order: plant depreciation, then other assets, then section 35,
    ''' then the change handlers, which read the finished depreciation grids.
    ''' </summary>
    Private Sub FillDepreciation()

        ''''''ONLY FOR PLANT AND MACHINERY DEPRECIATION'''''''
        Dim i As Integer
        Dim colNo As Integer
        Dim dtPDM As New DataTable
        ' Selects only the Plant & Machinery block for this assessee and financial year; the other
        ' blocks are read by the second query below.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' AND BlockOfAsset='Plant & Machinery'"
        dtPDM = Connect.GetTable(strsql)
        ' Cells are accumulated with "+=" below, so they are reset to 0 first; column 0 is left
        ' untouched. When the query returns no rows, nothing is reset and the grid keeps whatever
        ' it already showed.
        If dtPDM.Rows.Count > 0 Then
            For rno As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For cno As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(rno, cno).Value = 0
                Next
            Next
        End If
        ' Each row's DepRate picks a grid column: 15→1, 30→2, 40→3, 50→4, 60→5, 80→6, 100→7. Any
        ' other rate gives -1 and the row is dropped. Example: two rows at 15% with OpeningBal
        ' 1000 and 500 leave cell (0,1) at 1500.
        For rno As Integer = 0 To dtPDM.Rows.Count - 1
            If CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 15 Then
                colNo = 1
            ElseIf CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 30 Then
                colNo = 2
            ElseIf CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 40 Then
                colNo = 3
            ElseIf CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 50 Then
                colNo = 4
            ElseIf CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 60 Then
                colNo = 5
            ElseIf CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 80 Then
                colNo = 6
            ElseIf CDbl(dtPDM.Rows(rno).Item("DepRate").ToString) = 100 Then
                colNo = 7
            Else : colNo = -1
            End If
            If Not colNo = -1 Then
                ' Val turns an empty or non-numeric field into 0, so such fields add nothing. Rows
                ' 3, 6 and 12 of this grid are not written from the table.
                sprDPM_Sheet1.Cells(0, colNo).Value = Val(sprDPM_Sheet1.Cells(0, colNo).Value) + Val(dtPDM.Rows(rno).Item("OpeningBal").ToString)
                sprDPM_Sheet1.Cells(1, colNo).Value = Val(sprDPM_Sheet1.Cells(1, colNo).Value) + Val(dtPDM.Rows(rno).Item("AddBef30Sep").ToString)
                sprDPM_Sheet1.Cells(2, colNo).Value = Val(sprDPM_Sheet1.Cells(2, colNo).Value) + Val(dtPDM.Rows(rno).Item("SaleBef30Sep").ToString)
                sprDPM_Sheet1.Cells(4, colNo).Value = Val(sprDPM_Sheet1.Cells(4, colNo).Value) + Val(dtPDM.Rows(rno).Item("AddAft30Sep").ToString)
                sprDPM_Sheet1.Cells(5, colNo).Value = Val(sprDPM_Sheet1.Cells(5, colNo).Value) + Val(dtPDM.Rows(rno).Item("SaleAft30Sep").ToString)
                sprDPM_Sheet1.Cells(7, colNo).Value = Val(sprDPM_Sheet1.Cells(7, colNo).Value) + Val(dtPDM.Rows(rno).Item("DeprOn30Sep").ToString)
                sprDPM_Sheet1.Cells(8, colNo).Value = Val(sprDPM_Sheet1.Cells(8, colNo).Value) + Val(dtPDM.Rows(rno).Item("DeprOn31Mar").ToString)
                sprDPM_Sheet1.Cells(9, colNo).Value = Val(sprDPM_Sheet1.Cells(9, colNo).Value) + Val(dtPDM.Rows(rno).Item("DeprOnBefore30Sep").ToString)
                sprDPM_Sheet1.Cells(10, colNo).Value = Val(sprDPM_Sheet1.Cells(10, colNo).Value) + Val(dtPDM.Rows(rno).Item("DeprOnAfter30Sep").ToString)
                sprDPM_Sheet1.Cells(11, colNo).Value = Val(sprDPM_Sheet1.Cells(11, colNo).Value) + Val(dtPDM.Rows(rno).Item("AdditionalDep180Days").ToString)
                sprDPM_Sheet1.Cells(13, colNo).Value = Val(sprDPM_Sheet1.Cells(13, colNo).Value) + Val(dtPDM.Rows(rno).Item("Expenditure").ToString)
                sprDPM_Sheet1.Cells(14, colNo).Value = Val(sprDPM_Sheet1.Cells(14, colNo).Value) + Val(dtPDM.Rows(rno).Item("CapitalGainOrLoss").ToString)
            End If
        Next
        Dim dtDOA As New DataTable
        Dim j As Integer
        ' Takes every block except Plant & Machinery, so each depreciation row of this assessee
        ' and year falls into exactly one of the two queries.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        dtDOA = Connect.GetTable(strsql)
        ' Same reset as the plant grid: only when rows came back, and never column 0.
        If dtDOA.Rows.Count > 0 Then
            For rno As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For cno As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(rno, cno).Value = 0
                Next
            Next
        End If
        ' The column depends on both rate and block name. Building at 5, 10 or 100 maps to columns
        ' 1–3, Furniture & Fittings at 10 to column 4, Intangible Assets at 25 to column 5, and
        ' Ships at 20 to column 6. Example: Building at 10% goes to column 2 but Furniture at 10%
        ' goes to column 4. Any other pair is dropped.
        For rno As Integer = 0 To dtDOA.Rows.Count - 1
            If CDbl(dtDOA.Rows(rno).Item("DepRate").ToString) = 5 And dtDOA.Rows(rno).Item("BlockOfAsset").ToString = "Building" Then
                j = 1
            ElseIf CDbl(dtDOA.Rows(rno).Item("DepRate").ToString) = 10 And dtDOA.Rows(rno).Item("BlockOfAsset").ToString = "Building" Then
                j = 2
            ElseIf CDbl(dtDOA.Rows(rno).Item("DepRate").ToString) = 100 And dtDOA.Rows(rno).Item("BlockOfAsset").ToString = "Building" Then
                j = 3
            ElseIf CDbl(dtDOA.Rows(rno).Item("DepRate").ToString) = 10 And dtDOA.Rows(rno).Item("BlockOfAsset").ToString = "Furniture & Fittings" Then
                j = 4
            ElseIf CDbl(dtDOA.Rows(rno).Item("DepRate").ToString) = 25 And dtDOA.Rows(rno).Item("BlockOfAsset").ToString = "Intangible Assets" Then
                j = 5
            ElseIf CDbl(dtDOA.Rows(rno).Item("DepRate").ToString) = 20 And dtDOA.Rows(rno).Item("BlockOfAsset").ToString = "Ships" Then
                j = 6
            Else : j = -1
            End If
            If Not j = -1 Then
                ' This grid has a shorter row layout than the plant grid. It has no before/after
                ' 30 Sep split of depreciation and no additional-depreciation row, so Expenditure
                ' lands in row 10 and CapitalGainOrLoss in row 11, not rows 13 and 14.
                sprDOA_Sheet1.Cells(0, j).Value = Val(sprDOA_Sheet1.Cells(0, j).Value) + Val(dtDOA.Rows(rno).Item("OpeningBal").ToString)
                sprDOA_Sheet1.Cells(1, j).Value = Val(sprDOA_Sheet1.Cells(1, j).Value) + Val(dtDOA.Rows(rno).Item("AddBef30Sep").ToString)
                sprDOA_Sheet1.Cells(2, j).Value = Val(sprDOA_Sheet1.Cells(2, j).Value) + Val(dtDOA.Rows(rno).Item("SaleBef30Sep").ToString)
                sprDOA_Sheet1.Cells(4, j).Value = Val(sprDOA_Sheet1.Cells(4, j).Value) + Val(dtDOA.Rows(rno).Item("AddAft30Sep").ToString)
                sprDOA_Sheet1.Cells(5, j).Value = Val(sprDOA_Sheet1.Cells(5, j).Value) + Val(dtDOA.Rows(rno).Item("SaleAft30Sep").ToString)
                sprDOA_Sheet1.Cells(7, j).Value = Val(sprDOA_Sheet1.Cells(7, j).Value) + Val(dtDOA.Rows(rno).Item("DeprOn30Sep").ToString)
                sprDOA_Sheet1.Cells(8, j).Value = Val(sprDOA_Sheet1.Cells(8, j).Value) + Val(dtDOA.Rows(rno).Item("DeprOn31Mar").ToString)
                sprDOA_Sheet1.Cells(10, j).Value = Val(sprDOA_Sheet1.Cells(10, j).Value) + Val(dtDOA.Rows(rno).Item("Expenditure").ToString)
                sprDOA_Sheet1.Cells(11, j).Value = Val(sprDOA_Sheet1.Cells(11, j).Value) + Val(dtDOA.Rows(rno).Item("CapitalGainOrLoss").ToString)
            End If
        Next

        '''''''deduction 35 expenditure'''
        Dim str35 As String = ""
        Dim dt35 As New Data.DataTable
        ' Keyed by assessment year (strAY), not financial year. The totals are summed per
        ' SectionName, so each section appears at most once.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 " & _
            "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' group by SectionName "
        dt35 = Connect.GetTable(strsql)
        ' This grid is not reset. Rows for sections that have no data keep their earlier values,
        ' and matched cells are overwritten rather than accumulated.
        If dt35.Rows.Count > 0 Then
            For rno As Int16 = 0 To dt35.Rows.Count - 1
                ' When SectionName is empty, str35 is not updated and still holds the previous
                ' row's section, or "" on the first row.
                If dt35.Rows(rno).Item("SectionName").ToString <> "" Then
                    ' Keeps the text before the first hyphen. For example, "35(2AB)-In-house
                    ' research" becomes "35(2AB)"; a name without a hyphen is used whole. The
                    ' Select then trims the spaces around it.
                    str35 = dt35.Rows(rno).Item("SectionName").ToString.Split("-"c)(0)
                End If
                ' Each recognised section fills one grid row, 0 to 8, with the amount debited in
                ' column 1 and the amount allowable in column 2. Unrecognised sections are
                ' skipped.
                Select Case Trim(str35)
                    Case "35(1)(i)"
                        ' A DBNull field's ToString is an empty string, which Val reads as 0. This
                        ' branch therefore gives the same result as the IIf form used by the other
                        ' cases.
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(dt35.Rows(rno).Item("AmtDebited").ToString) 'Sec35(1)(i)
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(dt35.Rows(rno).Item("AmtAllowable").ToString) 'Sec35(1)(i)
                    Case "35(1)(ii)"
                        ' IIf evaluates both branches before choosing, and the DBNull test swaps a
                        ' null sum for 0 before Val.
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35(1)(ii) 
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35(1)(ii)
                    Case "35(1)(iia)"
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35(1)(iia)
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35(1)(iia)
                    Case "35(1)(iii)"
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35(1)(iii)
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35(1)(iii)
                    Case "35(1)(iv)"
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35(1)(iv)
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35(1)(iv)
                    Case "35(2AA)"
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35(2AA)
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35(2AA)
                    Case "35(2AB)"
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35(2AB)
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35(2AB)
                    Case "35CCC"
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35CCC
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35CCC
                    Case "35CCD"
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtDebited")), 0, dt35.Rows(rno).Item("AmtDebited"))) 'Sec35CCD
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dt35.Rows(rno).Item("AmtAllowable")), 0, dt35.Rows(rno).Item("AmtAllowable"))) 'Sec35CCD
                End Select
            Next
        End If

        ' The handlers are called directly with Nothing for sender and event arguments, so on this
        ' path they cannot use either. They run only after both depreciation grids are fully
        ' loaded.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub
#End Region

End Class
