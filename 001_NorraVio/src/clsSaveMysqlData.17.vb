' Saves one assessee's business-and-profession figures for the assessment year in strAY, read from
' the ITR 4 or ITR 3 entry forms, into MySQL. SaveBP2020 first clears that assessee's
' BusinessProfessionDetails and BookAccountDetails rows for the year, then branches on the form
' name. For form 4 it writes a profession row and a book-account row for each 44AD, 44ADA or 44AE
' block whose amount is positive. It also writes goods-carriage rows from a grid and paired
' balance-sheet rows through a DataTable. For form 3 it writes one profession row read from fixed
' spreadsheet cells. Both paths use the class connection cnTPITMysql and a running serial counter
' that links each book-account or carriage row to its profession row.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports MySqlX.XDevAPI.Common

Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Support.UI


Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Win32
Imports Microsoft.VisualBasic

Partial Public Class clsSaveMysqlData
  
    ''' <summary>
    ''' ITRName picks the form, "4" or "3"; any other value runs only the deletes. lnAssNo is joined
    ''' into the SQL as digits and strAY inside quotes, so both must match the stored keys exactly
    ''' for old rows to be cleared.
    ''' </summary>
    Private Sub SaveBP2020(ByVal ITRName As String, ByVal lnAssNo As Long)
        ' Serial counter. It starts at 0 and goes up by one after each block is written, so the
        ' blocks present get SrNo 1, 2, 3 in order. For example, with no 44AD amount the 44ADA
        ' block gets SrNo 1.
        Dim i As Int16
        Dim rwNew As DataRow
        Dim dtbTTN As DataTable
        Dim CMDMYSQL As MySqlCommand

        ' Deleting first makes the save repeatable: running it twice for the same assessee and
        ' year leaves one set of rows, not duplicates.
        strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Connect.RunSql(strsql)
        strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY & "'"
        Connect.RunSql(strsql)

        strsql = "SELECT * FROM BussGoodsCarriage WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "'"
        Connect.RunSql(strsql)

        ' Form 4 reads from frmITR4_20 and form 3 from frmITR3_19, so the values saved are
        ' whatever those form instances show when this runs.
        Select Case ITRName
            Case "4"
#Region "SectionD"
                ' Val returns 0 for blank or non-numeric text, so an empty 44AD total skips the
                ' whole block. Val also stops at the first character it can't parse, so "1,50,000"
                ' reads as 1.
                If Val(frmITR4_20.txtTotal44AD.Text) > 0 Then
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    ' Opens the shared connection only if it is not already open, and leaves it
                    ' open for the commands that follow.
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                    ' SrNo is i + 1 sent as text. The BookAccountDetails insert below sends the
                    ' same value as BussSrNo, which ties the two rows together.
                    CMDMYSQL.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                    CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                    ' Name, nature and sub-sector all come from column 1 of the first row of the
                    ' business grid, and the code from column 0. Every form 4 block reuses that
                    ' same first row.
                    CMDMYSQL.Parameters.AddWithValue("BusinessName", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
                    CMDMYSQL.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
                    CMDMYSQL.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    CMDMYSQL.Parameters.AddWithValue("AuditSection", "44AD")
                    ' NetProfitLoss is the 44AD total as typed; the deemed figures below are
                    ' computed from turnover instead.
                    CMDMYSQL.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_20.txtTotal44AD.Text))
                    CMDMYSQL.Parameters.AddWithValue("Business", "44AD Details")
                    CMDMYSQL.Parameters.AddWithValue("BusinessNature", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusinessCode", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusSubSector", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.ExecuteNonQuery()

                    strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                    CMDMYSQL.Parameters.AddWithValue("BussSrNo", (i + 1).ToString)
                    CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                    ' Total turnover is the sum of the two turnover boxes, e.g. 250000 + 125000 =
                    ' 375000.
                    CMDMYSQL.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4_20.txtGTOaccount.Text) + Val(frmITR4_20.txtGTOother.Text))
                    ' Deemed profit is 8% of txtGTOother rounded by Math.Round, which rounds an
                    ' exact half to the even neighbour (12.5 becomes 12). For example, 125000
                    ' gives 10000, and zero or negative turnover stores 0.
                    If Val(frmITR4_20.txtGTOother.Text) > 0 Then
                        CMDMYSQL.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4_20.txtGTOother.Text) * 0.08))
                    Else
                        CMDMYSQL.Parameters.AddWithValue("DeemedProfit", 0)
                    End If

                    CMDMYSQL.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4_20.txtTotal44AD.Text))
                    CMDMYSQL.Parameters.AddWithValue("AccountGTO", Val(frmITR4_20.txtGTOaccount.Text))
                    ' Account6per is 6% of txtGTOaccount, rounded the same way, e.g. 250000 gives
                    ' 15000; a zero or negative value stores 0.
                    If Val(frmITR4_20.txtGTOaccount.Text) > 0 Then
                        CMDMYSQL.Parameters.AddWithValue("Account6per", Math.Round(Val(frmITR4_20.txtGTOaccount.Text) * 0.06))
                    Else
                        CMDMYSQL.Parameters.AddWithValue("Account6per", 0)
                    End If

                    ' These two figures are taken as typed in txtGTO6Per and txtGTO8Per, not
                    ' derived from the turnover boxes.
                    CMDMYSQL.Parameters.AddWithValue("GTO6PerAbove", Val(frmITR4_20.txtGTO6Per.Text))
                    CMDMYSQL.Parameters.AddWithValue("GTO8PerAbove", Val(frmITR4_20.txtGTO8Per.Text))
                    CMDMYSQL.ExecuteNonQuery()
                    ' The serial advances only after both inserts run. There is no error handling,
                    ' so an exception from ExecuteNonQuery stops the method and leaves this and
                    ' the later blocks unwritten.
                    i = i + 1
                End If

                ' The 44ADA block follows the same pattern and takes the next serial. With both
                ' 44AD and 44ADA present, 44ADA gets SrNo 2.
                If Val(frmITR4_20.txt44ADA.Text) > 0 Then
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                    CMDMYSQL.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                    CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                    CMDMYSQL.Parameters.AddWithValue("BusinessName", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
                    CMDMYSQL.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
                    CMDMYSQL.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    CMDMYSQL.Parameters.AddWithValue("AuditSection", "44ADA")
                    CMDMYSQL.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_20.txt44ADA.Text))
                    CMDMYSQL.Parameters.AddWithValue("Business", "44ADA Details")
                    CMDMYSQL.Parameters.AddWithValue("BusinessNature", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusinessCode", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusSubSector", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.ExecuteNonQuery()

                    ' This insert names only six columns, so the account-turnover and 6% columns
                    ' get the table's defaults for 44ADA rows.
                    strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                    CMDMYSQL.Parameters.AddWithValue("BussSrNo", (i + 1).ToString)
                    CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                    CMDMYSQL.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4_20.txtGTO44ADA.Text))
                    ' Deemed profit here is half of txtGTO44ADA, e.g. 300000 gives 150000.
                    ' NetProfit44AD holds the amount typed in txt44ADA.
                    CMDMYSQL.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4_20.txtGTO44ADA.Text) * 0.5))
                    CMDMYSQL.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4_20.txt44ADA.Text))
                    CMDMYSQL.ExecuteNonQuery()
                    i = i + 1
                End If

                ' In the 44AE block, BusinessName is stored as an empty string, unlike the other
                ' two blocks, which take it from the business grid.
                If Val(frmITR4_20.txtPIncFrmHVehicles.Text) > 0 Then
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                    CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                    CMDMYSQL.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                    CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                    CMDMYSQL.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                    CMDMYSQL.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
                    CMDMYSQL.Parameters.AddWithValue("BusinessName", "")
                    CMDMYSQL.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    CMDMYSQL.Parameters.AddWithValue("AuditSection", "44AE")
                    CMDMYSQL.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4_20.txtPIncFrmHVehicles.Text))
                    CMDMYSQL.Parameters.AddWithValue("Business", "44AE Details")

                    CMDMYSQL.Parameters.AddWithValue("BusinessNature", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusinessCode", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text)
                    CMDMYSQL.Parameters.AddWithValue("BusSubSector", frmITR4_20.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text)
                    CMDMYSQL.ExecuteNonQuery()

                    ' Writes one BussGoodsCarriage row per non-empty grid row; a NonEmptyRowCount
                    ' of 0 runs the loop zero times. i is not advanced between the profession
                    ' insert and this loop, so every vehicle row carries the same BussSrNo as its
                    ' 44AE profession row.
                    For k As Integer = 0 To frmITR4_20.spr44AE_Sheet1.NonEmptyRowCount - 1
                        strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown,NoofTon,OwnedType,Desc44AE)values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown,@NoofTon,@OwnedType,@Desc44AE)"
                        If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                        CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                        CMDMYSQL.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                        CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                        CMDMYSQL.Parameters.AddWithValue("BussSrNo", (i + 1).ToString)
                        ' Each grid row is saved as one heavy goods vehicle. Columns 0 to 4 hold
                        ' the description, ownership, tonnage, months and income, and the income
                        ' from column 4 goes into both income columns.
                        CMDMYSQL.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                        CMDMYSQL.Parameters.AddWithValue("NoCarriage", 1)
                        CMDMYSQL.Parameters.AddWithValue("Desc44AE", frmITR4_20.spr44AE_Sheet1.Cells(k, 0).Text)
                        CMDMYSQL.Parameters.AddWithValue("OwnedType", frmITR4_20.spr44AE_Sheet1.Cells(k, 1).Text)
                        CMDMYSQL.Parameters.AddWithValue("NoofTon", Val(frmITR4_20.spr44AE_Sheet1.Cells(k, 2).Value))
                        CMDMYSQL.Parameters.AddWithValue("Months", Val(frmITR4_20.spr44AE_Sheet1.Cells(k, 3).Value))
                        CMDMYSQL.Parameters.AddWithValue("Income44AE", Val(frmITR4_20.spr44AE_Sheet1.Cells(k, 4).Value))
                        CMDMYSQL.Parameters.AddWithValue("Income44AEShown", Val(frmITR4_20.spr44AE_Sheet1.Cells(k, 4).Value))
                        CMDMYSQL.ExecuteNonQuery()
                    Next

                End If

                ' Balance-sheet rows are replaced the same way: delete for the assessee and year,
                ' then load the now-empty result to get a DataTable with the right columns to
                ' fill.
                strsql = "Delete from BussBSDetails WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
                Connect.RunSql(strsql)
                strsql = "Select * from BussBSDetails  WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY & "' "
                dtbTTN = Connect.GetTable(strsql)
                ' The serial restarts at 0 here, so balance-sheet SrNo values begin at "0" rather
                ' than "1".
                i = 0
                ' Each row pairs one liability with one asset and is added when either side is
                ' non-zero. For example, capital 0 and fixed assets 50000 still gives a row with
                ' LiaAmount 0.
                If Val(frmITR4_20.txtFinPartner.Text) <> 0 Or Val(frmITR4_20.txtFinFixed.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    ' BPSrNo is 1 on every balance-sheet row.
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Partners/ Members own Capital"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinPartner.Text)
                    rwNew("AssDescriptions") = "Fixed Assets"
                    rwNew("AssAmount") = Val(frmITR4_20.txtFinFixed.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If
                ' Skipped pairs leave no gap in the numbering: if the first pair is absent,
                ' Secured Loans gets SrNo 0.
                If Val(frmITR4_20.txtFinSecured.Text) <> 0 Or Val(frmITR4_20.txtFinInventory.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Secured Loans"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinSecured.Text)
                    rwNew("AssDescriptions") = "Inventories"
                    rwNew("AssAmount") = Val(frmITR4_20.txtFinInventory.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If

                If Val(frmITR4_20.txtFinUnsecured.Text) <> 0 Or Val(frmITR4_20.txtFinDebtors.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Unsecured Loans"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinUnsecured.Text)
                    rwNew("AssDescriptions") = "Sundry Debtors"
                    rwNew("AssAmount") = Val(frmITR4_20.txtFinDebtors.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If


                If Val(frmITR4_20.txtFinAdvance.Text) <> 0 Or Val(frmITR4_20.txtFinBankBalance.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Advances"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinAdvance.Text)
                    rwNew("AssDescriptions") = "Balance with Banks"
                    rwNew("AssAmount") = Val(frmITR4_20.txtFinBankBalance.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If

                If Val(frmITR4_20.txtFinSundryCre.Text) <> 0 Or Val(frmITR4_20.txtFinCash.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Sundry Creditors"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinSundryCre.Text)
                    rwNew("AssDescriptions") = "Cash-in-Hand"
                    rwNew("AssAmount") = Val(frmITR4_20.txtFinCash.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If


                If Val(frmITR4_20.txtFinLia.Text) <> 0 Or Val(frmITR4_20.txtFinLoans.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Other Liabilities"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinLia.Text)
                    rwNew("AssDescriptions") = "Loans and Advances"
                    rwNew("AssAmount") = Val(frmITR4_20.txtFinLoans.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If

                ' This last row fills only the liability description and amount columns; the asset
                ' columns are not set.
                If Val(frmITR4_20.txtFinOtherAsset.Text) <> 0 Then

                    rwNew = dtbTTN.NewRow
                    rwNew("SrNo") = i.ToString
                    rwNew("AssesseeNo") = lnAssNo.ToString
                    rwNew("AY") = strAY
                    rwNew("BPSrNo") = 1
                    rwNew("LiaDescriptions") = "Other Assets"
                    rwNew("LiaAmount") = Val(frmITR4_20.txtFinOtherAsset.Text)
                    dtbTTN.Rows.Add(rwNew)
                    i = i + 1
                End If
                ' No balance-sheet row reaches the database before this call.
                ' Connect.UpdateDataSet receives the SELECT text still held in strsql, together
                ' with the table and its added rows.
                Connect.UpdateDataSet(strsql, dtbTTN)
#End Region

            ' Form 3 writes a single profession row. i is still 0 on this path, so its SrNo is
            ' "1", and no book-account, carriage or balance-sheet rows are written.
            Case "3"
                strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                If cnTPITMysql.State = ConnectionState.Open Then Else cnTPITMysql.Open()
                CMDMYSQL = New MySqlCommand(strsql, cnTPITMysql)
                CMDMYSQL.Parameters.AddWithValue("SrNo", (i + 1).ToString)
                CMDMYSQL.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                CMDMYSQL.Parameters.AddWithValue("AY", strAY)
                CMDMYSQL.Parameters.AddWithValue("BusinessName", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                CMDMYSQL.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
                CMDMYSQL.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
                CMDMYSQL.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                CMDMYSQL.Parameters.AddWithValue("AuditSection", "NA")
                ' Net profit is read from row 1, column 5 (zero-based) of the Schedule BP grid,
                ' not from a text box.
                CMDMYSQL.Parameters.AddWithValue("NetProfitLoss", Val(frmITR3_19.sprSchBP_Sheet1.Cells(1, 5).Value))

                ' The Business label comes from the first positive cell checked: row 55 gives
                ' "44AD Details", otherwise row 56 gives "44ADA Details", otherwise "Add / Less".
                ' For example, row 55 = 0 and row 56 = 40000 picks 44ADA.
                If Val(frmITR3_19.sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then
                    CMDMYSQL.Parameters.AddWithValue("Business", "44AD Details")
                ElseIf Val(frmITR3_19.sprSchBP_Sheet1.Cells(56, 5).Value) > 0 Then

                    CMDMYSQL.Parameters.AddWithValue("Business", "44ADA Details")
                Else
                    CMDMYSQL.Parameters.AddWithValue("Business", "Add / Less")
                End If

                CMDMYSQL.Parameters.AddWithValue("BusinessNature", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                CMDMYSQL.Parameters.AddWithValue("BusinessCode", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 0).Text)
                CMDMYSQL.Parameters.AddWithValue("BusSubSector", frmITR3_19.sprBusinessActivity_Sheet1.Cells(0, 1).Text)
                CMDMYSQL.ExecuteNonQuery()

                ' Tests rows 4 to 7 of column 5 in the Schedule BP grid. Under Option Strict Off,
                ' the Val results after the first comparison are converted to Boolean, so any
                ' non-zero value makes that operand true.
                If Val(frmITR3_19.sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Or
                    Val(frmITR3_19.sprSchBP_Sheet1.Cells(5, 5).Value) Or
                    Val(frmITR3_19.sprSchBP_Sheet1.Cells(6, 5).Value) Or
                    Val(frmITR3_19.sprSchBP_Sheet1.Cells(7, 5).Value) Then
                End If
        End Select

    End Sub

End Class
