' Saves an assessee's business and profession income for one assessment year (strAY) into MySQL,
' using values read directly off the ITR-4 or ITR-3 entry forms. SaveBP first deletes the
' assessee's existing rows for that year in BusinessProfessionDetails and BookAccountDetails, then
' inserts fresh rows through parameterised commands on the shared cnTPITMysql connection. For
' ITR-4, each presumptive scheme with a positive amount (44AD, 44ADA, 44AE) gets its own business
' row, numbered in that order by a running serial. The detail rows in BookAccountDetails and
' BussGoodsCarriage carry that serial as BussSrNo. The forms must already hold the figures when
' this runs, because nothing is passed in except the form type and assessee number.
Imports MySql.Data.MySqlClient
Partial Public Class clsSaveMysqlData

#Region "Declaration"


#End Region

#Region "Save Bussiness Profession Details"
    ''' <summary>
    ''' Rebuilds the business rows for assessee lnAssNo. ITRName selects the source form: "4" reads
    ''' frmITR4 and "3" reads frmITR3. Any other value runs only the deletes and queries at the top
    ''' and inserts nothing.
    ''' </summary>
    Private Sub SaveBP(ITRName As String, lnAssNo As Long)
        ' Running serial of business rows inserted so far. Each new row is numbered sr + 1, so the
        ' first row saved gets SrNo 1.
        Dim sr As Int16
        ' Row index into the 44AE vehicle grid.
        Dim m As Integer
        'for delete existing data if exist

        strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "'"
        ' Old rows for this assessee and year are removed before the inserts. Saving again
        ' therefore replaces the earlier rows, instead of adding a second set that reuses serials
        ' 1, 2 and so on.
        RunSql(strsql)
        strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & MySqlHelper.EscapeString(strAY) & "'"
        RunSql(strsql)
        strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & MySqlHelper.EscapeString(strAY) & "'"
        RunSql(strsql)
        ' The ITR-4 branches run in a fixed order: 44AD, then 44ADA, then 44AE. If only 44ADA and
        ' 44AE amounts are positive, 44ADA gets SrNo 1 and 44AE gets SrNo 2.
        Select Case ITRName
            Case "4"
                sr = 0
                'for ITR-4 Sugam section- 44AD Business Income 
                'Save Only of 44AD Business Details
                If Val(frmITR4.txtTotal44AD.Text) > 0 Then
                    ' Only the first row of the nature-of-business grid is read. Every scheme row
                    ' saved from ITR-4 shares that row's code and description.
                    strsql = "Insert Into BusinessProfessionDetails " &
                             "(SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business," &
                             "BusinessNature,BusinessCode,BusSubSector)" &
                             "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business," &
                             "@BusinessNature,@BusinessCode,@BusSubSector)"
                    ' The connection is opened only when it is not already open. This lets the
                    ' same connection be reused across the successive inserts.
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("SrNo", (sr + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("BusinessName", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
                    cmd.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
                    cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    cmd.Parameters.AddWithValue("AuditSection", "44AD")
                    ' Val returns 0 for blank or non-numeric text, so the guard above also skips
                    ' this block when the box is empty.
                    cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4.txtTotal44AD.Text))
                    cmd.Parameters.AddWithValue("Business", "44AD Details")
                    cmd.Parameters.AddWithValue("BusinessNature", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusinessCode", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    cmd.Parameters.AddWithValue("BusSubSector", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.ExecuteNonQuery()
                    ' BussSrNo repeats the SrNo of the business row just inserted. That value
                    ' links this book-account row to its 44AD business row.
                    strsql = "Insert Into BookAccountDetails" &
                             "(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" &
                             "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("BussSrNo", (sr + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    ' Turnover is the sum of the two turnover boxes. For example, 400000 through
                    ' accounts plus 600000 other gives 1000000.
                    cmd.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4.txtGTOaccount.Text) + Val(frmITR4.txtGTOother.Text))
                    If Val(frmITR4.txtGTOother.Text) > 0 Then
                        ' The other turnover is multiplied by 0.08. For example, 600000 × 0.08
                        ' gives 48000. Math.Round rounds a fractional result to the nearest whole
                        ' number, with ties going to the even value.
                        cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4.txtGTOother.Text) * 0.08))
                    Else
                        cmd.Parameters.AddWithValue("DeemedProfit", 0)
                    End If
                    cmd.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4.txtTotal44AD.Text))
                    cmd.Parameters.AddWithValue("AccountGTO", Val(frmITR4.txtGTOaccount.Text))
                    If Val(frmITR4.txtGTOaccount.Text) > 0 Then
                        ' The account turnover is multiplied by 0.06. For example, 12345 × 0.06 =
                        ' 740.7, which rounds to 741. A zero or blank amount stores 0.
                        cmd.Parameters.AddWithValue("Account6per", Math.Round(Val(frmITR4.txtGTOaccount.Text) * 0.06))
                    Else
                        cmd.Parameters.AddWithValue("Account6per", 0)
                    End If
                    cmd.Parameters.AddWithValue("GTO6PerAbove", Val(frmITR4.txtGTO6Per.Text))
                    cmd.Parameters.AddWithValue("GTO8PerAbove", Val(frmITR4.txtGTO8Per.Text))
                    cmd.ExecuteNonQuery()
                    ' The serial is advanced only after both rows are written, so the next
                    ' scheme's rows take the next number.
                    sr = sr + 1
                End If
                ' 44ADA gets a separate business row. If the 44AD block ran, its serial is 2;
                ' otherwise it is 1.
                If Val(frmITR4.txt44ADA.Text) > 0 Then
                    strsql = "Insert Into BusinessProfessionDetails " &
                            "(SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business," &
                            "BusinessNature,BusinessCode,BusSubSector)" &
                            "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business," &
                            "@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("SrNo", (sr + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("BusinessName", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
                    cmd.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
                    cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    cmd.Parameters.AddWithValue("AuditSection", "44ADA")
                    cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4.txt44ADA.Text))
                    cmd.Parameters.AddWithValue("Business", "44ADA Details")
                    cmd.Parameters.AddWithValue("BusinessNature", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusinessCode", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    cmd.Parameters.AddWithValue("BusSubSector", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.ExecuteNonQuery()
                    ' Only the six columns named here are written. The 44AD-specific turnover
                    ' split columns are left to the table's defaults.
                    strsql = "Insert Into BookAccountDetails" &
                             "(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" &
                             "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("BussSrNo", (sr + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4.txtGTO44ADA.Text))
                    ' Half of the 44ADA gross receipts is stored. For example, 250000 × 0.5 gives
                    ' 125000.
                    cmd.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4.txtGTO44ADA.Text) * 0.5))
                    cmd.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4.txt44ADA.Text))

                    cmd.ExecuteNonQuery()
                    sr = sr + 1
                End If
                ' The 44AE business row takes the current serial, and its vehicle rows below reuse
                ' that same serial as BussSrNo. sr is not advanced after this block because no
                ' later ITR-4 row follows.
                If Val(frmITR4.txtPIncFrmHVehicles.Text) > 0 Then

                    'Business/Profession
                    strsql = "Insert Into BusinessProfessionDetails " &
                             "(SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business," &
                              "BusinessNature,BusinessCode,BusSubSector)" &
                              "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business," &
                              "@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("SrNo", (sr + 1).ToString)
                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                    cmd.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
                    ' No business name is stored for this row. The nature and code still come from
                    ' the first grid row below.
                    cmd.Parameters.AddWithValue("BusinessName", "")
                    cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    cmd.Parameters.AddWithValue("AuditSection", "44AE")
                    cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4.txtPIncFrmHVehicles.Text))
                    cmd.Parameters.AddWithValue("Business", "44AE Details")
                    cmd.Parameters.AddWithValue("BusinessNature", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.Parameters.AddWithValue("BusinessCode", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    cmd.Parameters.AddWithValue("BusSubSector", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    cmd.ExecuteNonQuery()

                    ' Each non-empty row of the vehicle grid becomes one BussGoodsCarriage row
                    ' that counts as a single heavy vehicle (NoCarriage 1). A fresh command is
                    ' built for each row so that parameters do not accumulate.
                    For m = 0 To frmITR4.spr44AE_Sheet1.NonEmptyRowCount - 1
                        strsql = "Insert into BussGoodsCarriage " &
                                "(AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown)" &
                                "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown)"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        cmd = New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                        cmd.Parameters.AddWithValue("SrNo", (sr + 1).ToString)
                        cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        cmd.Parameters.AddWithValue("AY", strAY)
                        cmd.Parameters.AddWithValue("BussSrNo", (sr + 1).ToString)
                        cmd.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                        cmd.Parameters.AddWithValue("NoCarriage", 1)
                        ' Column 0 holds the months the vehicle was held. Column 2 holds the
                        ' income shown for it.
                        cmd.Parameters.AddWithValue("Months", Val(frmITR4.spr44AE_Sheet1.Cells(m, 0).Value))
                        ' The presumptive income is months × 7500. For example, 12 months gives
                        ' 90000 and 7 months gives 52500.
                        cmd.Parameters.AddWithValue("Income44AE", Math.Round(Val(frmITR4.spr44AE_Sheet1.Cells(m, 0).Value) * 7500))
                        cmd.Parameters.AddWithValue("Income44AEShown", Val(frmITR4.spr44AE_Sheet1.Cells(m, 2).Value))
                        cmd.ExecuteNonQuery()
                    Next
                End If

            ' ITR-3 writes one business row. sr is still 0 here, so the row always gets SrNo 1.
            Case "3" 'ITR3
                strsql = "Insert Into BusinessProfessionDetails " &
                         "(SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business," &
                          "BusinessNature,BusinessCode,BusSubSector)" &
                          "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business," &
                          "@BusinessNature,@BusinessCode,@BusSubSector)"
                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("SrNo", (sr + 1).ToString)
                cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                cmd.Parameters.AddWithValue("AY", strAY)
                ' Name, nature, code and sub-sector come from the first row of the ITR-3
                ' business-activity grid.
                cmd.Parameters.AddWithValue("BusinessName", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                cmd.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
                cmd.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
                cmd.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                cmd.Parameters.AddWithValue("AuditSection", "NA")
                ' Net profit is taken from row 1, column 5 of the Schedule BP grid.
                cmd.Parameters.AddWithValue("NetProfitLoss", Val(frmITR3.sprSchBP_Sheet1.Cells(1, 5).Value))
                ' The Business label is chosen from Schedule BP rows 55 and 56 in column 5. The
                ' 44AD label is used when row 55 is positive, and it takes precedence even if row
                ' 56 is also positive.
                If Val(frmITR3.sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then
                    cmd.Parameters.AddWithValue("Business", "44AD Details")
                ElseIf Val(frmITR3.sprSchBP_Sheet1.Cells(56, 5).Value) > 0 Then
                    cmd.Parameters.AddWithValue("Business", "44ADA Details")
                End If

                cmd.Parameters.AddWithValue("BusinessNature", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                cmd.Parameters.AddWithValue("BusinessCode", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 0).Text)
                cmd.Parameters.AddWithValue("BusSubSector", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                ' Unlike the ITR-4 path, no BookAccountDetails row is written here for ITR-3.
                cmd.ExecuteNonQuery()

                If Val(frmITR3.sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Or Val(frmITR3.sprSchBP_Sheet1.Cells(5, 5).Value) Or Val(frmITR3.sprSchBP_Sheet1.Cells(6, 5).Value) Or Val(frmITR3.sprSchBP_Sheet1.Cells(7, 5).Value) Then

                End If
        End Select
    End Sub
#End Region

End Class
