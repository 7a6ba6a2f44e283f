' Fills this form's input boxes from the saved record for the current intAssesseeNo, strAY and
' intBussSrNo, picking which boxes to fill by which group box is visible. One routine serves both
' back ends: blnIsMySql picks the SQL Server connection cnTPIT or the MySQL connection
' cnTPITMysql, and the two branches run the same queries with the same field mapping. For the
' books-not-maintained layout from AY "2018-19" on, it also reads balance-sheet lines from
' BussBSDetails into a grid sheet and then calls that sheet's change handler. The group
' visibility, strAY, intAssesseeNo, intBussSrNo and, for copying, blnCopyBSData and strPrevAY must
' be set before the call, since both the queries and the mapping read them.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.IO.Compression


Partial Public Class frmBussAddLess
    Inherits Form

    ''' <summary>
    ''' Reads at most one BookAccountDetails row. When no row matches, every box keeps whatever text
    ''' it already had, and the grid load further down still runs.
    ''' </summary>
    Public Sub LoadBookAccountDetails()
        If Not blnIsMySql Then
            ' Only AY goes in as a parameter. The two numbers are joined into the text, so their
            ' values at call time decide which row is read.
            StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & intBussSrNo.ToString()
            ' Opens the shared connection only if it is not already open. It is closed again at
            ' the end of this branch whether or not it was open on entry.
            If cnTPIT.State = ConnectionState.Open Then
            Else
                cnTPIT.Open()
            End If
            Dim cmdNo As SqlCommand
            cmdNo = New SqlCommand(StrSql, cnTPIT)
            cmdNo.Parameters.AddWithValue("@AY", strAY)
            Dim drData As SqlDataReader = cmdNo.ExecuteReader()
            ' Only the first matching row is read, and any further rows with the same keys are
            ' ignored.
            If drData.HasRows Then
                drData.Read()
                ' The ElseIf chain fills one layout only. The first visible group wins, in the
                ' order civil construction, grpGovtAgent, grp44AD, grp44ADA. If none of these is
                ' visible, the AOP and firm boxes are filled instead.
                If grbCivilConstruction.Visible = True Then
                    ' A line guarded by IsDBNull leaves the box's earlier text in place when the
                    ' column is null. The Val lines turn a null column (empty ToString) into 0, so
                    ' those boxes always get a number.
                    If Not IsDBNull(drData("TotaLTurnover")) Then txtContractorGrossReceipt.Text = drData("TotaLTurnover").ToString
                    If Not IsDBNull(drData("DeemedProfit")) Then txtContractorProfit.Text = drData("DeemedProfit").ToString
                    If Not IsDBNull(drData("WorkDone")) Then txtContractorWorkDone.Text = drData("WorkDone").ToString
                    If Not IsDBNull(drData("MaterialSupplied")) Then txtContractorMaterialSupplied.Text = drData("MaterialSupplied").ToString
                    ' Val reads the leading numeric part of the text, and the Double is turned
                    ' back into text on assignment. For example, "1500.50" becomes "1500.5" and an
                    ' empty value becomes "0".
                    txtCivilacGTO.Text = Val(drData("AccountGTO").ToString)
                    txt6perCivil.Text = Val(drData("Account6per").ToString)
                    txt6perCivilAbove.Text = Val(drData("GTO6PerAbove").ToString)
                    txt8perCivilAbove.Text = Val(drData("GTO8PerAbove").ToString)
                ElseIf grpGovtAgent.Visible = True Then
                    If Not IsDBNull(drData("GovtAgentCommission")) Then txtGovtComission.Text = drData("GovtAgentCommission").ToString
                    If Not IsDBNull(drData("GovtAgentIncome")) Then txtGovtIncome.Text = drData("GovtAgentIncome").ToString
                ElseIf grp44AD.Visible = True Then
                    If Not IsDBNull(drData("CashRecp44AD")) Then txt44ADCash.Text = drData("CashRecp44AD").ToString
                    If Not IsDBNull(drData("TotaLTurnover")) Then txtTotalTurnOver.Text = drData("TotaLTurnover").ToString
                    If Not IsDBNull(drData("TotaLTurnover")) Then txtTotalTurnOver.Text = drData("TotaLTurnover").ToString
                    If Not IsDBNull(drData("DeemedProfit")) Then txtDeemedProfit.Text = drData("DeemedProfit").ToString
                    If Not IsDBNull(drData("NetProfit44AD")) Then txtNetProfit44AD.Text = drData("NetProfit44AD").ToString
                    txtacGTO.Text = Val(drData("AccountGTO").ToString)
                    txt6perGTO.Text = Val(drData("Account6per").ToString)
                    txt6PerAbove.Text = Val(drData("GTO6PerAbove").ToString)
                    txt8PerAbove.Text = Val(drData("GTO8PerAbove").ToString)
                    ' When only the net profit was saved, it is copied into txt8PerAbove. Example:
                    ' NetProfit44AD 120000, GTO6PerAbove null and GTO8PerAbove 0 give Val values
                    ' 120000, 0 and 0, so txt8PerAbove becomes "120000". A nonzero value in either
                    ' above box keeps the saved split.
                    If Val(txtNetProfit44AD.Text) > 0 And Val(txt6PerAbove.Text) = 0 And Val(txt8PerAbove.Text) = 0 Then
                        txt8PerAbove.Text = txtNetProfit44AD.Text
                    End If
                ElseIf grp44ADA.Visible = True Then
                    ' Every box here goes through Val, so a null column shows 0 rather than
                    ' keeping earlier text. The net profit for this layout is also read from the
                    ' NetProfit44AD column.
                    txtacGTO44ADA.Text = Val(drData("AccountGTO").ToString)
                    txt44ADACash.Text = Val(drData("CashRecp44ADA").ToString)
                    txtGrossReceipt44ADA.Text = Val(drData("TotaLTurnover").ToString)
                    txtDeemedProfit44ADA.Text = Val(drData("DeemedProfit").ToString)
                    txtNetProfit44ADA.Text = Val(drData("NetProfit44AD").ToString)
                Else
                    ' Columns read here without IsDBNull (FirmName, FirmPAN, Sec92EFlag, the
                    ' capital balance and ProfitPer) become empty text when null, which clears
                    ' those boxes.
                    If Not IsDBNull(drData("AOPSalary")) Then txtSalary.Text = drData("AOPSalary").ToString
                    If Not IsDBNull(drData("AOPInterest")) Then txtInterest.Text = drData("AOPInterest").ToString
                    If Not IsDBNull(drData("AOPCommission")) Then txtCommission.Text = drData("AOPCommission").ToString
                    If Not IsDBNull(drData("AOPProfitShare")) Then txtProfitShare.Text = drData("AOPProfitShare").ToString
                    If Not IsDBNull(drData("AOPTotalIncome")) Then txtTotalAOPIncome.Text = drData("AOPTotalIncome").ToString
                    txtFirmName.Text = drData("FirmName").ToString
                    txtFiirmPAN.Text = drData("FirmPAN").ToString
                    cbo92E.Text = drData("Sec92EFlag").ToString

                    txtCapitalBalance.Text = drData("CapitalBalanceOn31stMarch").ToString
                    txtProfitPer.Text = drData("ProfitPer").ToString
                    ' Only the exact text "True" ticks the box. Null, "False" or any other text
                    ' such as "1" clears it.
                    If drData("AOPProfitSharFlag").ToString = "True" Then
                        chkProfitShare.Checked = True
                    Else
                        chkProfitShare.Checked = False
                    End If
                End If
                ' This block is separate from the chain above. It runs with whichever layout was
                ' filled, whenever the books-not-maintained group is visible.
                If grpBooksNotMaintained.Visible = True Then
                    txtGrossReceipts.Text = drData("GrossReceipts").ToString
                    txtacPayee.Text = drData("GrossReceiptsacPayee").ToString
                    txtGrossProfit.Text = drData("GrossProfit").ToString
                    txtExpences.Text = drData("Expences").ToString
                    txtNetProfit.Text = drData("NetProfitBooksNotMaintained").ToString
                    ' strAY is compared as a string. With the fixed "yyyy-yy" form the start year
                    ' decides, so "2016-17" and "2017-18" load these four boxes, while later years
                    ' take their figures from the grid loaded below.
                    If strAY <= "2017-18" Then
                        txtSundryDebtors.Text = Val(drData("SundryDebtors").ToString)
                        txtSundryCreditors.Text = Val(drData("SundryCreditors").ToString)
                        txtStockInTrade.Text = Val(drData("StockInTrade").ToString)
                        txtCashBalance.Text = Val(drData("CashBalance").ToString)
                    End If
                End If
            End If
            ' The reader is closed before the next command runs on the same connection, because
            ' the connection carries one open reader at a time.
            drData.Close()


            ' And evaluates both sides here. The grid is loaded only for the books-not-maintained
            ' layout in AY "2018-19" or later.
            If grpBooksNotMaintained.Visible = True And strAY >= "2018-19" Then
                StrSql = "Select LiaDescriptions,LiaAmount,AssDescriptions,AssAmount   from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BPSrNo = " & intBussSrNo.ToString() &
                    ""

                ' The query text is the same either way. blnCopyBSData only changes the AY
                ' parameter below, so the rows are read for strPrevAY instead of strAY.
                If blnCopyBSData = True Then
                    StrSql = "Select LiaDescriptions,LiaAmount,AssDescriptions,AssAmount   from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BPSrNo = " & intBussSrNo.ToString() &
                               ""
                End If
                cmdNo = New SqlCommand(StrSql, cnTPIT)
                cmdNo.Parameters.AddWithValue("@AY", If(blnCopyBSData = True, strPrevAY, strAY))
                drData = cmdNo.ExecuteReader()
                Dim strLia As String
                Dim strAss As String
                If drData.HasRows Then
                    ' Each row can carry one liability line and one asset line, and each side is
                    ' placed by its description into a fixed grid cell. Liabilities go in column
                    ' 1, rows 0 to 5. Assets go in column 3, rows 0 to 7.
                    Do While drData.Read()
                        strLia = drData("LiaDescriptions").ToString()
                        ' A liability description that is not listed here is skipped. A later row
                        ' with the same description overwrites the same cell.
                        Select Case strLia
                            Case "Partners/ Members own Capital"
                                sprBooksNotMaintained_Sheet1.Cells(0, 1).Text = Val(drData("LiaAmount").ToString())
                            Case "Secured Loans"
                                sprBooksNotMaintained_Sheet1.Cells(1, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Unsecured Loans"
                                sprBooksNotMaintained_Sheet1.Cells(2, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Advances"
                                sprBooksNotMaintained_Sheet1.Cells(3, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Sundry Creditors"
                                sprBooksNotMaintained_Sheet1.Cells(4, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Other Liabilities"
                                sprBooksNotMaintained_Sheet1.Cells(5, 1).Text = Val(drData("LiaAmount").ToString())

                        End Select

                        strAss = drData("AssDescriptions").ToString()
                        Select Case strAss
                            Case "Fixed Assets"
                                sprBooksNotMaintained_Sheet1.Cells(0, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Inventories"
                                sprBooksNotMaintained_Sheet1.Cells(1, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Sundry Debtors"
                                sprBooksNotMaintained_Sheet1.Cells(2, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Balance with Banks"
                                sprBooksNotMaintained_Sheet1.Cells(3, 3).Text = Val(drData("AssAmount").ToString())

                            ' Both spellings land in the same row 3 asset cell.
                            Case "Balance with Canks"
                                sprBooksNotMaintained_Sheet1.Cells(3, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Cash-in-Hand"
                                sprBooksNotMaintained_Sheet1.Cells(4, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Loans and Advances"
                                sprBooksNotMaintained_Sheet1.Cells(5, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Investments"
                                sprBooksNotMaintained_Sheet1.Cells(7, 3).Text = Val(drData("AssAmount").ToString())
                            ' Any other asset description goes to row 6, including an empty one
                            ' from a null column. Val of empty text is 0, so such a row writes 0
                            ' there, and the last such row read sets the cell.
                            Case Else
                                sprBooksNotMaintained_Sheet1.Cells(6, 3).Text = Val(drData("AssAmount").ToString())
                        End Select
                    Loop
                End If
                drData.Close()

                ' The sheet's change handler is called directly with no sender or event arguments,
                ' once after all cells are filled, so its handling runs on the loaded values.
                sprBooksNotMaintained_Change(Nothing, Nothing)
            End If
            ' Closes the connection even if the caller had it open before this method ran.
            cnTPIT.Close()
        Else


            ' MySQL branch: it runs the same queries, mapping and rules as above on cnTPITMysql
            ' through MySqlCommand and MySqlDataReader. A change to one branch has to be repeated
            ' in the other to keep both back ends in step.
            StrSql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BussSrNo = " & intBussSrNo.ToString()
            If cnTPITMysql.State = ConnectionState.Open Then
            Else
                cnTPITMysql.Open()
            End If
            Dim cmdNo As New MySqlCommand(StrSql, cnTPITMysql)
            cmdNo.Parameters.AddWithValue("@AY", strAY)
            Dim drData As MySqlDataReader = cmdNo.ExecuteReader()
            ' As above, only the first row is used, and a missing row leaves the boxes as they
            ' were.
            If drData.HasRows Then
                drData.Read()
                ' The same layout chain applies: the first visible group wins, otherwise the AOP
                ' and firm boxes are filled.
                If grbCivilConstruction.Visible = True Then
                    If Not IsDBNull(drData("TotaLTurnover")) Then txtContractorGrossReceipt.Text = drData("TotaLTurnover").ToString
                    If Not IsDBNull(drData("DeemedProfit")) Then txtContractorProfit.Text = drData("DeemedProfit").ToString
                    If Not IsDBNull(drData("WorkDone")) Then txtContractorWorkDone.Text = drData("WorkDone").ToString
                    If Not IsDBNull(drData("MaterialSupplied")) Then txtContractorMaterialSupplied.Text = drData("MaterialSupplied").ToString
                    txtCivilacGTO.Text = Val(drData("AccountGTO").ToString)
                    txt6perCivil.Text = Val(drData("Account6per").ToString)
                    txt6perCivilAbove.Text = Val(drData("GTO6PerAbove").ToString)
                    txt8perCivilAbove.Text = Val(drData("GTO8PerAbove").ToString)
                ElseIf grpGovtAgent.Visible = True Then
                    If Not IsDBNull(drData("GovtAgentCommission")) Then txtGovtComission.Text = drData("GovtAgentCommission").ToString
                    If Not IsDBNull(drData("GovtAgentIncome")) Then txtGovtIncome.Text = drData("GovtAgentIncome").ToString
                ElseIf grp44AD.Visible = True Then
                    If Not IsDBNull(drData("CashRecp44AD")) Then txt44ADCash.Text = drData("CashRecp44AD").ToString
                    If Not IsDBNull(drData("TotaLTurnover")) Then txtTotalTurnOver.Text = drData("TotaLTurnover").ToString
                    If Not IsDBNull(drData("DeemedProfit")) Then txtDeemedProfit.Text = drData("DeemedProfit").ToString
                    If Not IsDBNull(drData("NetProfit44AD")) Then txtNetProfit44AD.Text = drData("NetProfit44AD").ToString
                    txtacGTO.Text = Val(drData("AccountGTO").ToString)
                    txt6perGTO.Text = Val(drData("Account6per").ToString)
                    txt6PerAbove.Text = Val(drData("GTO6PerAbove").ToString)
                    txt8PerAbove.Text = Val(drData("GTO8PerAbove").ToString)
                    ' Same fallback as the SQL Server branch. A positive NetProfit44AD with both
                    ' above boxes at 0 is copied into txt8PerAbove.
                    If Val(txtNetProfit44AD.Text) > 0 And Val(txt6PerAbove.Text) = 0 And Val(txt8PerAbove.Text) = 0 Then
                        txt8PerAbove.Text = txtNetProfit44AD.Text
                    End If
                ElseIf grp44ADA.Visible = True Then
                    ' Val turns null columns into 0 here too, so these boxes always get a number.
                    txtacGTO44ADA.Text = Val(drData("AccountGTO").ToString)
                    txt44ADACash.Text = Val(drData("CashRecp44ADA").ToString)
                    txtGrossReceipt44ADA.Text = Val(drData("TotaLTurnover").ToString)
                    txtDeemedProfit44ADA.Text = Val(drData("DeemedProfit").ToString)
                    txtNetProfit44ADA.Text = Val(drData("NetProfit44AD").ToString)
                Else
                    If Not IsDBNull(drData("AOPSalary")) Then txtSalary.Text = drData("AOPSalary").ToString
                    If Not IsDBNull(drData("AOPInterest")) Then txtInterest.Text = drData("AOPInterest").ToString
                    If Not IsDBNull(drData("AOPCommission")) Then txtCommission.Text = drData("AOPCommission").ToString
                    If Not IsDBNull(drData("AOPProfitShare")) Then txtProfitShare.Text = drData("AOPProfitShare").ToString
                    If Not IsDBNull(drData("AOPTotalIncome")) Then txtTotalAOPIncome.Text = drData("AOPTotalIncome").ToString
                    txtFirmName.Text = drData("FirmName").ToString
                    txtFiirmPAN.Text = drData("FirmPAN").ToString
                    cbo92E.Text = drData("Sec92EFlag").ToString

                    txtCapitalBalance.Text = drData("CapitalBalanceOn31stMarch").ToString
                    txtProfitPer.Text = drData("ProfitPer").ToString
                    ' Only when this column's text is exactly "True" is the box ticked.
                    If drData("AOPProfitSharFlag").ToString = "True" Then
                        chkProfitShare.Checked = True
                    Else
                        chkProfitShare.Checked = False
                    End If
                End If
                ' Runs alongside whichever layout was filled above, as in the other branch.
                If grpBooksNotMaintained.Visible = True Then
                    txtGrossReceipts.Text = drData("GrossReceipts").ToString
                    txtacPayee.Text = drData("GrossReceiptsacPayee").ToString
                    txtGrossProfit.Text = drData("GrossProfit").ToString
                    txtExpences.Text = drData("Expences").ToString
                    txtNetProfit.Text = drData("NetProfitBooksNotMaintained").ToString
                    ' Same string comparison of strAY: only years up to "2017-18" load these four
                    ' boxes.
                    If strAY <= "2017-18" Then
                        txtSundryDebtors.Text = Val(drData("SundryDebtors").ToString)
                        txtSundryCreditors.Text = Val(drData("SundryCreditors").ToString)
                        txtStockInTrade.Text = Val(drData("StockInTrade").ToString)
                        txtCashBalance.Text = Val(drData("CashBalance").ToString)
                    End If
                End If
            End If
            ' Closed before the grid query reuses cnTPITMysql.
            drData.Close()


            If grpBooksNotMaintained.Visible = True And strAY >= "2018-19" Then
                StrSql = "Select LiaDescriptions,LiaAmount,AssDescriptions,AssAmount   from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BPSrNo = " & intBussSrNo.ToString() &
                    ""

                If blnCopyBSData = True Then
                    StrSql = "Select LiaDescriptions,LiaAmount,AssDescriptions,AssAmount   from BussBSDetails WHERE AssesseeNo = " & intAssesseeNo.ToString & " And AY = @AY And BPSrNo = " & intBussSrNo.ToString() &
                               ""
                End If
                cmdNo = New MySqlCommand(StrSql, cnTPITMysql)
                ' Previous-year rows are read when blnCopyBSData is True, and current-year rows
                ' otherwise.
                cmdNo.Parameters.AddWithValue("@AY", If(blnCopyBSData = True, strPrevAY, strAY))
                drData = cmdNo.ExecuteReader()
                Dim strLia As String
                Dim strAss As String
                If drData.HasRows Then
                    Do While drData.Read()
                        strLia = drData("LiaDescriptions").ToString()
                        ' Unlisted liability descriptions are skipped, and repeated ones overwrite
                        ' the same cell.
                        Select Case strLia
                            Case "Partners/ Members own Capital"
                                sprBooksNotMaintained_Sheet1.Cells(0, 1).Text = Val(drData("LiaAmount").ToString())
                            Case "Secured Loans"
                                sprBooksNotMaintained_Sheet1.Cells(1, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Unsecured Loans"
                                sprBooksNotMaintained_Sheet1.Cells(2, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Advances"
                                sprBooksNotMaintained_Sheet1.Cells(3, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Sundry Creditors"
                                sprBooksNotMaintained_Sheet1.Cells(4, 1).Text = Val(drData("LiaAmount").ToString())

                            Case "Other Liabilities"
                                sprBooksNotMaintained_Sheet1.Cells(5, 1).Text = Val(drData("LiaAmount").ToString())

                        End Select

                        strAss = drData("AssDescriptions").ToString()
                        Select Case strAss
                            Case "Fixed Assets"
                                sprBooksNotMaintained_Sheet1.Cells(0, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Inventories"
                                sprBooksNotMaintained_Sheet1.Cells(1, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Sundry Debtors"
                                sprBooksNotMaintained_Sheet1.Cells(2, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Balance with Banks"
                                sprBooksNotMaintained_Sheet1.Cells(3, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Balance with Canks"
                                sprBooksNotMaintained_Sheet1.Cells(3, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Cash-in-Hand"
                                sprBooksNotMaintained_Sheet1.Cells(4, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Loans and Advances"
                                sprBooksNotMaintained_Sheet1.Cells(5, 3).Text = Val(drData("AssAmount").ToString())

                            Case "Investments"
                                sprBooksNotMaintained_Sheet1.Cells(7, 3).Text = Val(drData("AssAmount").ToString())
                            ' Unlisted or empty asset descriptions fall into row 6 here too, and
                            ' the last such row wins.
                            Case Else
                                sprBooksNotMaintained_Sheet1.Cells(6, 3).Text = Val(drData("AssAmount").ToString())
                        End Select
                    Loop
                End If
                drData.Close()

                ' The change handler runs once after the grid is filled.
                sprBooksNotMaintained_Change(Nothing, Nothing)
            End If
            ' Closes the MySQL connection whatever its state was on entry.
            cnTPITMysql.Close()
        End If


    End Sub
End Class
