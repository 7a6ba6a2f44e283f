' Handlers for a balance-sheet and profit-and-loss form that open detail popups when a button cell
' is clicked in one of the summary grids. Each click records the grid that was clicked
' (sprActiveSheet) and the active row and next column (intDetailRowNo, intDetailColNo). It then
' fills the shared sprBSDetails grid from FinAmountDetails, or the gross-block grid from
' FinOpeningWDV, with rows filtered by assessee, year, header and business, and after loading it
' calls sprBSDetails_Change directly. The depreciation-chart handlers build per-row asset combos
' from dtAssetName, load rates and run DepreciationCalculation, while two change handlers copy
' computed grid cells into text boxes.
Imports System.Math
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.CalcEngine
Imports FarPoint.Excel
Imports FarPoint.Win
Imports System.Drawing.Printing
Imports System.Resources
Imports FarPoint.Win.Spread.CellType.TextCellType

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles button clicks on the comp balance sheet. The row at index 96 goes to the gross-block
    ''' popup; every other row goes to the shared details popup with account type BS.
    ''' </summary>
    Private Sub sprBSComp_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSComp.ButtonClicked
        Dim strTemp1 As String = Nothing
        Dim dtTemp22 As New DataTable

        ' The fixed header text put in lblTemp is the Header value used to filter FinOpeningWDV on
        ' the next query.
        If e.Row = 96 Then
            lblTemp.Text = "Opening WDV + Purchases-Sales-BS-Ind"
            grbGrossBlock.Show()
            grbGrossBlock.BringToFront()
            grbGrossBlock.Location = New Point(140, 151)
            grbGrossBlock.Size = New Point(640, 287)
            ' A last argument of True clears only cell data across the whole sheet and keeps
            ' formatting.
            sprGrossBlock_Sheet1.ClearRange(0, 0, sprGrossBlock_Sheet1.RowCount, sprGrossBlock_Sheet1.ColumnCount, True)
            intDetailRowNo = sprBSComp_Sheet1.ActiveRowIndex
            ' Stores the column to the right of the button, so a click in column 3 records 4.
            intDetailColNo = e.Column + 1
            strTemp1 = sprBSComp_Sheet1.Cells(e.Row, e.Column).Tag
            sprActiveSheet = sprBSComp_Sheet1
            StrSql = "Select * from FinOpeningWDV where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblTemp.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "'"
            dtTemp22 = Connect.GetTable(StrSql)
            If dtTemp22.Rows.Count > 0 Then
                For i As Integer = 0 To dtTemp22.Rows.Count - 1
                    ' A row is added once i reaches the last existing row. For example, with 5
                    ' rows, i = 4 grows the grid to 6, so a blank row stays below loaded data that
                    ' reaches the end.
                    If i >= sprGrossBlock_Sheet1.Rows.Count - 1 Then
                        sprGrossBlock_Sheet1.Rows.Count += 1
                    End If
                    sprGrossBlock_Sheet1.Cells(i, 0).Text = dtTemp22.Rows(i).Item("Block").ToString
                    ' Values are written as strings from ToString, so a DBNull field becomes an
                    ' empty cell.
                    sprGrossBlock_Sheet1.Cells(i, 1).Value = dtTemp22.Rows(i).Item("OpeningWDV").ToString
                    sprGrossBlock_Sheet1.Cells(i, 2).Value = dtTemp22.Rows(i).Item("LessDepreciation").ToString
                    sprGrossBlock_Sheet1.Cells(i, 3).Value = dtTemp22.Rows(i).Item("ClosingWDV").ToString
                Next
            End If
            sprGrossBlock.Focus()
            sprGrossBlock_Sheet1.SetActiveCell(0, 0)
            ' Leaves before the details-popup code below, which must not run for this row.
            Exit Sub
        End If

        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprBSComp_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1
        strTemp1 = sprBSComp_Sheet1.Cells(e.Row, e.Column).Tag
        strDetailsAcType = "BS"
        sprActiveSheet = sprBSComp_Sheet1
        ' This call must come before the query, because it sets lblHD to the clicked cell's Tag
        ' and lblHD.Text is the Header filter on the next query.
        ShowPLAccountBox("Balance Sheet Account", strTemp1)

        Dim dtTemp As New DataTable
        ' Scrolls the details grid back to its first row so that freshly loaded data is visible.
        sprBSDetails.SetViewportTopRow(0, 0)
        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "' and AccountType='BS'"
        dtTemp = Connect.GetTable(StrSql)
        If dtTemp.Rows.Count > 0 Then
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                    sprBSDetails_Sheet1.Rows.Count += 1
                End If
                sprBSDetails_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i).Item("Discription").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Value = dtTemp.Rows(i).Item("Amount").ToString
            Next
            ' Invoked directly with row 0, column 0 so the change logic runs once over the loaded
            ' rows. This only happens when at least one row was found.
            sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        End If
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

    ''' <summary>
    ''' Resets and shows the details popup under a header. Unlike ShowPLAccountBox, it leaves the
    ''' popup title and the column-0 cell type unchanged.
    ''' </summary>
    Private Sub ShowCompCYBalSheet13(ByVal strTemp1 As String)
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)
        txtBSTotal.Text = ""
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New Point(231, 130)
        lblHD.Text = strTemp1
    End Sub

    ''' <summary>
    ''' Same steps as ShowCompCYBalSheet13: clears with formatting, empties the total, shows the
    ''' popup at a fixed point and sets lblHD.
    ''' </summary>
    Private Sub ShowBalSheetAccountBox(ByVal strTemp1 As String)
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)
        txtBSTotal.Text = ""
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New Point(231, 130)
        lblHD.Text = strTemp1
    End Sub

    Private Sub sprPLFirm_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprPLFirm.ButtonClicked
        Dim strTemp1 As String = Nothing
        ' Clears only the populated extent, as measured by NonEmptyRowCount and
        ' NonEmptyColumnCount, keeping formatting.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
        intDetailRowNo = sprPLFirm_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1
        strTemp1 = sprPLFirm_Sheet1.Cells(e.Row, e.Column).Tag
        ' Sets the column label for the exact tag only; the header-label chain below then sets
        ' what the column header shows.
        If strTemp1 = "Bad debts 1-PL" Then
            sprBSDetails_Sheet1.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.Columns(0).Label = "Description"
        End If
        strDetailsAcType = "PL"
        sprActiveSheet = sprPLFirm_Sheet1
        ShowPLAccountBox("Profit and Loss Account", strTemp1)
        sprBSDetails.SetViewportTopRow(0, 0)
        ' The "OTHER" test ignores case and is checked first, while "Bad debts" is case-sensitive.
        ' So "Other income-PL" shows "Nature Of Income", and "bad debts" in lower case falls
        ' through to "Description".
        If UCase(strTemp1).Contains("OTHER") Then
            sprBSDetails_Sheet1.ColumnHeader.Columns(0).Label = "Nature Of Income"
        ElseIf strTemp1.Contains("Bad debts") Then
            sprBSDetails_Sheet1.ColumnHeader.Columns(0).Label = "PAN"
        Else
            sprBSDetails_Sheet1.ColumnHeader.Columns(0).Label = "Description"
        End If


        ' Differs from the BS queries by taking the business from cboBusinessPL and filtering on
        ' AccountType 'PL'.
        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessPL.Text) & "' and AccountType='PL'"
        Dim dtTemp As DataTable
        dtTemp = Connect.GetTable(StrSql)
        If dtTemp.Rows.Count > 0 Then
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                    sprBSDetails_Sheet1.Rows.Count += 1
                End If
                sprBSDetails_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i).Item("Discription").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Value = dtTemp.Rows(i).Item("Amount").ToString
            Next
            sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        End If

        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

    ''' <summary>
    ''' Shared popup setup for both BS and PL clicks. It clears data and formatting (last argument
    ''' False), empties the total, sets the title from strTemp and lblHD from strTemp1, then chooses
    ''' the column-0 cell type.
    ''' </summary>
    Private Sub ShowPLAccountBox(ByVal strTemp As String, ByVal strTemp1 As String)
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, False)
        txtBSTotal.Text = ""
        grbBSDetail.Text = strTemp
        grbBSDetail.Show()
        grbBSDetail.BringToFront()
        grbBSDetail.Location = New Point(231, 130)
        lblHD.Text = strTemp1
        Select Case strTemp1
            ' For this header only, column 0 becomes an editable combo of every distinct BS
            ' description for the assessee, with no year or business filter.
            Case "Other Reserve-BS"
                Dim ct As ComboBoxCellType
                ct = New ComboBoxCellType()
                ct.ListOffset = 0
                ct.ListWidth = 0
                ct.MaxDrop = 20
                ct.Editable = True
                StrSql = "Select distinct Discription from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AccountType='BS' order by Discription"

                Dim Tel As DataTable = Connect.GetTable(StrSql)
                ' With zero rows, the bound is -1, which gives an empty array and a loop that does
                ' not run, so the combo has no items. The Short counter limits the loop to the
                ' range of CShort.
                Dim IdType(CInt(Tel.Rows.Count) - 1) As String
                For nCount As Short = 0 To CShort(Tel.Rows.Count - 1)
                    IdType(nCount) = Tel.Rows(nCount)("Discription").ToString
                Next nCount
                ct.Items = IdType
                sprBSDetails_Sheet1.Columns(0).CellType = ct
            ' Every other header resets column 0 to plain text, so a combo set by an earlier
            ' "Other Reserve-BS" click does not carry over.
            Case Else
                Dim celltypePL As New TextCellType
                sprBSDetails_Sheet1.Columns(0).CellType = celltypePL
        End Select

    End Sub

    ''' <summary>
    ''' Same flow as sprBSComp_ButtonClicked, but the gross-block popup is triggered by row index 36
    ''' of the firm balance sheet.
    ''' </summary>
    Private Sub sprBSFirm_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSFirm.ButtonClicked
        Dim strTemp1 As String = Nothing

        If e.Row = 36 Then
            lblTemp.Text = "Opening WDV + Purchases-Sales-BS-Ind"
            grbGrossBlock.Show()
            grbGrossBlock.BringToFront()
            grbGrossBlock.Location = New Point(140, 151)
            grbGrossBlock.Size = New Point(640, 287)
            sprGrossBlock_Sheet1.ClearRange(0, 0, sprGrossBlock_Sheet1.RowCount, sprGrossBlock_Sheet1.ColumnCount, True)
            intDetailRowNo = sprBSFirm_Sheet1.ActiveRowIndex
            intDetailColNo = e.Column + 1
            strTemp1 = sprBSFirm_Sheet1.Cells(e.Row, e.Column).Tag
            sprActiveSheet = sprBSFirm_Sheet1
            StrSql = "Select * from FinOpeningWDV where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblTemp.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "'"
            Dim dtTemp22 As DataTable
            dtTemp22 = Connect.GetTable(StrSql)
            If dtTemp22.Rows.Count > 0 Then
                For i As Integer = 0 To dtTemp22.Rows.Count - 1
                    If i >= sprGrossBlock_Sheet1.Rows.Count - 1 Then
                        sprGrossBlock_Sheet1.Rows.Count += 1
                    End If
                    sprGrossBlock_Sheet1.Cells(i, 0).Text = dtTemp22.Rows(i).Item("Block").ToString
                    sprGrossBlock_Sheet1.Cells(i, 1).Value = dtTemp22.Rows(i).Item("OpeningWDV").ToString
                    sprGrossBlock_Sheet1.Cells(i, 2).Value = dtTemp22.Rows(i).Item("LessDepreciation").ToString
                    sprGrossBlock_Sheet1.Cells(i, 3).Value = dtTemp22.Rows(i).Item("ClosingWDV").ToString
                Next
            End If
            sprGrossBlock.Focus()
            sprGrossBlock_Sheet1.SetActiveCell(0, 0)
            Exit Sub
        End If

        ' Clears data but keeps formatting before ShowPLAccountBox clears the sheet again, this
        ' time with formatting.
        sprBSDetails_Sheet1.ClearRange(0, 0, sprBSDetails_Sheet1.RowCount, sprBSDetails_Sheet1.ColumnCount, True)
        intDetailRowNo = sprBSFirm_Sheet1.ActiveRowIndex
        intDetailColNo = e.Column + 1
        strTemp1 = sprBSFirm_Sheet1.Cells(e.Row, e.Column).Tag
        strDetailsAcType = "BS"
        sprActiveSheet = sprBSFirm_Sheet1
        ShowPLAccountBox("Balance Sheet Account", strTemp1)
        sprBSDetails.SetViewportTopRow(0, 0)
        StrSql = "Select * from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & SqlText(strFY) & "' and Header='" & SqlText(lblHD.Text) & "' and BusinessName='" & SqlText(cboBusinessBS.Text) & "' and AccountType='BS'"
        Dim dtTemp As DataTable = Connect.GetTable(StrSql)
        If dtTemp.Rows.Count > 0 Then
            For i As Integer = 0 To dtTemp.Rows.Count - 1
                If i >= sprBSDetails_Sheet1.Rows.Count - 1 Then
                    sprBSDetails_Sheet1.Rows.Count += 1
                End If
                sprBSDetails_Sheet1.Cells(i, 0).Text = dtTemp.Rows(i).Item("Discription").ToString
                sprBSDetails_Sheet1.Cells(i, 1).Value = dtTemp.Rows(i).Item("Amount").ToString
            Next
            sprBSDetails_Change(sender, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprBSDetails), 0, 0))
        End If
        sprBSDetails.Focus()
        sprBSDetails_Sheet1.SetActiveCell(0, 0)
    End Sub

    ''' <summary>
    ''' Clears data and formatting starting at the active cell, spanning NonEmptyRowCount rows and
    ''' NonEmptyColumnCount columns. For example, an active cell of (2,1) with 10 non-empty rows
    ''' clears rows 2 to 11 from column 1 onwards.
    ''' </summary>
    Private Sub btnDeleteDepr_Click(sender As System.Object, e As System.EventArgs)
        If MsgBox("Are you sure want to Clear All Data from from above sheet.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            sprDepChart_Sheet1.ClearRange(sprDepChart_Sheet1.ActiveRowIndex, sprDepChart_Sheet1.ActiveColumnIndex, sprDepChart_Sheet1.NonEmptyRowCount, sprDepChart_Sheet1.NonEmptyColumnCount, False)
        End If
    End Sub

    Private Sub sprDepChart_ButtonClicked(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepChart.ButtonClicked
        ' A button in column 25 opens frmDepDetails and skips recalculation.
        Select Case e.Column
            Case 25
                frmDepDetails.Show()
                frmDepDetails.BringToFront()
                Exit Sub
        End Select
        ' Other buttons recalculate only rows whose column 0 has text.
        If sprDepChart_Sheet1.Cells(e.Row, 0).Text <> "" Then
            DepreciationCalculation(e.Row)
        End If
    End Sub

    ''' <summary>
    ''' Opens frmOptions with its depreciation panel in front and visible, and sets its blnAssetName
    ''' flag to True after showing it.
    ''' </summary>
    Private Sub btnAddUpdate_Click(sender As System.Object, e As System.EventArgs)
        frmOptions.Show()
        frmOptions.BringToFront()
        frmOptions.pnlDep.BringToFront()
        frmOptions.pnlDep.Visible = True
        frmOptions.blnAssetName = True
    End Sub

#Region "Balance Sheet Individual"

    Public Sub sprBalSheetInd_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprBalSheetInd.Change
        ' Val turns empty or non-numeric cells into 0. For example, 500000 and 120000 give
        ' "380000".
        txtProfitAfterTaxBS.Text = Val(sprBalSheetInd_Sheet1.Cells(27, 6).Value) - Val(sprBalSheetInd_Sheet1.Cells(85, 6).Value)
    End Sub

    Private Sub sprPLAccountInd_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLAccountInd.Change

        ' Mirrors a single computed cell into the text box on every change to the grid.
        txtProfitAfterTaxPL.Text = Val(sprPLAccountInd_Sheet1.Cells(138, 6).Value)

    End Sub

#End Region

    Private Sub sprDepChart_Advance(sender As System.Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDepChart.Advance
        ' Appends a row when the user advances forward past the end, so entry can continue on a
        ' new row.
        If e.AdvanceNext = True Then
            sprDepChart_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' After a combo choice, updates the row's dependent cells and recalculates the row. Any error
    ''' is logged under this label, reported, and the handler exits through L0.
    ''' </summary>
    Private Sub sprDepChart_ComboCloseUp(sender As System.Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepChart.ComboCloseUp
        On Error GoTo L1
        If e.Column = 0 Then
            ' Choosing "Land" in column 0 writes 0 into column 2, the cell that
            ' LoadDepreciationRate fills. Any other block rebuilds the column-1 combo for that
            ' block.
            If sprDepChart_Sheet1.Cells(e.Row, 0).Text = "Land" Then
                sprDepChart_Sheet1.Cells(e.Row, 2).Text = 0
            Else
                GetAssetName(e.Row)
            End If
        ElseIf e.Column = 1 Then
            LoadDepreciationRate(e.Row)
        End If
        ' A blank column 3 sets column 12 to True before recalculating. This check and the
        ' recalculation run whichever column closed the combo.
        If sprDepChart_Sheet1.Cells(e.Row, 3).Text = "" Then sprDepChart_Sheet1.Cells(e.Row, 12).Text = True
        DepreciationCalculation(e.Row)
L0:     Exit Sub
L1:
        LogError("frmFinancialDesktop - sprDepChart_ComboCloseUp")
        ReportErrors()
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds an editable combo for column 1 from the AssetNames of dtAssetName rows whose
    ''' AssetBlock matches column 0. With no matches, it still assigns a combo with no items, which
    ''' replaces any earlier list.
    ''' </summary>
    Private Sub GetAssetName(ByVal intRow As Short)
        Dim fpCombo1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim j As Integer
        Dim strBlock As String = sprDepChart_Sheet1.Cells(intRow, 0).Text
        fpCombo1.ListWidth = 0
        fpCombo1.ListOffset = 0
        fpCombo1.MaxDrop = 20
        fpCombo1.MaxLength = 1000
        fpCombo1.Editable = True
        If dtAssetName.Rows.Count > 0 Then
            Dim dr() As DataRow
            ' The block text goes through SqlText before being embedded in the DataTable filter
            ' expression.
            dr = dtAssetName.Select("AssetBlock = '" & SqlText(strBlock) & "'")
            If dr.Length > 0 Then
                Dim strItem(dr.Length - 1) As String
                For Each oRow As DataRow In dr
                    strItem(j) = oRow("AssetNames").ToString
                    j += 1
                Next
                fpCombo1.Items = strItem
            End If
        End If
        Me.sprDepChart_Sheet1.Cells(intRow, 1).CellType = fpCombo1
    End Sub

    ''' <summary>
    ''' Looks up the row's block and asset name in dtAssetName and copies the first match's rate
    ''' into column 2. It does nothing if column 1 is empty or nothing matches.
    ''' </summary>
    Private Sub LoadDepreciationRate(ByVal intRow As Integer)
        If sprDepChart_Sheet1.Cells(intRow, 1).Text = "" Then Exit Sub
        Dim dr() As DataRow
        dr = dtAssetName.Select("AssetBlock = '" & SqlText(sprDepChart_Sheet1.Cells(intRow, 0).Text) & "' and AssetNames='" & SqlText(sprDepChart_Sheet1.Cells(intRow, 1).Text) & "' ")
        If dr.Length > 0 Then
            ' The comparison is on strings, so the "2018-19" year selects DepRate2018 and
            ' "2016-17" selects DepreciationRate. This depends on strFY keeping the same "yyyy-yy"
            ' format.
            If strFY >= "2017-18" Then
                sprDepChart_Sheet1.Cells(intRow, 2).Text = dr(0).Item("DepRate2018").ToString
            Else
                sprDepChart_Sheet1.Cells(intRow, 2).Text = dr(0).Item("DepreciationRate").ToString
            End If
        End If
    End Sub


End Class
