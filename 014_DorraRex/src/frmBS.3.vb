' Code-behind for a two-sided statement grid, used either as a balance sheet (liabilities left,
' assets right) or, when blnPlShow is set, as a profit and loss account (To and By sides); columns
' 0 to 2 form the left side and 3 to 5 the right, each holding an item code, a group name and an
' amount. Picking an item in a combo column fills its group name and subgroup tag from the
' matching DataTable, and in balance sheet mode LockRow then locks the amounts of heading rows.
' Every edit recomputes both totals, whose text changes refresh the difference box. A side panel
' adds custom items to FinCusHorItem and to the in-memory tables. Saving replaces the stored
' FinAccountSheet rows for the current assessee, year and account type with the grid's non-empty
' rows.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb

Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Locks or unlocks the amount cell on the side of the edited column (column 2 for the left
    ''' side, column 5 for the right) according to the item text, which is upper-cased first so
    ''' matching ignores case. In balance sheet mode, choosing "Share Capital" in column 0 gives
    ''' "SHARE CAPITAL", which matches the first list, so cell (row, 2) is cleared and locked and
    ''' the heading row cannot carry a figure.
    ''' </summary>
    Private Sub LockRow(ByVal intRow As Int16, ByVal intCol As Int16)
        Dim strValue As String
        If blnPlShow Then
            ' Columns 0 to 2 are the left side; anything higher is treated as the right side.
            If intCol <= 2 Then
                strValue = UCase(sprBSH_Sheet1.Cells(intRow, intCol).Text)
                Select Case strValue
                    Case "DUTIES AND TAXES FOR PURCHASED", "DUTIES AND TAXES, PAID OR PAYABLE, IN RESPECT OF GOODS AND SERVICES PURCHASED"
                        sprBSH_Sheet1.Cells(intRow, 2).Locked = True
                        sprBSH_Sheet1.Cells(intRow, 2).Text = ""
                    Case Else
                        sprBSH_Sheet1.Cells(intRow, 2).Locked = False
                End Select
            Else
                strValue = UCase(sprBSH_Sheet1.Cells(intRow, intCol).Text)
                Select Case strValue
                    Case ""
                        sprBSH_Sheet1.Cells(intRow, 5).Locked = True
                        sprBSH_Sheet1.Cells(intRow, 5).Text = ""
                    Case Else
                        sprBSH_Sheet1.Cells(intRow, 5).Locked = False
                End Select
                ' Runs after the Select in every case, so column 5 ends up unlocked whichever
                ' branch ran; only the clearing of text from a matched case remains in effect.
                sprBSH_Sheet1.Cells(intRow, 5).Locked = False
            End If
        Else
            If intCol <= 2 Then
                strValue = UCase(sprBSH_Sheet1.Cells(intRow, intCol).Text)
                Select Case strValue
                    Case "ADVANCES", "SHARE CAPITAL", "RESERVE AND SURPLUS", "SHARE APPLICATION MONEY PENDING ALLOTMENT", "CURRENT LIABILITIES", "NON CURRENT LIABILITIES", "OTHER CURRENT LIABILITIES", "SHORT TERM PROVISION", "LONG TERM PROVISION", "OTHER LONG-TERM LIABILITIES", "PROVISIONS", "LOAN FUNDS", "SECURED LOANS", "CURRENT ASSETS,LOANS AND ADVANCES"
                        sprBSH_Sheet1.Cells(intRow, 2).Locked = True
                        sprBSH_Sheet1.Cells(intRow, 2).Text = ""
                    Case Else
                        sprBSH_Sheet1.Cells(intRow, 2).Locked = False
                End Select
            Else
                strValue = UCase(sprBSH_Sheet1.Cells(intRow, intCol).Text)
                Select Case strValue
                    Case "TANGIBLE ASSETS", "INTANGIBLE ASSETS", "FIXED ASSETS", "NON CURRENT INVESTMENTS", "NON CURRENT LONG TERM TRADE RECEIVABLES", "CURRENT INVESTMENTS", "INVENTORIES", "TRADE RECEIVABLES", ",CASH AND CASH EQUIVALENTS", "SHORT TERM LOANS AND ADVANCES"
                        sprBSH_Sheet1.Cells(intRow, 5).Locked = True
                        sprBSH_Sheet1.Cells(intRow, 5).Text = ""
                    Case Else
                        sprBSH_Sheet1.Cells(intRow, 5).Locked = False
                End Select
                sprBSH_Sheet1.Cells(intRow, 5).Locked = False
            End If
        End If
    End Sub
    Private Sub mnuBoldRow_Click(sender As Object, e As EventArgs) Handles mnuBoldRow.Click
        ' Acts on the grid's active row and column at the time the menu is clicked.
        FontBold(sprBSH_Sheet1, "B", sprBSH_Sheet1.ActiveRowIndex, sprBSH_Sheet1.ActiveColumnIndex, False)
    End Sub
    Private Sub mnuDeleteRow_Click(sender As Object, e As EventArgs) Handles mnuDeleteRow.Click
        ' sprActiveSheet is the sheet recorded by sprBSH_MouseDown.
        DeleteRow(sprActiveSheet)
    End Sub

    ''' <summary>
    ''' Rebuilds both totals from scratch on each edit by summing columns 2 and 5 over the non-empty
    ''' rows. Val turns blank or non-numeric cells into 0, so values 100, blank and 50 in column 2
    ''' give a liability total of 150.
    ''' </summary>
    Private Sub sprBSH_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSH.EditChange
        ' Clearing first makes the first Val in the loop start the running sum from 0.
        txtTotLiability.Text = ""
        txtTotAsset.Text = ""
        For intCounter As Int16 = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' Each assignment raises TextChanged, so txtTotAsset_TextChanged recomputes the
            ' difference as the sum grows.
            txtTotLiability.Text = Val(txtTotLiability.Text) + Val(sprBSH_Sheet1.Cells(intCounter, 2).Value)
            txtTotAsset.Text = Val(txtTotAsset.Text) + Val(sprBSH_Sheet1.Cells(intCounter, 5).Value)
        Next
    End Sub
    Private Sub sprBSH_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBSH.Advance
        ' Adds a row only when the cursor moves forward past the last cell, so entry can continue
        ' without a fixed row limit.
        If e.AdvanceNext Then sprBSH_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' The combo cell's Value is used as a row index into the table for that side and mode: dtPlTo
    ''' or dtPlBy in profit and loss mode, dtLiability or dtAsset otherwise. That row's GroupName
    ''' goes into the next column. Its SubGroupName goes into the Tag only for indexes above the
    ''' fixed item count. If the fixed count is 20, picking index 22 tags the cell with row 22's
    ''' subgroup, while index 5 or 20 leaves the Tag empty.
    ''' </summary>
    Private Sub sprBSH_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSH.ComboCloseUp
        If blnPlShow Then
            If e.Column = 0 Then
                sprBSH_Sheet1.Cells(e.Row, 1).Text = dtPlTo.Rows(sprBSH_Sheet1.Cells(e.Row, 0).Value)("GroupName").ToString
                ' Reset before the test so that reselecting a fixed item does not keep a subgroup
                ' left over from an earlier custom item.
                sprBSH_Sheet1.Cells(e.Row, 1).Tag = ""
                If sprBSH_Sheet1.Cells(e.Row, 0).Value > intPLToFixIntemCount Then
                    sprBSH_Sheet1.Cells(e.Row, 1).Tag = dtPlTo.Rows(sprBSH_Sheet1.Cells(e.Row, 0).Value)("SubGroupName").ToString
                End If
            ElseIf e.Column = 3 Then
                sprBSH_Sheet1.Cells(e.Row, 4).Text = dtPlBy.Rows(sprBSH_Sheet1.Cells(e.Row, 3).Value)("GroupName").ToString
                sprBSH_Sheet1.Cells(e.Row, 4).Tag = ""
                If sprBSH_Sheet1.Cells(e.Row, 3).Value > intPLByFixIntemCount Then
                    sprBSH_Sheet1.Cells(e.Row, 4).Tag = dtPlBy.Rows(sprBSH_Sheet1.Cells(e.Row, 3).Value)("SubGroupName").ToString
                End If
            End If
        Else
            If e.Column = 0 Then
                sprBSH_Sheet1.Cells(e.Row, 1).Text = dtLiability.Rows(sprBSH_Sheet1.Cells(e.Row, 0).Value)("GroupName").ToString
                sprBSH_Sheet1.Cells(e.Row, 1).Tag = ""
                If sprBSH_Sheet1.Cells(e.Row, 0).Value > intLiabilityFixIntemCount Then
                    sprBSH_Sheet1.Cells(e.Row, 1).Tag = dtLiability.Rows(sprBSH_Sheet1.Cells(e.Row, 0).Value)("SubGroupName").ToString
                End If
            ElseIf e.Column = 3 Then
                sprBSH_Sheet1.Cells(e.Row, 4).Text = dtAsset.Rows(sprBSH_Sheet1.Cells(e.Row, 3).Value)("GroupName").ToString
                sprBSH_Sheet1.Cells(e.Row, 4).Tag = ""
                If sprBSH_Sheet1.Cells(e.Row, 3).Value > intAssetFixIntemCount Then
                    sprBSH_Sheet1.Cells(e.Row, 4).Tag = dtAsset.Rows(sprBSH_Sheet1.Cells(e.Row, 3).Value)("SubGroupName").ToString
                End If
            End If
            ' Only the balance sheet branch applies the heading locks.
            LockRow(e.Row, e.Column)

        End If
        ' Moves focus on to the amount cell. With the group column visible, two tabs are needed to
        ' pass it; when it is hidden, one tab reaches the amount.
        If sprBSH_Sheet1.Columns(1).Visible Then
            SendKeys.Send("{Tab}")
        End If
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprBSH_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBSH.MouseDown
        ' Records which sheet the Insert and Delete menu items should act on.
        sprActiveSheet = sprBSH_Sheet1
    End Sub

    ''' <summary>
    ''' Removes the active row's entry on one side only by shifting later entries up one row; the
    ''' other side stays put. The extra row added first makes row intCounter + 1 exist when the last
    ''' non-empty row reads from below. The left side is tested on column 2 and the right side on
    ''' column 3.
    ''' </summary>
    Private Sub DeleteRow(ByRef sprSpread As SheetView)
        sprSpread.RowCount += 1
        Dim intRow As Int16 = sprSpread.ActiveRowIndex
        Dim intColumn As Int16 = sprSpread.ActiveColumnIndex
        If intColumn <= 2 Then
            intColumn = 2
        Else
            intColumn = 3
        End If
        Dim strFormula As String = ""
        ' Walks top-down so each row reads the row below before that row is itself overwritten.
        For intCounter As Int16 = intRow To sprSpread.NonEmptyRowCount - 1
            ' A cell holding a formula, such as a total line, is moved up one row together with
            ' its border instead of having its text copied. The row receiving it and the vacated
            ' cell are given different bevel borders.
            If sprSpread.Cells(intCounter, intColumn).Formula <> "" Then
                strFormula = sprSpread.Cells(intCounter, intColumn).Formula
                sprSpread.Cells(intCounter, intColumn).Formula = ""
                sprSpread.Cells(intCounter, intColumn).Text = ""

                Dim b1 As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, Color.Black, Color.Black, 1, False, False, True, False)
                sprSpread.Cells(intCounter - 1, intColumn).Border = b1
                Dim b2 As New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Lowered, Color.Black, Color.Black, 1, False, False, True, True)
                sprSpread.Cells(intCounter, intColumn).Border = b2
                sprSpread.Cells(intCounter - 1, intColumn).Formula = strFormula
            Else
                If intColumn = 2 Then
                    ' Only the Text of the three columns on this side is copied; tags and formulas
                    ' on these rows are not moved by this branch.
                    sprSpread.Cells(intCounter, 0).Text = sprSpread.Cells(intCounter + 1, 0).Text
                    sprSpread.Cells(intCounter, 1).Text = sprSpread.Cells(intCounter + 1, 1).Text
                    sprSpread.Cells(intCounter, 2).Text = sprSpread.Cells(intCounter + 1, 2).Text
                Else
                    sprSpread.Cells(intCounter, 3).Text = sprSpread.Cells(intCounter + 1, 3).Text
                    sprSpread.Cells(intCounter, 4).Text = sprSpread.Cells(intCounter + 1, 4).Text
                    sprSpread.Cells(intCounter, 5).Text = sprSpread.Cells(intCounter + 1, 5).Text
                End If
            End If
        Next

    End Sub
    Private Sub mnuInsertRowAbove_Click(sender As Object, e As EventArgs) Handles mnuInsertRowAbove.Click
        InsertRow(sprActiveSheet)
    End Sub
    ''' <summary>
    ''' Opens a blank row at the active row on one side by shifting that side's entries down one
    ''' row. With active row 2 and rows 0 to 4 filled, row 4 moves to 5, 3 to 4 and 2 to 3, and then
    ''' row 2 is blanked. The added row gives the last entry somewhere to move. Only Text moves, not
    ''' tags, formulas or borders.
    ''' </summary>
    Private Sub InsertRow(ByRef sprSpread As SheetView)
        sprSpread.RowCount += 1
        Dim intRow As Int16 = sprSpread.ActiveRowIndex
        Dim intColumn As Int16 = sprSpread.ActiveColumnIndex
        ' Runs bottom-up so each row is copied downward before the row above overwrites it.
        For intCnt As Int16 = sprSpread.NonEmptyRowCount - 1 To intRow Step -1
            If intColumn <= 2 Then
                sprSpread.Cells(intCnt + 1, 0).Text = sprSpread.Cells(intCnt, 0).Text
                sprSpread.Cells(intCnt + 1, 1).Text = sprSpread.Cells(intCnt, 1).Text
                sprSpread.Cells(intCnt + 1, 2).Text = sprSpread.Cells(intCnt, 2).Text
            Else
                sprSpread.Cells(intCnt + 1, 3).Text = sprSpread.Cells(intCnt, 3).Text
                sprSpread.Cells(intCnt + 1, 4).Text = sprSpread.Cells(intCnt, 4).Text
                sprSpread.Cells(intCnt + 1, 5).Text = sprSpread.Cells(intCnt, 5).Text
            End If

        Next
        If intColumn <= 2 Then
            sprSpread.Cells(intRow, 0).Text = ""
            sprSpread.Cells(intRow, 1).Text = ""
            sprSpread.Cells(intRow, 2).Text = ""
        Else
            sprSpread.Cells(intRow, 3).Text = ""
            sprSpread.Cells(intRow, 4).Text = ""
            sprSpread.Cells(intRow, 5).Text = ""
        End If

    End Sub

    Private Sub chkGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chkGroup.CheckedChanged
        ' Showing the group columns 1 and 4 narrows the item columns from 360 to 236 so the grid
        ' keeps its width. The visibility of column 1 also decides how many tabs
        ' sprBSH_ComboCloseUp sends.
        If chkGroup.Checked Then
            sprBSH_Sheet1.Columns(1).Visible = True
            sprBSH_Sheet1.Columns(4).Visible = True
            sprBSH_Sheet1.Columns(0).Width = 236
            sprBSH_Sheet1.Columns(3).Width = 236
        Else
            sprBSH_Sheet1.Columns(1).Visible = False
            sprBSH_Sheet1.Columns(4).Visible = False
            sprBSH_Sheet1.Columns(0).Width = 360
            sprBSH_Sheet1.Columns(3).Width = 360
        End If
    End Sub

    Private Sub txtTotAsset_TextChanged(sender As Object, e As EventArgs) Handles _
        txtTotAsset.TextChanged,
        txtTotLiability.TextChanged
        ' Shared by both total boxes, so the difference follows whichever one changes. Assets of
        ' 1500 and liabilities of 1200 give 300; a blank total counts as 0.
        txtDiff.Text = Val(txtTotAsset.Text) - Val(txtTotLiability.Text)
    End Sub

    ''' <summary>
    ''' Opens the item panel for the side holding the active column. In profit and loss mode the
    ''' radio labels become Debit and Credit and blnPlTo records the side. In balance sheet mode
    ''' blnLiability records it, and only that branch calls BS_PL_AddItem here.
    ''' </summary>
    Private Sub btnEditGroup_Click(sender As Object, e As EventArgs) Handles btnEditGroup.Click
        pnlGroup.Visible = True
        pnlGroup.Size = New Point(1000, 550)
        pnlGroup.Location = New Point(3, 3)
        cboGroupList.Items.Clear()
        Select Case blnPlShow
            Case True
                rdoLiability.Text = "Debit"
                rdoAssets.Text = "Credit"
                If sprBSH_Sheet1.ActiveColumnIndex <= 2 Then
                    blnPlTo = True
                    rdoLiability.Checked = True
                Else
                    blnPlTo = False
                    rdoAssets.Checked = True
                End If
            Case Else
                If sprBSH_Sheet1.ActiveColumnIndex <= 2 Then
                    blnLiability = True
                    rdoLiability.Checked = True
                    BS_PL_AddItem()
                Else
                    blnLiability = False
                    rdoAssets.Checked = True
                    BS_PL_AddItem()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Fills the group filter list, always starting with "All". Profit and loss groups come from
    ''' the loaded tables, while balance sheet groups are a fixed list. cboAssignGroup is cleared
    ''' here but not refilled.
    ''' </summary>
    Private Sub BS_PL_AddItem()
        cboAssignGroup.Items.Clear()
        cboGroupList.Items.Clear()
        Select Case blnPlShow
            Case True
                If blnPlTo Then
                    ' ToTable with True returns only the distinct GroupName values of the view, so
                    ' each group appears once.
                    Dim dt As DataTable = dtPlTo.DefaultView.ToTable(True, {"GroupName"})
                    cboGroupList.Items.Add("All")
                    For Int As Int16 = 0 To dt.Rows.Count - 1
                        cboGroupList.Items.Add(dt.Rows(Int)("GroupName").ToString)
                    Next
                Else
                    Dim dt As DataTable = dtPlBy.DefaultView.ToTable(True, {"GroupName"})
                    cboGroupList.Items.Add("All")
                    For Int As Int16 = 0 To dt.Rows.Count - 1
                        cboGroupList.Items.Add(dt.Rows(Int)("GroupName").ToString)
                    Next


                End If
            Case Else
                If blnLiability Then
                    cboGroupList.Items.Add("All")
                    cboGroupList.Items.Add("Capital")
                    cboGroupList.Items.Add("Reserve and Surplus")
                    cboGroupList.Items.Add("Loan Funds")
                    cboGroupList.Items.Add("Current Liabilities")
                    cboGroupList.Items.Add("Provisions")
                    cboGroupList.Items.Add("Others")
                Else
                    cboGroupList.Items.Add("All")
                    cboGroupList.Items.Add("Fixed Assets")
                    cboGroupList.Items.Add("Investments")
                    cboGroupList.Items.Add("Current Assets")
                    cboGroupList.Items.Add("Sundry Debtors")
                    cboGroupList.Items.Add("Loan and Advances")
                    cboGroupList.Items.Add("Others")
                End If
        End Select
    End Sub

    Private Sub btnSaveGroup_Click(sender As Object, e As EventArgs) Handles btnSaveGroup.Click
        Dim strGroupName As String = ""
        ' Needs both an item name and an assigned subgroup; otherwise nothing is saved and the
        ' panel simply closes.
        If txtItemName.Text.Trim <> "" And cboAssignGroup.Text <> "" Then
            ' In profit and loss mode the side comes from the radio buttons, but in balance sheet
            ' mode it comes from the grid's active column.
            Select Case blnPlShow
                Case True
                    If rdoLiability.Checked Then
                        ' Finds the group of the chosen subgroup by matching its text against the
                        ' Item column. The first match wins, and if nothing matches the group is
                        ' saved as an empty string.
                        For intCnt As Int16 = 0 To dtPlTo.Rows.Count - 1
                            If dtPlTo.Rows(intCnt)("Item").ToString = cboAssignGroup.Text Then
                                strGroupName = dtPlTo.Rows(intCnt)("GroupName").ToString
                                Exit For
                            End If
                        Next
                        ' Quotes are doubled in every text value so the literals stay valid SQL.
                        ' AccountType and Particulars record which statement and side the item
                        ' belongs to.
                        StrSql = "Insert into FinCusHorItem(ItemName,SubGroup,GroupName,AccountType,Particulars) " &
                          "values('" & txtItemName.Text.Replace("'", "''") & "','" & cboAssignGroup.Text.Replace("'", "''") & "','" & strGroupName.Replace("'", "''") & "','PL','To') "
                        RunSql(StrSql)
                        ' The first value is the row count before the add, which is the new row's
                        ' index. sprBSH_ComboCloseUp relies on this when it uses a combo value as
                        ' a row index, and the index lies above the fixed item count, so the new
                        ' item gets a subgroup tag.
                        dtPlTo.Rows.Add(dtPlTo.Rows.Count, txtItemName.Text, cboAssignGroup.Text, strGroupName)
                        FillPlToCombobox()
                    ElseIf rdoAssets.Checked Then
                        For intCnt As Int16 = 0 To dtPlBy.Rows.Count - 1
                            If dtPlBy.Rows(intCnt)("Item").ToString = cboAssignGroup.Text Then
                                strGroupName = dtPlBy.Rows(intCnt)("GroupName").ToString
                                Exit For
                            End If
                        Next
                        StrSql = "Insert into FinCusHorItem(ItemName,SubGroup,GroupName,AccountType,Particulars) " &
                          "values('" & txtItemName.Text.Replace("'", "''") & "','" & cboAssignGroup.Text.Replace("'", "''") & "','" & strGroupName.Replace("'", "''") & "','PL','By') "
                        RunSql(StrSql)
                        dtPlBy.Rows.Add(dtPlBy.Rows.Count, txtItemName.Text, cboAssignGroup.Text, strGroupName)
                        FillPlByCombobox()
                    End If
                Case Else
                    If sprBSH_Sheet1.ActiveColumnIndex <= 2 Then
                        For intCnt As Int16 = 0 To dtLiability.Rows.Count - 1
                            If dtLiability.Rows(intCnt)("Item").ToString = cboAssignGroup.Text Then
                                strGroupName = dtLiability.Rows(intCnt)("GroupName").ToString
                                Exit For
                            End If
                        Next
                        StrSql = "Insert into FinCusHorItem(ItemName,SubGroup,GroupName,AccountType,Particulars) " &
                      "values('" & txtItemName.Text.Replace("'", "''") & "','" & cboAssignGroup.Text.Replace("'", "''") & "','" & strGroupName.Replace("'", "''") & "','BS','Lia') "
                        RunSql(StrSql)
                        dtLiability.Rows.Add(dtLiability.Rows.Count, txtItemName.Text, cboAssignGroup.Text, strGroupName)
                        FillLiabilityCombobox()
                    Else
                        For intCnt As Int16 = 0 To dtAsset.Rows.Count - 1
                            If dtAsset.Rows(intCnt)("Item").ToString = cboAssignGroup.Text Then
                                strGroupName = dtAsset.Rows(intCnt)("GroupName").ToString
                                Exit For
                            End If
                        Next

                        StrSql = "Insert into FinCusHorItem(ItemName,SubGroup,GroupName,AccountType,Particulars) " &
                        "values('" & txtItemName.Text.Replace("'", "''") & "','" & cboAssignGroup.Text.Replace("'", "''") & "','" & strGroupName.Replace("'", "''") & "','BS','Asset') "
                        RunSql(StrSql)
                        dtAsset.Rows.Add(dtAsset.Rows.Count, txtItemName.Text, cboAssignGroup.Text, strGroupName)
                        FillAssetCombobox()
                    End If
            End Select
        End If
        ' The panel closes whether or not an item was saved.
        pnlGroup.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces the saved sheet rather than merging with it. The old rows for this assessee, year
    ''' and account type are deleted, an empty table with the right schema is read back, one row is
    ''' added per non-empty grid row, and the table is written with UpdateDataSet. Any error jumps
    ''' to ErrPart.
    ''' </summary>
    Private Sub btnSaveBs_Click(sender As Object, e As EventArgs) Handles btnSaveBs.Click
        On Error GoTo ErrPart
        Dim strAccountId As String = ""
        If blnPlShow Then
            strAccountId = "PL"
        Else
            strAccountId = "BS"
        End If

        StrSql = "Delete from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.Replace("'", "''") & "' AND AccountID='" & strAccountId.ToString & "'"
        RunSql(StrSql)

        ' Returns no rows after the delete, but supplies FinAccountSheet's columns for NewRow and
        ' the query that UpdateDataSet works from.
        StrSql = "Select * from FinAccountSheet where AssesseeNo=" & intAssesseeNo.ToString & " AND FY='" & strFY.Replace("'", "''") & "' AND AccountID='" & strAccountId.ToString & "'"
        Dim dtSet As DataTable = GetTable(StrSql)

        For intCnt As Int16 = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow
            dr = dtSet.NewRow
            With sprBSH_Sheet1
                dr("AssesseeNo") = intAssesseeNo.ToString
                dr("FY") = Trim(strFY)
                dr("AccountID") = strAccountId.ToString
                dr("LTo") = .Cells(intCnt, 0).Text
                ' The Tag holds a subgroup name only for custom items chosen in the combo; other
                ' rows store whatever the Tag holds.
                dr("ToTag") = .Cells(intCnt, 1).Tag
                dr("LParticulars") = .Cells(intCnt, 1).Text
                ' Val stores blank or non-numeric amounts as 0.
                dr("LAmt1") = Val(.Cells(intCnt, 2).Value)
                dr("RBy") = .Cells(intCnt, 3).Text
                dr("ByTag") = .Cells(intCnt, 4).Tag
                dr("RParticulars") = .Cells(intCnt, 4).Text
                dr("RAmt1") = Val(.Cells(intCnt, 5).Value)
                ' The grid row index is saved as the serial number so the layout keeps its order.
                dr("SrNo") = intCnt.ToString
            End With
            dtSet.Rows.Add(dr)
        Next
        UpdateDataSet(StrSql, dtSet)
        ShowMessage("Data Saved Successfully.")
        ' Keeps the success path from falling through into the error handler.
        Exit Sub
ErrPart:
        ' This label identifies the procedure in the error log.
        Dim strProcName As String = "frmFinancialDesktop - SaveAccount3"
        LogError(strProcName)
        ReportErrors()
    End Sub

End Class
