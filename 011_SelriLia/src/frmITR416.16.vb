' Loads the current assessee's depreciation figures and Section 35 deduction totals into three
' spread grids on the ITR form. Rows of FinDepreciationSheet for the financial year in strFY are
' split into Plant & Machinery and all other blocks. For each row, its rate (and, for other
' blocks, its block name) picks a grid column, and its amounts are summed into fixed grid rows.
' DeductionSec35 totals for the assessment year in strAY are placed into sprDeduction35 by section
' code. Afterwards the change handlers of the two depreciation grids are run on the loaded cells.
' intAssesseeNo, strFY and strAY must be set first, and the shared strsql field is reused for each
' query.
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Firefox
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.CalcEngine
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level counter. The deduction loop declares its own i, which hides this field inside
    ''' that loop.
    ''' </summary>
    Dim i As Integer
#Region "Depreciation Sheet"
    ''' <summary>
    ''' A grid whose query returns no rows is left as it was, not cleared, so figures from an
    ''' earlier load stay visible.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim intBlockOfAsset As Integer
        Dim drRowDPM As DataTable
        drRowDPM = New DataTable
        ' Quotes in the year are doubled so the value stays a single SQL string literal. The
        ' assessee number is inserted unquoted, as a number.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset='Plant & Machinery'"
        drRowDPM = Connect.GetTable(strsql)
        If drRowDPM.Rows.Count > 0 Then
            ' Zeroes every cell from column 1 rightwards and keeps column 0. This lets the
            ' accumulation below start from zero instead of adding to figures from an earlier
            ' load.
            For iRow As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For iCol As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(iRow, iCol).Value = 0
                Next
            Next

            For iFillRow As Integer = 0 To drRowDPM.Rows.Count - 1
                ' Each rate maps to one column. For example, a row with DepRate 40 goes to column
                ' 3, and two rows at 40 are summed there. DepRate must hold a number, because CDbl
                ' throws on text or an empty value.
                If CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 15 Then
                    intBlockOfAsset = 1
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 30 Then
                    intBlockOfAsset = 2
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 40 Then
                    intBlockOfAsset = 3
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 50 Then
                    intBlockOfAsset = 4
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 60 Then
                    intBlockOfAsset = 5
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 80 Then
                    intBlockOfAsset = 6
                ElseIf CDbl(drRowDPM.Rows(iFillRow).Item("DepRate").ToString) = 100 Then
                    intBlockOfAsset = 7
                Else
                    ' -1 marks a rate with no column, and such rows are skipped entirely.
                    intBlockOfAsset = -1
                End If

                If intBlockOfAsset <> -1 Then
                    ' Grid rows 0-2, 4-5, 7-10 and 12-13 each take one source column, and rows 3,
                    ' 6 and 11 are not written here. Val turns an empty or non-numeric cell or
                    ' field into 0, so a NULL amount, which ToString makes empty, adds nothing.
                    sprDPM_Sheet1.Cells(0, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(0, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(1, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(1, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(2, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(2, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("SaleBef30Sep").ToString)

                    sprDPM_Sheet1.Cells(4, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(4, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(5, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("SaleAft30Sep").ToString)

                    sprDPM_Sheet1.Cells(7, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(7, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(8, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOn31Mar").ToString)

                    sprDPM_Sheet1.Cells(9, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(9, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(10, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(10, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("DeprOnAfter30Sep").ToString)

                    sprDPM_Sheet1.Cells(12, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(12, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("Expenditure").ToString)

                    sprDPM_Sheet1.Cells(13, intBlockOfAsset).Value = Val(sprDPM_Sheet1.Cells(13, intBlockOfAsset).Value) + Val(drRowDPM.Rows(iFillRow).Item("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        ''FOR OTHER THAN PLANT AND MACHINERY
        Dim drRowDOA As DataTable
        drRowDOA = New DataTable
        ' NOT IN with a single value selects every block except Plant & Machinery. Rows whose
        ' BlockOfAsset is NULL fail this comparison and are not returned.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        drRowDOA = Connect.GetTable(strsql)
        If drRowDOA.Rows.Count > 0 Then
            ' Cleared the same way as the plant and machinery grid, and again only when rows were
            ' found.
            For iRow As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For iCol As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(iRow, iCol).Value = 0
                Next
            Next
            For iFillRow As Integer = 0 To drRowDOA.Rows.Count - 1
                ' Columns are chosen by rate and block name together. For example, Building at 10
                ' goes to column 2, while Furniture & Fittings at 10 goes to column 4. Any other
                ' pair falls to -1 and is skipped.
                If CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 5 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Building" Then
                    intBlockOfAsset = 1
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 10 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Building" Then
                    intBlockOfAsset = 2
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 100 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Building" Then
                    intBlockOfAsset = 3
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 10 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    intBlockOfAsset = 4
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 25 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Intangible Assets" Then
                    intBlockOfAsset = 5
                ElseIf CDbl(drRowDOA.Rows(iFillRow).Item("DepRate").ToString) = 20 And drRowDOA.Rows(iFillRow).Item("BlockOfAsset").ToString = "Ships" Then
                    intBlockOfAsset = 6
                Else
                    intBlockOfAsset = -1
                End If

                If intBlockOfAsset <> -1 Then
                    ' Uses the same grid row layout as the plant and machinery sheet, so both
                    ' grids hold the same kind of amount in each row.
                    sprDOA_Sheet1.Cells(0, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(0, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("OpeningBal").ToString), 0, drRowDOA.Rows(iFillRow).Item("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(1, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("AddBef30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(2, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("SaleBef30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("SaleBef30Sep").ToString)

                    sprDOA_Sheet1.Cells(4, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(4, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("AddAft30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(5, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("SaleAft30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("SaleAft30Sep").ToString)

                    sprDOA_Sheet1.Cells(7, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(7, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOn30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(8, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOn31Mar").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOn31Mar").ToString)

                    sprDOA_Sheet1.Cells(9, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(9, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOnBefore30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOnBefore30Sep").ToString)
                    sprDOA_Sheet1.Cells(10, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(10, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("DeprOnAfter30Sep").ToString), 0, drRowDOA.Rows(iFillRow).Item("DeprOnAfter30Sep").ToString)

                    ' Expenditure goes through Val here, so an empty value adds 0.
                    sprDOA_Sheet1.Cells(12, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(12, intBlockOfAsset).Value) + Val(drRowDOA.Rows(iFillRow).Item("Expenditure").ToString)

                    sprDOA_Sheet1.Cells(13, intBlockOfAsset).Value = Val(sprDOA_Sheet1.Cells(13, intBlockOfAsset).Value) + IIf(IsDBNull(drRowDOA.Rows(iFillRow).Item("CapitalGainOrLoss").ToString), 0, drRowDOA.Rows(iFillRow).Item("CapitalGainOrLoss").ToString)
                End If
            Next
        End If

        ' Carries the last non-empty section code from one loop iteration to the next.
        Dim strSectionName As String = ""
        Dim dtDeduction As DataTable
        dtDeduction = New DataTable
        ' Amounts are summed per SectionName in SQL, so there is one result row for each distinct
        ' name in the assessment year.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' group by SectionName "
        dtDeduction = Connect.GetTable(strsql)
        If dtDeduction.Rows.Count > 0 Then
            For i As Int16 = 0 To dtDeduction.Rows.Count - 1
                If dtDeduction.Rows(i)("SectionName").ToString <> "" Then
                    ' Only the text before the first hyphen is kept as the section code. For
                    ' example, "35(2AB) - text" gives "35(2AB) ", which Trim below reduces to
                    ' "35(2AB)" for the match.
                    strSectionName = dtDeduction.Rows(i)("SectionName").ToString.Split("-"c)(0)
                End If
                ' Each recognised code owns one grid row, 0 through 8, with the debited amount in
                ' column 1 and the allowable amount in column 2. Unmatched codes are ignored, and
                ' a NULL sum becomes 0 before Val.
                Select Case Trim(strSectionName)
                    Case "35(1)(i)"
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(ii)"
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(iia)"
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(iii)"
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(1)(iv)"
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(2AA)"
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35(2AB)"
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35CCC"
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                    Case "35CCD"
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtDebited")), 0, dtDeduction.Rows(i)("AmtDebited")))
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(dtDeduction.Rows(i)("AmtAllowable")), 0, dtDeduction.Rows(i)("AmtAllowable")))
                End Select
            Next
        End If

        ' Calls both grid change handlers directly, passing Nothing for sender and event
        ' arguments, so they run once on the fully loaded values.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub
#End Region
End Class
