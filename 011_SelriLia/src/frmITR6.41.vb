' Loads the saved depreciation sheet and section 35 deductions for the current assessee into the
' form's grids. FillDepreciation runs three queries through Connect.GetTable, using the form-level
' strsql, intAssesseeNo, strFY and strAY. It sums each depreciation row into a Plant & Machinery
' grid or an other-assets grid, choosing the column by block and rate. It copies the per-section
' totals into the section 35 grid. Only after all three grids hold their values does it call the
' four grid change handlers, so anything those handlers derive is built from the loaded figures.
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprDPM, sprDOA and sprDeduction35 from the database, then runs the change handlers of
    ''' sprDPM, sprDOA, sprDEP and sprDCG with no sender or event arguments.
    ''' </summary>
    Private Sub FillDepreciation()
        ' Any runtime error anywhere below jumps to err_Renamed, which logs and reports it and
        ' leaves the grids as far as they had been filled.
        On Error GoTo err_Renamed
        ' Grid column for the current row, 1 to 7 on sprDPM and 1 to 6 on sprDOA; -1 means the row
        ' matches no column and is skipped.
        Dim intblock As Integer
        Dim DTDepPM As New DataTable

        ' Single quotes in strFY are doubled so the year can sit inside the quoted SQL literal;
        ' the assessee number is numeric and goes in unquoted.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset='Plant & Machinery'"
        DTDepPM = Connect.GetTable(strsql)
        ' The grid is cleared only when rows exist, so for an assessee or year with no Plant &
        ' Machinery rows, sprDPM keeps whatever it showed before.
        If DTDepPM.Rows.Count > 0 Then
            ' Column 0 is left alone and every other cell is zeroed, so the additions below start
            ' from zero instead of stacking onto earlier values.
            For i As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For k As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(i, k).Value = 0
                Next
            Next

            ' The rate picks the column, so several rows with the same rate add into one column.
            ' For example, two rows at 15 with opening balances 1000 and 500 give 1500 in row 0,
            ' column 1.
            For i As Integer = 0 To DTDepPM.Rows.Count - 1
                If CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 15 Then
                    intblock = 1
                ElseIf CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 30 Then
                    intblock = 2
                ElseIf CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 40 Then
                    intblock = 3
                ElseIf CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 50 Then
                    intblock = 4
                ElseIf CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 60 Then
                    intblock = 5
                ElseIf CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 80 Then
                    intblock = 6
                ElseIf CDbl(DTDepPM.Rows(i).Item("DepRate").ToString()) = 100 Then
                    intblock = 7
                Else
                    intblock = -1
                End If
                ' Rates outside 15, 30, 40, 50, 60, 80 and 100 leave intblock at -1 and add
                ' nothing.
                If Not intblock = -1 Then
                    ' Each source field adds into a fixed grid row: opening balance in 0,
                    ' additions and sales before 30 Sep in 1 and 2, and after it in 4 and 5.
                    ' Depreciation fields go in 7 to 10, expenditure in 12 and capital gain or
                    ' loss in 13. Rows 3, 6 and 11 are not written here.
                    sprDPM_Sheet1.Cells(0, intblock).Value = Val(sprDPM_Sheet1.Cells(0, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("OpeningBal").ToString()), 0, DTDepPM.Rows(i).Item("OpeningBal").ToString())
                    sprDPM_Sheet1.Cells(1, intblock).Value = Val(sprDPM_Sheet1.Cells(1, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("AddBef30Sep").ToString()), 0, DTDepPM.Rows(i).Item("AddBef30Sep").ToString())
                    sprDPM_Sheet1.Cells(2, intblock).Value = Val(sprDPM_Sheet1.Cells(2, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("SaleBef30Sep").ToString()), 0, DTDepPM.Rows(i).Item("SaleBef30Sep").ToString())
                    sprDPM_Sheet1.Cells(4, intblock).Value = Val(sprDPM_Sheet1.Cells(4, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("AddAft30Sep").ToString()), 0, DTDepPM.Rows(i).Item("AddAft30Sep").ToString())
                    sprDPM_Sheet1.Cells(5, intblock).Value = Val(sprDPM_Sheet1.Cells(5, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("SaleAft30Sep").ToString()), 0, DTDepPM.Rows(i).Item("SaleAft30Sep").ToString())
                    sprDPM_Sheet1.Cells(7, intblock).Value = Val(sprDPM_Sheet1.Cells(7, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("DeprOn30Sep").ToString()), 0, DTDepPM.Rows(i).Item("DeprOn30Sep").ToString())
                    sprDPM_Sheet1.Cells(8, intblock).Value = Val(sprDPM_Sheet1.Cells(8, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("DeprOn31Mar").ToString()), 0, DTDepPM.Rows(i).Item("DeprOn31Mar").ToString())
                    sprDPM_Sheet1.Cells(9, intblock).Value = Val(sprDPM_Sheet1.Cells(9, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("DeprOnBefore30Sep").ToString()), 0, DTDepPM.Rows(i).Item("DeprOnBefore30Sep").ToString())
                    sprDPM_Sheet1.Cells(10, intblock).Value = Val(sprDPM_Sheet1.Cells(10, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("DeprOnAfter30Sep").ToString()), 0, DTDepPM.Rows(i).Item("DeprOnAfter30Sep").ToString())
                    ' Expenditure goes through Val, so blank or non-numeric text adds 0.
                    sprDPM_Sheet1.Cells(12, intblock).Value = Val(sprDPM_Sheet1.Cells(12, intblock).Value) + Val(DTDepPM.Rows(i).Item("Expenditure").ToString())
                    sprDPM_Sheet1.Cells(13, intblock).Value = Val(sprDPM_Sheet1.Cells(13, intblock).Value) + IIf(IsDBNull(DTDepPM.Rows(i).Item("CapitalGainOrLoss").ToString()), 0, DTDepPM.Rows(i).Item("CapitalGainOrLoss").ToString())
                End If
            Next
        End If
        Dim DTDepOA As New DataTable

        ' Every block other than Plant & Machinery goes to sprDOA. The same quoting and no-rows
        ' rule apply as for the first query.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "' AND BlockOfAsset NOT IN('Plant & Machinery')"
        DTDepOA = Connect.GetTable(strsql)
        If DTDepOA.Rows.Count > 0 Then
            For i As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For k As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(i, k).Value = 0
                Next
            Next
            ' Within each row, BlockOfAsset and DepRate must both match to pick a column. For
            ' example, Building at 10 goes to column 2, but Furniture & Fittings at 10 goes to
            ' column 4.
            For i As Integer = 0 To DTDepOA.Rows.Count - 1
                ' A Building row at any rate other than 5, 10 or 100, or any block name not
                ' listed, gets -1 and is dropped.
                If CDbl(DTDepOA.Rows(i).Item("DepRate").ToString()) = 5 And DTDepOA.Rows(i).Item("BlockOfAsset").ToString() = "Building" Then
                    intblock = 1
                ElseIf CDbl(DTDepOA.Rows(i).Item("DepRate").ToString()) = 10 And DTDepOA.Rows(i).Item("BlockOfAsset").ToString() = "Building" Then
                    intblock = 2
                ElseIf CDbl(DTDepOA.Rows(i).Item("DepRate").ToString()) = 100 And DTDepOA.Rows(i).Item("BlockOfAsset").ToString() = "Building" Then
                    intblock = 3
                ElseIf CDbl(DTDepOA.Rows(i).Item("DepRate").ToString()) = 10 And DTDepOA.Rows(i).Item("BlockOfAsset").ToString() = "Furniture & Fittings" Then
                    intblock = 4
                ElseIf CDbl(DTDepOA.Rows(i).Item("DepRate").ToString()) = 25 And DTDepOA.Rows(i).Item("BlockOfAsset").ToString() = "Intangible Assets" Then
                    intblock = 5
                ElseIf CDbl(DTDepOA.Rows(i).Item("DepRate").ToString()) = 20 And DTDepOA.Rows(i).Item("BlockOfAsset").ToString() = "Ships" Then
                    intblock = 6
                Else
                    intblock = -1
                End If
                ' Uses the same row layout as sprDPM, with rows 0 to 2, 4, 5, 7 to 10, 12 and 13
                ' accumulated per column.
                If Not intblock = -1 Then
                    sprDOA_Sheet1.Cells(0, intblock).Value = Val(sprDOA_Sheet1.Cells(0, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("OpeningBal").ToString()), 0, DTDepOA.Rows(i).Item("OpeningBal").ToString())
                    sprDOA_Sheet1.Cells(1, intblock).Value = Val(sprDOA_Sheet1.Cells(1, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("AddBef30Sep").ToString()), 0, DTDepOA.Rows(i).Item("AddBef30Sep").ToString())
                    sprDOA_Sheet1.Cells(2, intblock).Value = Val(sprDOA_Sheet1.Cells(2, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("SaleBef30Sep").ToString()), 0, DTDepOA.Rows(i).Item("SaleBef30Sep").ToString())
                    sprDOA_Sheet1.Cells(4, intblock).Value = Val(sprDOA_Sheet1.Cells(4, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("AddAft30Sep").ToString()), 0, DTDepOA.Rows(i).Item("AddAft30Sep").ToString())
                    sprDOA_Sheet1.Cells(5, intblock).Value = Val(sprDOA_Sheet1.Cells(5, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("SaleAft30Sep").ToString()), 0, DTDepOA.Rows(i).Item("SaleAft30Sep").ToString())
                    sprDOA_Sheet1.Cells(7, intblock).Value = Val(sprDOA_Sheet1.Cells(7, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("DeprOn30Sep").ToString()), 0, DTDepOA.Rows(i).Item("DeprOn30Sep").ToString())
                    sprDOA_Sheet1.Cells(8, intblock).Value = Val(sprDOA_Sheet1.Cells(8, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("DeprOn31Mar").ToString()), 0, DTDepOA.Rows(i).Item("DeprOn31Mar").ToString())
                    sprDOA_Sheet1.Cells(9, intblock).Value = Val(sprDOA_Sheet1.Cells(9, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("DeprOnBefore30Sep").ToString()), 0, DTDepOA.Rows(i).Item("DeprOnBefore30Sep").ToString())
                    sprDOA_Sheet1.Cells(10, intblock).Value = Val(sprDOA_Sheet1.Cells(10, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("DeprOnAfter30Sep").ToString()), 0, DTDepOA.Rows(i).Item("DeprOnAfter30Sep").ToString())
                    sprDOA_Sheet1.Cells(12, intblock).Value = Val(sprDOA_Sheet1.Cells(12, intblock).Value) + Val(DTDepOA.Rows(i).Item("Expenditure").ToString())
                    sprDOA_Sheet1.Cells(13, intblock).Value = Val(sprDOA_Sheet1.Cells(13, intblock).Value) + IIf(IsDBNull(DTDepOA.Rows(i).Item("CapitalGainOrLoss").ToString()), 0, DTDepOA.Rows(i).Item("CapitalGainOrLoss").ToString())
                End If
            Next
        End If

        Dim strType As String = ""
        Dim DT35 As New DataTable
        ' This query filters on the assessment year strAY, not the financial year used above.
        ' GROUP BY returns one summed row per SectionName, so the cells below are assigned rather
        ' than added.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' group by SectionName "
        DT35 = Connect.GetTable(strsql)
        If DT35.Rows.Count > 0 Then
            Dim j As Short
            For j = 0 To DT35.Rows.Count - 1
                ' When SectionName is empty, strType keeps the previous row's value, or stays
                ' empty for the first row. The row is then written to the previous section's
                ' cells, or matches no case.
                If Not DT35.Rows(j).Item("SectionName").ToString() = "" Then
                    ' Keeps the text before the first hyphen, including any trailing space. For
                    ' example, "35(1)(ii) - text" gives "35(1)(ii) ", which is why each Case label
                    ' ends with a space.
                    strType = DT35.Rows(j).Item("SectionName").ToString().Split("-"c)(0)
                End If
                ' Each matched section fills one grid row, with column 1 getting AmtDebited and
                ' column 2 getting AmtAllowable. A null sum becomes 0, and a section with no Case
                ' leaves the grid unchanged.
                Select Case strType
                    ' Rows 0 to 8 of sprDeduction35 follow the order of the Case labels from
                    ' 35(1)(i) to 35CCD.
                    Case "35(1)(i) "
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35(1)(ii) "
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35(1)(iia) "
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35(1)(iii) "
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35(1)(iv) "
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35(2AA) "
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35(2AB) "
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35CCC "
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                    Case "35CCD "
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtDebited), 0, DT35.Rows(j)!AmtDebited))
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(IIf(IsDBNull(DT35.Rows(j)!AmtAllowable), 0, DT35.Rows(j)!AmtAllowable))
                End Select
            Next
        End If
        ' These calls come after all three grids are filled and pass Nothing, so each handler must
        ' work without a sender or event arguments. They are skipped if an error occurred earlier.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
        sprDEP_Change(Nothing, Nothing)
        sprDCG_Change(Nothing, Nothing)
Exit_Here:
        Exit Sub
' The error is logged with the form and method name, shown to the user, and then control resumes
' at Exit_Here, so the error is not raised to the caller.
err_Renamed:
        ClsError.LogError("frmITR6 - FillDepreciation")
        ClsError.ReportErrors()
        Resume Exit_Here
    End Sub

End Class
