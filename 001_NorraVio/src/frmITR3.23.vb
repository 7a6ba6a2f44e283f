' Loads a filer's depreciation-sheet and section 35 deduction records into the form's grids, and
' turns the short- and long-term capital gain grids into inputs for set-off. FillDepreciation
' reads the depreciation records for intAssesseeNo and strFY, and the section 35 totals for
' intAssesseeNo and strAY, into sprDPM, sprDOA and sprDeduction35. It then calls the sprDPM and
' sprDOA change handlers so anything they derive is computed from the new values. CalculateTotalCG
' reads fixed cells of sprSTCG and sprLTCG and splits each bucket into a loss cell or a gain cell
' in sprCGSetOffLOsses. Only after that does it call CGSetOff, which therefore sees filled cells.
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the plant and machinery grid, the other-assets grid and the section 35 grid from the
    ''' database. Each asset record is added into a cell chosen by its rate, and by block for other
    ''' assets, so several records with the same rate sum together.
    ''' </summary>
    Private Sub FillDepreciation()
        Dim dttblDPM As DataTable
        Dim drwDPM() As DataRow
        Dim intDeprType As Integer

        ' The financial year is put into a quoted literal, so backslashes and single quotes are
        ' doubled first. A year value containing an apostrophe therefore stays inside the literal.
        strsql = "select * from FinDepreciationSheet where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY.Replace("\", "\\").Replace("'", "''") & "'"
        dttblDPM = GetTable(strsql)
        ' The ampersand here sits inside a quoted literal of the DataTable filter expression, so
        ' it is matched as a plain character.
        drwDPM = dttblDPM.Select("BlockOfAsset='Plant & Machinery'", "")

        ' The test is on the whole year's table, not on the plant rows. If the year has any record
        ' at all, the grid is zeroed even when no plant rows exist; if it has none, the grid keeps
        ' whatever it showed before.
        If dttblDPM.Rows.Count > 0 Then

            Dim intCnt1 As Integer
            Dim intCnt2 As Integer
            For intCnt1 = 0 To sprDPM_Sheet1.RowCount - 1
                ' Column 0 is skipped so the row captions stay; every other cell is reset so the
                ' additions below start from zero.
                For intCnt2 = 1 To sprDPM_Sheet1.ColumnCount - 1
                    sprDPM_Sheet1.Cells(intCnt1, intCnt2).Value = 0
                Next intCnt2
            Next intCnt1
            For Each drw As DataRow In drwDPM
                ' With late binding the text is compared numerically, so a stored "15.00" also
                ' matches. The result is the grid column: rate 15 goes to column 1, 30 to column
                ' 2, 40 to column 3, and any other rate is ignored.
                If drw("DepRate").ToString = 15 Then
                    intDeprType = 1
                ElseIf drw("DepRate").ToString = 30 Then
                    intDeprType = 2
                ElseIf drw("DepRate").ToString = 40 Then
                    intDeprType = 3
                Else
                    intDeprType = -1
                End If
                If intDeprType <> -1 Then
                    ' Only rate-40 records flagged "Yes" go to opening-balance row 1; every other
                    ' matched record goes to row 0.
                    If drw("MoreThan50").ToString = "Yes" And intDeprType = 3 Then
                        ' Val of a DBNull field's text is Val("") = 0, so empty columns add
                        ' nothing. Val also stops at the first non-numeric character, so "1,200"
                        ' adds only 1.
                        sprDPM_Sheet1.Cells(1, intDeprType).Value = Val(sprDPM_Sheet1.Cells(1, intDeprType).Value) + Val(drw("OpeningBal").ToString)
                    Else
                        sprDPM_Sheet1.Cells(0, intDeprType).Value = Val(sprDPM_Sheet1.Cells(0, intDeprType).Value) + Val(drw("OpeningBal").ToString)
                    End If
                    sprDPM_Sheet1.Cells(2, intDeprType).Value = Val(sprDPM_Sheet1.Cells(2, intDeprType).Value) + Val(drw("AddBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(3, intDeprType).Value = Val(sprDPM_Sheet1.Cells(3, intDeprType).Value) + Val(drw("SaleBef30Sep").ToString)
                    sprDPM_Sheet1.Cells(5, intDeprType).Value = Val(sprDPM_Sheet1.Cells(5, intDeprType).Value) + Val(drw("AddAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(6, intDeprType).Value = Val(sprDPM_Sheet1.Cells(6, intDeprType).Value) + Val(drw("SaleAft30Sep").ToString)
                    sprDPM_Sheet1.Cells(8, intDeprType).Value = Val(sprDPM_Sheet1.Cells(8, intDeprType).Value) + Val(drw("DeprOn30Sep").ToString)
                    sprDPM_Sheet1.Cells(9, intDeprType).Value = Val(sprDPM_Sheet1.Cells(9, intDeprType).Value) + Val(drw("DeprOn31Mar").ToString)
                    sprDPM_Sheet1.Cells(10, intDeprType).Value = Val(sprDPM_Sheet1.Cells(10, intDeprType).Value) + Val(drw("DeprOnBefore30Sep").ToString)
                    sprDPM_Sheet1.Cells(11, intDeprType).Value = Val(sprDPM_Sheet1.Cells(11, intDeprType).Value) + Val(drw("DeprOnAfter30Sep").ToString)
                    sprDPM_Sheet1.Cells(12, intDeprType).Value = Val(sprDPM_Sheet1.Cells(12, intDeprType).Value) + Val(drw("AdditionalDep180Days").ToString)
                    sprDPM_Sheet1.Cells(14, intDeprType).Value = Val(sprDPM_Sheet1.Cells(14, intDeprType).Value) + Val(drw("DepDisallow").ToString)
                    sprDPM_Sheet1.Cells(17, intDeprType).Value = Val(sprDPM_Sheet1.Cells(17, intDeprType).Value) + Val(drw("Expenditure").ToString)
                    sprDPM_Sheet1.Cells(18, intDeprType).Value = Val(sprDPM_Sheet1.Cells(18, intDeprType).Value) + Val(drw("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        ' Here the second grid receives every record whose block is not plant and machinery. The
        ' same table is reused, so no second query is made.
        drwDPM = dttblDPM.Select("BlockOfAsset NOT IN('Plant & Machinery')", "")
        If dttblDPM.Rows.Count > 0 Then

            Dim intCnt1 As Integer
            Dim intCnt2 As Integer
            For intCnt1 = 0 To sprDOA_Sheet1.RowCount - 1
                For intCnt2 = 1 To sprDOA_Sheet1.ColumnCount - 1
                    sprDOA_Sheet1.Cells(intCnt1, intCnt2).Value = 0
                Next intCnt2
            Next intCnt1

            For Each drw As DataRow In drwDPM
                ' The column depends on both the rate and the block name. For example, Building at
                ' 10 goes to column 3, while Furniture & Fittings at 10 goes to column 5. Any
                ' unlisted pair, such as Building at 15, is dropped.
                If drw("DepRate").ToString = 0 And drw("BlockOfAsset").ToString = "Land" Then
                    intDeprType = 1
                ElseIf drw("DepRate").ToString = 5 And drw("BlockOfAsset").ToString = "Building" Then
                    intDeprType = 2
                ElseIf drw("DepRate").ToString = 10 And drw("BlockOfAsset").ToString = "Building" Then
                    intDeprType = 3
                ElseIf drw("DepRate").ToString = 40 And drw("BlockOfAsset").ToString = "Building" Then
                    intDeprType = 4
                ElseIf drw("DepRate").ToString = 10 And drw("BlockOfAsset").ToString = "Furniture & Fittings" Then
                    intDeprType = 5
                ElseIf drw("DepRate").ToString = 25 And drw("BlockOfAsset").ToString = "Intangible Assets" Then
                    intDeprType = 6
                ElseIf drw("DepRate").ToString = 20 And drw("BlockOfAsset").ToString = "Ships" Then
                    intDeprType = 7
                Else
                    intDeprType = -1
                End If
                ' Land records fill only the opening and row 15 cells; the other blocks fill the
                ' full set of rows.
                If intDeprType = 1 Then
                    sprDOA_Sheet1.Cells(0, intDeprType).Value = Val(sprDOA_Sheet1.Cells(0, intDeprType).Value) + Val(drw("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(15, intDeprType).Value = Val(sprDOA_Sheet1.Cells(0, intDeprType).Value) + Val(drw("OpeningBal").ToString)
                ElseIf intDeprType <> -1 Then
                    sprDOA_Sheet1.Cells(0, intDeprType).Value = Val(sprDOA_Sheet1.Cells(0, intDeprType).Value) + Val(drw("OpeningBal").ToString)
                    sprDOA_Sheet1.Cells(1, intDeprType).Value = Val(sprDOA_Sheet1.Cells(1, intDeprType).Value) + Val(drw("AddBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(2, intDeprType).Value = Val(sprDOA_Sheet1.Cells(2, intDeprType).Value) + Val(drw("SaleBef30Sep").ToString)
                    sprDOA_Sheet1.Cells(4, intDeprType).Value = Val(sprDOA_Sheet1.Cells(4, intDeprType).Value) + Val(drw("AddAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(5, intDeprType).Value = Val(sprDOA_Sheet1.Cells(5, intDeprType).Value) + Val(drw("SaleAft30Sep").ToString)
                    sprDOA_Sheet1.Cells(7, intDeprType).Value = Val(sprDOA_Sheet1.Cells(7, intDeprType).Value) + Val(drw("DeprOn30Sep").ToString)
                    sprDOA_Sheet1.Cells(8, intDeprType).Value = Val(sprDOA_Sheet1.Cells(8, intDeprType).Value) + Val(drw("DeprOn31Mar").ToString)
                    sprDOA_Sheet1.Cells(10, intDeprType).Value = Val(sprDOA_Sheet1.Cells(10, intDeprType).Value) + Val(drw("DepDisallow").ToString)
                    sprDOA_Sheet1.Cells(13, intDeprType).Value = Val(sprDOA_Sheet1.Cells(13, intDeprType).Value) + Val(drw("Expenditure").ToString)
                    sprDOA_Sheet1.Cells(14, intDeprType).Value = Val(sprDOA_Sheet1.Cells(14, intDeprType).Value) + Val(drw("CapitalGainOrLoss").ToString)
                End If
            Next
        End If
        'Deduction 35
        Dim strSectionName As String = ""
        Dim dttblDS35 As DataTable
        ' Grouping by section gives one summed row per stored SectionName, with the debited and
        ' allowable amounts already totalled.
        strsql = "SELECT SectionName,sum(AmtDebited) as AmtDebited,sum(AmtAllowable) as AmtAllowable FROM DeductionSec35 WHERE AssesseeNo = " & intAssesseeNo.ToString & " AND AY = '" & strAY.Replace("\", "\\").Replace("'", "''") & "' group by SectionName "
        dttblDS35 = New DataTable
        dttblDS35.Clear()
        dttblDS35 = GetTable(strsql)
        ' This grid is not cleared first. When a year has no rows, or a section is absent, those
        ' cells keep their earlier values.
        If dttblDS35.Rows.Count > 0 Then
            Dim drwIdx As Int16
            For drwIdx = 0 To dttblDS35.Rows.Count - 1
                ' An empty SectionName leaves strSectionName unchanged, so that row is matched
                ' against the previous row's section.
                If dttblDS35.Rows(drwIdx)("SectionName").ToString <> "" Then
                    ' Only the text before the first hyphen is kept. For example, "35(1)(i)-xyz"
                    ' becomes "35(1)(i)", and Trim below removes the surrounding spaces.
                    strSectionName = dttblDS35.Rows(drwIdx)("SectionName").ToString.Split("-"c)(0)
                End If
                ' Each known section maps to a fixed grid row: column 1 gets the debited amount
                ' and column 2 the allowable amount. These cells are overwritten, not added to,
                ' and unknown sections are skipped.
                Select Case Trim(strSectionName)
                    Case "35(1)(i)"
                        sprDeduction35_Sheet1.Cells(0, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(0, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35(1)(ii)"
                        sprDeduction35_Sheet1.Cells(1, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(1, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35(1)(iia)"
                        sprDeduction35_Sheet1.Cells(2, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(2, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35(1)(iii)"
                        sprDeduction35_Sheet1.Cells(3, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(3, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35(1)(iv)"
                        sprDeduction35_Sheet1.Cells(4, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(4, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35(2AA)"
                        sprDeduction35_Sheet1.Cells(5, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(5, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35(2AB)"
                        sprDeduction35_Sheet1.Cells(6, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(6, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35CCC"
                        sprDeduction35_Sheet1.Cells(7, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(7, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                    Case "35CCD"
                        sprDeduction35_Sheet1.Cells(8, 1).Value = Val(dttblDS35.Rows(drwIdx)("AmtDebited").ToString)
                        sprDeduction35_Sheet1.Cells(8, 2).Value = Val(dttblDS35.Rows(drwIdx)("AmtAllowable").ToString)
                End Select
            Next
        End If

        dttblDS35.Dispose()

        ' The change handlers are called directly with Nothing for sender and event arguments.
        ' This reruns their logic on the freshly filled grids, so they must not depend on those
        ' arguments.
        sprDPM_Change(Nothing, Nothing)
        sprDOA_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Groups the capital gain grids' column 4 results into five buckets. Each bucket is written
    ''' either as a positive loss in row 0 or as a gain in column 2, never both, and then set-off
    ''' runs.
    ''' </summary>
    Private Sub CalculateTotalCG()
        Dim dblLTCG As Double
        Dim dblLTCG112A As Double = 0

        Dim dblCYSTCGA As Double
        Dim dblCYSTCGB As Double
        Dim dblCYSTCGC As Double
        dblCYSTCGA = 0
        dblCYSTCGB = 0
        dblCYSTCGC = 0
        'Short Term Capital Gain
        txtTotalCGSTCG.Text = Val(sprSTCG_Sheet1.Cells(67, 4).Value)
        ' Bucket A is the sum of two short-term cells. Bucket C gathers seven others, and bucket B
        ' is fixed at zero.
        dblCYSTCGA = Val(sprSTCG_Sheet1.Cells(26, 4).Value) + Val(sprSTCG_Sheet1.Cells(28, 4).Value)
        dblCYSTCGB = 0.0
        dblCYSTCGC = Val(Val(sprSTCG_Sheet1.Cells(12, 4).Value) + Val(sprSTCG_Sheet1.Cells(16, 4).Value) + Val(sprSTCG_Sheet1.Cells(29, 4).Value) + Val(sprSTCG_Sheet1.Cells(61, 4).Value) + Val(sprSTCG_Sheet1.Cells(65, 4).Value) + Val(sprSTCG_Sheet1.Cells(66, 4).Value) + Val(sprSTCG_Sheet1.Cells(44, 4).Value))

        ' A negative bucket is written with its sign flipped into the loss row. For example, A =
        ' -500 puts "500" in (0, 3) and blanks the gain cell (1, 2); A = 800 blanks (0, 3) and
        ' puts "800" in (1, 2).
        If dblCYSTCGA < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = -dblCYSTCGA
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = dblCYSTCGA
        End If
        'CYSTCGB
        If dblCYSTCGB < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = -dblCYSTCGB
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = dblCYSTCGB
        End If
        'CYSTCGC
        If dblCYSTCGC < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = -dblCYSTCGC
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = dblCYSTCGC
        End If
        'Long Term Capital Gain
        txtTotalLTCG.Text = Val(sprLTCG_Sheet1.Cells(87, 4).Value)
        ' Seven long-term cells form this bucket, which goes to loss column 7 or gain row 5.
        dblLTCG112A = Val(Val(sprLTCG_Sheet1.Cells(12, 4).Value) + Val(sprLTCG_Sheet1.Cells(18, 4).Value) + Val(sprLTCG_Sheet1.Cells(28, 4).Value) + Val(sprLTCG_Sheet1.Cells(58, 4).Value) + Val(sprLTCG_Sheet1.Cells(81, 4).Value) + Val(sprLTCG_Sheet1.Cells(85, 4).Value) + Val(sprLTCG_Sheet1.Cells(86, 4).Value))
        ' Two long-term cells form the concessional bucket, which goes to loss column 6 or gain
        ' row 4.
        dblLTCG = Val(sprLTCG_Sheet1.Cells(38, 4).Value) + Val(sprLTCG_Sheet1.Cells(43, 4).Value)
        'LTCG Rates concessional
        If dblLTCG < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = -dblLTCG
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = dblLTCG
        End If
        'LTCG NEW
        If dblLTCG112A < 0 Then
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = -dblLTCG112A
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = ""
        Else
            sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = ""
            sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = dblLTCG112A
        End If

        'set-off method for CapitalGain
        CGSetOff()
    End Sub

End Class
