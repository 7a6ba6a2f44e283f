' Saves the depreciation worksheet for the current assessee and then warns about sold asset blocks
' that are split across rows. The first grid, sprDepChart_Sheet1, is saved by replacement. Its
' stored DepreciationSheet1 rows for intAssesseeNo and strFY are deleted, and every grid row is
' added back through a DataTable. The second grid, sprDepChart2_Sheet1, is saved one row at a time
' against FinDepComAct for the year chosen in cboDep2FY. Column 0 of that grid holds each row's
' RowId and decides whether the row is inserted or updated. blnIsMySql picks the SQL Server or
' MySQL connection for those commands, and Check_Asset_Sales runs only after both grids are
' written.
Imports System.Data.OleDb
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Security.AccessControl

Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order: delete the first grid's rows, rebuild them, write the second
    ''' grid, then check the sales. Any runtime error jumps to ErrHand and skips all later steps,
    ''' including the success message.
    ''' </summary>
    Private Sub btnDepreciationSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDepreciationSave.Click
        On Error GoTo ErrHand

        ' Deleting first means the Select below returns only the table's columns, with no rows, so
        ' the rebuilt set cannot duplicate what was stored.
        StrSql = "Delete from FinDepreciationSheet where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "' and Sheet='DepreciationSheet1'"
        RunSql(StrSql)

        ' StrSql must still hold this Select when UpdateDataSet runs after the loop, because the
        ' rows are written through it. Reusing StrSql for another statement inside the loop would
        ' change what gets saved.
        StrSql = "Select * from FinDepreciationSheet where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY & "'and Sheet='DepreciationSheet1'"
        Dim dt As DataTable = GetTable(StrSql)
        ' The loop covers rows 0 through NonEmptyRowCount - 1. The Short counter limits it to
        ' 32767 rows.
        For i As Short = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("FY") = strFY
            dr.Item("BlockOfAsset") = sprDepChart_Sheet1.Cells(i, 0).Text
            dr.Item("Asset") = sprDepChart_Sheet1.Cells(i, 1).Text
            ' Val returns the leading numeric part of a cell and 0 for a blank or non-numeric
            ' cell, so empty amount cells are stored as 0. For example, "15.5%" is saved as 15.5.
            dr.Item("DepRate") = Val(sprDepChart_Sheet1.Cells(i, 2).Value)
            ' The rate cell's Tag carries the MoreThan50 value. When Tag is Nothing the column is
            ' not assigned, and the new row keeps the table's default for it.
            If Not sprDepChart_Sheet1.Cells(i, 2).Tag = Nothing Then
                dr.Item("MoreThan50") = sprDepChart_Sheet1.Cells(i, 2).Tag
            End If
            dr.Item("OpeningBal") = Val(sprDepChart_Sheet1.Cells(i, 3).Value)
            dr.Item("AddBef30Sep") = Val(sprDepChart_Sheet1.Cells(i, 4).Value)
            dr.Item("AddAft30Sep") = Val(sprDepChart_Sheet1.Cells(i, 5).Value)
            dr.Item("SaleBef30Sep") = Val(sprDepChart_Sheet1.Cells(i, 6).Value)
            dr.Item("SaleAft30Sep") = Val(sprDepChart_Sheet1.Cells(i, 7).Value)
            dr.Item("Sale") = Val(sprDepChart_Sheet1.Cells(i, 8).Value)
            dr.Item("WDVOn30Sep") = Val(sprDepChart_Sheet1.Cells(i, 9).Value)
            dr.Item("WDVOn31Mar") = Val(sprDepChart_Sheet1.Cells(i, 10).Value)
            dr.Item("WDV") = Val(sprDepChart_Sheet1.Cells(i, 11).Value)
            ' Column 12 is compared with True and stored as the text "Yes" or "No" rather than as
            ' a boolean.
            If sprDepChart_Sheet1.Cells(i, 12).Value = True Then
                dr.Item("BlockExistsFlag") = "Yes"
            Else
                dr.Item("BlockExistsFlag") = "No"
            End If
            dr.Item("DeprOn30Sep") = Val(sprDepChart_Sheet1.Cells(i, 13).Value)
            dr.Item("DeprOn31Mar") = Val(sprDepChart_Sheet1.Cells(i, 14).Value)
            dr.Item("Depreciation") = Val(sprDepChart_Sheet1.Cells(i, 15).Value)
            dr.Item("DeprOnBefore30Sep") = Val(sprDepChart_Sheet1.Cells(i, 16).Value)
            dr.Item("DeprOnAfter30Sep") = Val(sprDepChart_Sheet1.Cells(i, 17).Value)
            dr.Item("AdditionalDep180Days") = Val(sprDepChart_Sheet1.Cells(i, 18).Value)
            dr.Item("TotDepreciation") = Val(sprDepChart_Sheet1.Cells(i, 19).Value)
            dr.Item("DepDisallow") = Val(sprDepChart_Sheet1.Cells(i, 20).Value)
            dr.Item("NetDepreciation") = Val(sprDepChart_Sheet1.Cells(i, 21).Value)
            dr.Item("Expenditure") = Val(sprDepChart_Sheet1.Cells(i, 22).Value)
            dr.Item("ClosingBal") = Val(sprDepChart_Sheet1.Cells(i, 23).Value)
            dr.Item("CapitalGainOrLoss") = Val(sprDepChart_Sheet1.Cells(i, 24).Value)
            ' Grid column 25 is not read; PropAggDep comes from column 26.
            dr.Item("PropAggDep") = Val(sprDepChart_Sheet1.Cells(i, 26).Value)
            ' The round-off checkbox is a single setting for the whole sheet, but it is copied
            ' onto every row.
            dr.Item("ChkRoundoff") = IIf(ChkRoundoff.Checked = True, "YES", "NO")
            ' Index records the grid position counting from 1, so grid row 0 is stored as 1 and
            ' row 4 as 5.
            dr.Item("Index") = i + 1
            dr.Item("Sheet") = "DepreciationSheet1"
            dt.Rows.Add(dr)

            ' Each row is passed to ValidateRate_Assets after it has been added to dt. An error
            ' raised there goes to ErrHand before UpdateDataSet runs.
            ValidateRate_Assets(sprDepChart_Sheet1.Cells(i, 0).Text, Val(sprDepChart_Sheet1.Cells(i, 2).Value))
        Next
        ' Every row added in the loop is written in one call, using the Select text still held in
        ' StrSql.
        UpdateDataSet(StrSql, dt)


        ' The second grid is saved only when a year is chosen in cboDep2FY. Its rows use that
        ' year, not strFY.
        If Not cboDep2FY.Text = "" Then
            ' All FinDepComAct rows for the assessee and year are deleted only when the grid is
            ' empty. Otherwise existing rows are inserted or updated in the loop below, and
            ' nothing is deleted.
            If sprDepChart2_Sheet1.NonEmptyRowCount = 0 Then
                StrSql = "Delete from FinDepComAct where AssesseeNo=@AssesseeNo and FY=@FY"
                ' Both providers receive the same SQL text with @-named parameters, so every
                ' branch below has an identical SQL Server and MySQL copy. A change to a column
                ' must be made in both.
                If blnIsMySql = False Then
                    ' Comparison operators group left to right, so this reads as (State = Open) =
                    ' False. The connection is opened whenever its state is anything but Open, and
                    ' it is left open afterwards.
                    If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                    Dim sqlCmd = New SqlCommand(StrSql, cnTPIT)
                    sqlCmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    sqlCmd.Parameters.AddWithValue("@FY", cboDep2FY.Text)
                    sqlCmd.ExecuteNonQuery()
                Else
                    If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                    Dim sqlCmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    sqlCmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                    sqlCmd.Parameters.AddWithValue("@FY", cboDep2FY.Text)
                    sqlCmd.ExecuteNonQuery()
                End If
            End If

            ' A blank column 0 marks a row that has never been saved, which is inserted. A filled
            ' column 0 holds the stored RowId, and that row is updated.
            For intRow As Integer = 0 To sprDepChart2_Sheet1.NonEmptyRowCount - 1
                If sprDepChart2_Sheet1.Cells(intRow, 0).Text = "" Then
                    StrSql = "Insert into FinDepComAct (AssesseeNo,FY,AssetType,AssetName,PurchaseDate,OriginalCost,WDV,AdditionAmount,UseFullLife,SalvageValue,DepreciableValue,SaleAmount,SaleDate,BalanceDays,DayUsed,DepRate,DepAmount,NetBlock,DepProfit)values(@AssesseeNo,@FY,@AssetType,@AssetName,@PurchaseDate,@OriginalCost,@WDV,@AdditionAmount,@UseFullLife,@SalvageValue,@DepreciableValue,@SaleAmount,@SaleDate,@BalanceDays,@DayUsed,@DepRate,@DepAmount,@NetBlock,@DepProfit)"

                    If blnIsMySql = False Then
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim sqlCmd = New SqlCommand(StrSql, cnTPIT)
                        sqlCmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                        sqlCmd.Parameters.AddWithValue("@FY", cboDep2FY.Text)
                        sqlCmd.Parameters.AddWithValue("@AssetType", sprDepChart2_Sheet1.Cells(intRow, 1).Text)
                        sqlCmd.Parameters.AddWithValue("@AssetName", sprDepChart2_Sheet1.Cells(intRow, 2).Text)
                        sqlCmd.Parameters.AddWithValue("@PurchaseDate", sprDepChart2_Sheet1.Cells(intRow, 3).Text)
                        sqlCmd.Parameters.AddWithValue("@OriginalCost", Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value))
                        sqlCmd.Parameters.AddWithValue("@WDV", Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value))
                        sqlCmd.Parameters.AddWithValue("@AdditionAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value))
                        sqlCmd.Parameters.AddWithValue("@UseFullLife", Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value))
                        sqlCmd.Parameters.AddWithValue("@SalvageValue", Val(sprDepChart2_Sheet1.Cells(intRow, 8).Value))
                        sqlCmd.Parameters.AddWithValue("@DepreciableValue", Val(sprDepChart2_Sheet1.Cells(intRow, 9).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 10).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleDate", sprDepChart2_Sheet1.Cells(intRow, 11).Text)
                        sqlCmd.Parameters.AddWithValue("@BalanceDays", Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value))
                        sqlCmd.Parameters.AddWithValue("@DayUsed", Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value))
                        sqlCmd.Parameters.AddWithValue("@DepRate", Val(sprDepChart2_Sheet1.Cells(intRow, 14).Value))
                        sqlCmd.Parameters.AddWithValue("@DepAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 15).Value))
                        sqlCmd.Parameters.AddWithValue("@NetBlock", Val(sprDepChart2_Sheet1.Cells(intRow, 16).Value))
                        sqlCmd.Parameters.AddWithValue("@DepProfit", Val(sprDepChart2_Sheet1.Cells(intRow, 17).Value))
                        sqlCmd.ExecuteNonQuery()

                        ' The same command object, with its parameters still attached, is reused
                        ' to read back the identity created by the insert. The value is written
                        ' into column 0, so the next save of this row takes the Update branch. For
                        ' example, if the insert produced 42, column 0 becomes "42" and a later
                        ' save updates RowId 42.
                        Dim CommandText As String = "SELECT @@IDENTITY statement"
                        sqlCmd.CommandText = CommandText
                        sprDepChart2_Sheet1.Cells(intRow, 0).Text = sqlCmd.ExecuteScalar.ToString
                    Else
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim sqlCmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        sqlCmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                        sqlCmd.Parameters.AddWithValue("@FY", cboDep2FY.Text)
                        sqlCmd.Parameters.AddWithValue("@AssetType", sprDepChart2_Sheet1.Cells(intRow, 1).Text)
                        sqlCmd.Parameters.AddWithValue("@AssetName", sprDepChart2_Sheet1.Cells(intRow, 2).Text)
                        sqlCmd.Parameters.AddWithValue("@PurchaseDate", sprDepChart2_Sheet1.Cells(intRow, 3).Text)
                        sqlCmd.Parameters.AddWithValue("@OriginalCost", Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value))
                        sqlCmd.Parameters.AddWithValue("@WDV", Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value))
                        sqlCmd.Parameters.AddWithValue("@AdditionAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value))
                        sqlCmd.Parameters.AddWithValue("@UseFullLife", Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value))
                        sqlCmd.Parameters.AddWithValue("@SalvageValue", Val(sprDepChart2_Sheet1.Cells(intRow, 8).Value))
                        sqlCmd.Parameters.AddWithValue("@DepreciableValue", Val(sprDepChart2_Sheet1.Cells(intRow, 9).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 10).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleDate", sprDepChart2_Sheet1.Cells(intRow, 11).Text)
                        sqlCmd.Parameters.AddWithValue("@BalanceDays", Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value))
                        sqlCmd.Parameters.AddWithValue("@DayUsed", Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value))
                        sqlCmd.Parameters.AddWithValue("@DepRate", Val(sprDepChart2_Sheet1.Cells(intRow, 14).Value))
                        sqlCmd.Parameters.AddWithValue("@DepAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 15).Value))
                        sqlCmd.Parameters.AddWithValue("@NetBlock", Val(sprDepChart2_Sheet1.Cells(intRow, 16).Value))
                        sqlCmd.Parameters.AddWithValue("@DepProfit", Val(sprDepChart2_Sheet1.Cells(intRow, 17).Value))
                        sqlCmd.ExecuteNonQuery()

                        ' Same read-back as the SQL Server branch, so a MySQL row also moves from
                        ' insert to update on its next save.
                        Dim CommandText As String = "SELECT @@IDENTITY statement"
                        sqlCmd.CommandText = CommandText
                        sprDepChart2_Sheet1.Cells(intRow, 0).Text = sqlCmd.ExecuteScalar.ToString
                    End If
                Else
                    ' The Where clause matches on AssesseeNo, FY and RowId, so a row is changed
                    ' only if its stored year equals the current cboDep2FY text. The Set clause
                    ' writes AssesseeNo and FY back with the same values used to match.
                    StrSql = "Update FinDepComAct  set AssesseeNo=@AssesseeNo,FY=@FY,AssetType=@AssetType,AssetName=@AssetName,PurchaseDate=@PurchaseDate,OriginalCost=@OriginalCost,WDV=@WDV,AdditionAmount=@AdditionAmount,UseFullLife=@UseFullLife,SalvageValue=@SalvageValue,DepreciableValue=@DepreciableValue,SaleAmount=@SaleAmount,SaleDate=@SaleDate,BalanceDays=@BalanceDays,DayUsed=@DayUsed,DepRate=@DepRate,DepAmount=@DepAmount,NetBlock=@NetBlock,DepProfit=@DepProfit where AssesseeNo=@AssesseeNo and FY=@FY and RowId=@RowId"

                    If blnIsMySql = False Then
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim sqlCmd = New SqlCommand(StrSql, cnTPIT)
                        sqlCmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                        sqlCmd.Parameters.AddWithValue("@FY", cboDep2FY.Text)
                        ' RowId comes from column 0 through Val. A non-numeric value there becomes
                        ' 0.
                        sqlCmd.Parameters.AddWithValue("@RowId", Val(sprDepChart2_Sheet1.Cells(intRow, 0).Value))
                        sqlCmd.Parameters.AddWithValue("@AssetType", sprDepChart2_Sheet1.Cells(intRow, 1).Text)
                        sqlCmd.Parameters.AddWithValue("@AssetName", sprDepChart2_Sheet1.Cells(intRow, 2).Text)
                        sqlCmd.Parameters.AddWithValue("@PurchaseDate", sprDepChart2_Sheet1.Cells(intRow, 3).Text)
                        sqlCmd.Parameters.AddWithValue("@OriginalCost", Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value))
                        sqlCmd.Parameters.AddWithValue("@WDV", Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value))
                        sqlCmd.Parameters.AddWithValue("@AdditionAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value))
                        sqlCmd.Parameters.AddWithValue("@UseFullLife", Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value))
                        sqlCmd.Parameters.AddWithValue("@SalvageValue", Val(sprDepChart2_Sheet1.Cells(intRow, 8).Value))
                        sqlCmd.Parameters.AddWithValue("@DepreciableValue", Val(sprDepChart2_Sheet1.Cells(intRow, 9).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 10).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleDate", sprDepChart2_Sheet1.Cells(intRow, 11).Text)
                        sqlCmd.Parameters.AddWithValue("@BalanceDays", Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value))
                        sqlCmd.Parameters.AddWithValue("@DayUsed", Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value))
                        sqlCmd.Parameters.AddWithValue("@DepRate", Val(sprDepChart2_Sheet1.Cells(intRow, 14).Value))
                        sqlCmd.Parameters.AddWithValue("@DepAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 15).Value))
                        sqlCmd.Parameters.AddWithValue("@NetBlock", Val(sprDepChart2_Sheet1.Cells(intRow, 16).Value))
                        sqlCmd.Parameters.AddWithValue("@DepProfit", Val(sprDepChart2_Sheet1.Cells(intRow, 17).Value))
                        sqlCmd.ExecuteNonQuery()
                    Else
                        ' This branch mirrors the SQL Server update above, parameter for
                        ' parameter, on the MySQL connection.
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim sqlCmd = New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        sqlCmd.Parameters.AddWithValue("@AssesseeNo", intAssesseeNo.ToString)
                        sqlCmd.Parameters.AddWithValue("@FY", cboDep2FY.Text)
                        sqlCmd.Parameters.AddWithValue("@RowId", Val(sprDepChart2_Sheet1.Cells(intRow, 0).Value))
                        sqlCmd.Parameters.AddWithValue("@AssetType", sprDepChart2_Sheet1.Cells(intRow, 1).Text)
                        sqlCmd.Parameters.AddWithValue("@AssetName", sprDepChart2_Sheet1.Cells(intRow, 2).Text)
                        sqlCmd.Parameters.AddWithValue("@PurchaseDate", sprDepChart2_Sheet1.Cells(intRow, 3).Text)
                        sqlCmd.Parameters.AddWithValue("@OriginalCost", Val(sprDepChart2_Sheet1.Cells(intRow, 4).Value))
                        sqlCmd.Parameters.AddWithValue("@WDV", Val(sprDepChart2_Sheet1.Cells(intRow, 5).Value))
                        sqlCmd.Parameters.AddWithValue("@AdditionAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 6).Value))
                        sqlCmd.Parameters.AddWithValue("@UseFullLife", Val(sprDepChart2_Sheet1.Cells(intRow, 7).Value))
                        sqlCmd.Parameters.AddWithValue("@SalvageValue", Val(sprDepChart2_Sheet1.Cells(intRow, 8).Value))
                        sqlCmd.Parameters.AddWithValue("@DepreciableValue", Val(sprDepChart2_Sheet1.Cells(intRow, 9).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 10).Value))
                        sqlCmd.Parameters.AddWithValue("@SaleDate", sprDepChart2_Sheet1.Cells(intRow, 11).Text)
                        sqlCmd.Parameters.AddWithValue("@BalanceDays", Val(sprDepChart2_Sheet1.Cells(intRow, 12).Value))
                        sqlCmd.Parameters.AddWithValue("@DayUsed", Val(sprDepChart2_Sheet1.Cells(intRow, 13).Value))
                        sqlCmd.Parameters.AddWithValue("@DepRate", Val(sprDepChart2_Sheet1.Cells(intRow, 14).Value))
                        sqlCmd.Parameters.AddWithValue("@DepAmount", Val(sprDepChart2_Sheet1.Cells(intRow, 15).Value))
                        sqlCmd.Parameters.AddWithValue("@NetBlock", Val(sprDepChart2_Sheet1.Cells(intRow, 16).Value))
                        sqlCmd.Parameters.AddWithValue("@DepProfit", Val(sprDepChart2_Sheet1.Cells(intRow, 17).Value))
                        sqlCmd.ExecuteNonQuery()
                    End If
                End If

            Next
        End If

        ' The check runs after everything has been written, so its warning cannot stop the save.
        ' The success message is shown whether or not a warning appeared.
        Check_Asset_Sales()
        ShowMessage("Data Saved Successfully")
        Exit Sub
ErrHand:
        ' This fixed label identifies the handler to LogError, and ReportErrors runs after it.
        Dim ProcName As String = "frmFinancialDesktop - btnSaveDepereciation"
        LogError(ProcName)
        ReportErrors()
    End Sub

    ''' <summary>
    ''' For each row with a sale before or after 30 Sep (columns 6 or 7 above zero), all other rows
    ''' are scanned for the same block name and rate. At most one warning is shown, because the
    ''' first match ends the method. For example, if rows 0 and 3 are both "Plant" at 15 and only
    ''' row 3 has a sale, the outer pass at row 3 finds row 0 and warns. The Sale total in column 8
    ''' is not tested.
    ''' </summary>
    Private Sub Check_Asset_Sales()
        Dim BlockOfAsset As String
        Dim DepRate As Double
        For intRow As Short = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
            ' A row with no sale in either half of the year is skipped, even if other rows share
            ' its block and rate.
            If Val(sprDepChart_Sheet1.Cells(intRow, 6).Value) > 0 Or Val(sprDepChart_Sheet1.Cells(intRow, 7).Value) > 0 Then
                BlockOfAsset = sprDepChart_Sheet1.Cells(intRow, 0).Text
                DepRate = Val(sprDepChart_Sheet1.Cells(intRow, 2).Value)

                For intR As Short = 0 To sprDepChart_Sheet1.NonEmptyRowCount - 1
                    ' Excluding intRow keeps a row from matching itself. Rates are compared as
                    ' exact Double values from Val, so 15 and 15.0 match but "15" and "15%" also
                    ' match, since both read as 15.
                    If sprDepChart_Sheet1.Cells(intR, 0).Text = BlockOfAsset And Val(sprDepChart_Sheet1.Cells(intR, 2).Value) = DepRate And Not intR = intRow Then
                        ShowErrorMessage("Sales consideration is available, so marge(make a single entry) Block of Asset '" & BlockOfAsset & "' and Depreciation Rates @" & DepRate.ToString & "% in a single entry.")
                        ' Leaving here ends both loops, so duplicates in later rows are not
                        ' reported until this one is merged.
                        Exit Sub
                    End If
                Next

            End If
        Next
    End Sub
End Class
