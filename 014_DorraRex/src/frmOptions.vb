' Maintains three lookup lists behind an options dialog: the account heads in FinAccountNames, the
' left and right account particulars for each account group, and the asset names with their
' depreciation rates in FinAssetNames. On load, the asset and account-head grids are filled and
' the group combo is set, which loads the particulars grids. Each of the three panel buttons shows
' its panel and raises a flag. OK saves only the first flagged section, checking account heads,
' then account names, then asset names, and then closes the form. All database work goes through
' the shared StrSql string and the RunSql, GetTable and UpdateDataSet helpers.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

Public Class frmOptions
    Public AccountGrpID As Integer = 0
    ''' <summary>
    ''' The three flags are raised by the panel buttons and read by btnOK_Click. Only the first
    ''' raised flag in that order is saved.
    ''' </summary>
    Public blnAccHead As Boolean
    Public blnAccountName As Boolean
    Public blnAssetName As Boolean
    Private intBlankRowIndex As Integer = 0

    Private Sub frmOptions_Load(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every button starts with the violet image borrowed from frmBalanceSheet_PL. The hover
        ' and leave handlers below swap it to green and back.
        btnAccHead.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnAccName.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnAssetName.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnCancel.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        btnOK.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
        ' The flags are cleared so that OK writes nothing unless a panel was opened in this
        ' session.
        blnAssetName = False
        blnAccHead = False
        blnAccountName = False
        TextBackColor(Me.Panel1)
        TextBackColor(Me.pnlAccountHead)
        TextBackColor(Me.pnlAccountName)
        TextBackColor(Me.pnlDep)
        LoadAssetList()
        LoadAccountHeads()
        ' Setting the index raises SelectedIndexChanged when the index actually changes. That
        ' handler fills both particulars grids for group 0.
        cboAcGroup.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills the asset grid from FinAssetNames. It then gives the cell at row number, column 1 of
    ''' frmBalanceSheet_PL's depreciation chart a combo list of the asset names whose AssetBlock
    ''' equals strBlockAsset.
    ''' </summary>
    Public Sub LoadAssetList(ByVal number As Integer, ByVal strBlockAsset As String)
        Dim intRowCnt As Integer = 0
        Dim dt As DataTable
        Dim sprAsset As New CellType.ComboBoxCellType
        ' Rows whose name is a single space are removed before listing, so they never reach the
        ' grid or the combo.
        StrSql = "Delete from FinAssetNames Where AssetNames=' '"
        RunSql(StrSql)
        StrSql = "Select * FROM FinAssetNames ORDER BY AssetNames ASC"
        dt = New DataTable()
        dt = GetTable(StrSql)
        ' On an empty table neither the grid nor the chart cell is touched.
        If dt.Rows.Count > 0 Then
            ' stritem has one slot per table row, but only the rows that match the block are
            ' filled. The other slots stay Nothing and are squeezed out below.
            Dim stritem(dt.Rows.Count - 1) As String
            Dim strcombo() As String
            Dim J As Integer
            For I As Integer = 0 To dt.Rows.Count - 1
                sprAssets_Sheet1.Cells(I, 0).Text = dt.Rows(I).Item("AssetBlock").ToString
                sprAssets_Sheet1.Cells(I, 1).Text = dt.Rows(I).Item("AssetNames").ToString
                ' The stored rate is a fraction shown as a percentage, so 0.15 becomes 15. Zero or
                ' non-numeric text gives 0, because Val returns 0 for it.
                sprAssets_Sheet1.Cells(I, 2).Value = IIf(Val(dt.Rows(I).Item("DepreciationRate").ToString) = 0, 0, Val(dt.Rows(I).Item("DepreciationRate").ToString) * 100)
                If dt.Rows(I).Item("AssetBlock").ToString = strBlockAsset Then
                    stritem(I) = dt.Rows(I).Item("AssetNames").ToString
                    intRowCnt = intRowCnt + 1
                End If
            Next
            ' intRowCnt counts the matching rows. When nothing matches, ReDim to -1 gives an empty
            ' list.
            ReDim strcombo(intRowCnt - 1)
            For K As Integer = 0 To stritem.Length - 1
                ' In VB, comparing a string to Nothing treats Nothing as an empty string. So both
                ' unfilled slots and empty names are skipped.
                If stritem(K) <> Nothing Then
                    ' J starts at 0 and packs the matches in table order. For example, rows A
                    ' (block X), B (block Y) and C (block X) with block X give stritem {A,
                    ' Nothing, C} and strcombo {A, C}.
                    strcombo(J) = stritem(K)
                    J = J + 1
                End If
            Next
            sprAsset.Items = strcombo
            frmBalanceSheet_PL.sprDepChart_Sheet1.Cells(number, 1).CellType = sprAsset

        End If
    End Sub

    ''' <summary>
    ''' Binds the non-empty account names to the account-head grid. When there are none, it first
    ''' seeds default account heads and default LHS and RHS particulars into their tables.
    ''' </summary>
    Private Sub LoadAccountHeads()
        StrSql = "SELECT Id,AccountName,AccountGroupID FROM FinAccountNames where AccountName<>''"
        Dim dt As DataTable = New DataTable()
        dt = GetTable(StrSql)
        If dt.Rows.Count = 0 Then
            ' CShort of a Boolean gives -1 for True and 0 for False. Every seeded row gets that
            ' same value in the Id column.
            Dim testKey As Int16 = CShort(dt.Columns("Id").AutoIncrement)
            dt.Rows.Add(testKey, "Trading Account", "General")
            dt.Rows.Add(testKey, "Profit and Loss Account", "General")
            dt.Rows.Add(testKey, "Trading and Profit and Loss", "General")
            dt.Rows.Add(testKey, "Profit and Loss Appropriation", "General")
            dt.Rows.Add(testKey, "Manufacturing Account", "General")
            dt.Rows.Add(testKey, "Income and Expenditure Account", "General")
            dt.Rows.Add(testKey, "Receipt and Payment Account", "General")
            dt.Rows.Add(testKey, "Capital Account", "General")
            dt.Rows.Add(testKey, "Partners Capital Account", "General")
            dt.Rows.Add(testKey, "Balance Sheet", "Balance Sheet")
            ' The table and its added rows are handed to UpdateDataSet together with the select
            ' that produced it.
            UpdateDataSet(StrSql, dt)
            ' Automatic cell types and column sizing are turned off, so the grid keeps its own
            ' column setup when the table is bound.
            sprAccountHead_Sheet1.DataAutoCellTypes = False
            sprAccountHead_Sheet1.DataAutoSizeColumns = False
            sprAccountHead_Sheet1.DataMember = "FinAccountNames"
            sprAccountHead_Sheet1.RowCount = dt.Rows.Count
            sprAccountHead_Sheet1.DataSource = dt
            '*** LHS and RHS

            dt = New DataTable()
            ' The LHS defaults are appended to whatever rows the table already holds. Their
            ' AccountGroupID values 0, 1 and 2 match the cboAcGroup indexes used for loading and
            ' saving.
            StrSql = "Select AccountParticulars,AccountGroupID From FinLHSAccountParticulars"
            dt = GetTable(StrSql)
            dt.Rows.Add("Advertisement", 0)
            dt.Rows.Add("Bank Charges", 0)
            dt.Rows.Add("Courier Charges", 0)
            dt.Rows.Add("Depreciation", 0)
            dt.Rows.Add("Electricity Charges", 0)
            dt.Rows.Add("Net Profit", 0)
            dt.Rows.Add("Opening Stock", 0)
            dt.Rows.Add("Purchases", 0)
            dt.Rows.Add("Salaries", 0)

            ' These rows go to group 1, the second entry of cboAcGroup.
            dt.Rows.Add("Closing Balance", 1)
            dt.Rows.Add("Household Expenses", 1)
            dt.Rows.Add("Income Tax", 1)
            dt.Rows.Add("LIP", 1)
            dt.Rows.Add("NSC", 1)
            dt.Rows.Add("Other Debits", 1)
            dt.Rows.Add("PPF", 1)
            dt.Rows.Add("TDS", 1)
            dt.Rows.Add("Withdrawals", 1)

            ' These rows go to group 2, the third entry of cboAcGroup.
            dt.Rows.Add("Current Liabilities and Provisions", 2)
            dt.Rows.Add("Provisions", 2)
            dt.Rows.Add("Reserves and Surplus", 2)
            dt.Rows.Add("Secured Loans", 2)
            dt.Rows.Add("Sundry Creditors", 2)
            dt.Rows.Add("Unsecured Loans", 2)
            UpdateDataSet(StrSql, dt)

            '*** RHS
            StrSql = "Select AccountParticulars,AccountGroupID From FinRHSAccountParticulars"
            dt = New DataTable()
            dt = GetTable(StrSql)
            dt.Rows.Add("Closing Stock", 0)
            dt.Rows.Add("Fees Received", 0)
            dt.Rows.Add("Gross Loss", 0)
            dt.Rows.Add("Interest Received", 0)
            dt.Rows.Add("Net Loss", 0)
            dt.Rows.Add("Sales", 0)
            dt.Rows.Add("Sales Return", 0)
            dt.Rows.Add("Service Charges", 0)

            dt.Rows.Add("Interest Income", 1)
            dt.Rows.Add("Opening Balance", 1)
            dt.Rows.Add("Other Credits", 1)
            dt.Rows.Add("Profit during the year", 1)

            dt.Rows.Add("Cash and Bank Balance", 2)
            dt.Rows.Add("Cash at Bank", 2)
            dt.Rows.Add("Cash in Hand", 2)
            dt.Rows.Add("Current Assets", 2)
            dt.Rows.Add("Fixed Assets", 2)
            dt.Rows.Add("Investments", 2)
            dt.Rows.Add("Loans and Advances", 2)
            dt.Rows.Add("Stock in Trade", 2)
            dt.Rows.Add("Sundry Debtors", 2)
            UpdateDataSet(StrSql, dt)
        Else
            sprAccountHead_Sheet1.DataAutoCellTypes = False
            sprAccountHead_Sheet1.DataAutoSizeColumns = False
            sprAccountHead_Sheet1.DataMember = "FinAccountNames"
            sprAccountHead_Sheet1.RowCount = dt.Rows.Count
            sprAccountHead_Sheet1.DataSource = dt
        End If
        ' Column 0 holds Id. It is hidden in both branches but is still bound.
        sprAccountHead_Sheet1.Columns(0).Visible = False
    End Sub

    ''' <summary>
    ''' Saves the section chosen by the first raised flag and then always closes. Because of the
    ''' ElseIf chain, opening several panels saves only one of them.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, _
     ByVal e As System.EventArgs) Handles btnOK.Click
        If blnAccHead = True Then
            Dim dt As DataTable = New DataTable()
            Dim dr As DataRow
            ' A full replace. Every account name is deleted, and the now empty table is refilled
            ' from the grid and written back.
            StrSql = "Delete From FinAccountNames"
            RunSql(StrSql)
            StrSql = "Select * From FinAccountNames"
            dt = GetTable(StrSql)

            ' NonEmptyRowCount counts up to the last row holding data. Blank rows before that are
            ' still saved, with empty text.
            For intR As Integer = 0 To sprAccountHead_Sheet1.NonEmptyRowCount - 1
                dr = dt.NewRow
                dr("AccountName") = sprAccountHead_Sheet1.Cells(intR, 1).Text
                ' Grid column 1 is the name and column 2 the group. Column 0, the old Id, is not
                ' copied.
                dr("AccountGroupID") = sprAccountHead_Sheet1.Cells(intR, 2).Text
                dt.Rows.Add(dr)
            Next
            UpdateDataSet(StrSql, dt)

        ElseIf blnAccountName = True Then
            'LHS Account Particulars
            Dim dt As DataTable
            Dim dr As DataRow
            ' Only the rows of the selected group are replaced. The combo index is used directly
            ' as AccountGroupID.
            StrSql = "Delete From FinLHSAccountParticulars where AccountGroupID=" & cboAcGroup.SelectedIndex.ToString & ""
            RunSql(StrSql)
            StrSql = "Select * From FinLHSAccountParticulars where AccountGroupID=" & cboAcGroup.SelectedIndex.ToString & ""
            dt = GetTable(StrSql)

            ' Each row in column 0 of the LHS grid becomes one particular for that group.
            For intR As Integer = 0 To sprLHSHorizontal_Sheet1.NonEmptyRowCount - 1
                dr = dt.NewRow
                dr("AccountGroupID") = cboAcGroup.SelectedIndex
                dr("AccountParticulars") = sprLHSHorizontal_Sheet1.Cells(intR, 0).Text
                dt.Rows.Add(dr)

            Next
            UpdateDataSet(StrSql, dt)


            'RHS Account Particulars
            StrSql = "Delete From FinRHSAccountParticulars where AccountGroupID=" & cboAcGroup.SelectedIndex.ToString & ""
            RunSql(StrSql)
            StrSql = "Select * From FinRHSAccountParticulars where AccountGroupID=" & cboAcGroup.SelectedIndex.ToString & ""
            dt = GetTable(StrSql)

            For intR As Integer = 0 To sprRHSHorizontal_Sheet1.NonEmptyRowCount - 1
                dr = dt.NewRow
                dr("AccountGroupID") = cboAcGroup.SelectedIndex
                dr("AccountParticulars") = sprRHSHorizontal_Sheet1.Cells(intR, 0).Text
                dt.Rows.Add(dr)
            Next
            UpdateDataSet(StrSql, dt)
        ElseIf blnAssetName = True Then
            ' The asset grid is bound with Id in column 0. A row with an Id is updated in place; a
            ' row without one is inserted as a new asset.
            Dim R As Int16
            ' R is an Int16, so this loop can address at most 32767 rows.
            For R = 0 To sprAssets_Sheet1.NonEmptyRowCount - 1
                If sprAssets_Sheet1.Cells(R, 0).Text.Trim <> "" Then
                    ' Single quotes in the block and name are doubled for the SQL literal. The two
                    ' rates are written as quoted raw cell values.
                    StrSql = "Update FinAssetNames set AssetBlock='" & sprAssets_Sheet1.Cells(R, 1).Text.Replace("'", "''") & "',AssetNames = '" & sprAssets_Sheet1.Cells(R, 2).Text.Replace("'", "''") & "', " & _
                        "DepreciationRate ='" & sprAssets_Sheet1.Cells(R, 3).Value & "', " & _
                        "DepRate2018 ='" & sprAssets_Sheet1.Cells(R, 4).Value & "' where ID=" & Val(sprAssets_Sheet1.Cells(R, 0).Value).ToString & ""
                    RunSql(StrSql)
                Else
                    ' In an insert, the rates pass through Val, so blank or non-numeric text is
                    ' stored as 0.
                    StrSql = "Insert into FinAssetNames (AssetBlock,AssetNames,DepreciationRate,DepRate2018) values('" & sprAssets_Sheet1.Cells(R, 1).Text.Replace("'", "''") & "','" & sprAssets_Sheet1.Cells(R, 2).Text.Replace("'", "''") & "', " & _
                    "" & Val(sprAssets_Sheet1.Cells(R, 3).Value).ToString & ", " & _
                    "" & Val(sprAssets_Sheet1.Cells(R, 4).Value).ToString & ")"
                    RunSql(StrSql)
                End If
            Next
            ' The shared dtAssetName table is refreshed with the saved asset list, sorted by name,
            ' before the grid is rebound.
            StrSql = "Select * FROM FinAssetNames ORDER BY AssetNames ASC"
            dtAssetName = New DataTable()
            dtAssetName = GetTable(StrSql)
            LoadAssetList()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Binds the five asset columns to the asset grid and hides Id. An empty table still leaves one
    ''' blank row for typing, and each row is sized to its preferred height.
    ''' </summary>
    Private Sub LoadAssetList()
        StrSql = "SELECT Id,AssetBlock,AssetNames,DepreciationRate,DepRate2018 FROM FinAssetNames"
        Dim dt As DataTable = New DataTable()
        dt = GetTable(StrSql)
        sprAssets_Sheet1.DataAutoCellTypes = False
        sprAssets_Sheet1.DataAutoSizeColumns = False
        sprAssets_Sheet1.DataMember = "FinAssetNames"
        sprAssets_Sheet1.RowCount = dt.Rows.Count
        sprAssets_Sheet1.DataSource = dt
        If dt.Rows.Count = 0 Then
            sprAssets_Sheet1.RowCount = 1
        End If
        sprAssets_Sheet1.Columns(0).Visible = False
        For intR As Int16 = 0 To sprAssets_Sheet1.RowCount - 1
            sprAssets_Sheet1.Rows(intR).Height = sprAssets_Sheet1.Rows(intR).GetPreferredHeight()
        Next
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, AdvanceNext is true and a row is added. This lets
    ''' the grid grow while typing. The other three grids do the same below.
    ''' </summary>
    Private Sub sprAssets_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAssets.Advance
        If e.AdvanceNext = True Then
            sprAssets_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving. The flags and grid edits are simply dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes the asset in the database at once, without waiting for OK. It uses the Id in column
    ''' 0 of the active row and then removes that grid row. A row with no Id gives Val 0, so the
    ''' delete targets Id 0.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        StrSql = "Delete from FinAssetNames where Id=" & Val(sprAssets_Sheet1.Cells(sprAssets_Sheet1.ActiveRowIndex, 0).Value).ToString & ""
        RunSql(StrSql)
        sprAssets_Sheet1.Rows.Remove(sprAssets_Sheet1.ActiveRowIndex, 1)
    End Sub

    Private Sub sprAccountHead_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAccountHead.Advance
        If e.AdvanceNext = True Then
            sprAccountHead_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprLHSHorizontal_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprLHSHorizontal.Advance
        If e.AdvanceNext = True Then
            sprLHSHorizontal_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprRHSHorizontal_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprRHSHorizontal.Advance
        If e.AdvanceNext = True Then
            sprRHSHorizontal_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Each panel button places its panel at a fixed position and size, brings it to the front and
    ''' raises its flag for OK.
    ''' </summary>
    Private Sub btnAccName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccName.Click
        pnlAccountName.Location = New Point(7, 44)
        pnlAccountName.Size = New Point(553, 344)
        pnlAccountName.BringToFront()
        pnlAccountName.Visible = True
        blnAccountName = True
    End Sub

    ''' <summary>
    ''' The asset panel is larger than the other two to fit the five-column grid.
    ''' </summary>
    Private Sub btnAssetName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssetName.Click
        pnlDep.Location = New Point(12, 40)
        pnlDep.Size = New Point(850, 480)
        pnlDep.BringToFront()
        pnlDep.Visible = True
        blnAssetName = True
    End Sub

    Private Sub btnAccHead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccHead.Click
        pnlAccountHead.Location = New Point(7, 44)
        pnlAccountHead.Size = New Point(553, 344)
        pnlAccountHead.BringToFront()
        pnlAccountHead.Visible = True
        blnAccHead = True
    End Sub

    ''' <summary>
    ''' The hover and leave pairs below only swap between the green and violet images of
    ''' frmBalanceSheet_PL.
    ''' </summary>
    Private Sub btnAccHead_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccHead.MouseHover
        btnAccHead.BackgroundImage = frmBalanceSheet_PL.btnGreen.BackgroundImage
    End Sub

    Private Sub btnAccHead_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccHead.MouseLeave
        btnAccHead.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
    End Sub

    Private Sub btnAccName_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccName.MouseHover
        btnAccName.BackgroundImage = frmBalanceSheet_PL.btnGreen.BackgroundImage
    End Sub

    Private Sub btnAccName_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccName.MouseLeave
        btnAccName.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
    End Sub

    Private Sub btnAssetName_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssetName.MouseHover
        btnAssetName.BackgroundImage = frmBalanceSheet_PL.btnGreen.BackgroundImage
    End Sub

    Private Sub btnAssetName_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssetName.MouseLeave
        btnAssetName.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
    End Sub

    Private Sub btnCancel_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseHover
        btnCancel.BackgroundImage = frmBalanceSheet_PL.btnGreen.BackgroundImage
    End Sub

    Private Sub btnCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.MouseLeave
        btnCancel.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
    End Sub

    Private Sub btnOK_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.MouseHover
        btnOK.BackgroundImage = frmBalanceSheet_PL.btnGreen.BackgroundImage
    End Sub

    Private Sub btnOK_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.MouseLeave
        btnOK.BackgroundImage = frmBalanceSheet_PL.btnViolet.BackgroundImage
    End Sub

    ''' <summary>
    ''' Reloads column 0 of both particulars grids for the group whose index is selected. blnIsMySql
    ''' chooses between the SQL Server connection and the MySQL connection; either one is opened if
    ''' closed and left open.
    ''' </summary>
    Private Sub cboAcGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAcGroup.SelectedIndexChanged

        ' ClearRange empties column 0 but does not reduce RowCount, so rows left over from a
        ' larger group stay blank.
        sprRHSHorizontal_Sheet1.ClearRange(0, 0, sprRHSHorizontal_Sheet1.RowCount, 1, True)
        sprLHSHorizontal_Sheet1.ClearRange(0, 0, sprLHSHorizontal_Sheet1.RowCount, 1, True)

        StrSql = "SELECT AccountParticulars FROM FinLHSAccountParticulars where AccountGroupID=" & cboAcGroup.SelectedIndex.ToString & ""
        ' intR starts at 0 by default for the LHS pass and is reset to 0 before each RHS pass.
        Dim intR As Short
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then
                cnTPIT.Open()
            End If
            Dim cmdAsset As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim dtrField As SqlClient.SqlDataReader = cmdAsset.ExecuteReader

            If dtrField.HasRows Then
                Do While dtrField.Read = True
                    ' Rows are added one by one when the reader returns more rows than the grid
                    ' has. For example, a 5-row grid and 7 particulars add rows 5 and 6.
                    If intR >= sprLHSHorizontal_Sheet1.Rows.Count Then
                        sprLHSHorizontal_Sheet1.RowCount += 1
                    End If
                    sprLHSHorizontal_Sheet1.Cells(intR, 0).Text = dtrField("AccountParticulars").ToString
                    intR += 1
                Loop
            End If
            ' The reader is closed before the RHS query, because the same connection runs that
            ' next command.
            dtrField.Close()

        Else
            If cnTPITMysql.State = ConnectionState.Closed Then
                cnTPITMysql.Open()
            End If
            Dim cmdAsset As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim dtrField As MySql.Data.MySqlClient.MySqlDataReader = cmdAsset.ExecuteReader

            If dtrField.HasRows Then
                Do While dtrField.Read = True
                    If intR >= sprLHSHorizontal_Sheet1.Rows.Count Then
                        sprLHSHorizontal_Sheet1.RowCount += 1
                    End If
                    sprLHSHorizontal_Sheet1.Cells(intR, 0).Text = (dtrField("AccountParticulars")).ToString
                    intR += 1
                Loop
            End If
            dtrField.Close()

        End If

        ' The RHS grid is filled in the same way from FinRHSAccountParticulars.
        StrSql = "SELECT AccountParticulars FROM FinRHSAccountParticulars where AccountGroupID=" & cboAcGroup.SelectedIndex.ToString & ""
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Closed Then
                cnTPIT.Open()
            End If
            Dim cmdAsset As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim dtrField As SqlClient.SqlDataReader = cmdAsset.ExecuteReader
            ' The row counter is reset so that RHS particulars start at row 0.
            intR = 0
            If dtrField.HasRows Then
                Do While dtrField.Read = True
                    If intR >= sprRHSHorizontal_Sheet1.Rows.Count = True Then
                        sprRHSHorizontal_Sheet1.RowCount += 1
                    End If
                    sprRHSHorizontal_Sheet1.Cells(intR, 0).Text = dtrField("AccountParticulars").ToString
                    intR += 1
                Loop
            End If
            dtrField.Close()

        Else
            If cnTPITMysql.State = ConnectionState.Closed Then
                cnTPITMysql.Open()
            End If
            Dim cmdAsset As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            Dim dtrField As MySql.Data.MySqlClient.MySqlDataReader = cmdAsset.ExecuteReader
            intR = 0
            If dtrField.HasRows Then
                Do While dtrField.Read = True
                    If intR >= sprRHSHorizontal_Sheet1.Rows.Count = True Then
                        sprRHSHorizontal_Sheet1.RowCount += 1
                    End If
                    sprRHSHorizontal_Sheet1.Cells(intR, 0).Text = dtrField("AccountParticulars").ToString
                    intR += 1
                Loop
            End If
            ' Closing this reader leaves the MySQL connection free for later commands from this
            ' form.
            dtrField.Close()

        End If
    End Sub

End Class
