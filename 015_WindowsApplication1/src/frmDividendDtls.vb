' A data-entry form for one detail list behind a row of the "other sources" income sheet in
' frmOtherSource. On load it reads the saved rows for the current assessee and assessment year,
' and on Save it writes them back by deleting the old rows and inserting one row per sheet row.
' The caller must set strIncDtls before the form loads, because that value decides which of four
' Spread grids is shown, which table and columns are read and written, and how the window is
' titled. Each grid's Change handler rebuilds txtTot as a running total. Save copies that total
' into column 2 of row intDivRow on frmOtherSource and asks that form to recalculate. Rows can
' also come from an Excel or tab-delimited text import, from TDS records, or from the previous
' year's dividends, and the dividend grid can be printed to a Word or PDF report through
' Syncfusion DocIO.
Imports Microsoft.Office.Interop
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
''' <summary>
''' Every path here depends on state shared with the rest of the program: intAssesseeNo, strAY,
''' strPrevAY, StrSql, blnIsMySql, the two connections and activeSpread, plus the caller-set fields
''' below, and the form does not check any of them.
''' </summary>
Public Class frmDividendDtls

    ''' <summary>
    ''' Row index in frmOtherSource.sprOthIncome_Sheet1 that this form reports back to. Save writes
    ''' the total into column 2 of that row and, for post-office interest, the account-type flag
    ''' into the Tag of column 1.
    ''' </summary>
    Public intDivRow As Int16
    ''' <summary>
    ''' Stored as MinorNo and used to filter the dividend, pass-through and post-office queries, so
    ''' the same assessee and year can hold separate lists per value. The country and exempt-income
    ''' tables ignore it.
    ''' </summary>
    Public intMinor As Int16
    ''' <summary>
    ''' Selects the income category: "89A", "PassThroughSplRts", "PostOfficeInterest", "OS_SPI",
    ''' "OS_ExemptDTAA", "ExemptInc", "DIV10(34)", "DIVUS2(22)F", or any other value, which is
    ''' handled as a generic dividend list. For dividend tables it is also saved as DivDesc.
    ''' </summary>
    Public strIncDtls As String
    ''' <summary>
    ''' Spread raises Advance when the user moves past the sheet's last cell. When the move is
    ''' forward, one row is added so typing can carry on into a fresh row.
    ''' </summary>
    Private Sub sprDividendDts_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDividendDts.Advance
        If e.AdvanceNext = True Then sprDividendDts_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' Recomputes txtTot as the sum of the amount column over the non-empty rows of the main grid.
    ''' Load, the delete-rows menu, the TDS fill and ImportFile also call it directly with Nothing
    ''' arguments, which is safe because neither argument is read.
    ''' </summary>
    Private Sub sprDividendDts_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprDividendDts.Change
        Dim i As Int16, intTotCol As Int16

        ' The total is rebuilt from zero on every call rather than adjusted, so edits, deletions
        ' and imports all produce a consistent sum.
        txtTot.Text = 0

        ' Every branch of the Select below leaves the column at 1, so the amount column is always
        ' summed. The Select matters only for turning on the post-office label.
        intTotCol = 1

        Select Case strIncDtls
            Case "PassThroughSplRts"
                intTotCol = 1
            Case "PostOfficeInterest"
                intTotCol = 1
                ' The label is only ever made visible here, so once a post-office list has been
                ' totalled it stays shown while the form is open.
                lblPOI.Visible = True
        End Select


        For i = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1
            ' Val reads the leading number from the cell and returns 0 for empty or non-numeric
            ' text. A blank or text amount therefore adds nothing, and "1,500" contributes only 1
            ' because Val stops at the comma.
            txtTot.Text = Val(txtTot.Text) + Val(sprDividendDts_Sheet1.Cells(i, intTotCol).Value)
        Next

    End Sub

    ''' <summary>
    ''' Persists the current grid for strIncDtls and then hands the total back to frmOtherSource.
    ''' The only check that blocks saving is the date check for "DIV10(34)". Every other category is
    ''' written as entered.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The date range check applies only to the "DIV10(34)" category. All other categories,
        ' including the generic dividend case, save their date text unchecked.
        If strIncDtls = "DIV10(34)" Then
            Dim blnDateError As Boolean
            Dim i As Int32
            blnDateError = False
            For i = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1
                ' A row whose column 2 text is not a date (an empty date cell included) sets the
                ' error flag but keeps its text.
                If IsDate(sprDividendDts_Sheet1.Cells(i, 2).Text) = False Then
                    blnDateError = True
                ElseIf IsDate(sprDividendDts_Sheet1.Cells(i, 2).Text) Then
                    ' A valid date is out of range if it is later than 1 April of the first year
                    ' in strAY or earlier than 1 April of the first year in strPrevAY. For
                    ' example, with strAY "2021-22" and strPrevAY "2020-21", the bounds are
                    ' 01/04/2020 and 01/04/2021. The string side of each comparison is converted
                    ' to a Date under the current culture.
                    If CDate(sprDividendDts_Sheet1.Cells(i, 2).Text) > "01/04/" & Microsoft.VisualBasic.Left(strAY, 4) Or CDate(sprDividendDts_Sheet1.Cells(i, 2).Text) < "01/04/" & Microsoft.VisualBasic.Left(strPrevAY, 4) Then
                        ' The out-of-range date is overwritten with 31 March of the first year in
                        ' strAY, for example 31/03/2021 for "2021-22". The user sees a corrected
                        ' value, but Save still stops so they can confirm it.
                        sprDividendDts_Sheet1.Cells(i, 2).Text = "31/03/" & Microsoft.VisualBasic.Left(strAY, 4)
                        blnDateError = True
                    End If
                End If
            Next

            ' Returning here, before either database branch, leaves the stored rows untouched and
            ' keeps the form open.
            If blnDateError = True Then
                ShowErrorMessage("Dividend received date should be within Financial Year (upto 31 March)")
                Exit Sub
            End If
        End If

        ' The two branches issue the same statements. The first uses SqlClient on cnTPIT, and the
        ' second uses MySqlClient on cnTPITMysql. A change to a table or column must be made in
        ' both.
        If blnIsMySql = False Then


            Select Case strIncDtls
                Case "89A"

                    ' Every category saves by deleting the existing rows for its key and
                    ' re-inserting whatever is on the grid. Rows removed from the sheet therefore
                    ' disappear from the table, and an empty grid leaves the key with no rows. The
                    ' delete runs through RunSql, which is defined elsewhere.
                    StrSql = "Delete from Retirementbenefit89A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    ' One parameterised INSERT is built and run per non-empty sheet row. Nothing
                    ' wraps the delete and the inserts in a transaction, so a failing insert
                    ' leaves only the rows written before it.
                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into Retirementbenefit89A (AssesseeNo,AY,IncDesc,IncAmount,IncDate) values(@AssesseeNo,@AY,@IncDesc,@IncAmount,@IncDate)"
                        ' The comparisons are evaluated left to right as (State = Open) = False,
                        ' so the connection is opened only when it is not already open. The check
                        ' is repeated inside the loop for every row.
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        ' The parameter names are given without the "@" prefix while the SQL uses
                        ' "@AssesseeNo". AssesseeNo is passed as a string, and IncDate is passed
                        ' as the raw cell text rather than a Date.
                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("IncDesc", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        ' Amounts go through Val, so blanks and text become 0, and a value Val
                        ' cannot read stops at the first character it does not recognise.
                        cmdInsert.Parameters.AddWithValue("IncAmount", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("IncDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.ExecuteNonQuery()

                    Next
                Case "PassThroughSplRts"

                    ' The pass-through list is keyed by assessee, year and MinorNo, so saving for
                    ' one MinorNo does not touch the rows of another.
                    StrSql = "Delete from OSPassThroughIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSPassThroughIncDtls (AssesseeNo,AY,IncDesc,IncAmount,MinorNo,RowNo) values(@AssesseeNo,@AY,@IncDesc,@IncAmount,@MinorNo,@RowNo)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("IncDesc", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("IncAmount", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        ' RowNo records the sheet position (0, 1, 2, …). Load sorts by it, so rows
                        ' come back in the order they were entered.
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next

                Case "PostOfficeInterest"

                    StrSql = "Delete from OSPostOfficeInt where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)
                    ' Accumulates a one-character account-type flag across the rows. "" means no
                    ' type was chosen, "1" means only Individual, and "2" means at least one other
                    ' type. The flag is returned to frmOtherSource.
                    Dim strOPI As String
                    strOPI = ""
                    'Individual or jointly 

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSPostOfficeInt (AssesseeNo,AY,IncDesc,IncAmount,IncType,MinorNo,RowNo) values(@AssesseeNo,@AY,@IncDesc,@IncAmount,@IncType,@MinorNo,@RowNo)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("IncDesc", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("IncAmount", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("IncType", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        ' The flag only moves toward "2". The first non-blank type sets "1" for
                        ' "Individual" and "2" for anything else, and once it is "2" no later row
                        ' changes it. Example: Individual, then Joint Accounts gives "2". Joint
                        ' Accounts, then Individual also gives "2". Individual with a blank row
                        ' gives "1".
                        If strOPI <> "2" And sprDividendDts_Sheet1.Cells(i, 2).Text <> "" Then
                            If sprDividendDts_Sheet1.Cells(i, 2).Text = "Individual" Then
                                strOPI = "1"
                            Else
                                strOPI = "2"
                            End If
                        End If
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next

                    ' The flag is stored in the Tag of column 1 of the caller's row rather than in
                    ' a cell value, so it is carried along without being shown.
                    frmOtherSource.sprOthIncome_Sheet1.Cells(intDivRow, 1).Tag = strOPI

                ' The special-rate (DTAA) list comes from sprSI, not the dividend grid, and its
                ' delete is keyed only by assessee and year.
                Case "OS_SPI"
                    StrSql = "Delete from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprSI_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OS_SPI (AssesseeNo,AY,OSIncome,IncType,OS_CountryName,OS_CountryCode,OS_Article,RateperTreaty,TRCobtained,SecITAct,RateITAct,AppRate,TotTax) values(@AssesseeNo,@AY,@OSIncome,@IncType,@OS_CountryName,@OS_CountryCode,@OS_Article,@RateperTreaty,@TRCobtained,@SecITAct,@RateITAct,@AppRate,@TotTax)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        ' Income (column 0) is read through Val of the cell text, and tax (column
                        ' 10) through Val of the cell value. The rate columns 5, 8 and 9 are
                        ' stored as their displayed text.
                        cmdInsert.Parameters.AddWithValue("OSIncome", Val(sprSI_Sheet1.Cells(i, 0).Text))
                        cmdInsert.Parameters.AddWithValue("IncType", sprSI_Sheet1.Cells(i, 1).Text)
                        cmdInsert.Parameters.AddWithValue("OS_CountryName", sprSI_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("OS_CountryCode", sprSI_Sheet1.Cells(i, 3).Text)
                        cmdInsert.Parameters.AddWithValue("OS_Article", sprSI_Sheet1.Cells(i, 4).Text)
                        cmdInsert.Parameters.AddWithValue("RateperTreaty", sprSI_Sheet1.Cells(i, 5).Text)
                        cmdInsert.Parameters.AddWithValue("TRCobtained", sprSI_Sheet1.Cells(i, 6).Text)
                        cmdInsert.Parameters.AddWithValue("SecITAct", sprSI_Sheet1.Cells(i, 7).Text)
                        cmdInsert.Parameters.AddWithValue("RateITAct", sprSI_Sheet1.Cells(i, 8).Text)
                        cmdInsert.Parameters.AddWithValue("AppRate", sprSI_Sheet1.Cells(i, 9).Text)
                        cmdInsert.Parameters.AddWithValue("TotTax", Val(sprSI_Sheet1.Cells(i, 10).Value))

                        cmdInsert.ExecuteNonQuery()

                    Next

                ' Rows come from sprExemptDTAA, and the delete is keyed only by assessee and year.
                Case "OS_ExemptDTAA"
                    StrSql = "Delete from OS_ExemptDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprExemptDTAA_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OS_ExemptDTAA (AssesseeNo,AY,OSExmptIncomeDTAA,ExmptDTAAIncType,OS_ExmptDTAACountryName,OS_ExmptDTAACountryCode,OS_ExmptDTAAArticle,ExmptDTAAIncomeHead,ExmptDTAATRCobtained) values(@AssesseeNo,@AY,@OSExmptIncomeDTAA,@ExmptDTAAIncType,@OS_ExmptDTAACountryName,@OS_ExmptDTAACountryCode,@OS_ExmptDTAAArticle,@ExmptDTAAIncomeHead,@ExmptDTAATRCobtained)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        ' Column 0 holds the income amount. The same column is summed into txtTot
                        ' by sprExemptDTAA_Change.
                        cmdInsert.Parameters.AddWithValue("OSExmptIncomeDTAA", Val(sprExemptDTAA_Sheet1.Cells(i, 0).Text))
                        cmdInsert.Parameters.AddWithValue("ExmptDTAAIncType", sprExemptDTAA_Sheet1.Cells(i, 1).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptDTAACountryName", sprExemptDTAA_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptDTAACountryCode", sprExemptDTAA_Sheet1.Cells(i, 3).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptDTAAArticle", sprExemptDTAA_Sheet1.Cells(i, 4).Text)
                        cmdInsert.Parameters.AddWithValue("ExmptDTAAIncomeHead", sprExemptDTAA_Sheet1.Cells(i, 5).Text)
                        cmdInsert.Parameters.AddWithValue("ExmptDTAATRCobtained", sprExemptDTAA_Sheet1.Cells(i, 6).Text)
                        cmdInsert.ExecuteNonQuery()

                    Next
                ' Dividend categories share OSDividendIncDtls and are separated by DivDesc.
                ' Deleting by DivDesc here replaces only the "DIV10(34)" rows for this MinorNo,
                ' leaving other dividend categories in place.
                Case "DIV10(34)"

                    StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("DividentFrom", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("DividentInc", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("DividentDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        ' strIncDtls is saved as DivDesc, so Load and btnDivCopy can later select
                        ' these rows by the same text.
                        cmdInsert.Parameters.AddWithValue("DivDesc", strIncDtls.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next
                ' Same layout and keying as "DIV10(34)", under its own DivDesc, but without the
                ' date range check.
                Case "DIVUS2(22)F"

                    StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("DividentFrom", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("DividentInc", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("DividentDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("DivDesc", strIncDtls.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next
                ' Exempt-income rows come from sprOtherExemptDetails. The amount is in column 2,
                ' and columns 3–5 hold the acknowledgement number, the form-filed value and its
                ' date as text.
                Case "ExemptInc"
                    StrSql = "Delete from OS_ExemptUS10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OS_ExemptUS10 (AssesseeNo,AY,OS_ExmptUS10Nature,OS_ExmptUS10Oth,OS_ExmptUS10Income,OS_ExmptUS10AckNo,OS_ExmptUS10FormFiled,OS_ExmptUS10FormFiledDate) values(@AssesseeNo,@AY,@OS_ExmptUS10Nature,@OS_ExmptUS10Oth,@OS_ExmptUS10Income,@OS_ExmptUS10AckNo,@OS_ExmptUS10FormFiled,@OS_ExmptUS10FormFiledDate)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10Nature", sprOtherExemptDetails_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10Oth", sprOtherExemptDetails_Sheet1.Cells(i, 1).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10Income", Val(sprOtherExemptDetails_Sheet1.Cells(i, 2).Value))
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10AckNo", sprOtherExemptDetails_Sheet1.Cells(i, 3).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10FormFiled", sprOtherExemptDetails_Sheet1.Cells(i, 4).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10FormFiledDate", sprOtherExemptDetails_Sheet1.Cells(i, 5).Text)
                        cmdInsert.ExecuteNonQuery()

                    Next

                ' Any other strIncDtls value is saved as a dividend list under that value as
                ' DivDesc.
                Case Else
                    ' The assessment year is compared as a string. Because the values share a
                    ' "YYYY-YY" shape, "2021-22" and later compare as greater or equal, and
                    ' "2020-21" compares as less. For earlier years the delete ignores DivDesc and
                    ' clears every dividend row for this MinorNo before the re-insert.
                    If strAY >= "2021-22" Then
                        StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & ""
                    Else
                        StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & ""
                    End If

                    RunSql(StrSql)
                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
                        If cnTPIT.State = ConnectionState.Open = False Then cnTPIT.Open()
                        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnTPIT)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("DividentFrom", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("DividentInc", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("DividentDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("DivDesc", strIncDtls.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next

            End Select
        Else
            ' This MySQL branch repeats the cases above, with MySqlCommand on cnTPITMysql. It has
            ' no "DIVUS2(22)F" case, so that value falls through to Case Else. For years from
            ' "2021-22" on, Case Else deletes by DivDesc in the same way.
            Select Case strIncDtls
                Case "89A"

                    StrSql = "Delete from Retirementbenefit89A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into Retirementbenefit89A (AssesseeNo,AY,IncDesc,IncAmount,IncDate) values(@AssesseeNo,@AY,@IncDesc,@IncAmount,@IncDate)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("IncDesc", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("IncAmount", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("IncDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.ExecuteNonQuery()

                    Next
                Case "PassThroughSplRts"

                    StrSql = "Delete from OSPassThroughIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSPassThroughIncDtls (AssesseeNo,AY,IncDesc,IncAmount,MinorNo,RowNo) values(@AssesseeNo,@AY,@IncDesc,@IncAmount,@MinorNo,@RowNo)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("IncDesc", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("IncAmount", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next

                Case "PostOfficeInterest"

                    StrSql = "Delete from OSPostOfficeInt where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)
                    Dim strOPI As String
                    strOPI = ""
                    'Individual or jointly 

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSPostOfficeInt (AssesseeNo,AY,IncDesc,IncAmount,IncType,MinorNo,RowNo) values(@AssesseeNo,@AY,@IncDesc,@IncAmount,@IncType,@MinorNo,@RowNo)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("IncDesc", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("IncAmount", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("IncType", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        ' The same rule as the SQL Server branch: the flag becomes "1" for
                        ' Individual-only lists and sticks at "2" once any other non-blank type is
                        ' seen.
                        If strOPI <> "2" And sprDividendDts_Sheet1.Cells(i, 2).Text <> "" Then
                            If sprDividendDts_Sheet1.Cells(i, 2).Text = "Individual" Then
                                strOPI = "1"
                            Else
                                strOPI = "2"
                            End If
                        End If
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next

                    frmOtherSource.sprOthIncome_Sheet1.Cells(intDivRow, 1).Tag = strOPI

                Case "OS_SPI"
                    StrSql = "Delete from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprSI_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OS_SPI (AssesseeNo,AY,OSIncome,IncType,OS_CountryName,OS_CountryCode,OS_Article,RateperTreaty,TRCobtained,SecITAct,RateITAct,AppRate,TotTax) values(@AssesseeNo,@AY,@OSIncome,@IncType,@OS_CountryName,@OS_CountryCode,@OS_Article,@RateperTreaty,@TRCobtained,@SecITAct,@RateITAct,@AppRate,@TotTax)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("OSIncome", Val(sprSI_Sheet1.Cells(i, 0).Text))
                        cmdInsert.Parameters.AddWithValue("IncType", sprSI_Sheet1.Cells(i, 1).Text)
                        cmdInsert.Parameters.AddWithValue("OS_CountryName", sprSI_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("OS_CountryCode", sprSI_Sheet1.Cells(i, 3).Text)
                        cmdInsert.Parameters.AddWithValue("OS_Article", sprSI_Sheet1.Cells(i, 4).Text)
                        cmdInsert.Parameters.AddWithValue("RateperTreaty", sprSI_Sheet1.Cells(i, 5).Text)
                        cmdInsert.Parameters.AddWithValue("TRCobtained", sprSI_Sheet1.Cells(i, 6).Text)
                        cmdInsert.Parameters.AddWithValue("SecITAct", sprSI_Sheet1.Cells(i, 7).Text)
                        cmdInsert.Parameters.AddWithValue("RateITAct", sprSI_Sheet1.Cells(i, 8).Text)
                        cmdInsert.Parameters.AddWithValue("AppRate", sprSI_Sheet1.Cells(i, 9).Text)
                        cmdInsert.Parameters.AddWithValue("TotTax", Val(sprSI_Sheet1.Cells(i, 10).Value))

                        cmdInsert.ExecuteNonQuery()
                    Next

                Case "OS_ExemptDTAA"
                    StrSql = "Delete from OS_ExemptDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprExemptDTAA_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OS_ExemptDTAA (AssesseeNo,AY,OSExmptIncomeDTAA,ExmptDTAAIncType,OS_ExmptDTAACountryName,OS_ExmptDTAACountryCode,OS_ExmptDTAAArticle,ExmptDTAAIncomeHead,ExmptDTAATRCobtained) values(@AssesseeNo,@AY,@OSExmptIncomeDTAA,@ExmptDTAAIncType,@OS_ExmptDTAACountryName,@OS_ExmptDTAACountryCode,@OS_ExmptDTAAArticle,@ExmptDTAAIncomeHead,@ExmptDTAATRCobtained)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("OSExmptIncomeDTAA", Val(sprExemptDTAA_Sheet1.Cells(i, 0).Text))
                        cmdInsert.Parameters.AddWithValue("ExmptDTAAIncType", sprExemptDTAA_Sheet1.Cells(i, 1).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptDTAACountryName", sprExemptDTAA_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptDTAACountryCode", sprExemptDTAA_Sheet1.Cells(i, 3).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptDTAAArticle", sprExemptDTAA_Sheet1.Cells(i, 4).Text)
                        cmdInsert.Parameters.AddWithValue("ExmptDTAAIncomeHead", sprExemptDTAA_Sheet1.Cells(i, 5).Text)
                        cmdInsert.Parameters.AddWithValue("ExmptDTAATRCobtained", sprExemptDTAA_Sheet1.Cells(i, 6).Text)
                        cmdInsert.ExecuteNonQuery()

                    Next
                Case "DIV10(34)"

                    ' The delete is scoped to this DivDesc and MinorNo, so other dividend
                    ' categories stored in the same table survive the save.
                    StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc ='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & ""
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("DividentFrom", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("DividentInc", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("DividentDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("DivDesc", strIncDtls.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next
                Case "ExemptInc"
                    StrSql = "Delete from OS_ExemptUS10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                    RunSql(StrSql)

                    For i As Int16 = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OS_ExemptUS10 (AssesseeNo,AY,OS_ExmptUS10Nature,OS_ExmptUS10Oth,OS_ExmptUS10Income,OS_ExmptUS10AckNo,OS_ExmptUS10FormFiled,OS_ExmptUS10FormFiledDate) values(@AssesseeNo,@AY,@OS_ExmptUS10Nature,@OS_ExmptUS10Oth,@OS_ExmptUS10Income,@OS_ExmptUS10AckNo,@OS_ExmptUS10FormFiled,@OS_ExmptUS10FormFiledDate)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10Nature", sprOtherExemptDetails_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10Oth", sprOtherExemptDetails_Sheet1.Cells(i, 1).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10Income", Val(sprOtherExemptDetails_Sheet1.Cells(i, 2).Value))
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10AckNo", sprOtherExemptDetails_Sheet1.Cells(i, 3).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10FormFiled", sprOtherExemptDetails_Sheet1.Cells(i, 4).Text)
                        cmdInsert.Parameters.AddWithValue("OS_ExmptUS10FormFiledDate", sprOtherExemptDetails_Sheet1.Cells(i, 5).Text)
                        cmdInsert.ExecuteNonQuery()

                    Next
                Case Else
                    ' The same string comparison as the SQL Server branch. Years before "2021-22"
                    ' clear all dividend rows for this MinorNo regardless of DivDesc.
                    If strAY >= "2021-22" Then
                        StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc ='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & ""
                    Else
                        StrSql = "Delete from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & ""
                    End If

                    RunSql(StrSql)
                    For i As Int16 = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

                        StrSql = "Insert into OSDividendIncDtls (AssesseeNo,AY,DividentFrom,DividentInc,DividentDate,MinorNo,DivDesc,RowNo) values(@AssesseeNo,@AY,@DividentFrom,@DividentInc,@DividentDate,@MinorNo,@DivDesc,@RowNo)"
                        If cnTPITMysql.State = ConnectionState.Open = False Then cnTPITMysql.Open()
                        Dim cmdInsert As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)

                        cmdInsert.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                        cmdInsert.Parameters.AddWithValue("AY", strAY)
                        cmdInsert.Parameters.AddWithValue("DividentFrom", sprDividendDts_Sheet1.Cells(i, 0).Text)
                        cmdInsert.Parameters.AddWithValue("DividentInc", Val(sprDividendDts_Sheet1.Cells(i, 1).Value))
                        cmdInsert.Parameters.AddWithValue("DividentDate", sprDividendDts_Sheet1.Cells(i, 2).Text)
                        cmdInsert.Parameters.AddWithValue("MinorNo", intMinor.ToString)
                        cmdInsert.Parameters.AddWithValue("DivDesc", strIncDtls.ToString)
                        cmdInsert.Parameters.AddWithValue("RowNo", i.ToString)
                        cmdInsert.ExecuteNonQuery()

                    Next
            End Select
        End If

        ' The caller receives the on-screen total, not a sum re-read from the database. txtTot
        ' must therefore be current, which each Change handler and Load ensure.
        frmOtherSource.sprOthIncome_Sheet1.Cells(intDivRow, 2).Value = Val(txtTot.Text)
        ' Runs frmOtherSource's own recalculation for the updated cell (row intDivRow, column 2)
        ' before this form closes.
        frmOtherSource.ChangeOtherIncomeDetails(intDivRow, 2)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Configures the visible grid for strIncDtls, loads the stored rows into it, sets the window
    ''' title, and finally recomputes the total with the grid's Change handler.
    ''' </summary>
    Private Sub frmDividendDtls_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The three help labels start hidden. Only the two DTAA categories turn them back on
        ' below.
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False

        ' For the 89A category the dividend grid is relabelled, with a fixed, non-editable list of
        ' three country entries in column 0 and three columns in total.
        If strIncDtls = "89A" Then 'Retirement benefit in a notified country u/s 89A - AY  2017-18
            Dim cmbSpr As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            Dim arrCountry() As String = {"US-United States", "UK-United Kingdom", "CA-Canada"}
            cmbSpr.Items = arrCountry
            cmbSpr.ListWidth = 0
            cmbSpr.ListOffset = 0
            cmbSpr.MaxDrop = 3
            cmbSpr.Editable = False

            sprDividendDts_Sheet1.Columns(0).Label = "Country Name"
            sprDividendDts_Sheet1.Columns(0).CellType = cmbSpr
            sprDividendDts_Sheet1.Columns(0).Width = 100

            sprDividendDts_Sheet1.Columns(1).Label = "Amount"
            sprDividendDts_Sheet1.Columns(1).Width = 100

            sprDividendDts_Sheet1.Columns(2).Label = "Date of Income"
            sprDividendDts_Sheet1.ColumnCount = 3
        ElseIf strIncDtls = "ExemptInc" Then 'Exempt Income U/S 10

        ElseIf strIncDtls = "OS_SPI" Then
            ' Column 2 of sprSI becomes a non-editable drop-down of ClsError.arrCountryList. When
            ' the drop-down closes, sprSI_ComboCloseUp splits the chosen text into columns 2 and
            ' 3.
            Dim cmbCountry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            Dim objError As New ClsError
            cmbCountry.Items = objError.arrCountryList
            cmbCountry.ListWidth = 0
            cmbCountry.ListOffset = 0
            cmbCountry.MaxDrop = 20
            cmbCountry.Editable = False

            sprSI_Sheet1.Columns(2).CellType = cmbCountry

        ElseIf strIncDtls = "OS_ExemptDTAA" Then
            ' The same country drop-down as sprSI, applied to column 2 of sprExemptDTAA, whose
            ' close-up handler does the same split.
            Dim cmbctry As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            Dim objError As New ClsError
            cmbctry.Items = objError.arrCountryList
            cmbctry.ListWidth = 0
            cmbctry.ListOffset = 0
            cmbctry.MaxDrop = 20
            cmbctry.Editable = False

            sprExemptDTAA_Sheet1.Columns(2).CellType = cmbctry

        End If


        TextBackColor(Me)
        ' SheetDesign picks which grid is visible and sets the row counts and cell types. It runs
        ' before the data load so the loaded text lands in correctly typed cells.
        SheetDesign()

        Dim i As Int16
        Dim dtOSInc As New DataTable
        Select Case strIncDtls
            Case "89A"
                Me.Text = "TaxPro IT A.Y." & strAY & " Retirement benefit in a notified country u/s 89A"

                StrSql = "select * from Retirementbenefit89A where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        ' A row is added whenever the index reaches the last existing row, which
                        ' always leaves one blank row below the data. For example, with RowCount
                        ' 2, i = 0 adds nothing, i = 1 raises RowCount to 3, and i = 2 raises it
                        ' to 4.
                        If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                        sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("IncDesc").ToString
                        sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("IncAmount").ToString
                        sprDividendDts_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("IncDate").ToString
                    Next
                End If

            Case "PassThroughSplRts"
                Me.Text = "TaxPro IT A.Y." & strAY & " Pass Through Details"

                ' Sorting by RowNo restores the order in which Save wrote the rows.
                StrSql = "select * from OSPassThroughIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1

                        If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                        sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("IncDesc").ToString
                        sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("IncAmount").ToString
                    Next
                End If
            Case "PostOfficeInterest"
                Me.Text = "TaxPro IT A.Y." & strAY & " Post Office Interest Details"

                ' Column 2 receives the stored account type, which must match an entry of the
                ' combo set up in SheetDesign to show as a selection.
                StrSql = "select * from OSPostOfficeInt where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                        sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("IncDesc").ToString
                        sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("IncAmount").ToString
                        sprDividendDts_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("IncType").ToString
                    Next
                End If

            ' Only the special-rate and DTAA-exempt categories show the help labels. Label4 is
            ' shown only for special rates.
            Case "OS_SPI"
                Me.Text = "TaxPro IT A.Y." & strAY & " Income Chargeable to special rates in India as per DTAA"
                Label2.Visible = True
                Label3.Visible = True
                Label4.Visible = True


                StrSql = "select * from OS_SPI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprSI_Sheet1.RowCount - 1 Then sprSI_Sheet1.RowCount += 1
                        sprSI_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("OSIncome").ToString
                        sprSI_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("IncType").ToString

                        sprSI_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("OS_CountryName").ToString
                        sprSI_Sheet1.Cells(i, 3).Text = dtOSInc.Rows(i).Item("OS_CountryCode").ToString

                        sprSI_Sheet1.Cells(i, 4).Text = dtOSInc.Rows(i).Item("OS_Article").ToString

                        sprSI_Sheet1.Cells(i, 5).Text = dtOSInc.Rows(i).Item("RateperTreaty").ToString

                        sprSI_Sheet1.Cells(i, 6).Text = dtOSInc.Rows(i).Item("TRCobtained").ToString

                        sprSI_Sheet1.Cells(i, 7).Text = dtOSInc.Rows(i).Item("SecITAct").ToString
                        sprSI_Sheet1.Cells(i, 8).Text = dtOSInc.Rows(i).Item("RateITAct").ToString
                        sprSI_Sheet1.Cells(i, 9).Text = dtOSInc.Rows(i).Item("AppRate").ToString
                        sprSI_Sheet1.Cells(i, 10).Text = dtOSInc.Rows(i).Item("TotTax").ToString

                        ' A running total is built during the load, but the sprSI_Change call at
                        ' the end of Load recomputes txtTot from scratch.
                        txtTot.Text = Val(txtTot.Text) + Val(sprSI_Sheet1.Cells(i, 0).Value)
                    Next
                End If

            Case "OS_ExemptDTAA"
                Me.Text = "TaxPro IT A.Y." & strAY & "Income claimed as not chargeable to tax as per DTAA"
                Label2.Visible = True
                Label3.Visible = True
                Label4.Visible = False


                StrSql = "select * from OS_ExemptDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprExemptDTAA_Sheet1.RowCount - 1 Then sprExemptDTAA_Sheet1.RowCount += 1
                        sprExemptDTAA_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("OSExmptIncomeDTAA").ToString
                        sprExemptDTAA_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("ExmptDTAAIncType").ToString

                        sprExemptDTAA_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("OS_ExmptDTAACountryName").ToString
                        sprExemptDTAA_Sheet1.Cells(i, 3).Text = dtOSInc.Rows(i).Item("OS_ExmptDTAACountryCode").ToString

                        sprExemptDTAA_Sheet1.Cells(i, 4).Text = dtOSInc.Rows(i).Item("OS_ExmptDTAAArticle").ToString

                        sprExemptDTAA_Sheet1.Cells(i, 5).Text = dtOSInc.Rows(i).Item("ExmptDTAAIncomeHead").ToString

                        sprExemptDTAA_Sheet1.Cells(i, 6).Text = dtOSInc.Rows(i).Item("ExmptDTAATRCobtained").ToString

                        txtTot.Text = Val(txtTot.Text) + Val(sprExemptDTAA_Sheet1.Cells(i, 0).Value)
                    Next
                End If

            Case "DIV10(34)"
                Me.Text = "TaxPro IT A.Y." & strAY & " Dividend Details"

                ' "DIV10(34)" rows are always selected by DivDesc, whatever the year, matching the
                ' delete in Save.
                StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                        sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("DividentFrom").ToString
                        sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("DividentInc").ToString
                        sprDividendDts_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("DividentDate").ToString
                    Next
                End If
                ' The Word report preview is offered only for the two named dividend categories.
                PicPreview.Visible = True
            Case "DIVUS2(22)F"
                Me.Text = "TaxPro IT A.Y." & strAY & " Dividend income u/s 2(22)f Details"

                StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                        sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("DividentFrom").ToString
                        sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("DividentInc").ToString
                        sprDividendDts_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("DividentDate").ToString
                    Next
                End If
                PicPreview.Visible = True
            Case "ExemptInc"
                Me.Text = "TaxPro IT A.Y." & strAY & " Exempt Income U/S 10"


                StrSql = "select * from OS_ExemptUS10 where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "'"
                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
                        sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("OS_ExmptUS10Nature").ToString
                        sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("OS_ExmptUS10Oth").ToString
                        ' The stored income passes through Val before display, so a null or
                        ' non-numeric value shows as 0.
                        sprOtherExemptDetails_Sheet1.Cells(i, 2).Text = Val(dtOSInc.Rows(i).Item("OS_ExmptUS10Income").ToString)
                        sprOtherExemptDetails_Sheet1.Cells(i, 3).Text = dtOSInc.Rows(i).Item("OS_ExmptUS10AckNo").ToString
                        sprOtherExemptDetails_Sheet1.Cells(i, 4).Text = dtOSInc.Rows(i).Item("OS_ExmptUS10FormFiled").ToString
                        sprOtherExemptDetails_Sheet1.Cells(i, 5).Text = dtOSInc.Rows(i).Item("OS_ExmptUS10FormFiledDate").ToString
                    Next
                End If
                ' The TDS fill and previous-year copy both write into the dividend grid, which is
                ' hidden for exempt income, so their buttons are hidden as well.
                btnFill.Visible = False
                btnDivCopy.Visible = False
            Case Else
                Me.Text = "TaxPro IT A.Y." & strAY & " Dividend Details"

                ' Uses the same year switch as Save. Before "2021-22" every dividend row for this
                ' MinorNo is shown regardless of DivDesc.
                If strAY >= "2021-22" Then
                    StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
                Else
                    StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
                End If

                dtOSInc = GetTable(StrSql)
                If dtOSInc.Rows.Count > 0 Then
                    For i = 0 To dtOSInc.Rows.Count - 1
                        If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                        sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("DividentFrom").ToString
                        sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("DividentInc").ToString
                        sprDividendDts_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("DividentDate").ToString
                    Next
                End If
        End Select

        ' Each category's total is computed by its own grid's handler, so txtTot matches what Save
        ' will send back even before the user edits anything.
        If strIncDtls = "OS_SPI" Then
            sprSI_Change(Nothing, Nothing)
        ElseIf strIncDtls = "OS_ExemptDTAA" Then
            sprExemptDTAA_Change(Nothing, Nothing)
        ElseIf strIncDtls = "ExemptInc" Then
            sprOtherExemptDetails_Change(Nothing, Nothing)
        Else
            sprDividendDts_Change(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Sets up the grid layout for categories that need something other than the default dividend
    ''' grid, and hides the Excel and text import icons for them. "89A", "ExemptInc" set-up and the
    ''' dividend categories are handled elsewhere or use the designer layout.
    ''' </summary>
    Private Sub SheetDesign()
        Select Case strIncDtls

            Case "PassThroughSplRts"
                picExcel.Visible = False
                picTxt.Visible = False
                Label1.Visible = False
                ' Pass-through starts with two rows and post-office interest with three. The
                ' Advance handler adds more as the user types.
                sprDividendDts_Sheet1.RowCount = 2
                sprDividendDts_Sheet1.Columns(0).Label = "Nature of Income"
                sprDividendDts_Sheet1.Columns(1).Label = "Amount"

                ' The amount column is a whole-number cell with thousands separators, limited to
                ' between −9999999999999 and 999999999999.
                Dim Num As New FarPoint.Win.Spread.CellType.NumberCellType()
                Num.MaximumValue = "999999999999"
                Num.MinimumValue = "-9999999999999"

                Num.DecimalPlaces = 0
                Num.Separator = ","
                Num.ShowSeparator = True
                sprDividendDts_Sheet1.Columns(1).CellType = Num
            Case "PostOfficeInterest"
                picExcel.Visible = False
                picTxt.Visible = False
                Label1.Visible = False
                sprDividendDts_Sheet1.RowCount = 3
                sprDividendDts_Sheet1.Columns(0).Label = "Description"
                sprDividendDts_Sheet1.Columns(1).Label = "Amount"

                Dim Num As New FarPoint.Win.Spread.CellType.NumberCellType()
                Num.MaximumValue = "999999999999"
                Num.MinimumValue = "-9999999999999"

                Num.DecimalPlaces = 0
                Num.Separator = ","
                Num.ShowSeparator = True
                sprDividendDts_Sheet1.Columns(1).CellType = Num

                sprDividendDts_Sheet1.Columns(2).Label = "Account Type"
                ' The account-type values offered here are the ones the Save flag rule tests: only
                ' "Individual" yields "1", and any other chosen value yields "2".
                Dim cboType As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                cboType.ListWidth = 0
                Dim aryType() As String = {"Individual", "Joint Accounts"}
                cboType.Items = aryType
                sprDividendDts_Sheet1.Columns(2).CellType = cboType
            Case "OS_SPI"
                picExcel.Visible = False
                picTxt.Visible = False
                Label1.Visible = False
                ' Only one grid is meant to be visible at a time. Each case hides the others and
                ' shows the grid that Save and the Change handlers use for this category.
                sprDividendDts.Visible = False
                sprOtherExemptDetails.Visible = False
                sprSI.Visible = True

            Case "OS_ExemptDTAA"
                picExcel.Visible = False
                picTxt.Visible = False
                Label1.Visible = False
                sprDividendDts.Visible = False
                sprSI.Visible = False
                sprOtherExemptDetails.Visible = False
                sprExemptDTAA.Visible = True

            Case "ExemptInc"
                picExcel.Visible = False
                picTxt.Visible = False
                Label1.Visible = False
                sprDividendDts.Visible = False
                sprSI.Visible = False
                sprExemptDTAA.Visible = False
                sprOtherExemptDetails.Visible = True

        End Select
    End Sub

    ''' <summary>
    ''' DeleteRows acts on whichever grid last received a mouse-down (activeSpread), but the total
    ''' is then recomputed from the dividend grid only.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        DeleteRows(activeSpread)
        sprDividendDts_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' After confirmation, replaces the dividend grid with TDS entries for this assessee and year
    ''' whose description is "from Other Sources", under section 194, 194K or 195 or any section
    ''' beginning with "194-", "194K-" or "195-".
    ''' </summary>
    Private Sub btnFill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFill.Click
        If ShowDialogMSG("Are you sure want to delete existing records and fill sheet from TDS details Sec 194, 194K,195 .") = Windows.Forms.DialogResult.Yes Then
            StrSql = "select DeductorName,TransactionDate,AmountPaid from TDSDetails where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY.ToString & "' and Description='from Other Sources' and (Section in ('194','194K','195') or section Like'194-%' or section Like'194K-%' or section Like'195-%') "
            Dim dtIncome As DataTable
            Dim i As Int16
            dtIncome = GetTable(StrSql)
            ' Setting RowCount to 0 clears all existing rows before five blank ones are recreated,
            ' so no old row survives when the TDS list is shorter.
            sprDividendDts_Sheet1.RowCount = 0
            sprDividendDts_Sheet1.RowCount = 5

            For i = 0 To dtIncome.Rows.Count - 1
                If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                ' Columns are mapped as deductor name to column 0, amount paid to column 1 and
                ' transaction date to column 2. The date text is copied as returned, without
                ' reformatting.
                sprDividendDts_Sheet1.Cells(i, 0).Text = dtIncome.Rows(i).Item("DeductorName").ToString
                sprDividendDts_Sheet1.Cells(i, 1).Text = dtIncome.Rows(i).Item("AmountPaid").ToString
                sprDividendDts_Sheet1.Cells(i, 2).Text = dtIncome.Rows(i).Item("TransactionDate").ToString
            Next
            sprDividendDts_Change(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes each special-rate row's applicable rate (column 9) and tax (column 10), and sums
    ''' income (column 0) into txtTot. It reads the shared strResStatus and the TRC answer in column
    ''' 6.
    ''' </summary>
    Private Sub sprSI_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSI.Change

        Dim i As Int16
        txtTot.Text = 0
        For i = 0 To sprSI_Sheet1.NonEmptyRowCount - 1
            If strResStatus = "Non-Resident" And sprSI_Sheet1.Cells(i, 6).Text = "Yes" Then
                ' The applicable rate is the lower of the treaty rate (column 5) and the Act rate
                ' (column 8). For example, treaty 10 and Act 20 gives 10, and income 100000 then
                ' gives tax 100000 × 10 / 100 = 10000.
                sprSI_Sheet1.Cells(i, 9).Value = IIf(Val(sprSI_Sheet1.Cells(i, 5).Value) > Val(sprSI_Sheet1.Cells(i, 8).Value), Val(sprSI_Sheet1.Cells(i, 8).Value), Val(sprSI_Sheet1.Cells(i, 5).Value))
                ' Math.Round with no digits rounds to the nearest whole number, with ties going to
                ' the even number, so 12.5 becomes 12 and 13.5 becomes 14.
                sprSI_Sheet1.Cells(i, 10).Value = System.Math.Round(Val(sprSI_Sheet1.Cells(i, 0).Value) * (Val(sprSI_Sheet1.Cells(i, 9).Value) / 100))
                txtTot.Text = Val(txtTot.Text) + Val(sprSI_Sheet1.Cells(i, 0).Value)
            ElseIf strResStatus = "Non-Resident" And sprSI_Sheet1.Cells(i, 6).Text = "No" Then
                sprSI_Sheet1.Cells(i, 9).Value = 0
                sprSI_Sheet1.Cells(i, 10).Value = 0
                txtTot.Text = 0
            Else
                sprSI_Sheet1.Cells(i, 9).Value = IIf(Val(sprSI_Sheet1.Cells(i, 5).Value) > Val(sprSI_Sheet1.Cells(i, 8).Value), Val(sprSI_Sheet1.Cells(i, 8).Value), Val(sprSI_Sheet1.Cells(i, 5).Value))
                sprSI_Sheet1.Cells(i, 10).Value = System.Math.Round(Val(sprSI_Sheet1.Cells(i, 0).Value) * (Val(sprSI_Sheet1.Cells(i, 9).Value) / 100))
                txtTot.Text = Val(txtTot.Text) + Val(sprSI_Sheet1.Cells(i, 0).Value)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Totals column 0 (income) of the DTAA-exempt grid into txtTot. Blank or non-numeric cells
    ''' count as 0 through Val.
    ''' </summary>
    Private Sub sprExemptDTAA_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExemptDTAA.Change
        Dim i As Int16

        txtTot.Text = 0

        For i = 0 To sprExemptDTAA_Sheet1.NonEmptyRowCount - 1
            txtTot.Text = Val(txtTot.Text) + Val(sprExemptDTAA_Sheet1.Cells(i, 0).Value)
        Next


    End Sub

    ''' <summary>
    ''' When a country is picked in column 2 and the text contains "-", the part before the first
    ''' hyphen stays in column 2 and the part after it moves to column 3, both trimmed. With "A -
    ''' B", column 2 becomes "A" and column 3 becomes "B". Anything after a second hyphen is
    ''' dropped.
    ''' </summary>
    Private Sub sprSI_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprSI.ComboCloseUp
        Dim strCountry As String = ""

        If e.Column = 2 Then
            If sprSI_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
                strCountry = sprSI_Sheet1.Cells(e.Row, 2).Text
                sprSI_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strCountry, "-")(0))
                sprSI_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strCountry, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same split as sprSI_ComboCloseUp, for the DTAA-exempt grid. Save stores column 2 as the
    ''' country name and column 3 as the country code.
    ''' </summary>
    Private Sub sprExemptDTAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprExemptDTAA.ComboCloseUp
        Dim strCountry As String = ""

        If e.Column = 2 Then
            If sprExemptDTAA_Sheet1.Cells(e.Row, 2).Text.Contains("-") Then
                strCountry = sprExemptDTAA_Sheet1.Cells(e.Row, 2).Text
                sprExemptDTAA_Sheet1.Cells(e.Row, 2).Text = Trim(Split(strCountry, "-")(0))
                sprExemptDTAA_Sheet1.Cells(e.Row, 3).Text = Trim(Split(strCountry, "-")(1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the grid under the mouse as activeSpread, the target of the delete-rows and
    ''' print-preview menu items.
    ''' </summary>
    Private Sub sprDividendDts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDividendDts.MouseDown
        activeSpread = sprDividendDts
    End Sub

    Private Sub sprsi_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprSI.MouseDown
        activeSpread = sprSI
    End Sub

    Private Sub sprOtherExemptDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprOtherExemptDetails.MouseDown
        activeSpread = sprOtherExemptDetails
    End Sub

    ''' <summary>
    ''' Lets the user pick a spreadsheet. For .xlsx, .xls or .csv names it is converted with Excel
    ''' to a tab-delimited .txt beside the original, and that text file is then imported.
    ''' </summary>
    Private Sub picExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picExcel.Click
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.DefaultExt = ".xls"
        openFileDialog1.Filter = "Text File (*.xls)|*.xls|All files (*.*)|*.*"

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim strExcelFile As String
        strExcelFile = openFileDialog1.FileName
        Dim strTextFileName As String
        Dim inApp As Excel.Application

        ' The text file keeps the folder and base name and swaps the extension, so
        ' C:\data\div.xlsx becomes C:\data\div.txt. Any existing file of that name is deleted
        ' first.
        strTextFileName = System.IO.Directory.GetParent(strExcelFile).FullName & "\" & System.IO.Path.GetFileNameWithoutExtension(strExcelFile).ToString & ".txt"

        ' EndsWith is case-sensitive, so a name such as "DIV.XLS" does not take the conversion
        ' path.
        If strExcelFile.EndsWith(".xlsx") Or strExcelFile.EndsWith(".xls") Or strExcelFile.EndsWith(".csv") Then
            If System.IO.File.Exists(strTextFileName) Then System.IO.File.Delete(strTextFileName)

            Dim inWb As Excel.Workbook

            inApp = New Excel.Application
            inWb = inApp.Workbooks.Open(strExcelFile)
            ' xlCurrentPlatformText writes tab-separated text, which is the format ImportFile
            ' splits on.
            inWb.SaveAs(strTextFileName, FileFormat:=Excel.XlFileFormat.xlCurrentPlatformText, ReadOnlyRecommended:=False)
            inWb.Close(SaveChanges:=False)
        End If

        ImportFile(strTextFileName)

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Imports an already tab-delimited text file directly, without going through Excel.
    ''' </summary>
    Private Sub picTxt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTxt.Click
        Dim openFileDialog1 As New OpenFileDialog
        openFileDialog1.DefaultExt = ".txt"
        openFileDialog1.Filter = "Text File (*.txt)|*.txt|All files (*.*)|*.*"

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ImportFile(openFileDialog1.FileName)

        Cursor = Cursors.Default

    End Sub

    Private Sub sprSI_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprSI.Advance
        ' Same forward-advance behaviour as the dividend grid: moving past the last cell appends
        ' one row.
        If e.AdvanceNext = True Then sprSI_Sheet1.RowCount += 1
    End Sub

    Private Sub sprOtherExemptDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprOtherExemptDetails.Advance
        If e.AdvanceNext = True Then sprOtherExemptDetails_Sheet1.RowCount += 1
    End Sub

    ''' <summary>
    ''' After confirmation, fills the dividend grid with the previous year's "DIV10(34)" rows for
    ''' this MinorNo, in RowNo order.
    ''' </summary>
    Private Sub btnDivCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDivCopy.Click
        If ShowDialogMSG("Are you sure want to delete existing records and Copy Dividend details from previous AY .") = Windows.Forms.DialogResult.Yes Then
            ' strIncDtls is changed for the rest of the form's life, so a later Save takes the
            ' "DIV10(34)" path, including its date range check and DivDesc.
            strIncDtls = "DIV10(34)"

            StrSql = "select * from OSDividendIncDtls where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strPrevAY & "' and DivDesc='" & strIncDtls & "' and MinorNo=" & intMinor.ToString & " order by RowNo"
            Dim dtOSInc As DataTable
            Dim i As Int16
            dtOSInc = GetTable(StrSql)
            If dtOSInc.Rows.Count > 0 Then
                For i = 0 To dtOSInc.Rows.Count - 1
                    ' Rows are overwritten from index 0 with the same trailing-blank-row growth as
                    ' Load, and the total is not recomputed here.
                    If i >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                    sprDividendDts_Sheet1.Cells(i, 0).Text = dtOSInc.Rows(i).Item("DividentFrom").ToString
                    sprDividendDts_Sheet1.Cells(i, 1).Text = dtOSInc.Rows(i).Item("DividentInc").ToString
                    sprDividendDts_Sheet1.Cells(i, 2).Text = dtOSInc.Rows(i).Item("DividentDate").ToString
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a fixed web page in the default browser through the shell.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Process.Start("https://incometaxindia.gov.in/Tutorials/64.Double-Taxation-Relief.pdf")
    End Sub

    ''' <summary>
    ''' Opens a second fixed web page in the default browser.
    ''' </summary>
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        Process.Start("https://incometaxindia.gov.in/charts%20%20tables/tax%20rates%20as%20per%20it%20act%20vis-a-vis%20tax%20treaties.htm")
    End Sub

    ''' <summary>
    ''' Builds the dividend report from the DivReport template under the application's Report folder
    ''' and saves it as a .docx under ITRWord. It then converts it to PDF or opens it, depending on
    ''' chkPdf.
    ''' </summary>
    Private Sub PicPreview_Click(sender As Object, e As EventArgs) Handles PicPreview.Click

        Cursor = Cursors.WaitCursor
        Dim path As String = Application.StartupPath & "\Report\DivReport"
        ' The template is opened as Docx. A missing file raises an exception here, because this
        ' method has no error handling, unlike WordDiv.
        Dim doc As WordDocument = New WordDocument(path, FormatType.Docx)

        Dim bookmarkNavigator As BookmarksNavigator = New BookmarksNavigator(doc)
        Dim characterformat As WCharacterFormat = New WCharacterFormat(doc)
        Dim characterformatValue As WCharacterFormat = New WCharacterFormat(doc)

        characterformat.Bold = True
        characterformatValue.Bold = False
        characterformat.FontSize = 9
        characterformatValue.FontSize = 9
        characterformat.FontName = "Times New Roman"
        characterformatValue.FontName = "Times New Roman"

        WordDiv(bookmarkNavigator, characterformat, doc)
        ' The output name is the PAN, then "DivReport AY " and the year. For example, PAN
        ' ABCDE1234F and year "2021-22" give "ABCDE1234FDivReport AY 2021-22.docx". The PAN is
        ' read from the first row of dtAssessee.
        doc.Save(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "DivReport AY " & strAY.ToString & ".docx")
        If chkPdf.Checked = True Then
            ' ConvertPDF receives the path without ".docx".
            ConvertPDF(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "DivReport AY " & strAY.ToString)
        Else
            Process.Start(Application.StartupPath & "\ITRWord\" & dtAssessee.Rows(0).Item("PAN").ToString & "DivReport AY " & strAY.ToString & ".docx")
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the Name, PAN and AY bookmarks, writes one table row per dividend-grid row (serial
    ''' number, source, amount, date) into the document's second table, then fills the TotalDividend
    ''' and TotalRecords bookmarks.
    ''' </summary>
    Private Sub WordDiv(ByRef bookmarkNavigator As Syncfusion.DocIO.DLS.BookmarksNavigator, ByRef characterformat As Syncfusion.DocIO.DLS.WCharacterFormat, ByRef document As Syncfusion.DocIO.DLS.WordDocument)

        ' With On Error Resume Next any failing statement, such as a missing bookmark or table, or
        ' a non-numeric amount, is skipped, so the report may be partly filled rather than
        ' failing.
        On Error Resume Next

        Dim i, IIncome As Integer
        Dim dblIncome As Double = 0

        bookmarkNavigator.MoveToBookmark("Name")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("AssesseeName").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("PAN")
        bookmarkNavigator.InsertText(dtAssessee.Rows(0).Item("PAN").ToString).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("AY")
        bookmarkNavigator.InsertText(strAY.ToString).ApplyCharacterFormat(characterformat)

        For i = 0 To sprDividendDts_Sheet1.NonEmptyRowCount - 1

            ' Adds the cell Value directly, not through Val. An empty cell adds 0, and a value
            ' that cannot be added raises an error that On Error Resume Next skips, leaving the
            ' total unchanged for that row.
            dblIncome = dblIncome + sprDividendDts_Sheet1.Cells(CInt(i), 1).Value
            IIncome = i + 1

            With document.Sections(0).Tables(1)
                ' Data for sheet row i is written to table row i + 1, with row 0 left as the
                ' header. A row is appended on every pass except the last, so three sheet rows
                ' fill table rows 1–3 after two appends. This relies on the table already having
                ' one row after the header.
                If (i < sprDividendDts_Sheet1.NonEmptyRowCount - 1) Then

                    .AddRow(True, True)
                End If
                ' Each value is appended as a new paragraph in the cell. All cells use the bold
                ' format passed in.
                .Item(IIncome, 0).AddParagraph().AppendText(CStr(i + 1)).ApplyCharacterFormat(characterformat)
                .Item(IIncome, 1).AddParagraph().AppendText(sprDividendDts_Sheet1.Cells(CInt(i), 0).Text).ApplyCharacterFormat(characterformat)
                .Item(IIncome, 2).AddParagraph().AppendText(sprDividendDts_Sheet1.Cells(CInt(i), 1).Text).ApplyCharacterFormat(characterformat)
                .Item(IIncome, 3).AddParagraph().AppendText(sprDividendDts_Sheet1.Cells(CInt(i), 2).Text).ApplyCharacterFormat(characterformat)

            End With
        Next

        bookmarkNavigator.MoveToBookmark("TotalDividend")
        ' InsertText receives the Double and the row count directly, and VB converts them to text.
        bookmarkNavigator.InsertText(dblIncome).ApplyCharacterFormat(characterformat)
        bookmarkNavigator.MoveToBookmark("TotalRecords")
        bookmarkNavigator.InsertText(sprDividendDts_Sheet1.NonEmptyRowCount).ApplyCharacterFormat(characterformat)

    End Sub

    ''' <summary>
    ''' Totals the amount column of the exempt-income grid and shades columns 3–5 of each row by its
    ''' nature. They are white, and open for entry, only for "Exempt Us10(23FF)" and "Exempt
    ''' Us10(4D)", and dark grey for every other row.
    ''' </summary>
    Private Sub sprOtherExemptDetails_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOtherExemptDetails.Change
        Dim i As Integer
        'Amount = columns 2
        txtTot.Text = 0
        For i = 0 To sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1
            txtTot.Text = Val(txtTot.Text) + Val(sprOtherExemptDetails_Sheet1.Cells(i, 2).Value)
            ' The match is exact and case-sensitive, so the text must equal one of the two strings
            ' for the acknowledgement and form columns to turn white.
            If sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Exempt Us10(23FF)" Or sprOtherExemptDetails_Sheet1.Cells(i, 0).Text = "Exempt Us10(4D)" Then
                sprOtherExemptDetails_Sheet1.Cells(i, 3).BackColor = Color.White
                sprOtherExemptDetails_Sheet1.Cells(i, 4).BackColor = Color.White
                sprOtherExemptDetails_Sheet1.Cells(i, 5).BackColor = Color.White
            Else
                sprOtherExemptDetails_Sheet1.Cells(i, 3).BackColor = Color.DarkGray
                sprOtherExemptDetails_Sheet1.Cells(i, 4).BackColor = Color.DarkGray
                sprOtherExemptDetails_Sheet1.Cells(i, 5).BackColor = Color.DarkGray
            End If

        Next
    End Sub

    Private Sub sprOtherExemptDetails_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherExemptDetails.ComboCloseUp
    End Sub

    ''' <summary>
    ''' Prints the grid that last received a mouse-down, with a heading chosen by that grid's name.
    ''' </summary>
    Private Sub PreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewToolStripMenuItem.Click

        Dim strHead As String

        If activeSpread.Name = "sprDividendDts" Then
            ' In the header string, /n starts a new line, /fz"10" sets the font size to 10, and
            ' /fb1 turns bold on. These are Spread print-header codes.
            strHead = "/n/fz""10""/fb1A.Y. " & strAY & "/n/fz""10""/fb1Name: " & strAssesseeName & "/n/n/n/fz""10""/fb1Dividend Income Details /n"
        End If
        If activeSpread.Name = "sprSI" Then
            strHead = "/n/fz""10""/fb1A.Y. " & strAY & "/n/fz""10""/fb1Name: " & strAssesseeName & "/n/n/n/fz""10""/fb1Income Chargeable to special rates in India as per DTAA /n"
        End If
        If activeSpread.Name = "sprExemptDTAA" Then
            strHead = "/n/fz""10""/fb1A.Y. " & strAY & "/n/fz""10""/fb1Name: " & strAssesseeName & "/n/n/n/fz""10""/fb1Income claimed as not chargeable to tax as per DTAA /n"
        End If
        If activeSpread.Name = "sprOtherExemptDetails" Then
            strHead = "/n/fz""10""/fb1A.Y. " & strAY & "/n/fz""10""/fb1Name: " & strAssesseeName & "/n/n/n/fz""10""/fb1Income Claimed Exempt u/s 10 /n"
        End If

        ' If activeSpread is none of the four named grids, strHead is still Nothing when PrintSpr
        ' is called.
        PrintSpr(activeSpread, strHead, "TaxPro IT")

    End Sub

    Private Sub sprExemptDTAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprExemptDTAA.MouseDown
        activeSpread = sprExemptDTAA
    End Sub

    ''' <summary>
    ''' Reads tab-separated lines into the dividend grid as source (column 0), amount (column 1) and
    ''' date (column 2). It guesses the column layout of each line from whether field 7 is a date.
    ''' </summary>
    Private Sub ImportFile(strTextFileName As String)
        Dim arrList(15) As String
        Dim i As Int64
        Dim strText As String
        Dim dblPrevRow As Int64 = 0
        Dim dblTotRows As Int64

        Dim objReader As System.IO.StreamReader = System.IO.File.OpenText(strTextFileName)


        ' Answering Yes clears the grid back to two empty rows and writes from row 0. Any other
        ' answer appends after the existing non-empty rows.
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = DialogResult.Yes Then
            sprDividendDts_Sheet1.RowCount = 0
            sprDividendDts_Sheet1.RowCount = 2
        Else
            dblPrevRow = sprDividendDts_Sheet1.NonEmptyRowCount
        End If

        Do While Not objReader.EndOfStream

            strText = objReader.ReadLine()

            If strText <> "" And i >= 2 Then
                arrList = Split(strText, vbTab)
                dblTotRows = arrList.Length()

                ' The import stops at the first line whose second field is blank, which ends
                ' reading at a footer or an empty data row.
                If arrList(1).Trim = "" Then Exit Do
                If dblTotRows > 0 Then

                    ' Grows the grid so a blank row always stays below the row about to be
                    ' written, as Load does.
                    If dblPrevRow >= sprDividendDts_Sheet1.RowCount - 1 Then sprDividendDts_Sheet1.RowCount += 1
                    Dim iNature, iDate, iAMT As Int16

                    ' If field 7 holds a date, the line is read with source in field 4, date in
                    ' field 7 and amount in field 8. Otherwise the source is taken from field 8,
                    ' the date from field 0 and the amount from field 10. A line with fewer fields
                    ' than the index used raises an error.
                    If IsDate(arrList(7).Trim) Then
                        iNature = 4
                        iDate = 7
                        iAMT = 8
                    Else
                        iNature = 8
                        iDate = 0
                        iAMT = 10
                    End If

                    sprDividendDts_Sheet1.Cells(dblPrevRow, 0).Text = arrList(iNature).Trim
                    sprDividendDts_Sheet1.Cells(dblPrevRow, 1).Text = arrList(iAMT).Trim

                    If IsDate(arrList(iDate).Trim) Then
                        ' A readable date is reformatted as dd/MM/yyyy, the form the "DIV10(34)"
                        ' check in Save parses. An unreadable date leaves column 2 as it was.
                        sprDividendDts_Sheet1.Cells(dblPrevRow, 2).Text = Format(CDate(arrList(iDate).Trim), "dd/MM/yyyy")
                    End If
                    dblPrevRow = dblPrevRow + 1
                End If

            End If
            i = i + 1

        Loop
        objReader.Close()
        ' The total is recomputed once after all lines are read. The reader is closed before the
        ' message, so the text file is released even while the message box is open.
        sprDividendDts_Change(Nothing, Nothing)
        MsgBox("File Imported Successfully.")
    End Sub

End Class
