' Saves the business and profession schedule for one assessee and assessment year. It first clears
' the year's earlier rows, then rewrites them from the on-screen return forms. The path depends on
' ITRName. "4" reads the frmITR4_19 boxes and sheets, writes up to three business rows with their
' book-account and goods-carriage detail, and then rebuilds balance-sheet rows in BussBSDetails
' through a DataTable. "3" writes a single business row from frmITR3_19. The names strsql, strAY
' and the connection cnTPIT are shared with the rest of the class, with strsql reused for each
' statement in turn.
Imports System.Data.SqlClient
Partial Public Class clsSaveData
    ''' <summary>
    ''' ITRName picks the form to read ("4" or "3"); any other value gets only the deletes. lnAssNo
    ''' and strAY together form the key of every row written or deleted here.
    ''' </summary>
    Private Sub SaveBP2019(ITRName As String, lnAssNo As Long)
        ' Int16 counter starting at 0. Business rows get SrNo = counter + 1, and the counter is
        ' bumped after the 44AD and 44ADA blocks. So 44AD alone gets "1", 44ADA alone gets "1",
        ' and both together get "1" and "2".
        Dim iBPSrNo As Int16
        ' Doubles any single quote so strAY can sit inside the quoted literal of the concatenated
        ' statements; the parameterized inserts below pass strAY unchanged because parameters need
        ' no escaping.
        Dim strAYSql As String = Replace(strAY, "'", "''")
        ' Clearing this year's business rows before inserting means saving the same assessee twice
        ' leaves one set of rows, not two.
        strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAYSql & "'"
        RunSql(strsql)

        ' BookAccountDetails rows link to business rows by BussSrNo, so they are cleared along
        ' with their parents before the parents are renumbered.
        strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAYSql & "'"
        RunSql(strsql)

        strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAYSql & "'"
        RunSql(strsql)

#Region "BP"
        Select Case ITRName
            Case "4"
                'ITR4
                If Val(frmITR4_19.txtTotal44AD.Text) > 0 Then
                    ' The 44AD block runs only when the 44AD total is positive. Val turns blank or
                    ' non-numeric text into 0, so an empty box skips the block entirely.
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                        "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    ' Opens the shared connection only if it is not already open; every insert
                    ' repeats this check, and nothing in this method closes it.
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()

                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("SrNo", (iBPSrNo + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' Business name, nature and sub-sector all come from column 1 of row 0 of the
                    ' nature-of-business sheet, and the code from column 0; only row 0 is read
                    ' here.
                    cmd.Parameters.AddWithValue("BusinessName", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    ' Fixed labels mark this row as a 44AD entry without maintained books,
                    ' independent of what the form shows.
                    cmd.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
                    cmd.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
                    cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    cmd.Parameters.AddWithValue("AuditSection", "44AD")
                    cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_19.txtTotal44AD.Text))
                    cmd.Parameters.AddWithValue("Business", "44AD Details")
                    cmd.Parameters.AddWithValue("BusinessNature", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusinessCode", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    cmd.Parameters.AddWithValue("BusSubSector", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.ExecuteNonQuery()

                    ' Book-account row for the same business, tied to it by BussSrNo equal to the
                    ' SrNo just inserted.
                    strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "

                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    cmd = New SqlCommand(strsql, cnTPIT)

                    cmd.Parameters.AddWithValue("BussSrNo", (iBPSrNo + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' Total turnover is the sum of the two gross boxes, e.g. 200000 + 125000 =
                    ' 325000.
                    cmd.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4_19.txtGTOaccount.Text) + Val(frmITR4_19.txtGTOother.Text))
                    If Val(frmITR4_19.txtGTOother.Text) > 0 Then
                        ' Deemed profit is 8% of the non-account gross, rounded by Math.Round's
                        ' default round-half-to-even, so 125000 gives 10000. A zero or negative
                        ' entry writes 0 instead of a negative product.
                        cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4_19.txtGTOother.Text) * 0.08))
                    Else
                        cmd.Parameters.AddWithValue("DeemedProfit", 0)
                    End If

                    cmd.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4_19.txtTotal44AD.Text))
                    cmd.Parameters.AddWithValue("AccountGTO", Val(frmITR4_19.txtGTOaccount.Text))
                    If Val(frmITR4_19.txtGTOaccount.Text) > 0 Then
                        ' 6% of the account gross: 200000 gives 12000 and 250 gives 15; entries of
                        ' 0 or below store 0.
                        cmd.Parameters.AddWithValue("Account6per", Math.Round(Val(frmITR4_19.txtGTOaccount.Text) * 0.06))
                    Else
                        cmd.Parameters.AddWithValue("Account6per", 0)
                    End If
                    ' The two "above" amounts are stored as typed, not derived from the turnover
                    ' figures.
                    cmd.Parameters.AddWithValue("GTO6PerAbove", Val(frmITR4_19.txtGTO6Per.Text))
                    cmd.Parameters.AddWithValue("GTO8PerAbove", Val(frmITR4_19.txtGTO8Per.Text))
                    cmd.ExecuteNonQuery()
                    ' Moving the counter only after both inserts gives the next block the next
                    ' SrNo and keeps parent and book row on the same number.
                    iBPSrNo = iBPSrNo + 1
                End If

                ' 44ADA block, keyed on the 44ADA profit box being positive; its SrNo follows a
                ' 44AD row when one was written.
                If Val(frmITR4_19.txt44ADA.Text) > 0 Then
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                        "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()

                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("SrNo", (iBPSrNo + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("BusinessName", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
                    cmd.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
                    cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    cmd.Parameters.AddWithValue("AuditSection", "44ADA")
                    cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_19.txt44ADA.Text))
                    cmd.Parameters.AddWithValue("Business", "44ADA Details")
                    cmd.Parameters.AddWithValue("BusinessNature", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusinessCode", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    cmd.Parameters.AddWithValue("BusSubSector", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.ExecuteNonQuery()

                    ' Narrower column list than the 44AD book row: only turnover, deemed profit
                    ' and net profit are written.
                    strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                    cmd = New SqlCommand(strsql, cnTPIT)

                    cmd.Parameters.AddWithValue("BussSrNo", (iBPSrNo + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4_19.txtGTO44ADA.Text))
                    ' Half of the 44ADA gross, rounded half-to-even: 300001 * 0.5 = 150000.5
                    ' becomes 150000. The gate above checks the profit box, not this gross box.
                    cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4_19.txtGTO44ADA.Text) * 0.5))
                    cmd.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4_19.txt44ADA.Text))
                    cmd.ExecuteNonQuery()
                    iBPSrNo = iBPSrNo + 1
                End If

                ' 44AE block for heavy vehicles. It runs when the vehicle income box is positive
                ' and takes the SrNo after any 44AD and 44ADA rows.
                If Val(frmITR4_19.txtPIncFrmHVehicles.Text) > 0 Then
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                        "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()

                    Dim cmd As New SqlCommand(strsql, cnTPIT)
                    cmd.Parameters.AddWithValue("SrNo", (iBPSrNo + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                    cmd.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
                    ' BusinessName is stored empty for this row, while nature, code and sub-sector
                    ' still come from row 0 of the nature-of-business sheet.
                    cmd.Parameters.AddWithValue("BusinessName", "")
                    cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    cmd.Parameters.AddWithValue("AuditSection", "44AE")
                    cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_19.txtPIncFrmHVehicles.Text))
                    cmd.Parameters.AddWithValue("Business", "44AE Details")
                    cmd.Parameters.AddWithValue("BusinessNature", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusinessCode", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    cmd.Parameters.AddWithValue("BusSubSector", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.ExecuteNonQuery()

                    ' Writes one BussGoodsCarriage row per sheet row, from 0 through
                    ' NonEmptyRowCount - 1. A count of 0 writes none, leaving just the business
                    ' row.
                    For cnt As Int32 = 0 To frmITR4_19.spr44AE_Sheet1.NonEmptyRowCount - 1
                        strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)" & _
                            "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)"
                        If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()
                        cmd = New SqlCommand(strsql, cnTPIT)

                        cmd.Parameters.AddWithValue("SrNo", (iBPSrNo + 1).ToString)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        ' BussSrNo equals the SrNo of the 44AE business row just inserted, which
                        ' is what ties these vehicle rows to it.
                        cmd.Parameters.AddWithValue("BussSrNo", (iBPSrNo + 1).ToString)
                        cmd.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                        ' Each sheet row stands for one vehicle, so the carriage count is fixed at
                        ' 1 and the type is fixed too.
                        cmd.Parameters.AddWithValue("NoCarriage", 1)

                        ' Sheet columns map as 0 description, 1 ownership, 2 tonnage, 3 months, 4
                        ' income; Val gives 0 for empty numeric cells. Both income fields take
                        ' column 4.
                        cmd.Parameters.AddWithValue("Desc44AE", frmITR4_19.spr44AE_Sheet1.Cells(cnt, 0).Text)
                        cmd.Parameters.AddWithValue("OwnedType", frmITR4_19.spr44AE_Sheet1.Cells(cnt, 1).Text)
                        cmd.Parameters.AddWithValue("NoofTon", Val(frmITR4_19.spr44AE_Sheet1.Cells(cnt, 2).Value))
                        cmd.Parameters.AddWithValue("Months", Val(frmITR4_19.spr44AE_Sheet1.Cells(cnt, 3).Value))
                        cmd.Parameters.AddWithValue("Income44AE", Val(frmITR4_19.spr44AE_Sheet1.Cells(cnt, 4).Value))
                        cmd.Parameters.AddWithValue("Income44AEShown", Val(frmITR4_19.spr44AE_Sheet1.Cells(cnt, 4).Value))

                        cmd.ExecuteNonQuery()
                    Next
                End If

                ' Balance-sheet rows for the year are rebuilt from scratch, and this delete runs
                ' before the select that loads the table.
                strsql = "Delete from BussBSDetails WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAYSql & "' "
                RunSql(strsql)
                strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAYSql & "' "
                ' Loaded after the delete with the same key filter. The table supplies the column
                ' layout that NewRow builds on, and its added rows go to UpdateDataSet at the end.
                Dim tbl As DataTable = GetTable(strsql)
                Dim rNew As DataRow
                ' The counter is reused for balance-sheet numbering and restarts at 0. These rows
                ' are numbered 0, 1, 2 in the order written, and all carry BPSrNo 1.
                iBPSrNo = 0
                ' Each row pairs a liability with an asset and is written unless both amounts are
                ' zero. Partner capital 0 with fixed assets 50000 still writes a row with
                ' LiaAmount 0. If only the secured/inventory and cash pairs are nonzero, they get
                ' SrNo 0 and 1.
                If Not (Val(frmITR4_19.txtFinPartner.Text) = 0 And Val(frmITR4_19.txtFinFixed.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Partners/ Members own Capital"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinPartner.Text)
                    rNew("AssDescriptions") = "Fixed Assets"
                    rNew("AssAmount") = Val(frmITR4_19.txtFinFixed.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If
                If Not (Val(frmITR4_19.txtFinSecured.Text) = 0 And Val(frmITR4_19.txtFinInventory.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Secured Loans"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinSecured.Text)
                    rNew("AssDescriptions") = "Inventories"
                    rNew("AssAmount") = Val(frmITR4_19.txtFinInventory.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If

                If Not (Val(frmITR4_19.txtFinUnsecured.Text) = 0 And Val(frmITR4_19.txtFinDebtors.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Unsecured Loans"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinUnsecured.Text)
                    rNew("AssDescriptions") = "Sundry Debtors"
                    rNew("AssAmount") = Val(frmITR4_19.txtFinDebtors.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If

                If Not (Val(frmITR4_19.txtFinAdvance.Text) = 0 And Val(frmITR4_19.txtFinBankBalance.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Advances"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinAdvance.Text)
                    rNew("AssDescriptions") = "Balance with Banks"
                    rNew("AssAmount") = Val(frmITR4_19.txtFinBankBalance.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If

                If Not (Val(frmITR4_19.txtFinSundryCre.Text) = 0 And Val(frmITR4_19.txtFinCash.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Sundry Creditors"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinSundryCre.Text)
                    rNew("AssDescriptions") = "Cash-in-Hand"
                    rNew("AssAmount") = Val(frmITR4_19.txtFinCash.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If

                If Not (Val(frmITR4_19.txtFinLia.Text) = 0 And Val(frmITR4_19.txtFinLoans.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Other Liabilities"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinLia.Text)
                    rNew("AssDescriptions") = "Loans and Advances"
                    rNew("AssAmount") = Val(frmITR4_19.txtFinLoans.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If

                ' One-sided row: only the liability-side columns are filled, and the asset-side
                ' columns stay as NewRow created them.
                If Not (Val(frmITR4_19.txtFinOtherAsset.Text) = 0) Then
                    rNew = tbl.NewRow()
                    rNew("SrNo") = iBPSrNo.ToString
                    rNew("AssesseeNo") = lnAssNo.ToString
                    rNew("AY") = strAY
                    rNew("BPSrNo") = 1
                    rNew("LiaDescriptions") = "Other Assets"
                    rNew("LiaAmount") = Val(frmITR4_19.txtFinOtherAsset.Text)
                    tbl.Rows.Add(rNew)
                    iBPSrNo = iBPSrNo + 1
                End If

                ' strsql still holds the select used to load tbl, which UpdateDataSet receives
                ' together with the new rows.
                UpdateDataSet(strsql, tbl)

            Case "3"
                ' The ITR3 path writes one business row with SrNo "1" from frmITR3_19. It writes
                ' no book-account, goods-carriage or balance-sheet rows.
                strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                    "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"

                If cnTPIT.State = ConnectionState.Open Then Else cnTPIT.Open()

                Dim cmd As New SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("SrNo", (iBPSrNo + 1).ToString)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                cmd.Parameters.AddWithValue("BusinessName", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                cmd.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
                cmd.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
                cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                cmd.Parameters.AddWithValue("AuditSection", "NA")
                ' Net profit is taken from row 1, column 5 of the business schedule sheet.
                cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR3_19.sprSchBP_Sheet1.Cells(1, 5).Value))
                ' The label depends on which schedule cell is positive, with row 55 checked before
                ' row 56. If both rows hold 10000, the row is labelled "44AD Details"; if neither
                ' is positive, it gets "Add / Less".
                If Val(frmITR3_19.sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then
                    cmd.Parameters.AddWithValue("Business", "44AD Details")
                ElseIf Val(frmITR3_19.sprSchBP_Sheet1.Cells(56, 5).Value) > 0 Then
                    cmd.Parameters.AddWithValue("Business", "44ADA Details")
                Else
                    cmd.Parameters.AddWithValue("Business", "Add / Less")
                End If
                cmd.Parameters.AddWithValue("BusinessNature", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                cmd.Parameters.AddWithValue("BusinessCode", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 0).Text)
                cmd.Parameters.AddWithValue("BusSubSector", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                cmd.ExecuteNonQuery()

                If Val(frmITR3_19.sprSchBP_Sheet1.Cells(4, 5).Value) > 0 _
                    Or Val(frmITR3_19.sprSchBP_Sheet1.Cells(5, 5).Value) _
                    Or Val(frmITR3_19.sprSchBP_Sheet1.Cells(6, 5).Value) _
                    Or Val(frmITR3_19.sprSchBP_Sheet1.Cells(7, 5).Value) Then
                End If
        End Select

#End Region


    End Sub

End Class
