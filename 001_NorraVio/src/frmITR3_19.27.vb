' Loads one assessee's depreciation and deduction figures from the database into three spreadsheet
' grids on the form. Depreciation rows are split into Plant & Machinery and all other asset
' blocks. Each row's rate, and for the other blocks its block name, picks a grid column. Amounts
' are added into fixed grid rows, so several database rows with the same rate add up in one
' column. Section deduction totals are then placed by section code. Last, the two depreciation
' grids' change handlers are called on the loaded values.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the assessee number, FY, AY and the strsql string from outside this method; strsql is
    ''' overwritten twice here.
    ''' </summary>
    Private Sub FillDepreciation()

        Dim rowPM As DataRow()
        Dim rowOA As DataRow()
        Dim ColNo As Integer

        ' Doubling single quotes keeps the FY text inside one SQL string literal; the assessee
        ' number is inserted as plain numeric text.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("'", "''") & "'"
        Dim dtblAccountingCode As DataTable = Connect.GetTable(strsql)
        ' DataTable.Select matches the block name as literal text, ampersand included; rows with
        ' any other block are left for the second grid.
        rowPM = dtblAccountingCode.Select("BlockOfAsset='Plant & Machinery'", "")
        ' The grids are reset only when the query returned rows; with no rows at all, whatever the
        ' grids held before stays on screen.
        If dtblAccountingCode.Rows.Count > 0 Then
            ' Column 0 is skipped; every other cell is zeroed so the additions below start from
            ' zero rather than from earlier loads.
            For intRow As Integer = 0 To sprDPM_Sheet1.RowCount - 1
                For j As Integer = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(intRow, j).Value = 0
                Next
            Next
            For Each row As DataRow In rowPM
                ' The string is compared with an integer, so VB converts it to a number first; for
                ' example, a stored rate of "15.00" equals 15 and lands in column 1.
                If row("DepRate").ToString = 15 Then
                    ColNo = 1
                ElseIf row("DepRate").ToString = 30 Then
                    ColNo = 2
                ElseIf row("DepRate").ToString = 40 Then
                    ColNo = 3
                Else
                    ' Any rate other than 15, 30 or 40 gives -1, and the row is left out of this
                    ' grid entirely.
                    ColNo = -1
                End If

                If ColNo <> -1 Then
                    ' Each cell adds to its current value; for example, two 15% rows with opening
                    ' balances 1000 and 500 leave 1500 in row 0, column 1. Rows 1, 4, 7 and others
                    ' not written here keep their zero.
                    sprDPM_Sheet1.Cells(0, ColNo).Value = Val(sprDPM_Sheet1.Cells(0, ColNo).Value) + Val(row("OpeningBal").ToString)
                    sprDPM_Sheet1.Cells(2, ColNo).Value = Val(sprDPM_Sheet1.Cells(2, ColNo).Value) + Val(row("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(3, ColNo).Value = Val(sprDPM_Sheet1.Cells(3, ColNo).Value) + Val(row("SaleBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, ColNo).Value = Val(sprDPM_Sheet1.Cells(5, ColNo).Value) + Val(row("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(6, ColNo).Value = Val(sprDPM_Sheet1.Cells(6, ColNo).Value) + Val(row("SaleAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, ColNo).Value = Val(sprDPM_Sheet1.Cells(8, ColNo).Value) + Val(row("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(9, ColNo).Value = Val(sprDPM_Sheet1.Cells(9, ColNo).Value) + Val(row("DeprOn31Mar").ToString)
                    sprDPM_Sheet1.Cells(10, ColNo).Value = Val(sprDPM_Sheet1.Cells(10, ColNo).Value) + Val(row("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(11, ColNo).Value = Val(sprDPM_Sheet1.Cells(11, ColNo).Value) + Val(row("DeprOnAfter30Sep").ToString)
                    sprDPM_Sheet1.Cells(12, ColNo).Value = Val(sprDPM_Sheet1.Cells(12, ColNo).Value) + Val(row("AdditionalDep180Days").ToString)
                    sprDPM_Sheet1.Cells(14, ColNo).Value = Val(sprDPM_Sheet1.Cells(14, ColNo).Value) + Val(row("DepDisallow").ToString)
                    sprDPM_Sheet1.Cells(17, ColNo).Value = Val(sprDPM_Sheet1.Cells(17, ColNo).Value) + Val(row("Expenditure").ToString)
                    sprDPM_Sheet1.Cells(18, ColNo).Value = Val(sprDPM_Sheet1.Cells(18, ColNo).Value) + Val(row("CapitalGainOrLoss").ToString)
                End If
            Next
        End If

        ' The complement of the first filter: every row whose block is not Plant & Machinery,
        ' including blocks that match no column below.
        rowOA = dtblAccountingCode.Select("BlockOfAsset NOT IN('Plant & Machinery')", "")
        If dtblAccountingCode.Rows.Count > 0 Then
            For intRow As Integer = 0 To sprDOA_Sheet1.RowCount - 1
                For j As Integer = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(intRow, j).Value = 0
                Next
            Next
            For Each row As DataRow In rowOA
                ' Both the rate and the exact block name must match; a Building row at a rate
                ' other than 5, 10 or 40 gets -1 and is skipped.
                If row("DepRate").ToString = 0 And row("BlockOfAsset").ToString = "Land" Then   'Land
                    ColNo = 1
                ElseIf row("DepRate").ToString = 5 And row("BlockOfAsset").ToString = "Building" Then   'Building 5
                    ColNo = 2
                ElseIf row("DepRate").ToString = 10 And row("BlockOfAsset").ToString = "Building" Then   'Building 10
                    ColNo = 3
                ElseIf row("DepRate").ToString = 40 And row("BlockOfAsset").ToString = "Building" Then   'Building 40
                    ColNo = 4
                ElseIf row("DepRate").ToString = 10 And row("BlockOfAsset").ToString = "Furniture & Fittings" Then   'Furniture & Fittings
                    ColNo = 5
                ElseIf row("DepRate").ToString = 25 And row("BlockOfAsset").ToString = "Intangible Assets" Then   'Intangible Assets
                    ColNo = 6
                ElseIf row("DepRate").ToString = 20 And row("BlockOfAsset").ToString = "Ships" Then   ' Ships
                    ColNo = 7
                Else
                    ColNo = -1
                End If

                ' The Land column gets only opening-balance figures, in rows 0 and 15; all its
                ' other rows stay zero.
                If ColNo = 1 Then
                    sprDOA_Sheet1.Cells(0, ColNo).Value = Val(sprDOA_Sheet1.Cells(0, ColNo).Value) + Val(row("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(15, ColNo).Value = Val(sprDOA_Sheet1.Cells(0, ColNo).Value) + Val(row("OpeningBal").ToString)
                ElseIf ColNo <> -1 Then
                    sprDOA_Sheet1.Cells(0, ColNo).Value = Val(sprDOA_Sheet1.Cells(0, ColNo).Value) + Val(row("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, ColNo).Value = Val(sprDOA_Sheet1.Cells(1, ColNo).Value) + Val(row("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, ColNo).Value = Val(sprDOA_Sheet1.Cells(2, ColNo).Value) + Val(row("SaleBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(4, ColNo).Value = Val(sprDOA_Sheet1.Cells(4, ColNo).Value) + Val(row("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, ColNo).Value = Val(sprDOA_Sheet1.Cells(5, ColNo).Value) + Val(row("SaleAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(7, ColNo).Value = Val(sprDOA_Sheet1.Cells(7, ColNo).Value) + Val(row("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, ColNo).Value = Val(sprDOA_Sheet1.Cells(8, ColNo).Value) + Val(row("DeprOn31Mar").ToString)
                    sprDOA_Sheet1.Cells(10, ColNo).Value = Val(sprDOA_Sheet1.Cells(10, ColNo).Value) + Val(row("DepDisallow").ToString)
                    sprDOA_Sheet1.Cells(13, ColNo).Value = Val(sprDOA_Sheet1.Cells(13, ColNo).Value) + Val(row("Expenditure").ToString)
                    sprDOA_Sheet1.Cells(14, ColNo).Value = Val(sprDOA_Sheet1.Cells(14, ColNo).Value) + Val(row("CapitalGainOrLoss").ToString)
                End If
            Next
        End If

        ' Grouping by SectionName gives one summed row per distinct name, so each section code
        ' below is normally met once.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & _
        intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "' group by SectionName "
        dtblAccountingCode = New DataTable
        dtblAccountingCode.Clear()
        dtblAccountingCode = Connect.GetTable(strsql)
        Dim SectionName As String = ""
        ' An Int16 counter holds up to 32767 rows, far more than the nine sections placed below.
        For rowCount As Int16 = 0 To dtblAccountingCode.Rows.Count - 1
            If dtblAccountingCode.Rows(rowCount)("SectionName").ToString <> "" Then
                ' Only the text before the first hyphen is kept; for example, "35(1)(i) -
                ' Scientific research" becomes "35(1)(i) ", and Trim below removes the trailing
                ' space.
                SectionName = dtblAccountingCode.Rows(rowCount)("SectionName").ToString.Split("-")(0)
            End If
            ' Codes must match exactly, case included; unmatched codes are ignored. Column 1 gets
            ' the debited amount and column 2 the allowable amount, by plain assignment rather
            ' than addition.
            Select Case Trim(SectionName)
                Case "35(1)(i)"
                    sprDeduction35_Sheet1.Cells(0, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(0, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                Case "35(1)(ii)"
                    sprDeduction35_Sheet1.Cells(1, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(1, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                Case "35(1)(iia)"
                    sprDeduction35_Sheet1.Cells(2, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(2, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                Case "35(1)(iii)"
                    sprDeduction35_Sheet1.Cells(3, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(3, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                Case "35(1)(iv)"
                    sprDeduction35_Sheet1.Cells(4, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(4, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                ' Rows 0 to 8 of the deduction grid follow the order of these cases, one row per
                ' section code.
                Case "35(2AA)"
                    sprDeduction35_Sheet1.Cells(5, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(5, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)
                Case "35(2AB)"
                    sprDeduction35_Sheet1.Cells(6, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(6, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                Case "35CCC"
                    sprDeduction35_Sheet1.Cells(7, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(7, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

                Case "35CCD"
                    sprDeduction35_Sheet1.Cells(8, 1).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtDebited").ToString)
                    sprDeduction35_Sheet1.Cells(8, 2).Value = Val(dtblAccountingCode.Rows(rowCount)("AmtAllowable").ToString)

            End Select

        Next

        ' Releases the second query's table; the first table object is no longer referenced after
        ' being replaced above.
        dtblAccountingCode.Dispose()

        ' Called directly with Nothing for both sender and event arguments, after every grid has
        ' been filled, so whatever the handlers compute sees the complete loaded values.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)

    End Sub
End Class
