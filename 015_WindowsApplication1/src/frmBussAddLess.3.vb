' Loads and saves the business schedule grids on this form: goods-carriage rows
' (sprGoodsCarriage), agency commission rows (sprLICAgent), income-from-firm rows
' (sprBussIncomeFromFirm) and add/less adjustments (sprAddLess). Every query is keyed on
' BriteRexMain.intAssesseeNo, strAY and intBussSrNo, so those shared values must be set before any
' of these methods runs. Loading goes through either the SQL Server or the MySQL connection,
' depending on BriteRexMain.blnIsMySql. Saving builds new DataRows from the grid cells and hands
' the table to Connect.UpdateDataSet along with the same SELECT text that filled it. The LIC, firm
' and add/less saves first delete the stored rows for the key.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WindowsApplication1.CalCulation
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win
Imports DITWS
Imports DITWS.UQCList
Imports MySql.Data.MySqlClient
Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

#Region "Library Functions"
    ''' <summary>
    ''' Fills the goods-carriage grid from BussGoodsCarriage for the current assessee, year and
    ''' business. Both branches share the same column mapping and differ only in which provider and
    ''' connection they use.
    ''' </summary>
    Private Sub Load44AE()
        ' Setting the count to 0 before 4 clears any cell values left from an earlier load. The
        ' grid then starts with four blank rows, whether or not records exist.
        sprGoodsCarriage_Sheet1.RowCount = 0
        sprGoodsCarriage_Sheet1.RowCount = 4

        If BriteRexMain.blnIsMySql = False Then
            BriteRexMain.StrSql = _
               "SELECT * FROM BussGoodsCarriage " & _
               "WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & BriteRexMain.intBussSrNo.ToString

            If Not BriteRexMain.cnTPIT.State = ConnectionState.Open Then BriteRexMain.cnTPIT.Open()
            Dim cmdLoadValues As SqlCommand = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
            ' If strAY is Nothing, an empty string is bound instead, so the parameter always has a
            ' value.
            cmdLoadValues.Parameters.AddWithValue("@AY", If(BriteRexMain.strAY, ""))
            Dim drValues As SqlDataReader

            drValues = cmdLoadValues.ExecuteReader()
            If drValues.HasRows Then
                ' i starts at 0 by default. Being Short, it caps the row index at 32767.
                Dim i As Short
                Do While drValues.Read()
                    ' A fifth or later record grows the grid one row at a time. Records 1 to 4
                    ' reuse the preset rows.
                    If i >= sprGoodsCarriage_Sheet1.RowCount Then sprGoodsCarriage_Sheet1.RowCount += 1
                    sprGoodsCarriage_Sheet1.Cells(i, 0).Text = drValues("CarriageType").ToString
                    ' Val turns the text of each numeric column into a Double. Blank or
                    ' non-numeric text becomes 0, so a NULL column shows as 0 rather than empty.
                    sprGoodsCarriage_Sheet1.Cells(i, 1).Value = Val(drValues("NoCarriage").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 2).Value = Val(drValues("Months").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 3).Value = Val(drValues("NoofTon").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 4).Value = Val(drValues("Income44AE").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 5).Value = Val(drValues("Income44AEShown").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 6).Text = drValues("Desc44AE").ToString
                    sprGoodsCarriage_Sheet1.Cells(i, 7).Text = drValues("OwnedType").ToString

                    i += 1
                Loop
            End If
            drValues.Close()
        Else
            BriteRexMain.StrSql = _
               "SELECT * FROM BussGoodsCarriage " & _
               "WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & BriteRexMain.intBussSrNo.ToString

            If Not BriteRexMain.cnTPITMysql.State = ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()
            Dim cmdLoadValues As MySqlCommand = New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
            cmdLoadValues.Parameters.AddWithValue("@AY", If(BriteRexMain.strAY, ""))
            Dim drValues As MySqlDataReader

            drValues = cmdLoadValues.ExecuteReader()
            If drValues.HasRows Then
                Dim i As Short
                Do While drValues.Read()
                    If i >= sprGoodsCarriage_Sheet1.RowCount Then sprGoodsCarriage_Sheet1.RowCount += 1
                    sprGoodsCarriage_Sheet1.Cells(i, 0).Text = drValues("CarriageType").ToString
                    sprGoodsCarriage_Sheet1.Cells(i, 1).Value = Val(drValues("NoCarriage").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 2).Value = Val(drValues("Months").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 3).Value = Val(drValues("NoofTon").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 4).Value = Val(drValues("Income44AE").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 5).Value = Val(drValues("Income44AEShown").ToString)
                    sprGoodsCarriage_Sheet1.Cells(i, 6).Text = drValues("Desc44AE").ToString
                    sprGoodsCarriage_Sheet1.Cells(i, 7).Text = drValues("OwnedType").ToString

                    i += 1
                Loop
            End If
            drValues.Close()
        End If

        ' Runs only after every record is placed and the reader is closed, so it sees the fully
        ' loaded grid.
        ChangeGoodsCarriageDetails(-1, -1)
    End Sub

    ''' <summary>
    ''' Appends one new DataRow per grid row, up to NonEmptyRowCount, to the table fetched for the
    ''' current key. No delete is issued here before the rows are added.
    ''' </summary>
    Private Sub Save44AE()
        Dim drValues As DataRow

        BriteRexMain.StrSql = _
            "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
        Dim dtBussGoodsCarriage As DataTable = Connect.GetTable(BriteRexMain.StrSql)

        ' Grid rows are mapped by position: column 0 is the carriage type, columns 1 to 5 are
        ' numbers, and 6 and 7 are text.
        For i As Integer = 0 To sprGoodsCarriage_Sheet1.NonEmptyRowCount - 1

            drValues = dtBussGoodsCarriage.NewRow()

            drValues("AssesseeNo") = BriteRexMain.intAssesseeNo
            drValues("AY") = BriteRexMain.strAY
            drValues("BussSrNo") = BriteRexMain.intBussSrNo
            drValues("CarriageType") = sprGoodsCarriage_Sheet1.Cells(i, 0).Text
            ' Val on the cell value stores an empty cell as 0, matching how Load44AE reads it
            ' back.
            drValues("NoCarriage") = Val(sprGoodsCarriage_Sheet1.Cells(i, 1).Value)
            drValues("Months") = Val(sprGoodsCarriage_Sheet1.Cells(i, 2).Value)
            drValues("NoofTon") = Val(sprGoodsCarriage_Sheet1.Cells(i, 3).Value)
            drValues("Income44AE") = Val(sprGoodsCarriage_Sheet1.Cells(i, 4).Value)
            drValues("Income44AEShown") = Val(sprGoodsCarriage_Sheet1.Cells(i, 5).Value)
            drValues("Desc44AE") = sprGoodsCarriage_Sheet1.Cells(i, 6).Text
            drValues("OwnedType") = sprGoodsCarriage_Sheet1.Cells(i, 7).Text

            dtBussGoodsCarriage.Rows.Add(drValues)

        Next

        Connect.UpdateDataSet(BriteRexMain.StrSql, dtBussGoodsCarriage)

    End Sub

    ''' <summary>
    ''' Replaces the stored commission rows for the current key with the grid contents. First comes
    ''' a parameterized DELETE on the active provider's connection. The SELECT then yields a table
    ''' with the right columns and is filled with new rows.
    ''' </summary>
    Private Sub SaveLICDetails()

        If BriteRexMain.blnIsMySql = False Then
            Dim cmdSql As SqlCommand
            Dim drValues As DataRow

            If Not BriteRexMain.cnTPIT.State = ConnectionState.Open Then BriteRexMain.cnTPIT.Open()
            BriteRexMain.StrSql = _
                    "DELETE FROM BussLICAgent WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
            cmdSql = New SqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPIT)
            cmdSql.Parameters.AddWithValue("@AY", If(BriteRexMain.strAY, ""))
            ' The delete must happen before the SELECT, so the fetched table holds no old rows and
            ' only grid rows are written.
            cmdSql.ExecuteNonQuery()

            BriteRexMain.StrSql = _
                    "SELECT * FROM BussLICAgent WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
            Dim dtLICAgent As DataTable = Connect.GetTable(BriteRexMain.StrSql)

            ' Every row up to NonEmptyRowCount is saved, including one whose cells are all blank
            ' within that range.
            For i As Integer = 0 To sprLICAgent_Sheet1.NonEmptyRowCount - 1

                drValues = dtLICAgent.NewRow()

                drValues("AssesseeNo") = BriteRexMain.intAssesseeNo
                drValues("AY") = BriteRexMain.strAY
                drValues("BussSrNo") = BriteRexMain.intBussSrNo
                drValues("CommissionFrom") = sprLICAgent_Sheet1.Cells(i, 0).Text
                ' An empty cell is stored as 0. Otherwise the cell's own Value is stored as it is,
                ' without the Val conversion used elsewhere.
                drValues("TotalCommissionIncludingBonus") = IIf(sprLICAgent_Sheet1.Cells(i, 1).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 1).Value)
                drValues("FirstYearCommissionReceived") = IIf(sprLICAgent_Sheet1.Cells(i, 2).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 2).Value)
                drValues("RenewalCommissionReceived") = IIf(sprLICAgent_Sheet1.Cells(i, 3).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 3).Value)
                drValues("BonusCommissionAndOther") = IIf(sprLICAgent_Sheet1.Cells(i, 4).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 4).Value)
                drValues("Deduction") = IIf(sprLICAgent_Sheet1.Cells(i, 5).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 5).Value)
                drValues("Income") = IIf(sprLICAgent_Sheet1.Cells(i, 6).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 6).Value)

                dtLICAgent.Rows.Add(drValues)

            Next

            ' The SELECT text is passed with the table so the same query defines which rows are
            ' written back.
            Connect.UpdateDataSet(BriteRexMain.StrSql, dtLICAgent)
        Else
            Dim cmdSql As MySqlCommand
            Dim drValues As DataRow

            If Not BriteRexMain.cnTPITMysql.State = ConnectionState.Open Then BriteRexMain.cnTPITMysql.Open()
            BriteRexMain.StrSql = _
                    "DELETE FROM BussLICAgent WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
            cmdSql = New MySqlCommand(BriteRexMain.StrSql, BriteRexMain.cnTPITMysql)
            cmdSql.Parameters.AddWithValue("@AY", If(BriteRexMain.strAY, ""))
            cmdSql.ExecuteNonQuery()

            BriteRexMain.StrSql = _
                    "SELECT * FROM BussLICAgent WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
            Dim dtLICAgent As DataTable = Connect.GetTable(BriteRexMain.StrSql)

            For i As Integer = 0 To sprLICAgent_Sheet1.NonEmptyRowCount - 1

                drValues = dtLICAgent.NewRow()

                drValues("AssesseeNo") = BriteRexMain.intAssesseeNo
                drValues("AY") = BriteRexMain.strAY
                drValues("BussSrNo") = BriteRexMain.intBussSrNo
                drValues("CommissionFrom") = sprLICAgent_Sheet1.Cells(i, 0).Text
                drValues("TotalCommissionIncludingBonus") = IIf(sprLICAgent_Sheet1.Cells(i, 1).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 1).Value)
                drValues("FirstYearCommissionReceived") = IIf(sprLICAgent_Sheet1.Cells(i, 2).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 2).Value)
                drValues("RenewalCommissionReceived") = IIf(sprLICAgent_Sheet1.Cells(i, 3).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 3).Value)
                drValues("BonusCommissionAndOther") = IIf(sprLICAgent_Sheet1.Cells(i, 4).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 4).Value)
                drValues("Deduction") = IIf(sprLICAgent_Sheet1.Cells(i, 5).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 5).Value)
                drValues("Income") = IIf(sprLICAgent_Sheet1.Cells(i, 6).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 6).Value)

                dtLICAgent.Rows.Add(drValues)

            Next

            ' Same write-back as the SQL Server branch. The table still comes from
            ' Connect.GetTable, not from the MySQL command above.
            Connect.UpdateDataSet(BriteRexMain.StrSql, dtLICAgent)
        End If

    End Sub

    ''' <summary>
    ''' Rewrites the income-from-firm rows for the current key. It deletes them with Connect.RunSql,
    ''' reloads the now-empty table shape, and adds one row per grid line that has a firm name.
    ''' </summary>
    Private Sub SaveInComeFromFirmDetails()

        Dim drValues As DataRow
        Dim i As Integer

        BriteRexMain.StrSql = _
            "DELETE FROM BussIncomeFromFirm WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
        Connect.RunSql(BriteRexMain.StrSql)

        BriteRexMain.StrSql = _
            "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
        Dim dtBussIncomeFromFirm As DataTable = Connect.GetTable(BriteRexMain.StrSql)

        For i = 0 To sprBussIncomeFromFirm_Sheet1.NonEmptyRowCount - 1

            ' Rows with a blank firm name in column 0 are skipped, so gaps inside the grid do not
            ' create records.
            If sprBussIncomeFromFirm_Sheet1.Cells(i, 0).Text <> "" Then

                drValues = dtBussIncomeFromFirm.NewRow()

                drValues("AssesseeNo") = BriteRexMain.intAssesseeNo
                drValues("AY") = BriteRexMain.strAY
                drValues("BussSrNo") = BriteRexMain.intBussSrNo
                drValues("FirmName") = sprBussIncomeFromFirm_Sheet1.Cells(i, 0).Text
                drValues("FirmPAN") = sprBussIncomeFromFirm_Sheet1.Cells(i, 1).Text
                drValues("FirmAudited") = sprBussIncomeFromFirm_Sheet1.Cells(i, 2).Text
                drValues("Sec92EFlag") = sprBussIncomeFromFirm_Sheet1.Cells(i, 3).Text
                drValues("SalaryAllowable") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 4).Value)
                drValues("InterestAllowable") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 5).Value)
                drValues("TotalSalaryInterest") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 6).Value)
                drValues("ProfitShare") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 7).Value)
                ' The grid keeps the share as a fraction and the table as a percentage. For
                ' example, a cell value of 0.25 is stored as 25.
                drValues("ProfitPercent") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 8).Value) * 100
                drValues("CapitalBalanceOn31stMarch") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 9).Value)
                drValues("SalaryActual") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 10).Value)
                drValues("InterestActual") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 11).Value)
                drValues("EntityType") = sprBussIncomeFromFirm_Sheet1.Cells(i, 12).Text

                dtBussIncomeFromFirm.Rows.Add(drValues)

            End If

        Next

        Connect.UpdateDataSet(BriteRexMain.StrSql, dtBussIncomeFromFirm)

    End Sub

    ''' <summary>
    ''' Saves the add/less adjustments. It first appends the ICDS totals to the grid as extra rows,
    ''' then deletes the stored rows for the key and writes back one row per non-empty description
    ''' cell.
    ''' </summary>
    Private Sub SaveAddLessDetails()

        Dim isNew As Boolean, rowIndex As Short

        ' This is a string comparison of assessment years, which works because they share the
        ' "YYYY-YY" shape. "2025-26" and "2024-25" take the first branch, and "2023-24" takes the
        ' second.
        If BriteRexMain.strAY >= "2024-25" Then
            If Val(txtSchICDSTotalP.Text) <> 0 Then
                ' Writes go to the row just after the last non-empty row. With three filled rows,
                ' NonEmptyRowCount is 3, rowIndex is 2, and the text lands in row 3. RowCount is
                ' raised first so that row exists.
                rowIndex = sprAddLess_Sheet1.NonEmptyRowCount - 1
                sprAddLess_Sheet1.RowCount += 1

                sprAddLess_Sheet1.Cells(rowIndex + 1, 0).Text = "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments"
                sprAddLess_Sheet1.Cells(rowIndex + 1, 1).Text = Val(txtSchICDSTotalP.Text)
            End If

            ' From 2024-25 both totals are checked separately. A nonzero positive total and a
            ' nonzero negative total each get their own row, the second below the first.
            If Val(txtSchICDSTotalN.Text) <> 0 Then
                rowIndex = sprAddLess_Sheet1.NonEmptyRowCount - 1
                sprAddLess_Sheet1.RowCount += 1

                sprAddLess_Sheet1.Cells(rowIndex + 1, 3).Text = "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments"
                sprAddLess_Sheet1.Cells(rowIndex + 1, 4).Text = Val(txtSchICDSTotalN.Text)
            End If
        Else
            ' Before 2024-25 only one ICDS row is added. The positive total wins when both are
            ' nonzero.
            If Val(txtSchICDSTotalP.Text) <> 0 Then
                rowIndex = sprAddLess_Sheet1.NonEmptyRowCount - 1
                sprAddLess_Sheet1.RowCount += 1

                sprAddLess_Sheet1.Cells(rowIndex + 1, 0).Text = "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments"
                sprAddLess_Sheet1.Cells(rowIndex + 1, 1).Text = Val(txtSchICDSTotalP.Text)
            ElseIf Val(txtSchICDSTotalN.Text) <> 0 Then
                rowIndex = sprAddLess_Sheet1.NonEmptyRowCount - 1
                sprAddLess_Sheet1.RowCount += 1

                sprAddLess_Sheet1.Cells(rowIndex + 1, 3).Text = "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments"
                sprAddLess_Sheet1.Cells(rowIndex + 1, 4).Text = Val(txtSchICDSTotalN.Text)
            End If
        End If

        ' The stored rows for the key are removed before the reload, so the table starts empty and
        ' holds only what the loop below adds.
        BriteRexMain.StrSql = _
            "DELETE FROM BussAddLess WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
        Connect.RunSql(BriteRexMain.StrSql)

        BriteRexMain.StrSql = _
            "SELECT * FROM BussAddLess WHERE AssesseeNo = " & BriteRexMain.intAssesseeNo.ToString & " And AY = '" & BriteRexMain.strAY & "' And BussSrNo = " & BriteRexMain.intBussSrNo.ToString
        Dim dtBussAddLess As DataTable = Connect.GetTable(BriteRexMain.StrSql)

        Dim drValues As DataRow
        Dim drFound() As DataRow

        ' Only columns 0 (Add description) and 3 (Less description) start a record. Their amounts
        ' are read from the column to their right, 1 or 4.
        For i As Short = 0 To sprAddLess_Sheet1.NonEmptyRowCount - 1
            For j As Short = 0 To sprAddLess_Sheet1.NonEmptyColumnCount - 1
                Select Case j
                    Case 0, 3
                        If sprAddLess_Sheet1.Cells(i, j).Text.ToString <> "" Then

                            ' An empty table has nothing to match against, so the row is always
                            ' new.
                            If dtBussAddLess.Rows.Count = 0 Then
                                isNew = True
                                drValues = dtBussAddLess.NewRow()
                            Else
                                Select Case j
                                    Case 0
                                        ' Quotes in the description are doubled so it can sit
                                        ' inside the DataTable filter's single-quoted literal. A
                                        ' match needs both the same description and the same type.
                                        drFound = dtBussAddLess.Select("AddLessDesc = '" & Replace(sprAddLess_Sheet1.Cells(i, j).Text.ToString, "'", "''") & "'" & " AND AddLessType='Add'")
                                    Case 3
                                        drFound = dtBussAddLess.Select("AddLessDesc = '" & Replace(sprAddLess_Sheet1.Cells(i, j).Text.ToString, "'", "''") & "'" & " AND AddLessType='Less'")
                                End Select

                                ' When a description repeats with the same type, the later grid
                                ' row overwrites the earlier record's amount instead of adding
                                ' another. For example, two Add rows "Rent" 100 and "Rent" 200
                                ' save as one row with amount 200.
                                If drFound.Length > 0 Then
                                    drValues = drFound(0)
                                    isNew = False
                                Else
                                    drValues = dtBussAddLess.NewRow()
                                    isNew = True
                                End If
                            End If

                            drValues("BussSrNo") = BriteRexMain.intBussSrNo
                            drValues("AssesseeNo") = BriteRexMain.intAssesseeNo
                            drValues("AY") = BriteRexMain.strAY

                            If j = 0 Then
                                ' A blank amount cell is stored as 0. Otherwise the cell's Value
                                ' is stored as it is.
                                drValues("AddLessAmt") = IIf(sprAddLess_Sheet1.Cells(i, 1).Text = "", 0, sprAddLess_Sheet1.Cells(i, 1).Value)
                                drValues("AddLessDesc") = sprAddLess_Sheet1.Cells(i, j).Text
                                drValues("AddLessType") = "Add"
                            ElseIf j = 3 Then
                                drValues("AddLessAmt") = IIf(sprAddLess_Sheet1.Cells(i, 4).Text = "", 0, sprAddLess_Sheet1.Cells(i, 4).Value)
                                drValues("AddLessDesc") = sprAddLess_Sheet1.Cells(i, j).Text
                                drValues("AddLessType") = "Less"
                            End If

                        End If
                End Select

                ' This check runs for every column j, not just 0 and 3. Resetting isNew after the
                ' add stops the same DataRow from being added again on a later column of the same
                ' grid row.
                If isNew = True Then
                    dtBussAddLess.Rows.Add(drValues)
                    isNew = False
                End If

            Next
        Next

        ' The table, now holding one record per distinct description and type, is handed back with
        ' the SELECT that produced it.
        Connect.UpdateDataSet(BriteRexMain.StrSql, dtBussAddLess)

    End Sub

#End Region

End Class
