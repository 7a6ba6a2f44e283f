' Edits and persists the balance-sheet, profit-and-loss, depreciation and gross-block grids of
' this form for the current assessee and year (intAssesseeNo, strFY). Save and delete actions
' branch on intPANStatusType (0, 1 or 2) to pick the grid and the table, then issue SQL through
' RunSql or GetTable and UpdateDataSet. The gross-block dialog keeps its totals in text boxes that
' its Change handler rebuilds, and the save writes the opening total back into the detail cell.
' Much state is form-wide (StrSql, dr, col, activeSpread, sprActiveSheet), so handlers depend on
' values left by earlier calls.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only warns through ShowMessage and returns nothing, so callers carry on even with an invalid
    ''' rate. The year test compares strings, which gives year order only because strFY has the
    ''' fixed "YYYY-YY" form. For example, "2018-19" is at least "2017-18" but below "2019-20", so
    ''' Plant &amp; Machinery there accepts 15, 30 or 40. Asset names that match no Case pass
    ''' without a check.
    ''' </summary>
    Private Sub ValidateRate_Assets(ByVal strAsset As String, ByVal intRate As Short)
        If strFY >= "2017-18" Then
            Select Case strAsset
                Case "Plant & Machinery"
                    ' From "2019-20" onward, Plant & Machinery also accepts 45; earlier years from
                    ' "2017-18" accept only 15, 30 and 40.
                    If strFY >= "2019-20" Then
                        If intRate <> 15 And intRate <> 30 And intRate <> 40 And intRate <> 45 Then
                            ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR. Valid rate is (15%, 30%, 40%,45%)")
                        End If
                    Else
                        If intRate <> 15 And intRate <> 30 And intRate <> 40 Then
                            ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR. Valid rate is (15%, 30%, 40%)")
                        End If
                    End If
                Case "Building"
                    If intRate <> 5 And intRate <> 10 And intRate <> 40 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR. Valid rate is (5%, 10%, 40%)")

                    End If
                Case "Furniture & Fittings"
                    If intRate <> 10 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR.Valid rate is 10%")
                    End If
                Case "Intangible Assets"
                    If intRate <> 25 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR.Valid rate is 25%")
                    End If
                Case "Ships"
                    If intRate <> 20 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR.Valid rate is 20%")
                    End If
            End Select
        Else
            ' Years before "2017-18" use the wider rate sets, such as up to 100 for Plant &
            ' Machinery and Building.
            Select Case strAsset
                Case "Plant & Machinery"
                    If intRate <> 15 And intRate <> 30 And intRate <> 40 And intRate <> 50 And intRate <> 60 And intRate <> 80 And intRate <> 100 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR. Valid rate is (15%, 30%, 40%, 50%, 60%, 80%, 100%)")
                    End If
                Case "Building"
                    If intRate <> 5 And intRate <> 10 And intRate <> 100 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR. Valid rate is (5%, 10%, 100%)")

                    End If
                Case "Furniture & Fittings"
                    If intRate <> 10 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR.Valid rate is 10%")
                    End If
                Case "Intangible Assets"
                    If intRate <> 25 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR.Valid rate is 25%")
                    End If
                Case "Ships"
                    If intRate <> 20 Then
                        ShowMessage("Asset Type '" & strAsset.ToString & " ' does not contains Rate @ " & intRate.ToString & "% in ITR.Valid rate is 20%")
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Saves through the routine that matches the status type. A value other than 0, 1 or 2 saves
    ''' nothing, and errors are logged and reported instead of raised.
    ''' </summary>
    Private Sub btnSaveBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveBS.Click
        On Error GoTo ErrorHandler
        Select Case intPANStatusType
            Case 0 'Ind/HUF
                SaveBSIndOrHUF()
            Case 1 'Company
                SaveBSCompany()
            Case 2  'Firm
                SaveBSFirm()
        End Select
        Exit Sub
ErrorHandler:
        LogError("frmFinancialDesktop - btnSaveBS_Click")
        ReportErrors()
    End Sub

    Private Sub btnDeleteBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteBS.Click
        Dim strTable As String
        On Error GoTo ErrorHandler
        ' When the user confirms, it clears the on-screen amounts and then deletes stored rows.
        If MsgBox("Are you sure want to delete Balance Sheet Data", vbYesNo) = vbYes Then
            '-------------------------------------------
            Select Case intPANStatusType
                Case 0 'Ind
                    strTable = "FinBSIndOrHUF"
                    ' ClearRange takes start row, start column, row count and column count, and
                    ' clears data only. Starting at column 6 with a column count of 2 empties
                    ' columns 6 and 7 of the first NonEmptyRowCount-1 rows, and the labels stay.
                    Call sprBalSheetInd_Sheet1.ClearRange(0, 6, sprBalSheetInd_Sheet1.NonEmptyRowCount - 1, 2, True)
                Case 1 'Company
                    strTable = "FinBSCompany"
                    Call sprBSComp_Sheet1.ClearRange(0, 6, sprBSComp_Sheet1.NonEmptyRowCount - 1, 2, True)
                Case 2 'Firm
                    strTable = "FinBSFirm"
                    Call sprBSFirm_Sheet1.ClearRange(0, 6, sprBSFirm_Sheet1.NonEmptyRowCount - 1, 2, True)
            End Select
            '----------------------------------------------
            If cboBusinessBS.Text = "" Then
                StrSql = "Delete from " & strTable & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "'"
                RunSql(StrSql)
                ' FinAmountDetails holds rows for both statements, so AccountType='BS' limits the
                ' delete to balance-sheet detail rows.
                StrSql = "Delete from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' AND AccountType='BS'"
                RunSql(StrSql)
                sprBSDetails_Sheet1.ClearRange(0, 0, sprBSComp_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
                cboBusinessBS.Items.Clear()
                ' Rebuilds the business list from the table just changed, so deleted names no
                ' longer appear.
                FillBSBusinessName(strTable)
            Else
                ' Single quotes in the business name are doubled so the name fits inside the SQL
                ' string literal.
                StrSql = "Delete from " & strTable & " where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' and BusinessName='" & Replace(Me.cboBusinessBS.Text, "'", "''") & "'"
                RunSql(StrSql)
                StrSql = "Delete from FinAmountDetails where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & strFY & "' and BusinessName='" & Replace(Me.cboBusinessBS.Text, "'", "''") & "' AND AccountType='BS'"
                RunSql(StrSql)
                sprBSDetails_Sheet1.ClearRange(0, 0, sprBSComp_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
                cboBusinessBS.Items.Clear()
                FillBSBusinessName(strTable)
            End If
        End If
        Exit Sub
ErrorHandler:
        LogError("frmFinancialDesktop - btnDeleteBS")
        ReportErrors()
    End Sub

    Private Sub btnDeletePL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePL.Click
        Dim strTable As String
        On Error GoTo ErrorHandler
        ' Does the same as the balance-sheet delete, but for the P&L tables and for
        ' FinAmountDetails rows with AccountType='PL'.
        If MsgBox("Are you sure want to delete Profit && Loss a/c Data", vbYesNo) = vbYes Then
            '-------------------------------------------
            Select Case intPANStatusType
                Case 0 ' Ind/HUF
                    strTable = "FinPLIndOrHUF"
                    ' The P&L clear for this case starts at column 7, one column further right
                    ' than the other two cases.
                    Call sprPLComp_Sheet1.ClearRange(0, 7, sprPLComp_Sheet1.NonEmptyRowCount - 1, 2, True)
                Case 1 'Company
                    strTable = "FinPLCompany"
                    Call sprPLAccountInd_Sheet1.ClearRange(0, 6, sprPLAccountInd_Sheet1.NonEmptyRowCount - 1, 2, True)
                Case 2 'Firm
                    strTable = "FinPLFirm"
                    Call sprPLFirm_Sheet1.ClearRange(0, 6, sprPLFirm_Sheet1.NonEmptyRowCount - 1, 2, True)
            End Select
            '----------------------------------------------
            If cboBusinessPL.Text = "" Then
                StrSql = "Delete from " & strTable & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "'"
                RunSql(StrSql)
                StrSql = "Delete from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' AND AccountType='PL'"
                RunSql(StrSql)
                sprBSDetails_Sheet1.ClearRange(0, 0, sprBSComp_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
                cboBusinessPL.Items.Clear()
                ' Refills cboBusinessPL from the P&L table after its rows are removed.
                FillPLBusinessName(strTable)
            Else
                StrSql = "Delete from " & strTable & " where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & Replace(Me.cboBusinessPL.Text, "'", "''") & "'"
                RunSql(StrSql)
                StrSql = "Delete from FinAmountDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and BusinessName='" & Replace(Me.cboBusinessPL.Text, "'", "''") & "' AND AccountType='PL'"
                RunSql(StrSql)
                sprBSDetails_Sheet1.ClearRange(0, 0, sprBSComp_Sheet1.NonEmptyRowCount, sprBSDetails_Sheet1.NonEmptyColumnCount, True)
                cboBusinessPL.Items.Clear()
                FillPLBusinessName(strTable)
            End If
        End If
        Exit Sub
ErrorHandler:
        LogError("frmFinancialDesktop - btnDeletePL")
        ReportErrors()
    End Sub

    ''' <summary>
    ''' Brings the depreciation panel to the front and fills it, then fills column 1 of sprDepChart2
    ''' with an asset list drawn from FinAssetComAct.
    ''' </summary>
    Private Sub btnDepreciation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepreciation.Click
        Dim cboCellType As ComboBoxCellType
        Dim dtsetAsset As DataTable
        pnlDepreciation.Dock = DockStyle.Fill
        pnlDepreciation.BringToFront()
        ' Resets the other panels and button images before this panel is shown. Otherwise an
        ' earlier panel could stay visible behind it.
        PanelVisibleFalse(btnDepreciation)
        pnlDepreciation.Visible = True
        sprDepChart.Focus()
        sprDepChart_Sheet1.SetActiveCell(0, 0)
        Panel1.Height = 36
        '------------------------------------------------
        StrSql = "select (AssetName+'   |   '+ UseFullLife) as AssetNames from FinAssetComAct order by RowId"
        dtsetAsset = GetTable(StrSql)
        cboCellType = New ComboBoxCellType
        ' If the table has no rows, the column keeps whatever cell type it had.
        If dtsetAsset.Rows.Count > 0 Then
            Dim miStringArray(dtsetAsset.Rows.Count - 1) As String
            Dim i As Short
            For i = 0 To dtsetAsset.Rows.Count - 1
                miStringArray(i) = dtsetAsset.Rows(i).Item("AssetNames").ToString
            Next
            cboCellType.ListWidth = 0
            cboCellType.ListOffset = 0
            cboCellType.MaxDrop = 10
            cboCellType.MaxLength = 1000
            ' Editable lets the user type a value that is not in the list.
            cboCellType.Editable = True
            cboCellType.Items = miStringArray
            sprDepChart2_Sheet1.Columns(1).CellType = cboCellType
        End If
        dtsetAsset.Dispose()
        sprDepChart2.Width = pnlDepreciation.Width - 20
        sprDepChart.Width = pnlDepreciation.Width - 20
    End Sub

    Private Sub btnFinalAccount2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinalAccount2.Click
        ' The second final-account form opens only when strLicense is "P". Any other value shows
        ' an information message instead.
        If strLicense = "P" Then
            frmBS.Show()
            frmBS.BringToFront()
        Else
            MsgBox("This feature is available in GalreRen IT Platinum Version. Please contact to GalreRen Support. Phone 555-0100")
        End If
    End Sub

    ''' <summary>
    ''' Hides all four content panels, so the caller shows only the one it wants. Every button in
    ''' Panel1 gets btnViolet's image, except the button passed in and the two colour-source
    ''' buttons, so only the clicked button keeps a distinct look.
    ''' </summary>
    Private Sub PanelVisibleFalse(ByRef btn As Button)
        pnlHoriBSPL.Visible = False ' bottom BS and PL
        pnlDepreciation.Visible = False ' Depreciation panel
        pnlBS.Visible = False ' BalanceSheet full screen
        pnlPL.Visible = False 'P & L full screen
        For Each ctrl As Control In Panel1.Controls
            If TypeOf ctrl Is Button Then
                If ctrl.Name <> btn.Name And ctrl.Name <> "btnViolet" And ctrl.Name <> "btnGreen" Then
                    ctrl.BackgroundImage = btnViolet.BackgroundImage
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each MouseDown handler records its grid in activeSpread, so shared menu commands act on the
    ''' grid last clicked. Each also hides the insert-row-above item for these grids.
    ''' </summary>
    Private Sub sprBalSheetInd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprBalSheetInd.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprBalSheetInd
    End Sub
    Private Sub sprDepChart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDepChart.MouseDown
        activeSpread = sprDepChart
        mnuInsertRowAbove.Visible = False
    End Sub
    Private Sub sprDepChart2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDepChart2.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprDepChart2
    End Sub
    Private Sub sprPLAccountInd_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLAccountInd.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprPLAccountInd
    End Sub
    Private Sub sprPLComp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLComp.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprPLComp
    End Sub
    ''' <summary>
    ''' On any change to the firm P&amp;L grid, copies the value in row 147, column 6 into the
    ''' profit-after-tax box. Val turns a blank or non-numeric cell into 0.
    ''' </summary>
    Private Sub sprPLFirm_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprPLFirm.Change
        txtProfitAfterTaxPL.Text = Val(sprPLFirm_Sheet1.Cells(147, 6).Value)
    End Sub
    Private Sub sprPLFirm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprPLFirm.MouseDown
        mnuInsertRowAbove.Visible = False
        activeSpread = sprPLFirm
    End Sub

    ''' <summary>
    ''' Replaces the opening-WDV rows stored for the current header (lblTemp) and business with the
    ''' rows now in the gross-block grid.
    ''' </summary>
    Private Sub btnGrossSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrossSave.Click
        On Error GoTo ErrorHandler
        StrSql = "Delete  from FinOpeningWDV where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & Replace(lblTemp.Text, "'", "''") & "' and BusinessName='" & Replace(cboBusinessBS.Text, "'", "''") & "'"
        RunSql(StrSql)
        ' This select uses the same criteria as the delete just run, so it returns no rows. The
        ' table then serves as an empty FinOpeningWDV-shaped container for the new rows.
        StrSql = "Select * from FinOpeningWDV where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Header='" & Replace(lblTemp.Text, "'", "''") & "'and BusinessName='" & Replace(cboBusinessBS.Text, "'", "''") & "'"
        Dim dtSet As DataTable = GetTable(StrSql)
        Dim i As Integer
        ' Each non-empty grid row becomes one record. Val stores blank amount cells as 0.
        For i = 0 To sprGrossBlock_Sheet1.NonEmptyRowCount - 1
            dr = dtSet.NewRow()
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("FY") = strFY
            dr("Header") = Me.lblTemp.Text
            dr("Block") = sprGrossBlock_Sheet1.Cells(i, 0).Text
            dr("OpeningWDV") = Val(sprGrossBlock_Sheet1.Cells(i, 1).Value)
            dr("LessDepreciation") = Val(sprGrossBlock_Sheet1.Cells(i, 2).Value)
            dr("ClosingWDV") = Val(sprGrossBlock_Sheet1.Cells(i, 3).Value)
            dr("BusinessName") = cboBusinessBS.Text
            dtSet.Rows.Add(dr)
        Next
        ' Writes the added rows back using the same select text as the source query.
        UpdateDataSet(StrSql, dtSet)
        dtSet.Dispose()
        ' Puts the opening-WDV total, which the Change handler keeps current, into the
        ' sprActiveSheet cell at intDetailRowNo and intDetailColNo. It then closes the dialog.
        sprActiveSheet.Cells(intDetailRowNo, intDetailColNo).Value = Val(txtOpeningWDV.Text)
        grbGrossBlock.Visible = False
        Exit Sub
ErrorHandler:
        LogError("frmFinancialDesktop - btnGrossSave_Click")
        ReportErrors()
    End Sub
    Private Sub sprGrossBlock_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprGrossBlock.Advance
        ' When the user moves forward past the last cell, a row is added so entry can go on
        ' without a limit.
        If e.AdvanceNext = True Then sprGrossBlock_Sheet1.RowCount += 1
    End Sub
    ''' <summary>
    ''' Recomputes closing WDV for every non-empty row as opening minus depreciation. For example,
    ''' 1000 and 150 give 850.
    ''' </summary>
    Private Sub sprGrossBlock_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGrossBlock.Change
        Dim i As Integer
        For i = 0 To sprGrossBlock_Sheet1.NonEmptyRowCount - 1
            sprGrossBlock_Sheet1.Cells(i, 3).Value = Val(sprGrossBlock_Sheet1.Cells(i, 1).Value) - Val(sprGrossBlock_Sheet1.Cells(i, 2).Value)
        Next
        ' The totals start again from 0 on each change, so edited or cleared rows are not counted
        ' twice.
        txtOpeningWDV.Text = 0 : txtLessDepr.Text = 0 : txtClosingWDV.Text = 0
        For i = 0 To sprGrossBlock_Sheet1.NonEmptyRowCount - 1
            txtOpeningWDV.Text = Val(txtOpeningWDV.Text) + Val(sprGrossBlock_Sheet1.Cells(i, 1).Value)
            txtLessDepr.Text = Val(txtLessDepr.Text) + Val(sprGrossBlock_Sheet1.Cells(i, 2).Value)
            txtClosingWDV.Text = Val(txtClosingWDV.Text) + Val(sprGrossBlock_Sheet1.Cells(i, 3).Value)
        Next
    End Sub

    Private Sub cboBusinessPL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBusinessPL.SelectedIndexChanged
        ' Reloads only when blnFormload is 0, which skips reloads while the form fills the list
        ' itself. Data is cleared first so amounts from the previous business do not remain.
        If blnFormload = 0 Then
            ClearSheetData()
            LoadSheetData()
        End If
    End Sub

    ''' <summary>
    ''' Closes the gross-block dialog without saving. The grid contents and totals are left as they
    ''' are.
    ''' </summary>
    Private Sub txtGorssExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGorssExit.Click
        grbGrossBlock.Visible = False
    End Sub

    ''' <summary>
    ''' Copies the previous year's balance-sheet figures from the BalanceSheet table into column 7
    ''' of the individual balance-sheet grid. The rows are looked up by the assessee's
    ''' OldAssesseeNo.
    ''' </summary>
    Private Sub LoadPRYearDataIndBS()
        Dim cmdOLDB As OleDbDataAdapter
        Dim dtset As DataTable
        Dim strPRPY As String
        On Error GoTo ErrorHandler
        ' Creates the shared connection if none exists, and then opens it if it is not already
        ' open.
        If Not cnOleFinDeskTop Is Nothing Then
        Else
            OledbMakeConnection()
        End If
        If cnOleFinDeskTop.State <> ConnectionState.Open Then
            cnOleFinDeskTop.Open()
        End If
        ' Builds the previous-year key from strFY. For example, "2019-20" gives 2019-1 = 2018 and
        ' 20-1 = 19, which makes "2018-2019".
        strPRPY = Int(Strings.Left(strFY, 4) - 1).ToString & "-20" & Int(Strings.Right(strFY, 2) - 1).ToString
        '---------------------------------------------------
        ' Fill data in BS
        '---------------------------------------------------
        StrSql = "Select * FROM BalanceSheet" & " Where AssesseeNo=" & Val(dtAssessee.Rows(0).Item("OldAssesseeNo").ToString).ToString & " AND FY='" & strPRPY.ToString & "'"
        cmdOLDB = New OleDbDataAdapter(StrSql, cnOleFinDeskTop)
        dtset = New DataTable
        cmdOLDB.Fill(dtset)
        ' col is form-level, so the column used here also stays set for later code that reads col.
        col = 7
        ' Only the first matching row is read. With no rows, the grid is left unchanged.
        If dtset.Rows.Count > 0 Then
            sprBalSheetInd_Sheet1.Cells(1, col).Text = dtset.Rows(0).Item("PropritorCapital").ToString
            sprBalSheetInd_Sheet1.Cells(3, col).Text = dtset.Rows(0).Item("RevaluationReserve").ToString
            sprBalSheetInd_Sheet1.Cells(4, col).Text = dtset.Rows(0).Item("CapitalReserve").ToString
            sprBalSheetInd_Sheet1.Cells(5, col).Text = dtset.Rows(0).Item("StatutaryReserve").ToString
            sprBalSheetInd_Sheet1.Cells(6, col).Text = dtset.Rows(0).Item("AnyOtherReserve").ToString

            sprBalSheetInd_Sheet1.Cells(11, col).Text = dtset.Rows(0).Item("ForeginCurrencyLoan").ToString
            sprBalSheetInd_Sheet1.Cells(13, col).Text = dtset.Rows(0).Item("SecLoanFromBank").ToString
            sprBalSheetInd_Sheet1.Cells(14, col).Text = dtset.Rows(0).Item("SecLoanFromOther").ToString

            sprBalSheetInd_Sheet1.Cells(18, col).Text = dtset.Rows(0).Item("UnSecLoanFromBank").ToString
            sprBalSheetInd_Sheet1.Cells(19, col).Text = dtset.Rows(0).Item("UnSecLoanFromOther").ToString

            sprBalSheetInd_Sheet1.Cells(22, col).Text = dtset.Rows(0).Item("DeferredtaxLiability").ToString

            sprBalSheetInd_Sheet1.Cells(25, col).Text = dtset.Rows(0).Item("GrossBlock").ToString
            sprBalSheetInd_Sheet1.Cells(26, col).Text = dtset.Rows(0).Item("Depriciation").ToString
            sprBalSheetInd_Sheet1.Cells(28, col).Text = dtset.Rows(0).Item("CapitalWorkInProgress").ToString

            sprBalSheetInd_Sheet1.Cells(32, col).Text = dtset.Rows(0).Item("QuotedGovtOthSecurities").ToString
            sprBalSheetInd_Sheet1.Cells(33, col).Text = dtset.Rows(0).Item("UnquotedGovtOthSecurities").ToString

            sprBalSheetInd_Sheet1.Cells(36, col).Text = dtset.Rows(0).Item("EquityShare").ToString
            sprBalSheetInd_Sheet1.Cells(37, col).Text = dtset.Rows(0).Item("PreferenceShare").ToString
            sprBalSheetInd_Sheet1.Cells(38, col).Text = dtset.Rows(0).Item("Debenture").ToString

            sprBalSheetInd_Sheet1.Cells(44, col).Text = dtset.Rows(0).Item("PackagingMaterial").ToString
            sprBalSheetInd_Sheet1.Cells(45, col).Text = dtset.Rows(0).Item("RawMaterial").ToString
            sprBalSheetInd_Sheet1.Cells(46, col).Text = dtset.Rows(0).Item("StockInProcess").ToString
            sprBalSheetInd_Sheet1.Cells(47, col).Text = dtset.Rows(0).Item("FinishedGood").ToString

            sprBalSheetInd_Sheet1.Cells(49, col).Text = dtset.Rows(0).Item("SundryDebtors").ToString
            sprBalSheetInd_Sheet1.Cells(51, col).Text = dtset.Rows(0).Item("CashInHand").ToString
            sprBalSheetInd_Sheet1.Cells(52, col).Text = dtset.Rows(0).Item("BalanceWithBank").ToString
            sprBalSheetInd_Sheet1.Cells(54, col).Text = dtset.Rows(0).Item("OtherCurrentAsset").ToString

            sprBalSheetInd_Sheet1.Cells(57, col).Text = dtset.Rows(0).Item("AdvanceRecoverable").ToString
            sprBalSheetInd_Sheet1.Cells(58, col).Text = dtset.Rows(0).Item("Deposits").ToString
            sprBalSheetInd_Sheet1.Cells(59, col).Text = dtset.Rows(0).Item("BalanceWithTaxAuthorities").ToString

            sprBalSheetInd_Sheet1.Cells(64, col).Text = dtset.Rows(0).Item("SundryCreditors").ToString
            sprBalSheetInd_Sheet1.Cells(65, col).Text = dtset.Rows(0).Item("LiabilityForLeasedAsset").ToString

            sprBalSheetInd_Sheet1.Cells(66, col).Text = dtset.Rows(0).Item("InterestAccured").ToString
            sprBalSheetInd_Sheet1.Cells(67, col).Text = dtset.Rows(0).Item("InterestAccuredDueOnLoan").ToString

            sprBalSheetInd_Sheet1.Cells(70, col).Text = dtset.Rows(0).Item("ProvisionForIT").ToString
            sprBalSheetInd_Sheet1.Cells(71, col).Text = dtset.Rows(0).Item("ProvisionForFBT").ToString
            sprBalSheetInd_Sheet1.Cells(72, col).Text = dtset.Rows(0).Item("ProvisionForWT").ToString
            sprBalSheetInd_Sheet1.Cells(73, col).Text = dtset.Rows(0).Item("ProvisionForLeaveEncashment").ToString
            sprBalSheetInd_Sheet1.Cells(74, col).Text = dtset.Rows(0).Item("OtherProvision").ToString

            sprBalSheetInd_Sheet1.Cells(78, col).Text = dtset.Rows(0).Item("MiscExpend").ToString
            sprBalSheetInd_Sheet1.Cells(79, col).Text = dtset.Rows(0).Item("DeferredTaxAsset").ToString

            sprBalSheetInd_Sheet1.Cells(80, col).Text = dtset.Rows(0).Item("PLAccount").ToString
            sprBalSheetInd_Sheet1.Cells(83, col).Text = dtset.Rows(0).Item("AmtTotalSundryDebtors").ToString
            sprBalSheetInd_Sheet1.Cells(84, col).Text = dtset.Rows(0).Item("AmtTotalSundryCreaditors").ToString
            sprBalSheetInd_Sheet1.Cells(85, col).Text = dtset.Rows(0).Item("AmtTotalStockInTrade").ToString
            sprBalSheetInd_Sheet1.Cells(86, col).Text = dtset.Rows(0).Item("AmtCashBalance").ToString
        End If
ExitProc:
        Exit Sub
ErrorHandler:
        ' Error 5 (invalid procedure call or argument) leaves without logging. Any other error is
        ' logged and reported, and the routine then returns through ExitProc.
        If Err.Number = 5 Then Exit Sub
        LogError("frmFinancialDesktop - LoadPRYearDataIndBS()")
        ReportErrors()
        Resume ExitProc
    End Sub
End Class
