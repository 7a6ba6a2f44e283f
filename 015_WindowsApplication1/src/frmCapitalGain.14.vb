' Menu and button handlers for the capital-gains grid sprCapitalGain_Sheet1: rounding amounts,
' adding rows, deleting rows from the CGInvestment table, importing a tab-separated statement and
' recalculating every row. Each bulk pass walks rows 0 through NonEmptyRowCount - 1 and reaches
' cells by fixed column index, so the column layout is state that every method relies on. The
' import and refresh paths set blnImportExcel to True while rows are filled or recalculated.
' Afterwards they call CalculateCapitalGainBreakUp, CalculateTotal and CGInterHeadSetoff in that
' order to rebuild totals from the updated rows.
Imports System
Imports System.Data.OleDb
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rounds column 12 of each non-empty row to a whole number. Val turns blank or non-numeric
    ''' text into 0, and Math.Round rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private Sub mnuRoundOffAcquisitionCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoundOffAcquisitionCost.Click
        Dim i, intRow As Short
        ' On an empty sheet intRow is -1 and the loop body does not run; i and intRow are Short,
        ' so row indexes must stay within Short range.
        intRow = sprCapitalGain_Sheet1.NonEmptyRowCount - 1
        For i = 0 To intRow
            sprCapitalGain_Sheet1.Cells(i, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 12).Value))
        Next i
    End Sub
    ''' <summary>
    ''' Rows tagged STCG in column 26 get columns 4 to 6 set to zero and column 7 rounded. LTCG rows
    ''' only get column 7 rounded, and any other tag, including blank, is left as it is. RefreshAmt
    ''' repeats this same pass.
    ''' </summary>
    Private Sub mnuRoundOffSTCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoundOffSTCG.Click
        Dim i, intRow As Short
        intRow = sprCapitalGain_Sheet1.NonEmptyRowCount - 1
        For i = 0 To intRow
            If sprCapitalGain_Sheet1.Cells(i, 26).Text = "STCG" Then
                sprCapitalGain_Sheet1.Cells(i, 4).Value = 0 'No. of Units
                sprCapitalGain_Sheet1.Cells(i, 5).Value = 0 'Avg. Acqu. Cost/Unit.
                sprCapitalGain_Sheet1.Cells(i, 6).Value = 0 'Appricitation
                sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value))
            ElseIf sprCapitalGain_Sheet1.Cells(i, 26).Text = "LTCG" Then
                sprCapitalGain_Sheet1.Cells(i, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value))
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Collects the 1-based numbers of rows whose column 22 is zero or blank into a comma list and
    ''' deletes those AssetNo values for the current assessee and year; for example, rows 0 and 2
    ''' give "1,3".
    ''' </summary>
    Private Sub DeleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strAssetNo As String = ""
        Dim i, intRow As Short
        intRow = sprCapitalGain_Sheet1.NonEmptyRowCount - 1
        For i = 0 To intRow
            If Val(sprCapitalGain_Sheet1.Cells(i, 22).Value) = 0 Then
                If strAssetNo = "" Then
                    strAssetNo = (i + 1).ToString
                Else
                    strAssetNo = strAssetNo & "," & (i + 1).ToString
                End If
            End If
        Next

        ' Nothing is sent when no row qualifies, so the statement never has an empty IN list.
        If strAssetNo <> "" Then
            ' Single quotes in strAY are doubled to keep the year a valid SQL string literal,
            ' while the asset numbers go in unquoted as numbers.
            StrSql = "Delete from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and AssetNo in (" & strAssetNo.ToString & ")"
            RunSql(StrSql)

        End If
    End Sub


    Private Sub ImportAIScsvFileText(ByVal strTextFileName As String)
        Dim intNoOfColumn, intRowNo As Long
        Dim intDescriptionType, intStockNameCol, intISINCol, intUnitCol, intAcqu_salePriceCol, intAcqu_salePriceCol2, intAppreciationCol, intAcquisitonDateCol, intSaleDateCol, intTotalSaleAmntCol, intSaleExpensesCol, intACCCol, intLoadCol, intARCol, intACQPriceCol, intACQCostharCol, intChapterCode As Short
        Dim intNewRowNo As Short = 0

        Dim Data(25) As String
        Dim UBoundData As Long
        Dim strLine As String
        Dim objReader As StreamReader

        objReader = File.OpenText(strTextFileName)
        ' Yes clears the sheet, leaves two empty rows and writes from row 0; No appends after the
        ' last non-empty row.
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = Windows.Forms.DialogResult.Yes Then
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 2
        Else
            intNewRowNo = sprCapitalGain_Sheet1.NonEmptyRowCount
        End If
        ' Stays True while rows are filled and recalculated, and is cleared only after the totals
        ' are rebuilt.
        blnImportExcel = True
        Do While objReader.EndOfStream = False
            'Read the line from the Text file
            strLine = objReader.ReadLine()

            'Check blank or not
            If strLine <> "" And intRowNo > 0 Then

                'Split the Line to get Data
                Data = Split(strLine, vbTab)

                ' If the header's field 7 reads "AMC Name (Code)", the first mapping is used;
                ' otherwise the second, where most indices are one or two lower. Only the first
                ' mapping sets intChapterCode.
                If intRowNo = 1 Then
                    Select Case Trim(Data(7))
                        Case "AMC Name (Code)"
                            intStockNameCol = 2
                            intISINCol = 8
                            intUnitCol = 9
                            intAcqu_salePriceCol = 10
                            intAcqu_salePriceCol2 = 10
                            intAcquisitonDateCol = 14
                            intSaleDateCol = 15
                            intTotalSaleAmntCol = 16
                            intSaleExpensesCol = 19
                            intAppreciationCol = 20
                            intACQPriceCol = 21
                            intDescriptionType = 13
                            intChapterCode = 17
                        Case Else
                            intStockNameCol = 2
                            intAcqu_salePriceCol = 8
                            intAcqu_salePriceCol2 = 8
                            intUnitCol = 9
                            intAcquisitonDateCol = 13
                            intSaleDateCol = 14
                            intTotalSaleAmntCol = 15
                            intISINCol = 7
                            intAppreciationCol = 18
                            intACQPriceCol = 19
                            intSaleExpensesCol = 17
                            intDescriptionType = 12
                    End Select
                End If

                If intRowNo > 1 Then
                    'Get No of Columns
                    intNoOfColumn = Data.Length

                    ' A blank second field ends the whole import at this line, not just this row,
                    ' so no later line is read.
                    If Data(1).Trim = "" Then
                        GoTo ExitForInnerLoop
                    End If

                    If intNoOfColumn > 0 Then

                        'If transaction is inactive then skip it.
                        If Data(14) <> "Inactive" Then
                            ' Keeps a spare row below the write position; for example, with
                            ' RowCount 2, writing row 1 makes 1 >= 1 true and the sheet grows to 3
                            ' rows.
                            If intNewRowNo >= (sprCapitalGain_Sheet1.RowCount - 1) Then
                                sprCapitalGain_Sheet1.RowCount += 1
                            End If

                            ' Lets the form repaint during a long import so the progress label
                            ' updates.
                            Application.DoEvents()
                            ' Only the equity-oriented mutual fund text maps to the fund category;
                            ' listed equity and any other value both become listed shares.
                            Select Case UCase(Trim(Data(intUnitCol)))
                                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                    sprCapitalGain_Sheet1.Cells(intNewRowNo, 0).Text = "Units of UTI or Equity Oriented Mutual Fund"
                                Case "LISTED EQUITY SHARE"
                                    sprCapitalGain_Sheet1.Cells(intNewRowNo, 0).Text = "Listed Shares and Securities"
                                Case Else
                                    sprCapitalGain_Sheet1.Cells(intNewRowNo, 0).Text = "Listed Shares and Securities"
                            End Select
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 1).Text = Replace(Data(intAcqu_salePriceCol), ",", "")
                            ' For values longer than 15 characters, 12 characters ending one
                            ' before the last go to column 3; a 20-character value gives
                            ' Substring(7, 12), which is characters 8 to 19.
                            If Data(intAcqu_salePriceCol2).Length > 15 Then
                                sprCapitalGain_Sheet1.Cells(intNewRowNo, 3).Text = Data(intAcqu_salePriceCol2).Substring(Len(Data(intAcqu_salePriceCol2)) - 13, 12)
                            End If
                            ' Numeric fields are cleaned the same way throughout: quotes are
                            ' stripped, the text is trimmed, commas are removed, then Val is
                            ' applied, so "1,234.50" becomes 1234.5 and plain text becomes 0.
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 4).Text = Val(Trim(Data(intAcquisitonDateCol).Replace("""", "")).Replace(",", ""))
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 5).Text = Val(Trim(Data(intSaleDateCol).Replace("""", "")).Replace(",", ""))
                            ' Column 6 gets the intACQPriceCol amount divided by the value written
                            ' to column 4, rounded to 4 decimals; for example, 10000 / 3 gives
                            ' 3333.3333. When either value is not positive, the intAppreciationCol
                            ' field is used instead, which also avoids dividing by zero.
                            If Val(Trim(Data(intACQPriceCol).Replace("""", "")).Replace(",", "")) > 0 And Val(Trim(Data(intAcquisitonDateCol).Replace("""", "")).Replace(",", "")) > 0 Then
                                sprCapitalGain_Sheet1.Cells(intNewRowNo, 6).Text = Math.Round(Val(Trim(Data(intACQPriceCol).Replace("""", "")).Replace(",", "")) / Val(Trim(Data(intAcquisitonDateCol).Replace("""", "")).Replace(",", "")), 4)
                            Else
                                sprCapitalGain_Sheet1.Cells(intNewRowNo, 6).Text = Val(Trim(Data(intAppreciationCol).Replace("""", "")).Replace(",", ""))
                            End If
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 10).Text = Val(Trim(Data(intACQPriceCol).Replace("""", "")).Replace(",", ""))
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 7).Text = Val(Trim(Data(intTotalSaleAmntCol).Replace("""", "")).Replace(",", ""))

                            ' When columns 7, 4 and 5 are all positive and the sale total is below
                            ' column 4 times column 5, the shortfall goes to column 15; for
                            ' example, 100 × 12.5 = 1250 against 1240 gives 10.
                            If Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 5).Value) > 0 Then
                                If Val(Trim(Data(intTotalSaleAmntCol).Replace("""", "")).Replace(",", "")) < Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 5).Value) Then
                                    sprCapitalGain_Sheet1.Cells(intNewRowNo, 15).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 5).Value)) - Val(sprCapitalGain_Sheet1.Cells(intNewRowNo, 7).Value)
                                End If
                            End If
                            ShowChkAndBtn(intNewRowNo, 0)
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 2).Value = -1
                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 2).Value = True
                            ' Column 9 is written only when the intISINCol field parses as a date,
                            ' reformatted as day/month/year; otherwise the cell is left unchanged.
                            If IsDate(Data(intISINCol)) Then
                                sprCapitalGain_Sheet1.Cells(intNewRowNo, 9).Text = Format(CDate(Data(intISINCol)), "dd/MM/yyyy")
                            End If

                            sprCapitalGain_Sheet1.Cells(intNewRowNo, 12).Text = Val(Trim(Data(intSaleExpensesCol).Replace("""", "")).Replace(",", ""))
                            ' A description containing "SHORT" in any case puts the first of April
                            ' of the year in the first four characters of strFinancialYear into
                            ' column 13. Otherwise one of two fixed dates is chosen, depending on
                            ' whether the appreciation field is positive.
                            Select Case UCase(Data(intDescriptionType)).Contains("SHORT")
                                Case True
                                    sprCapitalGain_Sheet1.Cells(intNewRowNo, 13).Text = "01/04/" + Microsoft.VisualBasic.Left(strFinancialYear, 4)
                                Case Else
                                    If Val(Data(intAppreciationCol)) > 0 Then
                                        sprCapitalGain_Sheet1.Cells(intNewRowNo, 13).Text = "01/01/2018"
                                    Else
                                        sprCapitalGain_Sheet1.Cells(intNewRowNo, 13).Text = "30/03/2018"
                                    End If
                            End Select
                            ' The write position advances only for lines that produced a row, so
                            ' skipped inactive lines leave no gaps.
                            intNewRowNo = intNewRowNo + 1

                            Label1.Text = "Data Importing....." & intRowNo.ToString
                        End If
                    End If
                End If
            End If
            ' Counts every line read, including blank and inactive ones, so the progress label
            ' shows the file line number rather than the grid row.
            intRowNo = intRowNo + 1
        Loop
ExitForInnerLoop:
        objReader.Close()
        ' Recalculates every non-empty row with column 12, including rows that were already there
        ' before an append.
        For intRowNo = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." & intRowNo.ToString
            CapitalGainCalculation(intRowNo, 12)
        Next
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()

        blnImportExcel = False

        ShowMessage("File Imported Successful..")
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Val makes blank, cancelled or non-numeric input 0, so nothing is added. The result is stored
    ''' as a Short, so 2.5 becomes 2 and values above 32767 fail on conversion.
    ''' </summary>
    Private Sub mnuAddRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddRows.Click
        Dim AddedRows As Short
        AddedRows = Val(InputBox("Enter number of Rows", "Capital Gains Sheet.", 1))
        If AddedRows > 0 Then
            sprCapitalGain_Sheet1.RowCount += AddedRows
        End If
    End Sub
    ''' <summary>
    ''' For each non-empty row, calls ShowChkAndBtn with 0, ticks column 2 only if it is a checkbox
    ''' cell, and recalculates the row with column 12.
    ''' </summary>
    Private Sub mnuRefreshSTT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshSTT.Click
        Dim intRowNo As Short
        For intRowNo = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            'Remove Chk Box and Button if it have
            ShowChkAndBtn(intRowNo, 0)
            ' The type is read from the spread's active sheet but the value is written to
            ' sprCapitalGain_Sheet1, so the two match only while that sheet is active.
            If TypeOf sprCapitalGain.ActiveSheet.Cells(intRowNo, 2).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                sprCapitalGain_Sheet1.Cells(intRowNo, 2).Value = True
            End If
            CapitalGainCalculation(intRowNo, 12)
            Application.DoEvents()
            Label1.Text = "Data Loading....." & intRowNo.ToString
        Next
    End Sub

    ''' <summary>
    ''' Per row, it may derive the sale price per unit, collects date problems, recalculates the row
    ''' and fills a column 3 marker for listed items. It then rebuilds totals and reports the
    ''' collected row numbers.
    ''' </summary>
    Private Sub PicReferesh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicReferesh.Click
        Dim intRowNo As Short
        Dim strMsg, strExistingDeducAssets As String
        blnImportExcel = True
        Application.DoEvents()
        Label1.Text = "Capital Gains Calulating....."
        strMsg = ""
        For intRowNo = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            'AY 2020-21
            If strAY >= "2020-21" And chkAutoSalePrice.Checked = True Then
                If Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value) > 0 Then
                    ' Column 5 becomes column 7 divided by column 4, to 4 decimals; for example,
                    ' 1000 / 3 gives 333.3333. Rows with zero or blank column 4 are skipped.
                    sprCapitalGain_Sheet1.Cells(intRowNo, 5).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value), 4)
                End If
            End If
            ' Appends the 1-based row number with a leading comma, so rows 1 and 4 give ",2,5".
            If ChkSale_PurchaseDate(intRowNo, 9) = True Then
                strMsg = strMsg & "," & (intRowNo + 1).ToString
            End If
            ' Rows with no asset type in column 0 are not recalculated, but their dates are still
            ' checked.
            If sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text <> "" Then
                CapitalGainCalculation(intRowNo, 9)
            End If
            ' Rows of the three listed categories with a blank column 3 get the fixed marker text.
            If (sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(intRowNo, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(intRowNo, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(intRowNo, 3).Text = "INNOTREQUIRD"
            End If

            ' Rows with a blank column 13 go into a separate list that is reported after the
            ' calculation messages.
            If sprCapitalGain_Sheet1.Cells(intRowNo, 13).Text = "" Then
                strExistingDeducAssets = strExistingDeducAssets + "," & (intRowNo + 1).ToString
            End If
        Next
        ' The flag is cleared here before the totals are rebuilt, whereas the import clears it
        ' only after the totals.
        blnImportExcel = False
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        If strMsg <> "" Then
            strMsg = " Check wrong sale/ purchase date in Row No. " & strMsg
        End If
        ShowMessage("Calculation Done... " & strMsg)
        ShowMessage(sprCapitalGain_Sheet1.NonEmptyRowCount.ToString & " Rows" & " Calculation Done Successfully... " & strMsg)
        If Trim(strExistingDeducAssets) <> "" Then
            ShowMessage("Please Check wrong sale/ purchase date in Row No. " & strExistingDeducAssets)
        End If
        Label1.Text = "CG Total Entries:  " & sprCapitalGain_Sheet1.NonEmptyRowCount.ToString
    End Sub
    ''' <summary>
    ''' Combines both round-off passes: first column 12 of every row, then the STCG/LTCG pass on
    ''' columns 4 to 7.
    ''' </summary>
    Private Sub RefreshAmt()
        Dim intRowNo As Short
        For intRowNo = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(intRowNo, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRowNo, 12).Value))
        Next
        For intRowNo = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(intRowNo, 26).Text = "STCG" Then
                sprCapitalGain_Sheet1.Cells(intRowNo, 4).Value = 0
                sprCapitalGain_Sheet1.Cells(intRowNo, 5).Value = 0
                sprCapitalGain_Sheet1.Cells(intRowNo, 6).Value = 0
                sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value))
            ElseIf sprCapitalGain_Sheet1.Cells(intRowNo, 26).Text = "LTCG" Then
                sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRowNo, 7).Value))
            End If
        Next
    End Sub
End Class
