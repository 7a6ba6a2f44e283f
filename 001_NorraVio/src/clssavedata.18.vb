' Saves the business and profession schedule of a return for one assessee number and assessment
' year, reading values straight from the open ITR-4 or ITR-3 entry form and writing them to the
' database. SaveBP2020 first clears the BusinessProfessionDetails and BookAccountDetails rows for
' that assessee and year. It then takes one of two parallel branches chosen by blnIsMySql:
' SqlCommand on cnTPIT, or MySqlCommand on cnTPITMysql, running largely the same statements.
' Within each branch the ITRName string picks the form. "4" writes one business row per
' presumptive scheme with a positive amount, adds matching turnover and vehicle rows, then
' rebuilds BussBSDetails; "3" writes a single business row. strsql, strAY, the connections and the
' forms are shared with the rest of the class, and strsql is overwritten at every step.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveData


    Private Sub SaveBP2020(ITRName As String, lnAssNo As Long)
        ' Short counter that starts at 0; it numbers the business rows and is later reset and
        ' reused as the row number for BussBSDetails.
        Dim I As Short
        ' The deletes run before any insert, so saving the same assessee and year again replaces
        ' the earlier business rows instead of adding a second set. They sit ahead of the
        ' blnIsMySql test and so run for both database kinds and for every ITRName.
        strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)
        ' The book-account rows are cleared on the same assessee and year key, because the inserts
        ' below recreate one per business row.
        strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)
        strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "'"
        RunSql(strsql)
        ' blnIsMySql decides which provider carries the parameterised inserts. The two halves of
        ' this If repeat the same sequence, with SqlCommand and cnTPIT here and MySqlCommand and
        ' cnTPITMysql in the Else part. A change to one half usually needs the matching change in
        ' the other.
        If Not blnIsMySql Then
            Select Case ITRName
                ' ITR-4 path: writes up to three business rows, one each for the 44AD, 44ADA and
                ' 44AE amounts that are above zero, numbered in that order. For example, if only
                ' the 44ADA and 44AE amounts are entered, 44ADA gets SrNo 1 and 44AE gets SrNo 2.
                Case "4"
                    ' Val reads the leading number of the text and yields 0 for an empty or
                    ' non-numeric box. A blank, zero or negative total therefore skips the whole
                    ' 44AD block, including its book-account row.
                    If Val(frmITR4_20.txtTotal44AD.Text) > 0 Then
                        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                        ' The state test avoids calling Open on a connection that is already open,
                        ' which ADO.NET rejects with an exception. Each insert below repeats the
                        ' test, so it can run however earlier code left the connection.
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        ' The leading-dot references bind to frmITR4_20, so every value is taken
                        ' from that form's controls as they stand at the moment of saving.
                        With frmITR4_20
                            ' Values are passed as named parameters matching the @ placeholders,
                            ' so grid text containing quotes is stored unchanged. Parameters bind
                            ' by name, so the order of the AddWithValue calls does not matter.
                            Dim objSqlCom As New SqlCommand(strsql, cnTPIT)
                            objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            ' Name, nature and sub-sector all come from column 1, and the code
                            ' from column 0, of the first row of the nature-of-business grid;
                            ' later rows of that grid are not read.
                            objSqlCom.Parameters.AddWithValue("BusinessName", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            ' Nature, book-keeping status, audit section and the Business label
                            ' are fixed strings for this scheme; only the amount and the grid
                            ' texts vary from one save to the next.
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
                            objSqlCom.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
                            objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                            objSqlCom.Parameters.AddWithValue("AuditSection", "44AD")
                            ' The net profit stored is the form's 44AD total as a Double from Val,
                            ' not a figure recomputed from turnover. The same value is repeated as
                            ' NetProfit44AD in the book-account row.
                            objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.txtTotal44AD.Text))
                            objSqlCom.Parameters.AddWithValue("Business", "44AD Details")
                            objSqlCom.Parameters.AddWithValue("BusinessNature", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusinessCode", .sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                            objSqlCom.Parameters.AddWithValue("BusSubSector", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            ' ExecuteNonQuery runs the insert immediately. An exception here
                            ' propagates out of the method, and the deletes and any inserts
                            ' already executed stay in effect.
                            objSqlCom.ExecuteNonQuery()
                        End With

                        strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        With frmITR4_20
                            Dim objSqlCom As New SqlCommand(strsql, cnTPIT)
                            objSqlCom.Parameters.AddWithValue("BussSrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            ' Total turnover is the sum of the two turnover boxes; for example,
                            ' 400000 received through accounts and 250000 otherwise gives
                            ' TotaLTurnover 650000.
                            objSqlCom.Parameters.AddWithValue("TotaLTurnover", Val(.txtGTOaccount.Text) + Val(.txtGTOother.Text))
                            ' DeemedProfit is 8 percent of the other-turnover box, rounded by
                            ' Math.Round, whose default sends an exact .5 to the nearest even
                            ' whole number. For example, 250000 gives 20000 and 12345 gives 987.6,
                            ' stored as 988. A zero or negative box stores 0 rather than a
                            ' computed amount.
                            If Val(.txtGTOother.Text) > 0 Then
                                objSqlCom.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(.txtGTOother.Text) * 0.08))
                            Else
                                objSqlCom.Parameters.AddWithValue("DeemedProfit", 0)
                            End If
                            objSqlCom.Parameters.AddWithValue("NetProfit44AD", Val(.txtTotal44AD.Text))
                            objSqlCom.Parameters.AddWithValue("AccountGTO", Val(.txtGTOaccount.Text))
                            ' Account6per is 6 percent of the account turnover under the same
                            ' rounding; 400000 gives 24000 and 10 gives 0.6, stored as 1. A zero
                            ' or negative box stores 0.
                            If Val(.txtGTOaccount.Text) > 0 Then
                                objSqlCom.Parameters.AddWithValue("Account6per", Math.Round(Val(.txtGTOaccount.Text) * 0.06))
                            Else
                                objSqlCom.Parameters.AddWithValue("Account6per", 0)
                            End If
                            ' The two above-rate figures are taken as typed on the form, with no
                            ' comparison against the 6 and 8 percent amounts computed just above.
                            objSqlCom.Parameters.AddWithValue("GTO6PerAbove", Val(.txtGTO6Per.Text))
                            objSqlCom.Parameters.AddWithValue("GTO8PerAbove", Val(.txtGTO8Per.Text))
                            objSqlCom.ExecuteNonQuery()
                        End With
                        I = I + 1
                    End If

                    ' 44ADA block: repeats the two-table pattern with professional labels. It runs
                    ' independently of the 44AD test, so both rows can be written in one save.
                    If Val(frmITR4_20.txt44ADA.Text) > 0 Then
                        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        With frmITR4_20
                            Dim objSqlCom As New SqlCommand(strsql, cnTPIT)
                            objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            objSqlCom.Parameters.AddWithValue("BusinessName", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
                            objSqlCom.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
                            objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                            objSqlCom.Parameters.AddWithValue("AuditSection", "44ADA")
                            objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.txt44ADA.Text))
                            objSqlCom.Parameters.AddWithValue("Business", "44ADA Details")
                            objSqlCom.Parameters.AddWithValue("BusinessNature", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusinessCode", .sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                            objSqlCom.Parameters.AddWithValue("BusSubSector", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.ExecuteNonQuery()
                        End With

                        ' This insert names only the turnover, deemed-profit and net-profit
                        ' columns, so AccountGTO, Account6per and the two above-rate columns are
                        ' not set by this statement for the 44ADA row.
                        strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        With frmITR4_20
                            Dim objSqlCom As New SqlCommand(strsql, cnTPIT)
                            objSqlCom.Parameters.AddWithValue("BussSrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            ' Turnover here is the single professional-receipts box, with no split
                            ' between account and other receipts.
                            objSqlCom.Parameters.AddWithValue("TotaLTurnover", Val(.txtGTO44ADA.Text))
                            ' DeemedProfit is half the receipts, rounded with Math.Round's default
                            ' even-midpoint rule. For example, 12345 gives 6172.5, stored as 6172,
                            ' and 100001 gives 50000.5, stored as 50000.
                            objSqlCom.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(.txtGTO44ADA.Text) * 0.5))
                            objSqlCom.Parameters.AddWithValue("NetProfit44AD", Val(.txt44ADA.Text))
                            objSqlCom.ExecuteNonQuery()
                        End With
                        I = I + 1
                    End If
                    ' 44AE block: writes one business row for goods carriages, then one
                    ' BussGoodsCarriage row per line of the vehicle grid. No BookAccountDetails
                    ' row is written for this scheme.
                    If Val(frmITR4_20.txtPIncFrmHVehicles.Text) > 0 Then
                        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()
                        End If
                        With frmITR4_20
                            Dim objSqlCom As New SqlCommand(strsql, cnTPIT)
                            ' Depending on how many of the two earlier blocks wrote rows, this
                            ' SrNo is 1, 2 or 3.
                            objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                            objSqlCom.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
                            ' BusinessName is stored as an empty string for this scheme, while
                            ' nature, code and sub-sector still come from the first row of the
                            ' nature-of-business grid.
                            objSqlCom.Parameters.AddWithValue("BusinessName", "")
                            objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                            objSqlCom.Parameters.AddWithValue("AuditSection", "44AE")
                            objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.txtPIncFrmHVehicles.Text))
                            objSqlCom.Parameters.AddWithValue("Business", "44AE Details")
                            objSqlCom.Parameters.AddWithValue("BusinessNature", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusinessCode", .sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                            objSqlCom.Parameters.AddWithValue("BusSubSector", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.ExecuteNonQuery()

                            ' J walks rows 0 through NonEmptyRowCount - 1 of the vehicle grid.
                            ' When no row is filled, the upper bound is -1 and the loop body never
                            ' runs, leaving only the business row.
                            Dim J As Integer
                            For J = 0 To .spr44AE_Sheet1.NonEmptyRowCount - 1
                                strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)"
                                If cnTPIT.State = ConnectionState.Open Then
                                Else
                                    cnTPIT.Open()
                                End If
                                ' A new command is built for each vehicle so its parameter list
                                ' starts empty; reusing the previous command would keep the
                                ' parameters already added to it.
                                objSqlCom = New SqlCommand(strsql, cnTPIT)
                                objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                                objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                objSqlCom.Parameters.AddWithValue("AY", strAY)
                                objSqlCom.Parameters.AddWithValue("BussSrNo", (I + 1).ToString)
                                ' Each grid line is recorded as one heavy goods vehicle, with
                                ' NoCarriage fixed at 1 whatever the grid holds.
                                objSqlCom.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                                objSqlCom.Parameters.AddWithValue("NoCarriage", 1)
                                ' Grid columns map as follows: 0 is the description, 1 the
                                ' ownership text, 2 the tonnage, 3 the months and 4 the income.
                                ' Column 4 fills both Income44AE and Income44AEShown, so the two
                                ' values written here are always equal.
                                objSqlCom.Parameters.AddWithValue("Desc44AE", .spr44AE_Sheet1.Cells(J, 0).Text)
                                objSqlCom.Parameters.AddWithValue("OwnedType", .spr44AE_Sheet1.Cells(J, 1).Text)
                                objSqlCom.Parameters.AddWithValue("NoofTon", Val(.spr44AE_Sheet1.Cells(J, 2).Value))
                                objSqlCom.Parameters.AddWithValue("Months", Val(.spr44AE_Sheet1.Cells(J, 3).Value))
                                objSqlCom.Parameters.AddWithValue("Income44AE", Val(.spr44AE_Sheet1.Cells(J, 4).Value))
                                objSqlCom.Parameters.AddWithValue("Income44AEShown", Val(.spr44AE_Sheet1.Cells(J, 4).Value))
                                objSqlCom.ExecuteNonQuery()
                            Next J
                        End With
                    End If
                    ' The balance-sheet rows are rebuilt from scratch for the ITR-4 form
                    ' regardless of which schemes were written above. The delete clears this
                    ' assessee and year first, so the select that follows reads back no earlier
                    ' rows for that key.
                    strsql = "Delete from BussBSDetails WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
                    RunSql(strsql)
                    strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
                    ' The table from GetTable supplies the column layout that NewRow needs; the
                    ' rows staged into it below are the only ones for this key.
                    Dim tblPPDetails As DataTable = GetTable(strsql)
                    Dim drFPPDetails1 As DataRow
                    I = 0
                    With frmITR4_20
                        ' Each block pairs one liability line with one asset line in a single row
                        ' and writes it when either box is non-zero, so a zero on one side is
                        ' stored as 0 beside a filled other side. For example, capital 0 with
                        ' fixed assets 50000 still adds a row with LiaAmount 0 and AssAmount
                        ' 50000.
                        If Not (Val(.txtFinPartner.Text) = 0) Or Not (Val(.txtFinFixed.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Partners/ Members own Capital"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinPartner.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Fixed Assets"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinFixed.Text)
                            ' Rows.Add only stages the row in the in-memory DataTable; the whole
                            ' table is handed to UpdateDataSet after the last block.
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinSecured.Text) = 0) Or Not (Val(.txtFinInventory.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Secured Loans"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinSecured.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Inventories"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinInventory.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinUnsecured.Text) = 0) Or Not (Val(.txtFinDebtors.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Unsecured Loans"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinUnsecured.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Sundry Debtors"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinDebtors.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinAdvance.Text) = 0) Or Not (Val(.txtFinBankBalance.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Advances"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinAdvance.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Balance with Banks"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinBankBalance.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinSundryCre.Text) = 0) Or Not (Val(.txtFinCash.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Sundry Creditors"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinSundryCre.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Cash-in-Hand"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinCash.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinLia.Text) = 0) Or Not (Val(.txtFinLoans.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Other Liabilities"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinLia.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Loans and Advances"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinLoans.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        ' The last block has no paired liability box and is written only when the
                        ' other-assets box is non-zero.
                        If Not (Val(.txtFinOtherAsset.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Other Assets"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinOtherAsset.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        ' This call is made once, after all balance-sheet rows are staged, and
                        ' passes the same select text that produced the table.
                        UpdateDataSet(strsql, tblPPDetails)
                    End With

                Case "3"
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()
                    End If
                    ' Values come from frmITR3_20, whose business-activity grid takes the place of
                    ' the ITR-4 nature-of-business grid.
                    With frmITR3_20
                        Dim objSqlCom As New SqlCommand(strsql, cnTPIT)
                        objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                        objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        objSqlCom.Parameters.AddWithValue("AY", strAY)
                        objSqlCom.Parameters.AddWithValue("BusinessName", .sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                        objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
                        objSqlCom.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
                        objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                        objSqlCom.Parameters.AddWithValue("AuditSection", "NA")
                        objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.sprSchBP_Sheet1.Cells(1, 5).Value))
                        ' The Business label is taken from the first of rows 83, 84 and 85 in
                        ' column 5 that holds a positive value, checked in that order; if none
                        ' does, the row is labelled "Add / Less". For example, 0 in row 83 and
                        ' 15000 in row 84 gives "44ADA Details" even if row 85 is also positive.
                        If Val(.sprSchBP_Sheet1.Cells(83, 5).Value) > 0 Then
                            objSqlCom.Parameters.AddWithValue("Business", "44AD Details")
                        ElseIf Val(.sprSchBP_Sheet1.Cells(84, 5).Value) > 0 Then
                            objSqlCom.Parameters.AddWithValue("Business", "44ADA Details")
                        ElseIf Val(.sprSchBP_Sheet1.Cells(85, 5).Value) > 0 Then
                            objSqlCom.Parameters.AddWithValue("Business", "44AE Details")
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                        Else
                            objSqlCom.Parameters.AddWithValue("Business", "Add / Less")
                        End If

                        ' Name, nature and sub-sector come from column 1, and the code from column
                        ' 0, of the first business-activity row, matching the ITR-4 rows.
                        objSqlCom.Parameters.AddWithValue("BusinessNature", .sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                        objSqlCom.Parameters.AddWithValue("BusinessCode", .sprBusinessActivity_Sheet1.Cells(0, 0).Text)
                        objSqlCom.Parameters.AddWithValue("BusSubSector", .sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                        objSqlCom.ExecuteNonQuery()

                        If Val(.sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Or Val(.sprSchBP_Sheet1.Cells(5, 5).Value) Or Val(.sprSchBP_Sheet1.Cells(6, 5).Value) Or Val(.sprSchBP_Sheet1.Cells(7, 5).Value) Then

                        End If
                    End With

            End Select
        Else
            ' One MySqlCommand variable serves the whole branch and is replaced by a new instance
            ' before each statement, so every insert starts with an empty parameter list.
            Dim objSqlCom As New MySqlCommand
            Select Case ITRName
                Case "4"
                    If Val(frmITR4_20.txtTotal44AD.Text) > 0 Then
                        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                        ' The same open-if-closed test as the SQL Server branch, applied to the
                        ' MySQL connection before each command.
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        With frmITR4_20
                            objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                            objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            objSqlCom.Parameters.AddWithValue("BusinessName", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
                            objSqlCom.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
                            objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                            objSqlCom.Parameters.AddWithValue("AuditSection", "44AD")
                            objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.txtTotal44AD.Text))
                            objSqlCom.Parameters.AddWithValue("Business", "44AD Details")
                            objSqlCom.Parameters.AddWithValue("BusinessNature", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusinessCode", .sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                            objSqlCom.Parameters.AddWithValue("BusSubSector", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.ExecuteNonQuery()
                        End With

                        strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        With frmITR4_20
                            objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                            objSqlCom.Parameters.AddWithValue("BussSrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            ' Turnover is again the sum of the two boxes; 400000 and 250000 give
                            ' 650000.
                            objSqlCom.Parameters.AddWithValue("TotaLTurnover", Val(.txtGTOaccount.Text) + Val(.txtGTOother.Text))
                            If Val(.txtGTOother.Text) > 0 Then
                                ' 8 percent of the other turnover, rounded as in the other branch;
                                ' 250000 gives 20000, and a zero or negative box stores 0.
                                objSqlCom.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(.txtGTOother.Text) * 0.08))
                            Else
                                objSqlCom.Parameters.AddWithValue("DeemedProfit", 0)
                            End If
                            objSqlCom.Parameters.AddWithValue("NetProfit44AD", Val(.txtTotal44AD.Text))
                            objSqlCom.Parameters.AddWithValue("AccountGTO", Val(.txtGTOaccount.Text))
                            If Val(.txtGTOaccount.Text) > 0 Then
                                ' 6 percent of the account turnover; 400000 gives 24000.
                                objSqlCom.Parameters.AddWithValue("Account6per", Math.Round(Val(.txtGTOaccount.Text) * 0.06))
                            Else
                                objSqlCom.Parameters.AddWithValue("Account6per", 0)
                            End If
                            objSqlCom.Parameters.AddWithValue("GTO6PerAbove", Val(.txtGTO6Per.Text))
                            objSqlCom.Parameters.AddWithValue("GTO8PerAbove", Val(.txtGTO8Per.Text))
                            objSqlCom.ExecuteNonQuery()
                        End With
                        I = I + 1
                    End If

                    ' As in the other branch, this block runs whether or not the 44AD row was
                    ' written, and it takes number 2 after it or number 1 alone.
                    If Val(frmITR4_20.txt44ADA.Text) > 0 Then
                        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        With frmITR4_20
                            objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                            objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            objSqlCom.Parameters.AddWithValue("BusinessName", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
                            objSqlCom.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
                            objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                            objSqlCom.Parameters.AddWithValue("AuditSection", "44ADA")
                            objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.txt44ADA.Text))
                            objSqlCom.Parameters.AddWithValue("Business", "44ADA Details")
                            objSqlCom.Parameters.AddWithValue("BusinessNature", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusinessCode", .sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                            objSqlCom.Parameters.AddWithValue("BusSubSector", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.ExecuteNonQuery()
                        End With

                        ' Only the turnover, deemed-profit and net-profit columns are set for the
                        ' 44ADA row here as well.
                        strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        With frmITR4_20
                            objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                            objSqlCom.Parameters.AddWithValue("BussSrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            objSqlCom.Parameters.AddWithValue("TotaLTurnover", Val(.txtGTO44ADA.Text))
                            ' Half the professional receipts, rounded to even at an exact .5;
                            ' 12345 gives 6172.
                            objSqlCom.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(.txtGTO44ADA.Text) * 0.5))
                            objSqlCom.Parameters.AddWithValue("NetProfit44AD", Val(.txt44ADA.Text))
                            objSqlCom.ExecuteNonQuery()
                        End With
                        I = I + 1
                    End If
                    ' Goods-carriage block, numbered after whichever of the two earlier rows were
                    ' written.
                    If Val(frmITR4_20.txtPIncFrmHVehicles.Text) > 0 Then
                        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                        If cnTPITMysql.State = ConnectionState.Open Then
                        Else
                            cnTPITMysql.Open()
                        End If
                        With frmITR4_20
                            objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                            objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                            objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                            objSqlCom.Parameters.AddWithValue("AY", strAY)
                            objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                            objSqlCom.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
                            objSqlCom.Parameters.AddWithValue("BusinessName", "")
                            objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                            objSqlCom.Parameters.AddWithValue("AuditSection", "44AE")
                            objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.txtPIncFrmHVehicles.Text))
                            objSqlCom.Parameters.AddWithValue("Business", "44AE Details")
                            objSqlCom.Parameters.AddWithValue("BusinessNature", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.Parameters.AddWithValue("BusinessCode", .sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                            objSqlCom.Parameters.AddWithValue("BusSubSector", .sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                            objSqlCom.ExecuteNonQuery()

                            Dim J As Integer
                            ' Same vehicle loop as the SQL Server branch; with no filled grid
                            ' rows, no BussGoodsCarriage rows are inserted.
                            For J = 0 To .spr44AE_Sheet1.NonEmptyRowCount - 1
                                strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)"
                                If cnTPITMysql.State = ConnectionState.Open Then
                                Else
                                    cnTPITMysql.Open()
                                End If
                                ' A fresh MySqlCommand per vehicle keeps the parameters of earlier
                                ' rows out of this insert.
                                objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                                objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                                objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                                objSqlCom.Parameters.AddWithValue("AY", strAY)
                                objSqlCom.Parameters.AddWithValue("BussSrNo", (I + 1).ToString)
                                objSqlCom.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                                objSqlCom.Parameters.AddWithValue("NoCarriage", 1)
                                objSqlCom.Parameters.AddWithValue("Desc44AE", .spr44AE_Sheet1.Cells(J, 0).Text)
                                objSqlCom.Parameters.AddWithValue("OwnedType", .spr44AE_Sheet1.Cells(J, 1).Text)
                                objSqlCom.Parameters.AddWithValue("NoofTon", Val(.spr44AE_Sheet1.Cells(J, 2).Value))
                                objSqlCom.Parameters.AddWithValue("Months", Val(.spr44AE_Sheet1.Cells(J, 3).Value))
                                objSqlCom.Parameters.AddWithValue("Income44AE", Val(.spr44AE_Sheet1.Cells(J, 4).Value))
                                objSqlCom.Parameters.AddWithValue("Income44AEShown", Val(.spr44AE_Sheet1.Cells(J, 4).Value))
                                objSqlCom.ExecuteNonQuery()
                            Next J
                        End With
                    End If
                    ' Balance-sheet rebuild identical to the SQL Server branch, using the same
                    ' delete, GetTable and UpdateDataSet sequence on this assessee and year.
                    strsql = "Delete from BussBSDetails WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
                    RunSql(strsql)
                    strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
                    Dim tblPPDetails As DataTable = GetTable(strsql)
                    Dim drFPPDetails1 As DataRow
                    ' SrNo counting restarts at 0 for the balance-sheet rows, separately from the
                    ' business-row numbering above.
                    I = 0
                    With frmITR4_20
                        ' The same seven blocks follow in the same order, so a given set of
                        ' entries yields the same SrNo values under either database.
                        If Not (Val(.txtFinPartner.Text) = 0) Or Not (Val(.txtFinFixed.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Partners/ Members own Capital"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinPartner.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Fixed Assets"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinFixed.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinSecured.Text) = 0) Or Not (Val(.txtFinInventory.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Secured Loans"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinSecured.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Inventories"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinInventory.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinUnsecured.Text) = 0) Or Not (Val(.txtFinDebtors.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Unsecured Loans"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinUnsecured.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Sundry Debtors"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinDebtors.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinAdvance.Text) = 0) Or Not (Val(.txtFinBankBalance.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Advances"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinAdvance.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Balance with Banks"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinBankBalance.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinSundryCre.Text) = 0) Or Not (Val(.txtFinCash.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Sundry Creditors"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinSundryCre.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Cash-in-Hand"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinCash.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinLia.Text) = 0) Or Not (Val(.txtFinLoans.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Other Liabilities"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinLia.Text)
                            drFPPDetails1.Item("AssDescriptions") = "Loans and Advances"
                            drFPPDetails1.Item("AssAmount") = Val(.txtFinLoans.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        If Not (Val(.txtFinOtherAsset.Text) = 0) Then
                            drFPPDetails1 = tblPPDetails.NewRow
                            drFPPDetails1.Item("SrNo") = I.ToString
                            drFPPDetails1.Item("AssesseeNo") = lnAssNo.ToString
                            drFPPDetails1.Item("AY") = strAY
                            drFPPDetails1.Item("BPSrNo") = 1
                            drFPPDetails1.Item("LiaDescriptions") = "Other Assets"
                            drFPPDetails1.Item("LiaAmount") = Val(.txtFinOtherAsset.Text)
                            tblPPDetails.Rows.Add(drFPPDetails1)
                            I = I + 1
                        End If
                        ' As before, the staged rows are handed over in a single call after every
                        ' block has run.
                        UpdateDataSet(strsql, tblPPDetails)
                    End With

                ' MySQL ITR-3 path: one business row numbered 1, with the fixed nature and the
                ' "NA" audit section as in the SQL Server version.
                Case "3"
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPITMysql.State = ConnectionState.Open Then
                    Else
                        cnTPITMysql.Open()
                    End If
                    With frmITR3_20
                        objSqlCom = New MySqlCommand(strsql, cnTPITMysql)
                        objSqlCom.Parameters.AddWithValue("SrNo", (I + 1).ToString)
                        objSqlCom.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        objSqlCom.Parameters.AddWithValue("AY", strAY)
                        objSqlCom.Parameters.AddWithValue("BusinessName", .sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                        objSqlCom.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
                        objSqlCom.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
                        objSqlCom.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                        objSqlCom.Parameters.AddWithValue("AuditSection", "NA")
                        objSqlCom.Parameters.AddWithValue("NetProfitLoss", Val(.sprSchBP_Sheet1.Cells(1, 5).Value))
                        ' Here the label is chosen from rows 55 and 56 of column 5, checked in
                        ' that order, with "Add / Less" when neither is positive. These are not
                        ' the rows 83 to 85 read in the SQL Server branch, and no 44AE label is
                        ' chosen here.
                        If Val(.sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then
                            objSqlCom.Parameters.AddWithValue("Business", "44AD Details")
                        ElseIf Val(.sprSchBP_Sheet1.Cells(56, 5).Value) > 0 Then
                            objSqlCom.Parameters.AddWithValue("Business", "44ADA Details")
                        Else
                            objSqlCom.Parameters.AddWithValue("Business", "Add / Less")
                        End If

                        ' Name, nature, code and sub-sector come from the first business-activity
                        ' row, as in the SQL Server version.
                        objSqlCom.Parameters.AddWithValue("BusinessNature", .sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                        objSqlCom.Parameters.AddWithValue("BusinessCode", .sprBusinessActivity_Sheet1.Cells(0, 0).Text)
                        objSqlCom.Parameters.AddWithValue("BusSubSector", .sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                        objSqlCom.ExecuteNonQuery()

                        If Val(.sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Or Val(.sprSchBP_Sheet1.Cells(5, 5).Value) Or Val(.sprSchBP_Sheet1.Cells(6, 5).Value) Or Val(.sprSchBP_Sheet1.Cells(7, 5).Value) Then

                        End If
                    End With

            End Select
        End If
    End Sub
End Class
