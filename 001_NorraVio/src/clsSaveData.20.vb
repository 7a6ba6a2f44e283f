' Saves the business and profession schedule of a return for one assessee and assessment year,
' reading figures from the open frmITR4 or frmITR3 form and writing them to three tables. SaveBP
' first deletes every existing row for the assessee number and the shared strAY from
' BusinessProfessionDetails, BookAccountDetails and BussGoodsCarriage, then inserts fresh rows, so
' saving again replaces the schedule rather than adding to it. The deletes go through RunSql with
' strAY quote-escaped, while the inserts use parameterized SqlCommands on the shared connection
' cnTPIT, which is opened on demand and not closed here. Which rows get written depends on ITRName
' and on which form totals are above zero.
Imports System.Runtime.InteropServices
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.UpDownRenderer
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.DrawingSpace
Imports System.data
Imports System.Data.SqlClient


Partial Public Class clsSaveData

    ''' <summary>
    ''' ITRName picks the source form: "4" writes up to three business entries from frmITR4, "3"
    ''' writes one entry from frmITR3, and any other value leaves the three tables emptied for this
    ''' assessee and year with nothing inserted.
    ''' </summary>
    Private Sub SaveBP(ITRName As String, lnAssNo As Long)

        ' Counts business entries inserted so far so that SrNo numbers them consecutively from 1;
        ' if the 44AD total is zero but the 44ADA total is positive, the 44ADA entry gets SrNo 1.
        Dim iCounter As Int16

        'Delete Previous Records -BussProfDetails
        strsql = "DELETE FROM BusinessProfessionDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "'"
        ' The deletes must run before any insert, or a repeated save for the same assessee and
        ' year would leave duplicate rows; lnAssNo is numeric and concatenated directly, while
        ' single quotes in strAY are doubled so the literal stays intact.
        RunSql(strsql)
        'Delete Previous Records -BookAccountDetails
        strsql = "DELETE FROM BookAccountDetails WHERE AssesseeNo = " & lnAssNo.ToString & " AND AY = '" & strAY.Replace("'", "''") & "'"
        RunSql(strsql)
        'Delete Previous Records -BussGoodsCarriage
        strsql = "DELETE FROM BussGoodsCarriage WHERE AssesseeNo = " & lnAssNo.ToString & " And AY = '" & strAY.Replace("'", "''") & "'"
        RunSql(strsql)

        iCounter = 0

        Select Case ITRName

            Case "4"

                'BUSINESS CASE
                If Val(frmITR4.txtTotal44AD.Text) > 0 Then

                    'Insert Records - BusinessProfDetails
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                             "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    ' Opens the connection only when it is not already open; nothing in this
                    ' method closes it, so the later inserts and the caller keep using the same
                    ' open connection.
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()                           '' Connection Open
                    End If

                    Dim comm As New SqlCommand(strsql, cnTPIT)

                    ' The counter is still 0 here, so the 44AD entry, when present, is always SrNo
                    ' 1.
                    comm.Parameters.AddWithValue("SrNo", (iCounter + 1).ToString)
                    comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    comm.Parameters.AddWithValue("AY", strAY)
                    ' Name, nature and sub-sector all come from column 1 of the first row of the
                    ' nature-of-business grid and the code from column 0; only that first row is
                    ' read, however many rows the grid holds.
                    comm.Parameters.AddWithValue("BusinessName", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.Parameters.AddWithValue("BusOrProfNature", "Retail Trading")
                    comm.Parameters.AddWithValue("BussProfeCode", "Retail Trading")
                    comm.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    comm.Parameters.AddWithValue("AuditSection", "44AD")
                    ' Val takes the leading number of the text and gives 0 for blank or
                    ' non-numeric text, the same value the If above tested.
                    comm.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4.txtTotal44AD.Text))
                    comm.Parameters.AddWithValue("Business", "44AD Details")
                    comm.Parameters.AddWithValue("BusinessNature", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.Parameters.AddWithValue("BusinessCode", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text.ToString)
                    comm.Parameters.AddWithValue("BusSubSector", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.ExecuteNonQuery()


                    'Insert Records - BookAccountDetails
                    strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD,AccountGTO,Account6per,GTO6PerAbove,GTO8PerAbove)" & _
                                "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD,@AccountGTO,@Account6per,@GTO6PerAbove,@GTO8PerAbove) "

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()                           '' Connection Open
                    End If

                    comm = New SqlCommand(strsql, cnTPIT)

                    ' BussSrNo repeats the SrNo just used, which ties this book-of-account row to
                    ' the business row inserted above.
                    comm.Parameters.AddWithValue("BussSrNo", (iCounter + 1).ToString)
                    comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    comm.Parameters.AddWithValue("AY", strAY)

                    ' Example: account turnover 200000 and other turnover 50000 give TotaLTurnover
                    ' 250000, DeemedProfit Math.Round(4000) = 4000 and Account6per
                    ' Math.Round(12000) = 12000.
                    comm.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4.txtGTOaccount.Text) + Val(frmITR4.txtGTOother.Text))
                    ' Each computed rate column is written as 0 when its turnover is not positive,
                    ' so a negative entry never yields a negative DeemedProfit or Account6per;
                    ' Math.Round uses banker's rounding, so an exact .5 goes to the even whole
                    ' number, e.g. 12.5 becomes 12.
                    If Val(frmITR4.txtGTOother.Text) > 0 Then
                        comm.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4.txtGTOother.Text) * 0.08))
                    Else
                        comm.Parameters.AddWithValue("DeemedProfit", 0)
                    End If
                    comm.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4.txtTotal44AD.Text))
                    comm.Parameters.AddWithValue("AccountGTO", Val(frmITR4.txtGTOaccount.Text))
                    If Val(frmITR4.txtGTOaccount.Text) > 0 Then
                        comm.Parameters.AddWithValue("Account6per", Math.Round(Val(frmITR4.txtGTOaccount.Text) * 0.06))
                    Else
                        comm.Parameters.AddWithValue("Account6per", 0)
                    End If
                    comm.Parameters.AddWithValue("GTO6PerAbove", Val(frmITR4.txtGTO6Per.Text))
                    comm.Parameters.AddWithValue("GTO8PerAbove", Val(frmITR4.txtGTO8Per.Text))

                    comm.ExecuteNonQuery()

                    ' Incremented only after both inserts have run, so the next entry takes the
                    ' following serial number.
                    iCounter = iCounter + 1
                End If

                'PROFESSIONAL CASE
                If Val(frmITR4.txt44ADA.Text) > 0 Then

                    'Insert Records - BusinessProfDetails
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                             "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()                           '' Connection Open
                    End If

                    Dim comm As New SqlCommand(strsql, cnTPIT)

                    ' SrNo is 2 when a 44AD entry was written and 1 otherwise.
                    comm.Parameters.AddWithValue("SrNo", (iCounter + 1).ToString)
                    comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    comm.Parameters.AddWithValue("AY", strAY)
                    comm.Parameters.AddWithValue("BusinessName", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.Parameters.AddWithValue("BusOrProfNature", "Other Profession (Specify)")
                    comm.Parameters.AddWithValue("BussProfeCode", "Other Profession (Specify)")
                    comm.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    comm.Parameters.AddWithValue("AuditSection", "44ADA")
                    comm.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4.txt44ADA.Text))
                    comm.Parameters.AddWithValue("Business", "44ADA Details")
                    comm.Parameters.AddWithValue("BusinessNature", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.Parameters.AddWithValue("BusinessCode", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text.ToString)
                    comm.Parameters.AddWithValue("BusSubSector", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.ExecuteNonQuery()

                    'Insert Records - BookAccountDetails
                    strsql = "Insert Into BookAccountDetails(AssesseeNo,AY,BussSrNo,TotaLTurnover,DeemedProfit,NetProfit44AD)" & _
                                "values(@AssesseeNo,@AY,@BussSrNo,@TotaLTurnover,@DeemedProfit,@NetProfit44AD) "

                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()                           '' Connection Open
                    End If

                    comm = New SqlCommand(strsql, cnTPIT)

                    comm.Parameters.AddWithValue("BussSrNo", (iCounter + 1).ToString)
                    comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    comm.Parameters.AddWithValue("AY", strAY)

                    ' This insert fills only six columns, leaving the other turnover columns to
                    ' the table's defaults.
                    comm.Parameters.AddWithValue("TotaLTurnover", Val(frmITR4.txtGTO44ADA.Text))
                    ' Example: receipts of 300000 give DeemedProfit Math.Round(150000) = 150000;
                    ' there is no positive check here, so negative receipts give a negative value.
                    comm.Parameters.AddWithValue("DeemedProfit", Math.Round(Val(frmITR4.txtGTO44ADA.Text) * 0.5))
                    comm.Parameters.AddWithValue("NetProfit44AD", Val(frmITR4.txt44ADA.Text))

                    comm.ExecuteNonQuery()

                    ' Moves the counter on so the vehicle entry, if any, takes the next number.
                    iCounter = iCounter + 1
                End If

                'VEHICLE CASE
                If Val(frmITR4.txtPIncFrmHVehicles.Text) > 0 Then

                    'Insert Records - BusinessProfDetails
                    strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                             "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                    If cnTPIT.State = ConnectionState.Open Then
                    Else
                        cnTPIT.Open()                           '' Connection Open
                    End If

                    Dim comm As New SqlCommand(strsql, cnTPIT)

                    ' SrNo ranges from 1 to 3 depending on which earlier entries were written;
                    ' unlike those entries, the counter is not incremented after this row, so the
                    ' goods-carriage rows below reuse the same value as their BussSrNo.
                    comm.Parameters.AddWithValue("SrNo", (iCounter + 1).ToString)
                    comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                    comm.Parameters.AddWithValue("AY", strAY)

                    comm.Parameters.AddWithValue("BusOrProfNature", "Plying & Hiring of Goods Carriage")
                    comm.Parameters.AddWithValue("BussProfeCode", "Plying & Hiring of Goods Carriage")
                    ' BusinessName is stored as an empty string for this entry, while nature, code
                    ' and sub-sector still come from the first grid row.
                    comm.Parameters.AddWithValue("BusinessName", "")
                    comm.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                    comm.Parameters.AddWithValue("AuditSection", "44AE")
                    comm.Parameters.AddWithValue("NetProfitLoss", Val(frmITR4.txtPIncFrmHVehicles.Text))
                    comm.Parameters.AddWithValue("Business", "44AE Details")
                    comm.Parameters.AddWithValue("BusinessNature", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.Parameters.AddWithValue("BusinessCode", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 0).Text.ToString)
                    comm.Parameters.AddWithValue("BusSubSector", frmITR4.sprNatureOfBusiness_Sheet1.Cells(0, 1).Text.ToString)
                    comm.ExecuteNonQuery()


                    ' Writes one BussGoodsCarriage row per grid row, up to the last non-empty row
                    ' of spr44AE; when the grid has no rows the loop body never runs and only the
                    ' business row above is kept.
                    For iCtr As Integer = 0 To frmITR4.spr44AE_Sheet1.NonEmptyRowCount - 1
                        'Insert Records - BussGoodsCarriage
                        strsql = "Insert into BussGoodsCarriage (AssesseeNo,AY,BussSrNo,CarriageType,NoCarriage,Months,Income44AE,Income44AEShown)" & _
                                    "values(@AssesseeNo,@AY,@BussSrNo,@CarriageType,@NoCarriage,@Months,@Income44AE,@Income44AEShown)"


                        If cnTPIT.State = ConnectionState.Open Then
                        Else
                            cnTPIT.Open()                           '' Connection Open
                        End If

                        comm = New SqlCommand(strsql, cnTPIT)

                        comm.Parameters.AddWithValue("SrNo", (iCounter + 1).ToString)
                        comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                        comm.Parameters.AddWithValue("AY", strAY)

                        comm.Parameters.AddWithValue("BussSrNo", (iCounter + 1).ToString)
                        comm.Parameters.AddWithValue("CarriageType", "Heavy Goods Vehicle")
                        ' Every grid row is stored as a single vehicle, so several vehicles need
                        ' several grid rows.
                        comm.Parameters.AddWithValue("NoCarriage", 1)
                        comm.Parameters.AddWithValue("Months", Val(frmITR4.spr44AE_Sheet1.Cells(iCtr, 0).Value))
                        ' Income44AE is the months in column 0 times 7500, e.g. 12 months give
                        ' 90000, while Income44AEShown is taken from column 2 as entered.
                        comm.Parameters.AddWithValue("Income44AE", Math.Round((Val(frmITR4.spr44AE_Sheet1.Cells(iCtr, 0).Value) * 7500)))
                        comm.Parameters.AddWithValue("Income44AEShown", Val(frmITR4.spr44AE_Sheet1.Cells(iCtr, 2).Value))

                        comm.ExecuteNonQuery()
                    Next


                End If

            ' The ITR3 path inserts exactly one business row, whatever the schedule values, and
            ' writes nothing to BookAccountDetails or BussGoodsCarriage.
            Case "3"

                'Insert Records - BusinessProfDetails
                strsql = "Insert Into BusinessProfessionDetails (SrNo,AssesseeNo,AY,BusinessName,BusOrProfNature,BussProfeCode,BookOfAccount,AuditSection,NetProfitLoss,Business,BusinessNature,BusinessCode,BusSubSector)" & _
                         "Values(@SrNo,@AssesseeNo,@AY,@BusinessName,@BusOrProfNature,@BussProfeCode,@BookOfAccount,@AuditSection,@NetProfitLoss,@Business,@BusinessNature,@BusinessCode,@BusSubSector)"
                If cnTPIT.State = ConnectionState.Open Then
                Else
                    cnTPIT.Open()                           '' Connection Open
                End If

                Dim comm As New SqlCommand(strsql, cnTPIT)

                ' The counter is still 0 on this path, so SrNo is always 1.
                comm.Parameters.AddWithValue("SrNo", (iCounter + 1).ToString)
                comm.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString)
                comm.Parameters.AddWithValue("AY", strAY)
                comm.Parameters.AddWithValue("BusinessName", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 1).Text.ToString)
                comm.Parameters.AddWithValue("BusOrProfNature", "Other Business (Specify)")
                comm.Parameters.AddWithValue("BussProfeCode", "Other Business (Specify)")
                comm.Parameters.AddWithValue("BookOfAccount", "Not-Maintained")
                comm.Parameters.AddWithValue("AuditSection", "NA")
                comm.Parameters.AddWithValue("NetProfitLoss", Val(frmITR3.sprSchBP_Sheet1.Cells(1, 5).Value))  'Cell(1,5) 'Net Pro./ Loss from  ? Activity as per profit or loss account
                ' When row 55 is positive the label is 44AD even if row 56 is also positive; row
                ' 56 is tested only otherwise.
                If Val(frmITR3.sprSchBP_Sheet1.Cells(55, 5).Value) > 0 Then                                    'Cell(55,5) ' Deemed Profit / loss u/s 44AD
                    comm.Parameters.AddWithValue("Business", "44AD Details")
                ElseIf Val(frmITR3.sprSchBP_Sheet1.Cells(56, 5).Value) > 0 Then                                 'Cell(56,5) ' Deemed Profit / loss u/s 44ADA
                    comm.Parameters.AddWithValue("Business", "44ADA Details")
                End If

                ' As in the ITR4 path, nature, code and sub-sector come only from the first row of
                ' the business-activity grid, column 1 for text and column 0 for the code.
                comm.Parameters.AddWithValue("BusinessNature", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 1).Text.ToString)
                comm.Parameters.AddWithValue("BusinessCode", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 0).Text.ToString)
                comm.Parameters.AddWithValue("BusSubSector", frmITR3.sprBusinessActivity_Sheet1.Cells(0, 1).Text.ToString)
                comm.ExecuteNonQuery()

                'Row 4 .44AD, Row 5 .44ADA, Row 6 .44AE (Cell 6,5 Hidden), Row 7 .44AE
                If Val(frmITR3.sprSchBP_Sheet1.Cells(4, 5).Value) > 0 Or Val(frmITR3.sprSchBP_Sheet1.Cells(5, 5).Value) Or Val(frmITR3.sprSchBP_Sheet1.Cells(6, 5).Value) Or Val(frmITR3.sprSchBP_Sheet1.Cells(7, 5).Value) Then
                End If

        End Select


    End Sub


End Class
