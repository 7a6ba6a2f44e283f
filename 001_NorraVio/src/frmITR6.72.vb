' Lets the user open a detail grid for a row of the balance-sheet liability, balance-sheet asset
' or profit-and-loss grid, loads the stored description and amount lines for that row from
' ITR6IASDetail, and keeps a running total. On save, the stored lines are replaced and the total
' is written back into the originating row. The fields intIASRow, intIASSheet and strAccountType
' carry the opened row's identity from the button click to btnSave_Click, so a save depends on a
' prior open. Separately, the form fills a business-code dropdown and splits the chosen entry into
' code and sub-sector. It also sums each capital-gains deduction grid into its own textbox, and
' those textboxes feed one claim total.
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index in the originating grid, captured when a detail button is clicked; btnSave_Click
    ''' writes the total back into this row.
    ''' </summary>
    Dim intIASRow As Integer
    ''' <summary>
    ''' Which grid opened the detail panel: 0 for liability, 1 for asset, 2 for profit and loss. It
    ''' selects the target grid in btnSave_Click.
    ''' </summary>
    Dim intIASSheet As Integer
    ''' <summary>
    ''' AccountType key: "IASBS" for both balance-sheet grids, "IASPL" for profit and loss. It is
    ''' used for loading, deleting and re-inserting lines.
    ''' </summary>
    Dim strAccountType As String

    Private Sub sprBSLiability_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSLiability.ButtonClicked
        intIASRow = sprBSLiability_Sheet1.ActiveRowIndex
        ' The header key is the Tag of column 5 in the clicked row, and is held in lblHD.
        ' btnSave_Click reuses the label text as the key, so it must stay unchanged between open
        ' and save.
        lblHD.Text = sprBSLiability_Sheet1.Cells(intIASRow, 5).Tag
        grbBSDetail.Visible = True
        strAccountType = "IASBS"
        intIASSheet = 0
        ' Single quotes in FY and header are doubled so the values sit inside SQL string literals.
        strsql = "Select Discription,Amount from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "' and Header= '" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strAccountType & "'"
        Dim dt As DataTable = GetTable(strsql)
        ' When saved lines exist, the grid is bound to them; turning off auto cell types and
        ' headings keeps the grid's designed columns. Otherwise the grid is emptied and given two
        ' blank rows.
        If dt.Rows.Count > 0 Then
            sprIASDetails_Sheet1.DataAutoCellTypes = False
            sprIASDetails_Sheet1.DataAutoHeadings = False
            sprIASDetails_Sheet1.DataSource = dt
        Else
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If
        ' The change handler is called directly, with null arguments it never reads, so txtBSTotal
        ' matches the loaded lines before the panel shows.
        sprIASDetails_Change(Nothing, Nothing)
        ' The single group box is reparented here; adding it to pnlBS takes it out of pnlPL if it
        ' was last shown there.
        pnlBS.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
        grbBSDetail.Visible = True
    End Sub

    Private Sub sprBSAsset_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBSAsset.ButtonClicked
        intIASRow = sprBSAsset_Sheet1.ActiveRowIndex
        lblHD.Text = sprBSAsset_Sheet1.Cells(intIASRow, 5).Tag
        grbBSDetail.Visible = True
        strAccountType = "IASBS"
        ' Same flow as the liability handler, but it marks the asset grid as the write-back
        ' target.
        intIASSheet = 1
        strsql = "Select Discription,Amount from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "' and Header= '" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strAccountType & "'"
        Dim dt As DataTable = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            sprIASDetails_Sheet1.DataAutoCellTypes = False
            sprIASDetails_Sheet1.DataAutoHeadings = False
            sprIASDetails_Sheet1.DataSource = dt
        Else
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If
        sprIASDetails_Change(Nothing, Nothing)
        pnlBS.Controls.Add(grbBSDetail)
        grbBSDetail.Visible = True
        grbBSDetail.BringToFront()
    End Sub

    Private Sub sprIndPL_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIndPL.ButtonClicked
        intIASRow = sprIndPL_Sheet1.ActiveRowIndex
        lblHD.Text = sprIndPL_Sheet1.Cells(intIASRow, 5).Tag
        grbBSDetail.Visible = True
        ' Profit-and-loss lines use their own account type and index 2, and the panel is hosted in
        ' pnlPL.
        strAccountType = "IASPL"
        intIASSheet = 2
        strsql = "Select Discription,Amount from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "' and Header= '" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strAccountType & "'"
        Dim dt As DataTable = GetTable(strsql)
        If dt.Rows.Count > 0 Then
            sprIASDetails_Sheet1.DataAutoCellTypes = False
            sprIASDetails_Sheet1.DataAutoHeadings = False
            sprIASDetails_Sheet1.DataSource = dt
        Else
            sprIASDetails_Sheet1.RowCount = 0
            sprIASDetails_Sheet1.RowCount = 2
        End If
        sprIASDetails_Change(Nothing, Nothing)
        pnlPL.Controls.Add(grbBSDetail)
        grbBSDetail.BringToFront()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Saving replaces rather than edits: every stored line for this key is deleted first, so
        ' an empty grid leaves nothing stored.
        strsql = "Delete from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "' and Header= '" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strAccountType.ToString & "'"
        RunSql(strsql)
        If sprIASDetails_Sheet1.NonEmptyRowCount > 0 Then
            ' After the delete this query matches no rows, so dt supplies only the column layout
            ' for the new rows. The same query text is then passed to UpdateDataSet.
            strsql = "Select * from ITR6IASDetail where AssesseeNo=" & intAssesseeNo.ToString & " and FY='" & Replace(strFY, "'", "''") & "' and Header= '" & Replace(lblHD.Text, "'", "''") & "' and AccountType='" & strAccountType & "'"
            Dim dt As DataTable = GetTable(strsql)
            Dim dr As DataRow
            ' Grid rows 0 to NonEmptyRowCount - 1 become one stored line each, keyed by the same
            ' assessee, FY, header and account type.
            For intRows As Int16 = 0 To sprIASDetails_Sheet1.NonEmptyRowCount - 1
                dr = dt.NewRow()
                dr.Item("AssesseeNo") = intAssesseeNo.ToString()
                dr.Item("FY") = strFY
                dr.Item("Header") = lblHD.Text
                dr.Item("AccountType") = strAccountType
                dr.Item("Discription") = sprIASDetails_Sheet1.Cells(intRows, 0).Text
                ' Val turns a blank amount into 0 and reads only the leading number, so "12abc"
                ' becomes 12.
                dr.Item("Amount") = Val(sprIASDetails_Sheet1.Cells(intRows, 1).Value)
                dt.Rows.Add(dr)
            Next
            UpdateDataSet(strsql, dt)
        End If

        ' The total goes into column 6 of the remembered row. That grid's Change handler is then
        ' called directly, as if the user had edited it.
        If intIASSheet = 0 Then
            sprBSLiability_Sheet1.Cells(intIASRow, 6).Text = Val(txtBSTotal.Text)
            sprBSLiability_Change(Nothing, Nothing)
        ElseIf intIASSheet = 1 Then
            sprBSAsset_Sheet1.Cells(intIASRow, 6).Text = Val(txtBSTotal.Text)
            sprBSAsset_Change(Nothing, Nothing)
        ElseIf intIASSheet = 2 Then
            sprIndPL_Sheet1.Cells(intIASRow, 6).Text = Val(txtBSTotal.Text)
            sprIndPL_Change(Nothing, Nothing)
        End If
        ' Hides the panel through the close handler once saving is done.
        btnClose_Click(Nothing, Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        grbBSDetail.Visible = False
    End Sub


    Private Sub sprIASDetails_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprIASDetails.Change
        ' The total is rebuilt from scratch on each change by summing Val of column 1 over the
        ' non-empty rows. For example, 100, blank and 250.5 give 350.5.
        txtBSTotal.Text = 0
        For intRows As Int16 = 0 To sprIASDetails_Sheet1.NonEmptyRowCount - 1
            txtBSTotal.Text = Val(txtBSTotal.Text) + Val(sprIASDetails_Sheet1.Cells(intRows, 1).Value)
        Next
    End Sub


    Private Sub sprIASDetails_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprIASDetails.Advance
        ' When the user advances forward past the grid's edge, a row is appended so entry can
        ' continue.
        If e.AdvanceNext Then
            sprIASDetails_Sheet1.RowCount += 1
        End If
    End Sub

    Sub AddBusinessCode()
        Dim comboBoxCell As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        ' Codes stored for this assessee are preferred; if there are none, the whole table is
        ' used.
        strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode WHERE AssesseeNo = " & intAssesseeNo.ToString & " order by Sector"
        Dim dt As DataTable = GetTable(strsql)
        If dt.Rows.Count = 0 Then
            strsql = "SELECT Sector,SubSector,Code FROM BusinessNatureCode order by Sector"
            dt = GetTable(strsql)
        End If
        ' VB array bounds make this Rows.Count + 1 slots: slot 0 holds the heading line and data
        ' rows fill slots 1 to n.
        Dim Str(dt.Rows.Count) As String
        Str(0) = "    Sector     |    Sub Sector    |     Code  "
        For intSubRows As Int16 = 0 To dt.Rows.Count - 1
            ' Each item is "Sector | SubSector | Code", the layout ComboCloseUp splits on "|".
            Str(intSubRows + 1) = dt.Rows(intSubRows)("Sector").ToString & " | " & dt.Rows(intSubRows)("SubSector").ToString & " | " & dt.Rows(intSubRows)("Code").ToString
        Next
        comboBoxCell.Items = Str
        comboBoxCell.ListOffset = 0
        comboBoxCell.ListWidth = 0
        comboBoxCell.MaxDrop = 10
        ' Editable lets the user type a value that is not in the list.
        comboBoxCell.Editable = True
        sprBusinessActivity_Sheet1.Columns(0).CellType = comboBoxCell
    End Sub

    Private Sub sprBusinessActivity_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBusinessActivity.ComboCloseUp
        Dim strSector As String = sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text
        If strSector.Contains("|") Then
            ' After a pick, the third field (code) replaces column 0 and the second (sub-sector)
            ' goes to column 1. For example, "Trade | Retail | 0901" gives "0901" and "Retail".
            ' Typed text without "|" is left as it is.
            sprBusinessActivity_Sheet1.Cells(e.Row, 0).Text = Trim(Split(strSector, "|")(2))
            sprBusinessActivity_Sheet1.Cells(e.Row, 1).Text = Trim(Split(strSector, "|")(1))
        End If
    End Sub

    Private Sub sprBusinessActivity_MouseDown(sender As Object, e As MouseEventArgs) Handles sprBusinessActivity.MouseDown
        ' Marks this grid as activeSpread on mouse down, so code reading that variable acts on
        ' this grid.
        activeSpread = sprBusinessActivity
    End Sub

    Private Sub sprCGDeduction54B_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54B.Change
        ' The total starts from "", which Val reads as 0, then adds column 4 of each non-empty
        ' row.
        txtTotalDeduction54B.Text = ""
        For intRows As Integer = 0 To sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54B.Text = Val(txtTotalDeduction54B.Text) + Val(sprCGDeduction54B_Sheet1.Cells(intRows, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54EC_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54EC.Change
        ' Unlike the 54B, 54D, 54G and 54GA grids, this grid's amount is in column 3.
        txtTotalDeduction54EC.Text = ""
        For intRows As Integer = 0 To sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EC.Text = Val(txtTotalDeduction54EC.Text) + Val(sprCGDeduction54EC_Sheet1.Cells(intRows, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54EE_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54EE.Change
        ' This grid also takes its amount from column 3.
        txtTotalDeduction54EE.Text = ""
        For intRows As Integer = 0 To sprCGDeduction54EE_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54EE.Text = Val(txtTotalDeduction54EE.Text) + Val(sprCGDeduction54EE_Sheet1.Cells(intRows, 3).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54G_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54G.Change
        txtTotalDeduction54G.Text = ""
        For intRows As Integer = 0 To sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54G.Text = Val(txtTotalDeduction54G.Text) + Val(sprCGDeduction54G_Sheet1.Cells(intRows, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54GA_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54GA.Change
        txtTotalDeduction54GA.Text = ""
        For intRows As Integer = 0 To sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54GA.Text = Val(txtTotalDeduction54GA.Text) + Val(sprCGDeduction54GA_Sheet1.Cells(intRows, 4).Value)
        Next
    End Sub

    Private Sub sprCGDeduction54D_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCGDeduction54D.Change
        txtTotalDeduction54D.Text = ""
        For intRows As Integer = 0 To sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1
            txtTotalDeduction54D.Text = Val(txtTotalDeduction54D.Text) + Val(sprCGDeduction54D_Sheet1.Cells(intRows, 4).Value)
        Next
    End Sub

    ''' <summary>
    ''' One handler serves all six section totals, so any change to one recomputes the claim total
    ''' as the sum of all six, with blanks counted as 0.
    ''' </summary>
    Private Sub txtTotalDeduction54B_TextChanged(sender As Object, e As EventArgs) Handles txtTotalDeduction54B.TextChanged, txtTotalDeduction54D.TextChanged, txtTotalDeduction54EC.TextChanged, txtTotalDeduction54EE.TextChanged, txtTotalDeduction54G.TextChanged, txtTotalDeduction54GA.TextChanged
        txtTotalDeductClaim.Text = Val(txtTotalDeduction54B.Text) + Val(txtTotalDeduction54D.Text) + Val(txtTotalDeduction54EC.Text) + Val(txtTotalDeduction54EE.Text) + Val(txtTotalDeduction54G.Text) + Val(txtTotalDeduction54GA.Text)
    End Sub

End Class
