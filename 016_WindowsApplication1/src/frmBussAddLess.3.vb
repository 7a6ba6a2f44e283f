' Handles the business add/less adjustment grid and the goods-carriage, LIC agent and
' income-from-firm grids on this form. It recomputes add/less totals and switches cells to a
' button or plain text as descriptions change. It loads each grid whose group box is visible and
' writes grid rows back to their tables. Every query is keyed on the shared intAssesseeNo, strAY
' and intBussSrNo, and StrSql is reused as scratch text. blnIsMySql picks between the cnTPIT
' (SqlClient) and cnTPITMysql (MySqlClient) connections, and each is opened on demand if it is not
' already open.
Imports MySql.Data.MySqlClient

Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Columns 0 and 3 hold the addition and deduction descriptions. A listed description gets a
    ''' "Details" button in column 2 or 5 and locks the amount column (1 or 4). Any other
    ''' description gets a locked text cell there and unlocks the amount. For example, Row 2, Col 0
    ''' = "Deemed income under section 43CA" gives intCol 2: cell (2,1) is locked and cell (2,2)
    ''' becomes an unlocked button. Edits in amount columns 1 or 4 only refresh the totals.
    ''' </summary>
    Public Sub ChangeSpreadAddLess(ByVal Row As Integer, ByVal Col As Integer)
        Dim strItem As String
        Dim intCol As Integer
        Dim spdBtn As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim spdText As New FarPoint.Win.Spread.CellType.TextCellType
        Dim celType As Object

        ' A blank cell exits before any lock or cell type changes, so clearing a description keeps
        ' the previous settings for that row.
        If sprAddLess_Sheet1.Cells(Row, Col).Text = "" Then Exit Sub
        Select Case Col
            Case 0
                Select Case sprAddLess_Sheet1.Cells(Row, Col).Text
                    ' Texts must match the combo entries exactly, including spacing and "&" forms;
                    ' any other wording falls through to "None".
                    Case "Amount debited to P & L A/c to the extent disallowable u/s 36",
                        "Amount debited to P & L A/c to the extent disallowable u/s 37",
                        "Amount debited to P & L A/c to the extent disallowable u/s 40",
                        "Amount debited to P & L A/c to the extent disallowable u/s 40A",
                        "Amount debited to P & L A/c disallowable u/s 43B",
                        "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA",
                        "Expenses debited to P&L A/c considered under other heads of income",
                        "Any other item or items of addition u/s 28 to 44DA",
                        "Deemed income under section 43CA",
                        "Increase in Profit or Decrease in Loss on account of ICDS adjustments"
                        strItem = "Details"
                        intCol = 2
                    Case Else
                        strItem = "None"
                        intCol = 2
                End Select
            Case 3
                Select Case sprAddLess_Sheet1.Cells(Row, Col).Text
                    ' Entries are matched exactly, so "Exempt Income included  in P & L A/c" needs
                    ' its double space to select the button.
                    Case "Deduction u/s 35 in excess of amount debited to P & L A/c",
                        "Decrease in Profit or Increase in Loss on account of ICDS adjustments",
                        "Amt disallowable u/s 43B in any preceding PY but allowable during PY",
                        "Deduction allowable u/s 35AC",
                        "Deduction u/s 10AA",
                        "Deduction u/s 10A",
                        "Deduction u/s 10B",
                        "Deduction u/s 10BA",
                        "Exempt Income included  in P & L A/c",
                        "Income credited to P&L A/c consider under other heads of income"
                        strItem = "Details"
                        intCol = 5
                    Case Else
                        strItem = "None"
                        intCol = 5
                End Select
            Case 1, 4
                TotalAddLessAmount()
                Exit Sub
            Case Else
                Exit Sub
        End Select
        If strItem = "" Then strItem = "None"
        If strItem = "None" Then
            celType = spdText
            sprAddLess_Sheet1.Cells(Row, intCol - 1).Locked = False
            sprAddLess_Sheet1.Cells(Row, intCol).Locked = True
            ' blnComboClose moves the active column only once, right after it is set, and is reset
            ' here so later edits do not move the cursor.
            If blnComboClose = True Then
                sprAddLess_Sheet1.ActiveColumnIndex = intCol - 1
                blnComboClose = False
            End If
        Else
            ' celType is declared Object, so Text and ButtonColor are set through late binding on
            ' the new ButtonCellType.
            celType = spdBtn
            celType.Text = strItem
            celType.ButtonColor = Color.Transparent
            sprAddLess_Sheet1.Cells(Row, intCol - 1).Locked = True
            sprAddLess_Sheet1.Cells(Row, intCol).Locked = False
            If blnComboClose = True Then
                sprAddLess_Sheet1.ActiveColumnIndex = intCol
                blnComboClose = False
            End If
        End If
        ' The chosen type is assigned last, after its text and colour are set. A new cell-type
        ' object is created on each call, so rows do not share settings.
        sprAddLess_Sheet1.Cells(Row, intCol).CellType = celType
    End Sub
    Private Sub TotalAddLessAmount()
        Dim intTotalRow As Short
        ' Blanking both boxes first makes Val start from 0, since Val("") is 0.
        txtTotalAdditionAmt.Text = ""
        txtTotalDeductionAmt.Text = ""
        ' Sums column 1 (additions) and column 4 (deductions) over non-empty rows, with Val
        ' turning blank or non-numeric cells into 0. For example, amounts 1000 and 250.5 in column
        ' 1 show "1250.5". intTotalRow is a Short, so a sheet past 32767 non-empty rows would
        ' overflow.
        For intTotalRow = 0 To sprAddLess_Sheet1.NonEmptyRowCount - 1
            txtTotalAdditionAmt.Text = Val(txtTotalAdditionAmt.Text) + Val(sprAddLess_Sheet1.Cells(intTotalRow, 1).Value)
            txtTotalDeductionAmt.Text = Val(txtTotalDeductionAmt.Text) + Val(sprAddLess_Sheet1.Cells(intTotalRow, 4).Value)
        Next intTotalRow
    End Sub
    Private Sub LoadBussAddLessDetails()
        ' Each visible group box loads only its own grid. LoadBookAccountDetails is called once
        ' for each visible box that uses it, so it can run more than once.
        If grpAddLess.Visible Then
            LoadAddLessDetails()
            SetSpreadAlternatingRowColor(sprAddLess_Sheet1)
        End If

        If grbCivilConstruction.Visible Then
            LoadBookAccountDetails()
        End If
        If grbGoodsCarriage.Visible Then
            Load44AE()
        End If
        If grpLIC.Visible Then
            LoadLICDetails()
            SetSpreadAlternatingRowColor(sprLICAgent_Sheet1)
            sprLICAgent.Focus()
            sprLICAgent_Sheet1.SetActiveCell(0, 0)
        End If
        If grp44AD.Visible Or grp44ADA.Visible Or grpBooksNotMaintained.Visible Then
            LoadBookAccountDetails()
        End If
        If grpGovtAgent.Visible Then
            LoadBookAccountDetails()
        End If
        ' The firm combo list is built before the saved details are loaded, so column 0 already
        ' uses the combo type. The total is computed after the rows are filled.
        If grpIncomeFromFirm.Visible Then
            LoadFirmAssesseeList()
            LoadInComeFromFirmDetails()
            TotalFirmIncome()
            SetSpreadAlternatingRowColor(sprBussIncomeFromFirm_Sheet1)
            sprBussIncomeFromFirm.Focus()
            sprBussIncomeFromFirm_Sheet1.SetActiveCell(0, 0)
        End If
        If grpInterestAndSalary.Visible Then
            LoadBookAccountDetails()
        End If
    End Sub
    ''' <summary>
    ''' Builds the column-0 combo of firm assessees, those whose status ends in "Firm", as "Name |
    ''' PAN" strings.
    ''' </summary>
    Private Sub LoadFirmAssesseeList()
        Dim strItems() As String
        Dim spdCombo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        Dim i As Integer

        Dim dtTbl As New DataTable

        StrSql = "SELECT AssesseeName,PAN FROM AssesseeInfo WHERE status LIKE '%Firm'"
        dtTbl = Connect.GetTable(StrSql)
        ' Array sizing: 3 rows give i = 2 and ReDim strItems(2). With 1 row or 0 rows, i stays 0
        ' and the array has a single slot. With 0 rows that slot stays Nothing.
        If dtTbl.Rows.Count - 1 > 0 Then i = dtTbl.Rows.Count - 1
        ReDim strItems(i)
        For i = 0 To dtTbl.Rows.Count - 1
            strItems(i) = dtTbl.Rows(i)("AssesseeName").ToString & " | " & dtTbl.Rows(i)("PAN").ToString
        Next i

        spdCombo.Items = strItems
        spdCombo.ListOffset = 0
        spdCombo.ListWidth = 0
        spdCombo.MaxDrop = 10
        ' Editable lets the user type a firm not in the list, and SaveInComeFromFirmDetails stores
        ' the typed text as is.
        spdCombo.Editable = True
        sprBussIncomeFromFirm_Sheet1.Columns(0).CellType = spdCombo
    End Sub
    Private Sub Load44AE()
        Dim i As Short
        ' Setting RowCount to 0 clears earlier contents. Setting it back to 4 gives at least four
        ' blank rows even when nothing is stored.
        sprGoodsCarriage_Sheet1.RowCount = 0
        sprGoodsCarriage_Sheet1.RowCount = 4
        ' The two branches are the same apart from the provider. AY is passed as the @AY
        ' parameter, with Nothing sent as "".
        If Not blnIsMySql Then
            StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & intBussSrNo.ToString
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            Dim cmdList As New SqlClient.SqlCommand(StrSql, cnTPIT)
            cmdList.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim drList As SqlClient.SqlDataReader

            drList = cmdList.ExecuteReader()
            If drList.HasRows = True Then
                Do While drList.Read()
                    ' Adds one row when a fifth or later record arrives. i is a Short starting at
                    ' 0, which indexes the current record.
                    If i >= sprGoodsCarriage_Sheet1.RowCount Then sprGoodsCarriage_Sheet1.RowCount += 1
                    sprGoodsCarriage_Sheet1.Cells(i, 0).Text = drList.Item("CarriageType").ToString()
                    sprGoodsCarriage_Sheet1.Cells(i, 1).Value = Val(drList.Item("NoCarriage").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 2).Value = Val(drList.Item("Months").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 3).Value = Val(drList.Item("NoofTon").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 4).Value = Val(drList.Item("Income44AE").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 5).Value = Val(drList.Item("Income44AEShown").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 6).Text = drList.Item("Desc44AE").ToString()
                    sprGoodsCarriage_Sheet1.Cells(i, 7).Text = drList.Item("OwnedType").ToString()
                    i += 1
                Loop
            End If
            drList.Close()
        Else
            StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & intBussSrNo.ToString
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            Dim cmdList As New MySqlCommand(StrSql, cnTPITMysql)
            cmdList.Parameters.AddWithValue("@AY", If(strAY, ""))
            Dim drList As MySqlDataReader
            drList = cmdList.ExecuteReader()
            If drList.HasRows = True Then
                Do While drList.Read()
                    If i >= sprGoodsCarriage_Sheet1.RowCount Then sprGoodsCarriage_Sheet1.RowCount += 1
                    sprGoodsCarriage_Sheet1.Cells(i, 0).Text = drList.Item("CarriageType").ToString()
                    sprGoodsCarriage_Sheet1.Cells(i, 1).Value = Val(drList.Item("NoCarriage").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 2).Value = Val(drList.Item("Months").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 3).Value = Val(drList.Item("NoofTon").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 4).Value = Val(drList.Item("Income44AE").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 5).Value = Val(drList.Item("Income44AEShown").ToString())
                    sprGoodsCarriage_Sheet1.Cells(i, 6).Text = drList.Item("Desc44AE").ToString()
                    sprGoodsCarriage_Sheet1.Cells(i, 7).Text = drList.Item("OwnedType").ToString()
                    i += 1
                Loop
            End If
            drList.Close()
        End If
        ' ChangeGoodsCarriageDetails runs once with -1, -1 after the grid is filled, whether or
        ' not any rows were read.
        ChangeGoodsCarriageDetails(-1, -1)
    End Sub
    Private Sub Save44AE()
        Dim i As Integer
        Dim drList As DataRow
        Dim dtList As DataTable

        ' The table is read with the same key values the new rows carry, then filled from the
        ' grid.
        StrSql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        dtList = Connect.GetTable(StrSql)

        ' Each non-empty grid row becomes a new DataRow. Numeric cells go through Val, so blanks
        ' are stored as 0.
        For i = 0 To sprGoodsCarriage_Sheet1.NonEmptyRowCount - 1
            drList = dtList.NewRow
            drList("AssesseeNo") = intAssesseeNo
            drList("AY") = strAY
            drList("BussSrNo") = intBussSrNo
            drList("CarriageType") = sprGoodsCarriage_Sheet1.Cells(i, 0).Text
            drList("NoCarriage") = Val(sprGoodsCarriage_Sheet1.Cells(i, 1).Value)
            drList("Months") = Val(sprGoodsCarriage_Sheet1.Cells(i, 2).Value)
            drList("NoofTon") = Val(sprGoodsCarriage_Sheet1.Cells(i, 3).Value)
            drList("Income44AE") = Val(sprGoodsCarriage_Sheet1.Cells(i, 4).Value)
            drList("Income44AEShown") = Val(sprGoodsCarriage_Sheet1.Cells(i, 5).Value)
            drList("Desc44AE") = sprGoodsCarriage_Sheet1.Cells(i, 6).Text
            drList("OwnedType") = sprGoodsCarriage_Sheet1.Cells(i, 7).Text
            dtList.Rows.Add(drList)
        Next
        ' The same SELECT text and the filled table are passed to Connect.UpdateDataSet.
        Connect.UpdateDataSet(StrSql, dtList)
    End Sub
    Private Sub SaveLICDetails()
        Dim i As Integer
        Dim drLIC As DataRow
        Dim dtLIC As DataTable
        ' Existing LIC rows for this assessee, AY and business are deleted first, so the later
        ' SELECT returns an empty table with the right schema.
        If Not blnIsMySql Then
            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()
            StrSql = "DELETE FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & intBussSrNo.ToString
            Dim sqlSPCMD As New SqlClient.SqlCommand(StrSql, cnTPIT)
            sqlSPCMD.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlSPCMD.ExecuteNonQuery()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()
            StrSql = "DELETE FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & intBussSrNo.ToString
            Dim sqlSPCMD As New MySqlCommand(StrSql, cnTPITMysql)
            sqlSPCMD.Parameters.AddWithValue("@AY", If(strAY, ""))
            sqlSPCMD.ExecuteNonQuery()
        End If
        StrSql = "SELECT * FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        dtLIC = Connect.GetTable(StrSql)
        ' Rows come from NonEmptyRowCount, so a blank row between filled rows is still saved.
        For i = 0 To sprLICAgent_Sheet1.NonEmptyRowCount - 1
            drLIC = dtLIC.NewRow
            drLIC("AssesseeNo") = intAssesseeNo
            drLIC("AY") = strAY
            drLIC("BussSrNo") = intBussSrNo
            drLIC("CommissionFrom") = sprLICAgent_Sheet1.Cells(i, 0).Text
            ' Blank amount text is stored as 0, otherwise the cell Value is stored. IIf evaluates
            ' both branches, so Value is always read.
            drLIC("TotalCommissionIncludingBonus") = IIf(sprLICAgent_Sheet1.Cells(i, 1).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 1).Value)
            drLIC("FirstYearCommissionReceived") = IIf(sprLICAgent_Sheet1.Cells(i, 2).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 2).Value)
            drLIC("RenewalCommissionReceived") = IIf(sprLICAgent_Sheet1.Cells(i, 3).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 3).Value)
            drLIC("BonusCommissionAndOther") = IIf(sprLICAgent_Sheet1.Cells(i, 4).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 4).Value)
            drLIC("Deduction") = IIf(sprLICAgent_Sheet1.Cells(i, 5).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 5).Value)
            drLIC("Income") = IIf(sprLICAgent_Sheet1.Cells(i, 6).Text = "", 0, sprLICAgent_Sheet1.Cells(i, 6).Value)
            dtLIC.Rows.Add(drLIC)
        Next
        Connect.UpdateDataSet(StrSql, dtLIC)
    End Sub
    Private Sub SaveInComeFromFirmDetails()
        Dim drTds As DataRow
        Dim dtTds As DataTable
        Dim i As Integer

        ' Old rows are removed through Connect.RunSql before the table is re-read, so saving
        ' replaces the firm rows and does not append to them.
        StrSql = "DELETE FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        Connect.RunSql(StrSql)

        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        dtTds = Connect.GetTable(StrSql)
        For i = 0 To sprBussIncomeFromFirm_Sheet1.NonEmptyRowCount - 1
            ' Rows with no firm name are skipped even when other columns hold amounts.
            If sprBussIncomeFromFirm_Sheet1.Cells(i, 0).Text = "" Then Continue For
            drTds = dtTds.NewRow
            drTds("AssesseeNo") = intAssesseeNo
            drTds("AY") = strAY
            drTds("BussSrNo") = intBussSrNo
            drTds("FirmName") = sprBussIncomeFromFirm_Sheet1.Cells(i, 0).Text
            drTds("FirmPAN") = sprBussIncomeFromFirm_Sheet1.Cells(i, 1).Text
            drTds("FirmAudited") = sprBussIncomeFromFirm_Sheet1.Cells(i, 2).Text
            drTds("Sec92EFlag") = sprBussIncomeFromFirm_Sheet1.Cells(i, 3).Text
            drTds("SalaryAllowable") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 4).Value)
            drTds("InterestAllowable") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 5).Value)
            drTds("TotalSalaryInterest") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 6).Value)
            drTds("ProfitShare") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 7).Value)
            ' Column 8 holds the profit share as a fraction that is scaled to a percent here. For
            ' example, 0.25 is stored as 25.
            drTds("ProfitPercent") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 8).Value) * 100
            drTds("CapitalBalanceOn31stMarch") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 9).Value)
            drTds("SalaryActual") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 10).Value)
            drTds("InterestActual") = Val(sprBussIncomeFromFirm_Sheet1.Cells(i, 11).Value)
            dtTds.Rows.Add(drTds)
        Next i
        Connect.UpdateDataSet(StrSql, dtTds)
    End Sub
End Class
