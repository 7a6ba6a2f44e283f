' Replaces one assessee's business and profession records for the year in strAY with values read
' straight from the controls of frmITR4_19 or frmITR3_19. SaveBP2019 first deletes the assessee's
' existing rows and then branches on the return name. The ITR-4 path writes one
' BusinessProfessionDetails row for each presumptive section that has income, adds that section's
' BookAccountDetails or BussGoodsCarriage rows, and then rebuilds the BussBSDetails balance-sheet
' rows through a DataTable. The ITR-3 path writes a single summary row. Inserts are parameterised
' commands on the shared connection cnTPITMysql, and lnBussNo is the serial number that ties a
' business row to its detail rows.
Imports MySql.Data.MySqlClient

Partial Public Class clsSaveMysqlData
    ''' <summary>
    ''' Reads the controls of the form matching ITRName directly, so that form must already hold the
    ''' values to be saved. The deletes below run for every ITRName, so any value other than "4" or
    ''' "3" clears the assessee's business rows for the year and then returns without writing new
    ''' ones.
    ''' </summary>
    Private Sub SaveBP2019(ITRName As String, lnAssNo As Long)
        Dim rstBP As DataTable
        Dim rwBP As DataRow
        ' Starts at 0 and counts the businesses written so far. Each business row gets lnBussNo +
        ' 1, so the first one saved is numbered 1.
        Dim lnBussNo As Short
        ' Deleting first makes each save a full replacement rather than an append. Both statements
        ' are built from the class-level strsql and strAY fields.
        strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)
        strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        RunSql(strsql)
        strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "'"
        RunSql(strsql)
        ' The labels split the method into two paths. The ITR-4 path ends in its own Exit Sub, so
        ' it never runs the ITR-3 block.
        Select Case ITRName
            Case "4"
                GoTo ITR4_Begin
            Case "3"
                GoTo ITR3_Begin
            Case Else
                Exit Sub
        End Select
ITR4_Begin:
        ' Val reads only the leading number of the text. Blank or non-numeric text gives 0, and
        ' "1,000" gives 1 because Val stops at the comma. Zero or negative totals skip the whole
        ' 44AD section.
        If Val(frmITR4_19.txtTotal44AD.Text) > 0 Then
            ' The business name, nature and sub-sector come from cell (0,1) of the first row of
            ' sprNatureOfBusiness, and the code from cell (0,0). The 44ADA and 44AE sections reuse
            ' that same first row.
            strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
            ' Opens the connection only when it is not already open and leaves it open afterwards.
            ' The check is repeated before every later command.
            If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
            Dim Cmd = New MySqlCommand(strsql, cnTPITMysql)
            Cmd.Parameters.AddWithValue("SrNo", (lnBussNo + 1).ToString)
            Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            Cmd.Parameters.AddWithValue("AY", strAY)
            Cmd.Parameters.AddWithValue("BusinessName", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
            Cmd.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
            Cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
            Cmd.Parameters.AddWithValue("AuditSection", "44AD")
            Cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_19.txtTotal44AD.Text))
            Cmd.Parameters.AddWithValue("Business", "44AD Details")
            Cmd.Parameters.AddWithValue("BusinessNature", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.Parameters.AddWithValue("BusinessCode", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
            Cmd.Parameters.AddWithValue("BusSubSector", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.ExecuteNonQuery()

            ' BussSrNo gets the same lnBussNo + 1 as the SrNo of the business row just inserted.
            ' That shared number is what links these turnover figures to that business.
            strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "
            If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
            Cmd = New MySqlCommand(strsql, cnTPITMysql)
            Cmd.Parameters.AddWithValue("BussSrNo", (lnBussNo + 1).ToString)
            Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            Cmd.Parameters.AddWithValue("AY", strAY)
            ' With txtGTOaccount 100000 and txtGTOother 50000, TotaLTurnover is 150000,
            ' DeemedProfit is 4000 (8% of 50000) and Account6per is 6000 (6% of 100000).
            ' Math.Round on a Double rounds halves to the even whole number, so 12.5 is stored as
            ' 12.
            Cmd.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4_19.txtGTOaccount.Text) + Val(frmITR4_19.txtGTOother.Text))
            If Val(frmITR4_19.txtGTOother.Text) > 0 Then
                Cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4_19.txtGTOother.Text) * 0.08))
            Else
                Cmd.Parameters.AddWithValue("DeemedProfit", 0)
            End If
            Cmd.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4_19.txtTotal44AD.Text))
            Cmd.Parameters.AddWithValue("AccountGTO", Val(frmITR4_19.txtGTOaccount.Text))
            If Val(frmITR4_19.txtGTOaccount.Text) > 0 Then
                Cmd.Parameters.AddWithValue("Account6per", Math.Round(Val(frmITR4_19.txtGTOaccount.Text) * 0.06))
            Else
                Cmd.Parameters.AddWithValue("Account6per", 0)
            End If
            Cmd.Parameters.AddWithValue("GTO6PerAbove", Val(frmITR4_19.txtGTO6Per.Text))
            Cmd.Parameters.AddWithValue("GTO8PerAbove", Val(frmITR4_19.txtGTO8Per.Text))
            Cmd.ExecuteNonQuery()
            ' The counter rises only after both inserts, so they share one serial. If 44AD was
            ' saved, the 44ADA business becomes number 2; otherwise it is number 1.
            lnBussNo = lnBussNo + 1
        End If

        ' Same row shape as the 44AD section, with profession labels and section 44ADA. It runs
        ' only when txt44ADA is positive.
        If Val(frmITR4_19.txt44ADA.Text) > 0 Then
            strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
            If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
            Dim Cmd = New MySqlCommand(strsql, cnTPITMysql)
            Cmd.Parameters.AddWithValue("SrNo", (lnBussNo + 1).ToString)
            Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            Cmd.Parameters.AddWithValue("AY", strAY)
            Cmd.Parameters.AddWithValue("BusinessName", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
            Cmd.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
            Cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
            Cmd.Parameters.AddWithValue("AuditSection", "44ADA")
            Cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_19.txt44ADA.Text))
            Cmd.Parameters.AddWithValue("Business", "44ADA Details")
            Cmd.Parameters.AddWithValue("BusinessNature", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.Parameters.AddWithValue("BusinessCode", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
            Cmd.Parameters.AddWithValue("BusSubSector", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.ExecuteNonQuery()

            ' Only the turnover, deemed-profit and net-profit columns are filled for this section.
            strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "
            If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
            Cmd = New MySqlCommand(strsql, cnTPITMysql)
            Cmd.Parameters.AddWithValue("BussSrNo", (lnBussNo + 1).ToString)
            Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            Cmd.Parameters.AddWithValue("AY", strAY)
            Cmd.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4_19.txtGTO44ADA.Text))
            ' DeemedProfit is half of the gross receipts, so 300000 gives 150000. Blank receipts
            ' give 0 through Val, which is why there is no separate positive check here.
            Cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4_19.txtGTO44ADA.Text) * 0.5))
            Cmd.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4_19.txt44ADA.Text))
            Cmd.ExecuteNonQuery()
            lnBussNo = lnBussNo + 1
        End If
        ' The 44AE business row is numbered lnBussNo + 1, which is 1, 2 or 3 depending on how many
        ' sections above were saved. BusinessName is an empty string, while nature and code still
        ' come from the first business-grid row. The counter is not increased after this section,
        ' because the balance-sheet step resets it.
        If Val(frmITR4_19.txtPIncFrmHVehicles.Text) > 0 Then
            strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
            If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
            Dim Cmd = New MySqlCommand(strsql, cnTPITMysql)
            Cmd.Parameters.AddWithValue("SrNo", (lnBussNo + 1).ToString)
            Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
            Cmd.Parameters.AddWithValue("AY", strAY)
            Cmd.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
            Cmd.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
            Cmd.Parameters.AddWithValue("BusinessName", "")
            Cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
            Cmd.Parameters.AddWithValue("AuditSection", "44AE")
            Cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_19.txtPIncFrmHVehicles.Text))
            Cmd.Parameters.AddWithValue("Business", "44AE Details")
            Cmd.Parameters.AddWithValue("BusinessNature", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.Parameters.AddWithValue("BusinessCode", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
            Cmd.Parameters.AddWithValue("BusSubSector", frmITR4_19.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
            Cmd.ExecuteNonQuery()

            Dim iRow As Integer
            ' Writes one BussGoodsCarriage row for each spr44AE grid row from 0 to
            ' NonEmptyRowCount - 1. Each row is linked to the 44AE business by BussSrNo = lnBussNo
            ' + 1. Columns 0 to 4 give description, owned type, tonnage, months and income. Each
            ' row counts as one heavy goods vehicle, and its income fills both Income44AE and
            ' Income44AEShown.
            For iRow = 0 To frmITR4_19.spr44AE_Sheet1.NonEmptyRowCount - 1
                strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)"
                If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
                Cmd = New MySqlCommand(strsql, cnTPITMysql)
                Cmd.Parameters.AddWithValue("SrNo", (lnBussNo + 1).ToString)
                Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                Cmd.Parameters.AddWithValue("AY", strAY)
                Cmd.Parameters.AddWithValue("BussSrNo", (lnBussNo + 1).ToString)
                Cmd.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                Cmd.Parameters.AddWithValue("NoCarriage", 1)
                Cmd.Parameters.AddWithValue("Desc44AE", frmITR4_19.spr44AE_Sheet1.Cells(iRow, 0).Text)
                Cmd.Parameters.AddWithValue("OwnedType", frmITR4_19.spr44AE_Sheet1.Cells(iRow, 1).Text)
                Cmd.Parameters.AddWithValue("NoofTon", Val(frmITR4_19.spr44AE_Sheet1.Cells(iRow, 2).Value))
                Cmd.Parameters.AddWithValue("Months", Val(frmITR4_19.spr44AE_Sheet1.Cells(iRow, 3).Value))
                Cmd.Parameters.AddWithValue("Income44AE", Val(frmITR4_19.spr44AE_Sheet1.Cells(iRow, 4).Value))
                Cmd.Parameters.AddWithValue("Income44AEShown", Val(frmITR4_19.spr44AE_Sheet1.Cells(iRow, 4).Value))
                Cmd.ExecuteNonQuery()
            Next iRow
        End If

        ' The balance sheet is cleared and then selected back. After the delete, the SELECT
        ' returns an empty table that still carries the column layout NewRow needs.
        strsql = "Delete from BussBSDetails WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
        RunSql(strsql)
        strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
        rstBP = GetTable(strsql)
        ' Reset so balance-sheet SrNo starts at 0, unlike business rows, which start at 1. If only
        ' the secured-loans/inventories pair and the creditors/cash pair are non-zero, they get
        ' SrNo 0 and 1.
        lnBussNo = 0

        ' Each row pairs one liability with one asset and is added when either amount is non-zero.
        ' The <> 0 test means negative amounts also produce a row, unlike the > 0 tests on the
        ' income sections. BPSrNo is 1 on every row.
        If Val(frmITR4_19.txtFinPartner.Text) <> 0 Or Val(frmITR4_19.txtFinFixed.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Partners/ Members own Capital"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinPartner.Text)
            rwBP("AssDescriptions") = "Fixed Assets"
            rwBP("AssAmount") = Val(frmITR4_19.txtFinFixed.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        If Val(frmITR4_19.txtFinSecured.Text) <> 0 Or Val(frmITR4_19.txtFinInventory.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Secured Loans"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinSecured.Text)
            rwBP("AssDescriptions") = "Inventories"
            rwBP("AssAmount") = Val(frmITR4_19.txtFinInventory.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        If Val(frmITR4_19.txtFinUnsecured.Text) <> 0 Or Val(frmITR4_19.txtFinDebtors.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Unsecured Loans"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinUnsecured.Text)
            rwBP("AssDescriptions") = "Sundry Debtors"
            rwBP("AssAmount") = Val(frmITR4_19.txtFinDebtors.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        If Val(frmITR4_19.txtFinAdvance.Text) <> 0 Or Val(frmITR4_19.txtFinBankBalance.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Advances"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinAdvance.Text)
            rwBP("AssDescriptions") = "Balance with Banks"
            rwBP("AssAmount") = Val(frmITR4_19.txtFinBankBalance.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        If Val(frmITR4_19.txtFinSundryCre.Text) <> 0 Or Val(frmITR4_19.txtFinCash.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Sundry Creditors"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinSundryCre.Text)
            rwBP("AssDescriptions") = "Cash-in-Hand"
            rwBP("AssAmount") = Val(frmITR4_19.txtFinCash.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        If Val(frmITR4_19.txtFinLia.Text) <> 0 Or Val(frmITR4_19.txtFinLoans.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Other Liabilities"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinLia.Text)
            rwBP("AssDescriptions") = "Loans and Advances"
            rwBP("AssAmount") = Val(frmITR4_19.txtFinLoans.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        ' This row sets a single description and amount, in the Lia columns. AssDescriptions and
        ' AssAmount stay unset.
        If Val(frmITR4_19.txtFinOtherAsset.Text) <> 0 Then
            rwBP = rstBP.NewRow
            rwBP("SrNo") = lnBussNo.ToString
            rwBP("AssesseeNo") = lnAssNo.ToString
            rwBP("AY") = strAY
            rwBP("BPSrNo") = 1
            rwBP("LiaDescriptions") = "Other Assets"
            rwBP("LiaAmount") = Val(frmITR4_19.txtFinOtherAsset.Text)
            rstBP.Rows.Add(rwBP)
            lnBussNo = lnBussNo + 1
        End If
        ' strsql still holds the SELECT used to fill rstBP, and that statement is what
        ' UpdateDataSet receives along with the table of new rows.
        Call UpdateDataSet(strsql, rstBP)
        ' Without this exit, the ITR-4 path would carry on into the ITR-3 insert below.
        Exit Sub

ITR3_Begin:
        ' The ITR-3 path writes one business row and nothing else: no book-account, goods-carriage
        ' or balance-sheet rows. lnBussNo is still 0 here, so SrNo is 1. Name, nature and code
        ' come from the first row of sprBusinessActivity, and net profit from cell (1,5) of
        ' sprSchBP.
        strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
        If Not (cnTPITMysql.State = ConnectionState.Open) Then cnTPITMysql.Open()
        Dim Cmd1 = New MySqlCommand(strsql, cnTPITMysql)
        Cmd1.Parameters.AddWithValue("SrNo", (lnBussNo + 1).ToString)
        Cmd1.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
        Cmd1.Parameters.AddWithValue("AY", strAY)
        Cmd1.Parameters.AddWithValue("BusinessName", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
        Cmd1.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
        Cmd1.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
        Cmd1.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
        Cmd1.Parameters.AddWithValue("AuditSection", "NA")
        Cmd1.Parameters.AddWithValue("NetProfitLoss", Val(frmITR3_19.sprSchBP_Sheet1.Cells(1, 5).Value))
        ' Cell (55,5) is tested before cell (56,5), so if both are positive the row is labelled
        ' "44AD Details". If neither is positive, it is labelled "Add / Less".
        If Val(frmITR3_19.sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then
            Cmd1.Parameters.AddWithValue("Business", "44AD Details")
        ElseIf Val(frmITR3_19.sprSchBP_Sheet1.Cells(56, 5).Value) > 0 Then
            Cmd1.Parameters.AddWithValue("Business", "44ADA Details")
        Else
            Cmd1.Parameters.AddWithValue("Business", "Add / Less")
        End If
        Cmd1.Parameters.AddWithValue("BusinessNature", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
        Cmd1.Parameters.AddWithValue("BusinessCode", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 0).Text)
        Cmd1.Parameters.AddWithValue("BusSubSector", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
        Cmd1.ExecuteNonQuery()

    End Sub

End Class
