' Loads this form's depreciation and section 35 deduction grids for the current assessee from the
' database. Depreciation rows for the year are split into plant and machinery and all other
' blocks. After both grids are zeroed, each group is summed into a grid column chosen by its rate
' and, for other blocks, by its block name. Grouped section 35 totals are then written one grid
' row per recognised section. The two depreciation grids' change handlers run last, after every
' grid is loaded.
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    Dim i As Integer
    ''' <summary>
    ''' Returns nothing; its results exist only as values in the three grids. It reuses the shared
    ''' strsql and reads the shared assessee number, financial year and assessment year.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim intColNo As Integer
        Dim strBlockOfAsset As String = ""
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "'"
        Dim dt As DataTable = Connect.GetTable(strsql)
        ' Both row sets are taken before the row-count check, so an empty table simply gives two
        ' empty arrays.
        Dim drCP() As DataRow = dt.Select("BlockOfAsset='Plant & Machinery'", "")
        Dim drCO() As DataRow = dt.Select("BlockOfAsset NOT IN('Plant & Machinery')", "")
        ' When the year has no depreciation rows, neither depreciation grid is reset, so values
        ' from an earlier load stay visible.
        If dt.Rows.Count > 0 Then
            ' Zeroes every column from 1 onward so the running sums below start at 0; column 0 is
            ' left as it is.
            For i As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For c As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(i, c).Value = 0
                Next
            Next
            For Each drFA As DataRow In drCP
                ' The string is compared numerically, so a stored 15.00 also matches. The rate
                ' picks the column: 15 goes to 1, 30 to 2 and 40 to 3. Any other rate, such as a
                ' 20% plant row, is skipped.
                If drFA("DepRate").ToString = 15 Then
                    intColNo = 1
                ElseIf drFA("DepRate").ToString = 30 Then
                    intColNo = 2
                ElseIf drFA("DepRate").ToString = 40 Then
                    intColNo = 3
                Else
                    intColNo = -1
                End If
                If Not intColNo = -1 Then
                    ' Val of a DBNull field's empty text is 0, so a missing amount adds nothing.
                    ' Rows with the same rate add into one column: two 15% rows with opening
                    ' balances 1000 and 500 leave 1500 in row 0, column 1. Rows 1, 4, 7, 13, 15
                    ' and 16 are not written here and keep the 0 from the reset.
                    sprDPM_Sheet1.Cells(0, intColNo).Value = Val(sprDPM_Sheet1.Cells(0, intColNo).Value) + Val(drFA("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(2, intColNo).Value = Val(sprDPM_Sheet1.Cells(2, intColNo).Value) + Val(drFA("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(3, intColNo).Value = Val(sprDPM_Sheet1.Cells(3, intColNo).Value) + Val(drFA("SaleBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, intColNo).Value = Val(sprDPM_Sheet1.Cells(5, intColNo).Value) + Val(drFA("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(6, intColNo).Value = Val(sprDPM_Sheet1.Cells(6, intColNo).Value) + Val(drFA("SaleAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, intColNo).Value = Val(sprDPM_Sheet1.Cells(8, intColNo).Value) + Val(drFA("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(9, intColNo).Value = Val(sprDPM_Sheet1.Cells(9, intColNo).Value) + Val(drFA("DeprOn31Mar").ToString)
                    sprDPM_Sheet1.Cells(10, intColNo).Value = Val(sprDPM_Sheet1.Cells(10, intColNo).Value) + Val(drFA("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(11, intColNo).Value = Val(sprDPM_Sheet1.Cells(11, intColNo).Value) + Val(drFA("DeprOnAfter30Sep").ToString)
                    sprDPM_Sheet1.Cells(12, intColNo).Value = Val(sprDPM_Sheet1.Cells(12, intColNo).Value) + Val(drFA("AdditionalDep180Days").ToString)
                    sprDPM_Sheet1.Cells(14, intColNo).Value = Val(sprDPM_Sheet1.Cells(14, intColNo).Value) + Val(drFA("DepDisallow").ToString)
                    sprDPM_Sheet1.Cells(17, intColNo).Value = Val(sprDPM_Sheet1.Cells(17, intColNo).Value) + Val(drFA("Expenditure").ToString)
                    sprDPM_Sheet1.Cells(18, intColNo).Value = Val(sprDPM_Sheet1.Cells(18, intColNo).Value) + Val(drFA("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For c As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(i, c).Value = 0
                Next
            Next
            For Each drFA As DataRow In drCO
                ' The column depends on both rate and block name. A pair not listed, such as
                ' Building at 15, is dropped, and Land matches only at rate 0.
                If drFA("DepRate").ToString = 0 And drFA("BlockOfAsset").ToString = "Land" Then
                    intColNo = 1
                ElseIf drFA("DepRate").ToString = 5 And drFA("BlockOfAsset").ToString = "Building" Then
                    intColNo = 2
                ElseIf drFA("DepRate").ToString = 10 And drFA("BlockOfAsset").ToString = "Building" Then
                    intColNo = 3
                ElseIf drFA("DepRate").ToString = 40 And drFA("BlockOfAsset").ToString = "Building" Then
                    intColNo = 4
                ElseIf drFA("DepRate").ToString = 10 And drFA("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    intColNo = 5
                ElseIf drFA("DepRate").ToString = 25 And drFA("BlockOfAsset").ToString = "Intangible Assets" Then
                    intColNo = 6
                ElseIf drFA("DepRate").ToString = 20 And drFA("BlockOfAsset").ToString = "Ships" Then
                    intColNo = 7
                Else
                    intColNo = -1
                End If
                ' Land takes only its opening balance, written to both row 0 and row 15; its
                ' additions, sales and depreciation fields are not read.
                If intColNo = 1 Then
                    sprDOA_Sheet1.Cells(0, intColNo).Value = Val(sprDOA_Sheet1.Cells(0, intColNo).Value) + Val(drFA("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(15, intColNo).Value = Val(sprDOA_Sheet1.Cells(15, intColNo).Value) + Val(drFA("OpeningBal").ToString)
                ElseIf Not intColNo = -1 Then
                    ' This grid's row layout differs from the plant grid's: additions start at row
                    ' 1, and disallowance sits at row 10 rather than 14.
                    sprDOA_Sheet1.Cells(0, intColNo).Value = Val(sprDOA_Sheet1.Cells(0, intColNo).Value) + Val(drFA("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, intColNo).Value = Val(sprDOA_Sheet1.Cells(1, intColNo).Value) + Val(drFA("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, intColNo).Value = Val(sprDOA_Sheet1.Cells(2, intColNo).Value) + Val(drFA("SaleBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(4, intColNo).Value = Val(sprDOA_Sheet1.Cells(4, intColNo).Value) + Val(drFA("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, intColNo).Value = Val(sprDOA_Sheet1.Cells(5, intColNo).Value) + Val(drFA("SaleAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(7, intColNo).Value = Val(sprDOA_Sheet1.Cells(7, intColNo).Value) + Val(drFA("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, intColNo).Value = Val(sprDOA_Sheet1.Cells(8, intColNo).Value) + Val(drFA("DeprOn31Mar").ToString)
                    sprDOA_Sheet1.Cells(10, intColNo).Value = Val(sprDOA_Sheet1.Cells(10, intColNo).Value) + Val(drFA("DepDisallow").ToString)
                    sprDOA_Sheet1.Cells(13, intColNo).Value = Val(sprDOA_Sheet1.Cells(13, intColNo).Value) + Val(drFA("Expenditure").ToString)
                    sprDOA_Sheet1.Cells(14, intColNo).Value = Val(sprDOA_Sheet1.Cells(14, intColNo).Value) + Val(drFA("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        Dim varBlock As String = ""
        ' Totals are grouped per SectionName for the assessment year rather than the financial
        ' year used above. Each section therefore yields one row, and the assignments below
        ' overwrite cells instead of adding to them.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 " &
                 "WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY & "' group by SectionName "
        dt = New DataTable
        dt.Clear()
        dt = Connect.GetTable(strsql)
        For intRowNo As Int16 = 0 To dt.Rows.Count - 1
            ' An empty SectionName leaves varBlock at the previous row's value. On the first row
            ' varBlock is still empty and matches no case.
            If Not dt.Rows(intRowNo)("SectionName").ToString = "" Then
                ' Keeps the text before the first hyphen, trailing space included: "35(2AA) - x"
                ' gives "35(2AA) ", which is why every Case ends in a space. A name with no hyphen
                ' keeps its whole text.
                varBlock = dt.Rows(intRowNo)("SectionName").ToString.Split("-")(0)
            End If
            ' Unmatched sections are skipped. This grid is never zeroed, so a row whose section
            ' has no data keeps whatever it held before.
            Select Case varBlock
                Case "35(1)(i) "
                    sprDeduction35_Sheet1.Cells(0, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(0, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35(1)(ii) "
                    sprDeduction35_Sheet1.Cells(1, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(1, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35(1)(iia) "
                    sprDeduction35_Sheet1.Cells(2, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(2, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35(1)(iii) "
                    sprDeduction35_Sheet1.Cells(3, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(3, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35(1)(iv) "
                    sprDeduction35_Sheet1.Cells(4, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(4, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35(2AA) "
                    sprDeduction35_Sheet1.Cells(5, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(5, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35(2AB) "
                    sprDeduction35_Sheet1.Cells(6, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(6, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35CCC "
                    sprDeduction35_Sheet1.Cells(7, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(7, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
                Case "35CCD "
                    sprDeduction35_Sheet1.Cells(8, 1).Value = Val(dt.Rows(intRowNo)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(8, 2).Value = Val(dt.Rows(intRowNo)("AmtAllowable").ToString)
            End Select
        Next
        dt.Dispose()

        ' The handlers are called directly with Nothing for sender and arguments, after all three
        ' grids are filled, so they must not rely on either argument.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub
End Class
