' Saves and reloads one business entry's detail data on this form, always keyed by intAssesseeNo,
' strAY and intBussSrNo, which must be set before any method runs. SaveBookAccountDetails writes a
' single BookAccountDetails row from whichever group box is visible and, for 2018-19 onward with
' books not maintained, rebuilds the BussBSDetails lines from a grid. The load methods fill grids:
' the ICDS schedule (falling back to BussAdjDetails rows, which it then deletes), add/less items,
' income from firms, and LIC agent commissions. All of them share and overwrite the StrSql field,
' so its value is only meaningful right after it is set.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class frmBussAddLess
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works as an update-or-insert: the existing row is edited in place, or a fresh row is built.
    ''' Only one group's fields are stored, chosen in this order: civil construction, government
    ''' agent, 44AD, 44ADA, otherwise the AOP/firm fields. Columns of the other groups keep whatever
    ''' an existing row already held.
    ''' </summary>
    Private Sub SaveBookAccountDetails()
        StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        Dim blnNew As Boolean
        Dim dtRow As DataRow
        Dim dtData As DataTable
        dtData = GetTable(StrSql)
        ' No match gives a new row and sets blnNew. If several rows match the key, only the first
        ' is updated.
        If dtData.Rows.Count = 0 Then
            blnNew = True
            dtRow = dtData.NewRow
        Else
            dtRow = dtData.Rows(0)
        End If
        ' The key columns are written every time so that a new row carries them.
        dtRow("AssesseeNo") = intAssesseeNo
        dtRow("AY") = strAY
        dtRow("BussSrNo") = intBussSrNo
        ' Val turns blank or non-numeric text into 0 and stops at the first character it cannot
        ' read, so "12a" is stored as 12.
        If grbCivilConstruction.Visible Then
            dtRow("TotaLTurnover") = Val(txtContractorGrossReceipt.Text)
            dtRow("DeemedProfit") = Val(txtContractorProfit.Text)
            dtRow("WorkDone") = Val(txtContractorWorkDone.Text)
            dtRow("MaterialSupplied") = Val(txtContractorMaterialSupplied.Text)
            dtRow("AccountGTO") = Val(txtCivilacGTO.Text)
            dtRow("Account6per") = Val(txt6perCivil.Text)
            dtRow("GTO6PerAbove") = Val(txt6perCivilAbove.Text)
            dtRow("GTO8PerAbove") = Val(txt8perCivilAbove.Text)
            ' Puts the larger of the two values into column 4 of the business grid on frmBusiness.
            ' For example, 50000 and 72000 store 72000. When both are zero the cell is left
            ' untouched. Grid row intBussSrNo - 1 means serial 1 maps to grid row 0.
            If Val(txt44ADCivilAbove.Text) <> 0 Or Val(txt44ADCivil.Text) <> 0 Then
                frmBusiness.sprBusiness_Sheet1.Cells(intBussSrNo - 1, 4).Value = If(Val(txt44ADCivilAbove.Text) > Val(txt44ADCivil.Text), Val(txt44ADCivilAbove.Text), Val(txt44ADCivil.Text))
            End If
        ElseIf grpGovtAgent.Visible Then
            dtRow("GovtAgentCommission") = Val(txtGovtComission.Text)
            dtRow("GovtAgentIncome") = Val(txtGovtIncome.Text)
        ElseIf grp44AD.Visible Then
            dtRow("CashRecp44AD") = Val(txt44ADCash.Text)
            dtRow("TotaLTurnover") = Val(txtTotalTurnOver.Text)
            dtRow("DeemedProfit") = Val(txtDeemedProfit.Text)
            dtRow("NetProfit44AD") = Val(txtNetProfit44AD.Text)
            dtRow("AccountGTO") = Val(txtacGTO.Text)
            dtRow("Account6per") = Val(txt6perGTO.Text)
            dtRow("GTO6PerAbove") = Val(txt6PerAbove.Text)
            dtRow("GTO8PerAbove") = Val(txt8PerAbove.Text)
        ElseIf grp44ADA.Visible Then
            dtRow("AccountGTO") = Val(txtacGTO44ADA.Text)
            dtRow("CashRecp44ADA") = Val(txt44ADACash.Text)
            dtRow("TotaLTurnover") = Val(txtGrossReceipt44ADA.Text)
            dtRow("DeemedProfit") = Val(txtDeemedProfit44ADA.Text)
            dtRow("NetProfit44AD") = Val(txtNetProfit44ADA.Text)
        Else
            dtRow("AOPSalary") = Val(txtSalary.Text)
            dtRow("AOPInterest") = Val(txtInterest.Text)
            dtRow("AOPCommission") = Val(txtCommission.Text)
            dtRow("AOPProfitShare") = Val(txtProfitShare.Text)
            dtRow("AOPTotalIncome") = Val(txtTotalAOPIncome.Text)
            ' Firm name, PAN and the 92E choice are stored as raw text, not through Val.
            dtRow("FirmName") = txtFirmName.Text
            dtRow("FirmPAN") = txtFiirmPAN.Text
            dtRow("Sec92EFlag") = cbo92E.Text
            dtRow("CapitalBalanceOn31stMarch") = Val(txtCapitalBalance.Text)
            dtRow("ProfitPer") = Val(txtProfitPer.Text)
            ' The checkbox is stored as 1 or 0.
            If Me.chkProfitShare.Checked Then
                dtRow("AOPProfitSharFlag") = 1
            Else
                dtRow("AOPProfitSharFlag") = 0
            End If
        End If
        ' This check stands outside the ElseIf chain, so these fields are saved alongside
        ' whichever group branch ran above.
        If grpBooksNotMaintained.Visible Then
            dtRow("GrossReceipts") = Val(txtGrossReceipts.Text)
            dtRow("GrossReceiptsacPayee") = Val(txtacPayee.Text)
            dtRow("GrossProfit") = Val(txtGrossProfit.Text)
            dtRow("Expences") = Val(txtExpences.Text)
            dtRow("NetProfitBooksNotMaintained") = Val(txtNetProfit.Text)
            dtRow("SundryDebtors") = Val(txtSundryDebtors.Text)
            dtRow("SundryCreditors") = Val(txtSundryCreditors.Text)
            dtRow("StockInTrade") = Val(txtStockInTrade.Text)
            dtRow("CashBalance") = Val(txtCashBalance.Text)
        End If
        If Val(txtNetProfit44AD.Text) > 0 Then
            frmBusiness.sprBusiness_Sheet1.Cells(intBussSrNo - 1, 4).Value = Val(txtNetProfit44AD.Text)
        End If
        ' The new row joins the table only after all its columns are filled, and is then handed to
        ' UpdateDataSet with the same query.
        If blnNew Then
            dtData.Rows.Add(dtRow)
        End If
        UpdateDataSet(StrSql, dtData)

        ' Compares the year strings as text. This works because they share one format with the
        ' starting year first: "2019-20" passes, "2017-18" does not.
        If strAY >= "2018-19" And grpBooksNotMaintained.Visible Then
            ' All existing lines for this business are removed first, so the inserts below replace
            ' the whole set rather than merging with it.
            StrSql = "Delete from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BPSrNo = " & intBussSrNo.ToString & ""
            RunSql(StrSql)
            Dim ctr As Int16
            ' With no non-empty rows the loop does not run, leaving the set empty after the
            ' delete.
            For ctr = 0 To sprBooksNotMaintained_Sheet1.NonEmptyRowCount - 1
                ' A row whose liability and asset amounts are both zero or blank is skipped even
                ' if it has descriptions. SrNo is the grid row index, so skipped rows leave gaps:
                ' rows 0 and 2 are saved with SrNo 0 and 2.
                If Val(sprBooksNotMaintained_Sheet1.Cells(ctr, 1).Value) = 0 And Val(sprBooksNotMaintained_Sheet1.Cells(ctr, 3).Value) = 0 Then
                    Continue For
                Else
                    ' Single quotes in the two description cells are doubled so the text stays
                    ' inside its SQL string literal. The amounts pass through Val, so empty cells
                    ' are written as 0.
                    StrSql = "Insert into BussBSDetails (SrNo,AssesseeNo,AY,BPSrNo,LiaDescriptions,LiaAmount,AssDescriptions,AssAmount) values(" & ctr.ToString & "," & intAssesseeNo.ToString & ",'" & strAY.ToString & "'," & intBussSrNo.ToString & ",'" & Replace(sprBooksNotMaintained_Sheet1.Cells(ctr, 0).Text.ToString, "'", "''") & "'," & Val(sprBooksNotMaintained_Sheet1.Cells(ctr, 1).Value).ToString & ",'" & Replace(sprBooksNotMaintained_Sheet1.Cells(ctr, 2).Text, "'", "''") & "'," & Val(sprBooksNotMaintained_Sheet1.Cells(ctr, 3).Value).ToString & ")"
                    RunSql(StrSql)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Fills the ICDS grid, runs its change handler, then fills the add/less grid, recalculates
    ''' each entry and totals them. The add/less step depends on the ICDS step only through the
    ''' shared dtAccount variable being reassigned.
    ''' </summary>
    Public Sub LoadAddLessDetails()
        Dim dtAccount As DataTable
        ' Rows with a null BussSrNo also match, so such ICDS entries appear under every business
        ' of this assessee and year.
        StrSql = "select * from ScheduleICDS where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'And (BussSrNo = " & intBussSrNo.ToString & " or BussSrNo is null)"
        dtAccount = GetTable(StrSql)
        Dim iRow As Int16
        Dim ictr As Integer

        If dtAccount.Rows.Count > 0 Then
            For iRow = 0 To dtAccount.Rows.Count - 1
                ' The grid grows once the index reaches RowCount - 1, keeping one spare row at the
                ' bottom. With RowCount 5, iRow 4 raises it to 6.
                If iRow >= sprSchICDS_Sheet1.RowCount - 1 Then
                    Me.sprSchICDS_Sheet1.RowCount += 1
                End If
                Me.sprSchICDS_Sheet1.Cells(iRow, 0).Text = dtAccount.Rows(iRow)("ICDSDesc").ToString
                ' Val on the text form turns a null amount into 0.
                Me.sprSchICDS_Sheet1.Cells(iRow, 1).Text = Val(dtAccount.Rows(iRow)("ICDSAmount").ToString)
                Me.sprSchICDS_Sheet1.Cells(iRow, 2).Text = Val(dtAccount.Rows(iRow)("ICDSAmtInc").ToString)
                Me.sprSchICDS_Sheet1.Cells(iRow, 3).Text = Val(dtAccount.Rows(iRow)("ICDSAmtDec").ToString)
                Me.sprSchICDS_Sheet1.Cells(iRow, 4).Text = Val(dtAccount.Rows(iRow)("ICDSNetEffect").ToString)
            Next

        Else
            ' Fallback source used only when ScheduleICDS has nothing: BussAdjDetails rows in the
            ' ICDS_Add or ICDS sections. Only the description and amount columns are filled.
            StrSql = "select Description,Amount from BussAdjDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and BussSrNo = " & intBussSrNo.ToString & " and  SectionName in ('ICDS_Add','ICDS')"
            dtAccount.Clear()
            dtAccount = GetTable(StrSql)

            For iRow = 0 To dtAccount.Rows.Count - 1
                If iRow >= sprSchICDS_Sheet1.RowCount - 1 Then
                    Me.sprSchICDS_Sheet1.RowCount += 1
                End If
                Me.sprSchICDS_Sheet1.Cells(iRow, 0).Text = dtAccount.Rows(iRow)("Description").ToString
                Me.sprSchICDS_Sheet1.Cells(iRow, 1).Text = dtAccount.Rows(iRow)("Amount").ToString
            Next
            ' Once copied into the grid, these rows are deleted. A later load therefore finds them
            ' only if they have since been written to ScheduleICDS.
            StrSql = "Delete from BussAdjDetails where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and BussSrNo = " & intBussSrNo.ToString & " and  SectionName in ('ICDS_Add','ICDS')"
            RunSql(StrSql)
        End If
        ' Calls the grid's change handler directly with Nothing for sender and arguments, so
        ' whatever it derives from the ICDS rows reflects the loaded data.
        sprSchICDS_Change(Nothing, Nothing)

        StrSql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        dtAccount.Clear()
        dtAccount = GetTable(StrSql)
        Dim iColumn As Integer
        Dim iAddRow, iLessRow As Integer

        iAddRow = 0
        iLessRow = 0
        ' Clears the data in the add/less grid before refilling it.
        sprAddLess_Sheet1.ClearRange(0, 0, sprAddLess_Sheet1.RowCount - 1, sprAddLess_Sheet1.ColumnCount - 1, True)
        For iRec As Integer = 0 To dtAccount.Rows.Count - 1
            ' Records with these two exact descriptions are never placed in the add/less grid.
            If dtAccount.Rows(iRec)("AddLessDesc").ToString = "Increase in Profit or Decrease in Loss on account of ICDS adjustments" Or dtAccount.Rows(iRec)("AddLessDesc").ToString = "Decrease in Profit or Increase in Loss on account of ICDS adjustments" Then
                Continue For
            End If
            ' Add items go to columns 0-1 and Less items to columns 3-4, each with its own row
            ' counter, so the two lists fill from the top independently. The sequence Add, Less,
            ' Add puts the adds in rows 0 and 1 and the less item in row 0.
            Select Case dtAccount.Rows(iRec)("AddLessType").ToString
                Case "Add"
                    iColumn = 0
                    ictr = iAddRow
                    iAddRow = iAddRow + 1
                Case "Less"
                    iColumn = 3
                    ictr = iLessRow
                    iLessRow = iLessRow + 1
            End Select
            ' Unlike the ICDS grid, this grid grows only when the index equals RowCount, so no
            ' spare row is kept.
            If ictr >= sprAddLess_Sheet1.RowCount Then
                Me.sprAddLess_Sheet1.RowCount += 1
            End If
            Me.sprAddLess_Sheet1.Cells(ictr, iColumn).Text = dtAccount.Rows(iRec)("AddLessDesc").ToString
            Me.sprAddLess_Sheet1.Cells(ictr, iColumn + 1).Text = dtAccount.Rows(iRec)("AddLessAmt").ToString
            ' Each filled entry is processed right away, while totals are computed once after the
            ' loop.
            ChangeSpreadAddLess(ictr, iColumn)
        Next
        TotalAddLessAmount()

    End Sub

    ''' <summary>
    ''' Clears the grid and writes one row per BussIncomeFromFirm record in query order, growing the
    ''' grid when the record count exceeds its rows.
    ''' </summary>
    Public Sub LoadInComeFromFirmDetails()
        Dim iRow As Integer
        Dim dtAccount As DataTable
        sprBussIncomeFromFirm_Sheet1.ClearRange(0, 0, sprBussIncomeFromFirm_Sheet1.RowCount, sprBussIncomeFromFirm_Sheet1.ColumnCount, True)
        StrSql = "SELECT * FROM BussIncomeFromFirm WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        dtAccount = GetTable(StrSql)
        For iRow = 0 To dtAccount.Rows.Count - 1
            If iRow >= sprBussIncomeFromFirm_Sheet1.RowCount Then
                sprBussIncomeFromFirm_Sheet1.RowCount += 1
            End If
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 0).Text = dtAccount.Rows(iRow)("FirmName").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 1).Text = dtAccount.Rows(iRow)("FirmPAN").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 2).Text = dtAccount.Rows(iRow)("FirmAudited").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 3).Text = dtAccount.Rows(iRow)("Sec92EFlag").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 4).Value = dtAccount.Rows(iRow)("SalaryAllowable").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 5).Value = dtAccount.Rows(iRow)("InterestAllowable").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 6).Value = dtAccount.Rows(iRow)("TotalSalaryInterest").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 7).Value = dtAccount.Rows(iRow)("ProfitShare").ToString
            ' The stored percent is divided by 100, so 25 becomes 0.25 in the cell. Blank gives 0.
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 8).Value = Val(dtAccount.Rows(iRow)("ProfitPercent").ToString) / 100
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 9).Value = dtAccount.Rows(iRow)("CapitalBalanceOn31stMarch").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 10).Value = dtAccount.Rows(iRow)("SalaryActual").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 11).Value = dtAccount.Rows(iRow)("InterestActual").ToString
            sprBussIncomeFromFirm_Sheet1.Cells(iRow, 12).Value = dtAccount.Rows(iRow)("EntityType").ToString
        Next
    End Sub

    ''' <summary>
    ''' Reads with a data reader on the shared connection instead of GetTable. The blnIsMySql flag
    ''' picks the SQL Server or MySQL path, and both fill the same seven columns identically.
    ''' </summary>
    Public Sub LoadLICDetails()
        ' intRow starts at 0 by default, and the grid keeps one spare row as in the ICDS grid.
        Dim intRow As Short
        Dim drData As SqlDataReader
        Dim drMysql As MySqlDataReader
        Dim cmdGetData As SqlCommand
        Dim cmdMysql As MySqlCommand
        sprLICAgent_Sheet1.ClearRange(0, 0, sprLICAgent_Sheet1.RowCount - 1, sprLICAgent_Sheet1.ColumnCount - 1, True)

        StrSql = "SELECT * FROM BussLICAgent WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = '" & strAY & "' And BussSrNo = " & intBussSrNo.ToString
        If blnIsMySql = False Then
            ' The shared connection is opened only when needed and is left open afterwards.
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            cmdGetData = New SqlCommand(StrSql, cnTPIT)
            drData = cmdGetData.ExecuteReader
            If drData.HasRows Then
                Do While drData.Read
                    If intRow >= sprLICAgent_Sheet1.RowCount - 1 Then
                        sprLICAgent_Sheet1.RowCount += 1
                    End If
                    sprLICAgent_Sheet1.Cells(intRow, 0).Text = drData("CommissionFrom").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 1).Value = drData("TotalCommissionIncludingBonus").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 2).Value = drData("FirstYearCommissionReceived").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 3).Value = drData("RenewalCommissionReceived").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 4).Value = drData("BonusCommissionAndOther").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 5).Value = drData("Deduction").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 6).Value = drData("Income").ToString
                    intRow = intRow + 1
                Loop
            End If
            ' The reader must be closed because an open reader blocks further commands on the same
            ' SqlConnection.
            drData.Close()
        Else 'for Mysql
            ' MySQL path: same open-if-needed rule on its own shared connection.
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            cmdMysql = New MySqlCommand(StrSql, cnTPITMysql)
            drMysql = cmdMysql.ExecuteReader
            If drMysql.HasRows Then
                Do While drMysql.Read
                    If intRow >= sprLICAgent_Sheet1.RowCount - 1 Then
                        sprLICAgent_Sheet1.RowCount += 1
                    End If
                    sprLICAgent_Sheet1.Cells(intRow, 0).Text = drMysql("CommissionFrom").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 1).Value = drMysql("TotalCommissionIncludingBonus").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 2).Value = drMysql("FirstYearCommissionReceived").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 3).Value = drMysql("RenewalCommissionReceived").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 4).Value = drMysql("BonusCommissionAndOther").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 5).Value = drMysql("Deduction").ToString
                    sprLICAgent_Sheet1.Cells(intRow, 6).Value = drMysql("Income").ToString
                    intRow = intRow + 1
                Loop
            End If
            ' Closing the reader frees the MySQL connection for the next command.
            drMysql.Close()
        End If
    End Sub

End Class
