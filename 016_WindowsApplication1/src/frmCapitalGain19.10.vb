' Manages the capital gains form's secondary grids and pop-up panels. It saves investment rows and
' folds their exempt total back into the main capital-gain grid, totals the deemed-gain and
' break-up grids, reformats an asset column when its type is picked from a combo, and prints. The
' main grid holds one column per asset with fixed row positions (row 0 the asset type, row 20 the
' exemption cell), so handlers address cells by hard-coded row indexes that must match the grid
' layout. Shared state lives in form-level variables such as intAssesseeNo, strAY, intAssetNo,
' activeSpread, blnFormLoad and blnImportExcel, and recalculation is handed to
' CapitalGainCalculation.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the investment panel's rows for the current asset, then applies the panel's total
    ''' exemption to that asset's column in the main grid.
    ''' </summary>
    Private Sub btnInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestment.Click
        Dim btnType As New ButtonCellType
        Dim dr As DataRow
        Dim dblCost As Double = 0
        ' Existing rows for this assessee, year and asset are deleted first, so saving replaces
        ' rather than appends; the select that follows then returns an empty table that supplies
        ' only the column schema.
        StrSql = "Delete from CGInvestment where AssesseeNo=" + CStr(intAssesseeNo) + " and AY='" + strAY + "' and AssetNo=" + CStr(intAssetNo) & ""
        RunSql(StrSql)
        StrSql = "Select * from CGInvestment where AssesseeNo=" + CStr(intAssesseeNo) + " and AY='" + strAY + "' and AssetNo=" + CStr(intAssetNo) & ""
        Dim dtTable As DataTable = GetTable(StrSql)
        Dim i As Integer
        ' Rows up to NonEmptyRowCount are scanned, and any row whose first column is blank is
        ' skipped and not saved.
        For i = 0 To sprInvestment_Sheet1.NonEmptyRowCount - 1
            If sprInvestment_Sheet1.Cells(i, 0).Text <> "" Then
                dr = dtTable.NewRow
                dr("AssesseeNo") = CStr(intAssesseeNo)
                dr("AY") = strAY
                dr("AssetNo") = CStr(intAssetNo)
                dr("GainInvestedIn") = sprInvestment_Sheet1.Cells(i, 0).Text
                dr("Section") = sprInvestment_Sheet1.Cells(i, 1).Text
                dr("InvestmentDate") = sprInvestment_Sheet1.Cells(i, 2).Text
                dr("InvestmentPeriod") = sprInvestment_Sheet1.Cells(i, 3).Text
                ' Val turns blank or non-numeric amounts into 0 instead of failing.
                dr("InvestmentAmount") = Val(sprInvestment_Sheet1.Cells(i, 4).Value)
                dr("ExemptAmount") = Val(sprInvestment_Sheet1.Cells(i, 5).Value)
                ' The sale date comes from row 8 of the asset's column in the main grid, not from
                ' the investment panel.
                dr("SaleDate") = sprCapitalGain_Sheet1.Cells(8, intAssetNo).Text
                dtTable.Rows.Add(dr)
            End If
        Next
        ' Persists the added rows, passing the same select text that produced the table.
        UpdateDataSet(StrSql, dtTable)
        grbInvestment.Visible = False
        ' Grid figures change only when the total exemption is positive and multiple exemption is
        ' unticked; with the box ticked and a positive total, the main grid is left as it was.
        If Val(txtTotalCGExempt.Text) > 0 Then
            If Not chkMultipalExemption.Checked Then
                ' A button cell in row 6 selects the variant where rows 20 and 21 share one amount
                ' that is split between them.
                If TypeOf (sprCapitalGain_Sheet1.Cells(6, intAssetNo).CellType) Is ButtonCellType Then
                    ' dblCost is the smaller of rows 20+21 and the total exemption: row 20 =
                    ' 100000, row 21 = 50000 and total 120000 give 120000, then row 21 keeps the
                    ' 30000 left over, so the pair still sums to 150000.
                    dblCost = IIf(Val(sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value) + Val(sprCapitalGain_Sheet1.Cells(21, intAssetNo).Value) > Val(txtTotalCGExempt.Text), Val(txtTotalCGExempt.Text), Val(sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value) + Val(sprCapitalGain_Sheet1.Cells(21, intAssetNo).Value))

                    sprCapitalGain_Sheet1.Cells(21, intAssetNo).Value = Val(sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value) + Val(sprCapitalGain_Sheet1.Cells(21, intAssetNo).Value) - dblCost
                    sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value = dblCost
                    btnType.Text = dblCost
                    ' The button cell is rebuilt so its caption shows the applied amount.
                    sprCapitalGain_Sheet1.Cells(20, intAssetNo).CellType = btnType
                Else
                    ' Here the cap is row 19 instead: row 19 = 80000 with a total of 120000 gives
                    ' 80000 in row 20.
                    dblCost = IIf(Val(sprCapitalGain_Sheet1.Cells(19, intAssetNo).Value) > Val(txtTotalCGExempt.Text), Val(txtTotalCGExempt.Text), Val(sprCapitalGain_Sheet1.Cells(19, intAssetNo).Value))
                    sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value = dblCost
                    btnType.Text = dblCost
                    sprCapitalGain_Sheet1.Cells(20, intAssetNo).CellType = btnType
                    ' Passes row 14 and this asset's column to CapitalGainCalculation so figures
                    ' depending on the new exemption are refreshed.
                    CapitalGainCalculation(14, intAssetNo)
                End If
            End If
        Else
            ' With no exemption, row 20's amount is moved back into row 21 and row 20 resets, so
            ' 120000 and 30000 become 0 and 150000.
            If TypeOf (sprCapitalGain_Sheet1.Cells(6, intAssetNo).CellType) Is ButtonCellType Then
                sprCapitalGain_Sheet1.Cells(21, intAssetNo).Value = Val(sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value) + Val(sprCapitalGain_Sheet1.Cells(21, intAssetNo).Value)
                sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value = dblCost
                btnType.Text = "Investment Details"
                sprCapitalGain_Sheet1.Cells(20, intAssetNo).CellType = btnType
                ' The value is written again after the cell type is swapped so row 20 ends at 0.
                sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value = 0
            Else
                btnType.Text = "Investment Details"
                sprCapitalGain_Sheet1.Cells(20, intAssetNo).CellType = btnType
                sprCapitalGain_Sheet1.Cells(20, intAssetNo).Value = 0
            End If
            ' Recalculation runs in both no-exemption variants.
            CapitalGainCalculation(14, intAssetNo)
        End If

    End Sub

    ''' <summary>
    ''' Hides the panel without saving its rows or touching the main grid.
    ''' </summary>
    Private Sub btnInvestmentCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.Click
        grbInvestment.Visible = False
    End Sub

    ''' <summary>
    ''' The hover and leave handlers of the three cancel buttons only forward to the shared
    ''' MouseHoverEvent and MouseLeaveEvent routines.
    ''' </summary>
    Private Sub btnInvestmentCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnInvestmentCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestmentCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnImprovementCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.Click
        grbImprovement.Visible = False
    End Sub

    Private Sub btnImprovementCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnImprovementCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImprovementCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    Private Sub btnDeemedCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeemedCancel.Click
        grbDeemedCapital.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the form's default instance, so repeated clicks bring back the same window and restore
    ''' it if minimised.
    ''' </summary>
    Private Sub TsbTDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbTDS.Click
        frmTDSDetails.Show()
        frmTDSDetails.BringToFront()
        frmTDSDetails.WindowState = FormWindowState.Normal

    End Sub

    ''' <summary>
    ''' Keeps each deemed-gain row's net column up to date while typing: column 7 = column 5 −
    ''' column 6, floored at 0, so 50000 and 70000 show 0 rather than −20000.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.EditChange
        If e.Column = 5 Or e.Column = 6 Then
            sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 5).Value) - Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value)
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Value) < 0 Then sprDeemedCapitalGain_Sheet1.Cells(e.Row, 7).Text = 0
        End If
        ' The message counts columns from one, so "9" and "7" are zero-based columns 8 and 6; it
        ' only warns, and the entered value stays.
        If e.Column = 2 Or e.Column = 5 Or e.Column = 6 Or e.Column = 7 Or e.Column = 8 Then
            If Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 8).Value) > Val(sprDeemedCapitalGain_Sheet1.Cells(e.Row, 6).Value) Then ShowErrorMessage("Column 9 should be less than or equal to Column 7.")
            DeemedTotal()
        End If
    End Sub

    ''' <summary>
    ''' Resets the three totals, then sums column 7 over the filled rows. Only rows typed exactly
    ''' "LTCG" or "STCG" feed those totals, but every row counts toward the overall total, so a row
    ''' of any other type raises only txtDeemedTotal.
    ''' </summary>
    Private Sub DeemedTotal()
        Dim i As Short
        txtDeemedLTCG.Text = 0
        txtDeemedTotal.Text = 0
        txtDeemedSTCG.Text = 0
        For i = 0 To sprDeemedCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "LTCG" Then txtDeemedLTCG.Text = Val(txtDeemedLTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
            If sprDeemedCapitalGain_Sheet1.Cells(i, 2).Text = "STCG" Then txtDeemedSTCG.Text = Val(txtDeemedSTCG.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
            txtDeemedTotal.Text = Val(txtDeemedTotal.Text) + Val(sprDeemedCapitalGain_Sheet1.Cells(i, 7).Value)
        Next
    End Sub

    ''' <summary>
    ''' Any change in the break-up grid recomputes both totals.
    ''' </summary>
    Private Sub sprCapitalGainBreakUp_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCapitalGainBreakUp.Change
        CalculateTotal()
    End Sub

    Private Sub CalculateTotal()
        ' Only row 6 is read: columns 3 to 5 sum to short-term and columns 1 to 2 to long-term,
        ' with blanks counted as 0.
        txtSTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 3).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 4).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 5).Value)
        txtLTCGTotal.Text = Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 1).Value) + Val(sprCapitalGainBreakUp_Sheet1.Cells(6, 2).Value)
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell appends one blank row at the end, so entry can continue
    ''' without adding rows by hand.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDeemedCapitalGain.Advance
        If e.AdvanceNext Then
            sprDeemedCapitalGain_Sheet1.Rows.Add(sprDeemedCapitalGain_Sheet1.RowCount, 1)
        End If
    End Sub

    ''' <summary>
    ''' Makes the deemed grid the target of the delete and print handlers.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDeemedCapitalGain.MouseDown
        activeSpread = sprDeemedCapitalGain
    End Sub

    ''' <summary>
    ''' Delete removes rows from activeSpread, which is whichever grid last set it and not
    ''' necessarily this one.
    ''' </summary>
    Private Sub sprInvestment_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprInvestment.KeyDown
        Select Case e.KeyValue
            Case Keys.Delete
                DeleteRows(activeSpread)
        End Select
    End Sub

    Private Sub sprImprovement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprImprovement.KeyDown
        Select Case e.KeyValue
            Case Keys.Delete
                DeleteRows(activeSpread)
        End Select
    End Sub


    ''' <summary>
    ''' Rows 23 to 25 of the main grid are hidden only while printing and are shown again
    ''' afterwards; the printed grid is activeSpread.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        sprCapitalGain_Sheet1.Rows(23).Visible = False
        sprCapitalGain_Sheet1.Rows(24).Visible = False
        sprCapitalGain_Sheet1.Rows(25).Visible = False
        PrintSpr(activeSpread, "", "TaxPro IT")
        sprCapitalGain_Sheet1.Rows(23).Visible = True
        sprCapitalGain_Sheet1.Rows(24).Visible = True
        sprCapitalGain_Sheet1.Rows(25).Visible = True
    End Sub

    ''' <summary>
    ''' Same steps as the menu item above.
    ''' </summary>
    Private Sub Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print.Click
        sprCapitalGain_Sheet1.Rows(23).Visible = False
        sprCapitalGain_Sheet1.Rows(24).Visible = False
        sprCapitalGain_Sheet1.Rows(25).Visible = False
        PrintSpr(activeSpread, "", "TaxPro IT")
        sprCapitalGain_Sheet1.Rows(23).Visible = True
        sprCapitalGain_Sheet1.Rows(24).Visible = True
        sprCapitalGain_Sheet1.Rows(25).Visible = True
    End Sub

    ''' <summary>
    ''' Runs after a combo pick in the main grid: ShowChkAndBtn first reformats the column for its
    ''' asset type, and during an Excel import nothing more is done.
    ''' </summary>
    Private Sub sprCapitalGain_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ComboCloseUp
        Dim strSpreadData As String
        ShowChkAndBtn(e.Column)
        If blnImportExcel = True Then Exit Sub
        EnableImprovementDetails(e.Column)
        ' A checkbox in row 7 is ticked by default when the type is chosen.
        If TypeOf (sprCapitalGain.ActiveSheet.Cells(7, e.Column).CellType) Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
            sprCapitalGain_Sheet1.Cells(7, e.Column).Value = True
        End If
        ' Moves the active cell one row down in the same column.
        sprCapitalGain_Sheet1.SetActiveCell(sprCapitalGain_Sheet1.ActiveRowIndex + 1, sprCapitalGain_Sheet1.ActiveColumnIndex)
        If sprCapitalGain_Sheet1.Cells(0, e.Column).Text = "Convert to Stock in Trade" Then
            sprCapitalGain_Sheet1.Cells(1, e.Column).Note = "Fair market value of such inventory will be included in income."
        End If
        strSpreadData = sprCapitalGain_Sheet1.Cells(2, e.Column).Text
        ' A row-2 value containing "|" is a pick from the list AddISINList builds. Its three parts
        ' go to rows 2, 1 and 5, so "A | B | 10" gives "A ", " B " and " 10", keeping the spaces
        ' around the separators.
        If strSpreadData.Contains("|") Then
            sprCapitalGain_Sheet1.Cells(2, e.Column).Text = Split(strSpreadData, "|")(0).ToString
            ' Names longer than 25 characters are cut to 25 and trimmed; shorter ones are copied
            ' with their spaces.
            If Len(Split(strSpreadData, "|")(1).ToString) > 25 Then
                sprCapitalGain_Sheet1.Cells(1, e.Column).Text = Trim(Split(strSpreadData, "|")(1).ToString.Substring(0, 25))
            Else
                sprCapitalGain_Sheet1.Cells(1, e.Column).Text = Split(strSpreadData, "|")(1).ToString
            End If
            sprCapitalGain_Sheet1.Cells(5, e.Column).Text = Split(strSpreadData, "|")(2).ToString
        End If
    End Sub

    ''' <summary>
    ''' Configures an asset column for the type in row 0. Outside form load it first clears rows 10
    ''' and 13 and shades rows 2 to 5 light lavender. Listed securities get white rows, the ISIN
    ''' list, an STT checkbox in row 7 and unlocked rows 9 and 10. Property types get a buyer button
    ''' and a numeric row 7 from 2019-20. Any other type gets a numeric row 7 and locked, cleared
    ''' rows 9 and 10.
    ''' </summary>
    Private Sub ShowChkAndBtn(ByVal intCol As Short)
        If blnFormLoad = False Then
            sprCapitalGain_Sheet1.Cells(10, intCol).Text = ""
            sprCapitalGain_Sheet1.Cells(13, intCol).Text = ""
            sprCapitalGain_Sheet1.Cells(2, intCol).BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
            sprCapitalGain_Sheet1.Cells(3, intCol).BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
            sprCapitalGain_Sheet1.Cells(4, intCol).BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
            sprCapitalGain_Sheet1.Cells(5, intCol).BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(255, Byte), Integer))
        End If
        Select Case sprCapitalGain_Sheet1.Cells(0, intCol).Text
            Case "Listed Shares and Securities", "Units of UTI or Equity Oriented Mutual Fund", "Listed Securities/Units"
                If blnFormLoad = False Then
                    sprCapitalGain_Sheet1.Cells(2, intCol).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(3, intCol).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(4, intCol).BackColor = Color.White
                    sprCapitalGain_Sheet1.Cells(5, intCol).BackColor = Color.White
                    AddISINList(intCol)
                End If
                Dim chkType As New CheckBoxCellType
                chkType.Caption = "STT Paid"
                sprCapitalGain_Sheet1.Cells(7, intCol).CellType = chkType
                sprCapitalGain_Sheet1.Cells(7, intCol).Note = "Tick if Securities Transaction Tax (STT) is paid."
                sprCapitalGain_Sheet1.Cells(9, intCol).Locked = False
                sprCapitalGain_Sheet1.Cells(10, intCol).Locked = False
                ' The year is compared as text, so a later label of the same shape such as
                ' "2020-21" also passes.
                If strAY >= "2019-20" Then
                    If TypeOf (sprCapitalGain_Sheet1.Cells(1, intCol).CellType) Is ButtonCellType Then
                        Dim txtbox As New TextCellType
                        sprCapitalGain_Sheet1.Cells(1, intCol).CellType = txtbox
                    End If
                End If
            Case "Agricultural Land", "Land", "Plot", "Residential Property", "Building", "Shop"
                If strAY >= "2019-20" Then
                    Dim btnType As New ButtonCellType
                    btnType.Text = "Buyer Details"
                    sprCapitalGain_Sheet1.Cells(2, intCol).CellType = btnType
                    Dim numCell As New NumberCellType
                    numCell.DecimalPlaces = 0
                    ' Row 7 then accepts whole numbers within ±999999999999, shown with
                    ' separators.
                    numCell.MaximumValue = 999999999999.0
                    numCell.MinimumValue = -999999999999.0
                    numCell.ShowSeparator = True
                    sprCapitalGain_Sheet1.Cells(7, intCol).CellType = numCell
                    sprCapitalGain_Sheet1.Cells(7, intCol).Note = ""
                    sprCapitalGain_Sheet1.Cells(7, intCol).Text = 0
                    sprCapitalGain_Sheet1.Cells(10, intCol).Text = ""
                    sprCapitalGain_Sheet1.Cells(9, intCol).Text = ""
                End If
            Case Else
                If blnFormLoad = False Then
                    If strAY >= "2019-20" Then
                        If TypeOf (sprCapitalGain_Sheet1.Cells(1, intCol).CellType) Is ButtonCellType Then
                            Dim txtbox As New TextCellType
                            sprCapitalGain_Sheet1.Cells(1, intCol).CellType = txtbox
                        End If
                    End If
                    Dim numCell As New NumberCellType
                    Dim DblvbVal As Double = Val(sprCapitalGain_Sheet1.Cells(6, intCol).Value)
                    numCell.DecimalPlaces = 0
                    numCell.MaximumValue = 999999999999.0
                    numCell.MinimumValue = -999999999999.0
                    numCell.ShowSeparator = True
                    sprCapitalGain_Sheet1.Cells(7, intCol).CellType = numCell
                    ' The value carries over from row 6, except that −1 becomes 0: a row-6 value
                    ' of 25000 gives 25000 and −1 gives 0.
                    sprCapitalGain_Sheet1.Cells(7, intCol).Value = If(DblvbVal = -1, 0, DblvbVal)
                    sprCapitalGain_Sheet1.Cells(7, intCol).Note = ""
                    sprCapitalGain_Sheet1.Cells(9, intCol).Locked = True
                    sprCapitalGain_Sheet1.Cells(10, intCol).Locked = True
                    sprCapitalGain_Sheet1.Cells(9, intCol).Text = ""
                    sprCapitalGain_Sheet1.Cells(10, intCol).Text = ""
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Fills row 2 of the column with an editable combo listing every master row with a non-empty
    ''' fund name, ordered by name, each as "ISIN | name | FMV", the format that
    ''' sprCapitalGain_ComboCloseUp splits. An empty result gives an empty list.
    ''' </summary>
    Public Sub AddISINList(ByVal intCol As Short)
        On Error GoTo L1
        Dim dtTable As DataTable
        Dim arrMaster() As String
        Dim I As Short
        StrSql = "select ISIN,FundName,FMV from ISINMaster where FundName<>'' order by FundName"
        dtTable = GetTable(StrSql)
        ReDim arrMaster(dtTable.Rows.Count - 1)
        For I = 0 To dtTable.Rows.Count - 1
            arrMaster(I) = dtTable.Rows(I)("ISIN").ToString + " | " + dtTable.Rows(I)("Fundname").ToString + " | " + dtTable.Rows(I)("FMV").ToString
        Next
        Dim arrList As ComboBoxCellType = New ComboBoxCellType
        arrList.ListOffset = 0
        arrList.ListWidth = 0
        arrList.MaxDrop = 20
        ' Editable lets the user type a value that is not in the list.
        arrList.Editable = True
        arrList.Items = arrMaster
        sprCapitalGain_Sheet1.Cells(2, intCol).CellType = arrList
L0:     Exit Sub
' Any error is logged and reported, and the method then exits; the combo is left as it was if the
' failure came before assignment.
L1:     ClsError.LogError("frmCapitalGain - AddISINList()") : ClsError.ReportErrors() : Resume L0
    End Sub
End Class
