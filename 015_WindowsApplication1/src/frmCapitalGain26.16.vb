' Handles the capital-gains form's grid events and menu actions. A small exchange-rate grid
' derives rupee amounts and a long-term or short-term label from its own cells. The main
' capital-gain grid is filled from Schedule PTI records, an AIS tab-separated text file or
' manually added rows. Bulk actions walk rows 0 to NonEmptyRowCount - 1 and call
' CapitalGainCalculation on each row, then finish with CalculateCapitalGainBreakUp, CalculateTotal
' and CGInterHeadSetoff, often through PicReferesh_Click. The shared flag blnImportExcel is True
' only while the AIS import and the refresh pass run. Database access builds StrSql, keyed by
' intAssesseeNo and strAY, for GetTable or RunSql.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after any committed cell change in the exchange-rate grid, so every derived cell is
    ''' recomputed each time, not only the edited one.
    ''' </summary>
    Private Sub sprExchangeRate_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExchangeRate.Change
        ' Column 7 of the changed row is column 1 divided by the rate in column 6, rounded to 2
        ' places; a zero or blank rate leaves column 7 as it was instead of dividing by zero.
        If Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value) <> 0 Then
            sprExchangeRate_Sheet1.Cells(e.Row, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(e.Row, 1).Value) / Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value), 2)
        End If
        ' Row 3 is the net of rows 0, 1 and 2 in column 7, e.g. 1000 - 600 - 50 = 350; with a rate
        ' of 80 in row 4 column 4, the next line gives 28000 for row 4.
        sprExchangeRate_Sheet1.Cells(3, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(0, 7).Value) - Val(sprExchangeRate_Sheet1.Cells(1, 7).Value) - Val(sprExchangeRate_Sheet1.Cells(2, 7).Value), 2)
        sprExchangeRate_Sheet1.Cells(4, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(3, 7).Value) * Val(sprExchangeRate_Sheet1.Cells(4, 4).Value), 2)
        ' Resets the holding-period flag so that missing or unparsable dates always give the
        ' short-term label.
        blnLongTerm = False
        ' Row 0 column 2 holds the sale date and row 1 column 2 the purchase date; both must parse
        ' before any comparison is made.
        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim saledate, purchasedate As Date
            saledate = sprExchangeRate_Sheet1.Cells(0, 2).Text
            purchasedate = sprExchangeRate_Sheet1.Cells(1, 2).Text
            ' Long-term means held at least a full calendar year by day. A purchase on the 15th
            ' sold on the 15th of the same month a year later is long-term; sold on the 14th it
            ' stays short-term.
            If Year(saledate) - Year(purchasedate) > 1 Then
                blnLongTerm = True
            Else
                If Year(saledate) - Year(purchasedate) = 1 Then
                    If Month(saledate) > Month(purchasedate) Then
                        blnLongTerm = True
                    Else
                        If Month(saledate) = Month(purchasedate) Then
                            If saledate.Day >= purchasedate.Day Then
                                blnLongTerm = True
                            End If
                        End If
                    End If
                End If
            End If
        End If
        If blnLongTerm Then
            sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
        Else
            sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors row 0 entries in columns 2 to 5 into other rows while the user is still typing, so
    ''' those rows always show row 0's values. Row 1 column 2 is not overwritten because it holds
    ''' the purchase date read by the Change handler.
    ''' </summary>
    Private Sub sprExchangeRate_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprExchangeRate.EditChange
        If e.Column = 2 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(2, 2).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text
            sprExchangeRate_Sheet1.Cells(4, 2).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text
        End If
        If e.Column = 3 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(1, 3).Text = sprExchangeRate_Sheet1.Cells(0, 3).Text
            sprExchangeRate_Sheet1.Cells(2, 3).Text = sprExchangeRate_Sheet1.Cells(0, 3).Text
            sprExchangeRate_Sheet1.Cells(4, 3).Text = sprExchangeRate_Sheet1.Cells(0, 3).Text
        End If
        If e.Column = 4 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(2, 4).Text = sprExchangeRate_Sheet1.Cells(0, 4).Text
            sprExchangeRate_Sheet1.Cells(4, 4).Text = sprExchangeRate_Sheet1.Cells(0, 4).Text
        End If
        If e.Column = 5 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(2, 5).Text = sprExchangeRate_Sheet1.Cells(0, 5).Text
        End If
    End Sub

    Private Sub mnuPTI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPTI.Click
        ' Only a Yes answer imports anything; any other answer leaves the grid untouched.
        If ShowDialogMSG("Do you want to fill details from Schedule PTI?") = Windows.Forms.DialogResult.Yes Then
            ' Doubling single quotes in strAY keeps the AY text a valid SQL literal; only the four
            ' listed capital-gain heads are fetched.
            StrSql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and IncomeHead in ('STCG_Sec111A','STCG_Others','LTCG_Others','LTCG_Sec112A')"
            Dim dtPTI As DataTable = GetTable(StrSql)
            For i = 0 To dtPTI.Rows.Count - 1
                ' The target row is recomputed from NonEmptyRowCount on each pass, so each fetched
                ' record is appended after the last filled row.
                Dim intRow As Int16 = sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                intRow = intRow + 1
                ' Adds a row when the target reaches the last row, so a blank row stays at the
                ' bottom of the sheet.
                If intRow >= sprCapitalGain_Sheet1.RowCount - 1 Then
                    sprCapitalGain_Sheet1.RowCount += 1
                End If
                Select Case dtPTI.Rows(i).Item("IncomeHead").ToString
                    Case "STCG_Sec111A"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of STCG @ 15%"
                    Case "STCG_Others"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of STCG @ applicable rates"
                    Case "LTCG_Others"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of LTCG @ 10%"
                    Case "LTCG_Sec112A"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of LTCG 112A"
                End Select
                ' A negative net amount is entered as a positive figure in column 12; zero or a
                ' positive amount goes into column 7 unchanged.
                If Val(dtPTI.Rows(i).Item("NetIncomeLoss").ToString) < 0 Then
                    sprCapitalGain_Sheet1.Cells(intRow, 12).Text = -Val(dtPTI.Rows(i).Item("NetIncomeLoss").ToString)
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 7).Text = dtPTI.Rows(i).Item("NetIncomeLoss").ToString
                End If
                ' Both date columns get the same fixed day and month followed by the first four
                ' characters of strAY.
                sprCapitalGain_Sheet1.Cells(intRow, 9).Text = "30/03/" & Strings.Left(strAY, 4)
                sprCapitalGain_Sheet1.Cells(intRow, 13).Text = "30/03/" & Strings.Left(strAY, 4)
            Next
            ' The full refresh then recalculates every row, including the ones just appended.
            Call PicReferesh_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Both section 111A buttons open the same deduction form with strDed set to "CG", using the
    ''' form's default instance.
    ''' </summary>
    Private Sub btn111Aapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn111ANotapp.Click, btn111Aapp.Click
        frmDeductionOth.strDed = "CG"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    Private Sub mnuOpenPTI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenPTI.Click
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()
    End Sub

    Private Sub HideColumnsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideColumnsToolStripMenuItem.Click
        ' Hides whichever column holds the active cell; only columns 26, 27 and 35 can be shown
        ' again through the matching menu item.
        sprCapitalGain_Sheet1.Columns(sprCapitalGain_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub mnuShowHiddenColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowHiddenColumn.Click
        sprCapitalGain_Sheet1.Columns(26).Visible = True
        sprCapitalGain_Sheet1.Columns(27).Visible = True
        sprCapitalGain_Sheet1.Columns(35).Visible = True
    End Sub

    Private Sub mnuRoundOffAcquisitionCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoundOffAcquisitionCost.Click
        For k As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1 Step 1
            ' Math.Round without a mode rounds midpoints to even (2.5 becomes 2), unlike
            ' RoundingAllAmt, which rounds them away from zero.
            sprCapitalGain_Sheet1.Cells(k, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 12).Value))
        Next
    End Sub

    ''' <summary>
    ''' The column 26 text decides the handling: for "STCG" rows columns 4 to 6 are zeroed and
    ''' column 7 is rounded, for "LTCG" rows only column 7 is rounded, and other rows are left
    ''' unchanged.
    ''' </summary>
    Private Sub mnuRoundOffSTCG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRoundOffSTCG.Click
        For k As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1 Step 1
            If sprCapitalGain_Sheet1.Cells(k, 26).Text = "STCG" Then
                sprCapitalGain_Sheet1.Cells(k, 4).Value = 0
                sprCapitalGain_Sheet1.Cells(k, 5).Value = 0
                sprCapitalGain_Sheet1.Cells(k, 6).Value = 0
                sprCapitalGain_Sheet1.Cells(k, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 7).Value))
            ElseIf sprCapitalGain_Sheet1.Cells(k, 26).Text = "LTCG" Then
                sprCapitalGain_Sheet1.Cells(k, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 7).Value))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a comma list of 1-based row numbers whose column 22 is zero or blank (Val gives 0 for
    ''' both), e.g. rows 0 and 3 give "1,4". Those numbers are matched against AssetNo in
    ''' CGInvestment, so asset numbers are taken to follow row positions.
    ''' </summary>
    Private Sub DeleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim delstr As String = ""
        For k As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1 Step 1
            If Val(sprCapitalGain_Sheet1.Cells(k, 22).Value) = 0 Then
                If delstr = "" Then
                    delstr = (k + 1).ToString
                Else
                    delstr = delstr & "," & (k + 1).ToString
                End If
            End If
        Next
        If delstr <> "" Then
            StrSql = "Delete from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and AssetNo in (" & delstr.ToString & ")"
            RunSql(StrSql)
        End If
    End Sub

    Private Sub ImportAIScsvFileText(ByVal strTextFileName As String)
        'OLD AIS
        Dim linecnt As Long, strArr(25) As String, intBuyValueCol As Int16, intSaleValueCol As Int16, intBuyDateCol As Int16, intSaleDateCol As Int16
        Dim intBuyRateCol As Int16, intPurchaseCol As Int16, IntShareNoCol As Int16, inthoildsDateCol As Int16, intSaleRateCol As Int16
        Dim intTransTypeCol As Int16, intshareholdCol As Int16, intSrNoCol As Int16, intOtherCol As Int16
        Dim strLineData As String
        Dim colCount As Long
        Dim mFile As StreamReader
        Dim strScripName As String
        Dim i As Int16 = 0
        mFile = File.OpenText(strTextFileName)
        ' Yes clears the sheet down to two blank rows and fills from row 0; any other answer
        ' appends after the last non-empty row.
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = Windows.Forms.DialogResult.Yes Then
            sprCapitalGain_Sheet1.RowCount = 0
            sprCapitalGain_Sheet1.RowCount = 2
        Else
            i = sprCapitalGain_Sheet1.NonEmptyRowCount
        End If
        blnImportExcel = True
        Do While mFile.EndOfStream = False
            strLineData = mFile.ReadLine
            If strLineData <> "" And linecnt > 0 Then
                strArr = Split(strLineData, vbTab)
                ' The text in header column 7 picks one of two layouts; any other header gets the
                ' second layout.
                If linecnt = 1 Then
                    strScripName = Trim(strArr(7))
                    Select Case strScripName
                        Case "AMC Name (Code)"
                            intSrNoCol = 2
                            intBuyDateCol = 8
                            inthoildsDateCol = 9
                            IntShareNoCol = 10
                            intBuyRateCol = 10
                            intPurchaseCol = 14
                            intSaleValueCol = 15
                            intSaleRateCol = 16
                            intshareholdCol = 19
                            intTransTypeCol = 20
                            intBuyValueCol = 21
                            intSaleDateCol = 13
                            intOtherCol = 17
                        Case Else
                            intSrNoCol = 2
                            IntShareNoCol = 8
                            intBuyRateCol = 8
                            inthoildsDateCol = 9
                            intPurchaseCol = 13
                            intSaleValueCol = 14
                            intSaleRateCol = 15
                            intBuyDateCol = 7
                            intTransTypeCol = 18
                            intBuyValueCol = 19
                            intshareholdCol = 17
                            intSaleDateCol = 12
                    End Select
                End If
                If linecnt > 1 Then
                    colCount = strArr.Length
                    ' The first data line whose column 1 is blank ends the whole import, and any
                    ' lines after it are ignored.
                    If strArr(1).Trim() = "" Then Exit Do
                    If colCount > 0 Then
                        ' Column 14 is checked for "Inactive" at this fixed position in both
                        ' layouts, and those lines are skipped without using a row.
                        If strArr(14) <> "Inactive" Then
                            If i >= sprCapitalGain_Sheet1.RowCount - 1 Then
                                sprCapitalGain_Sheet1.RowCount += 1
                            End If
                            ' Lets the form repaint and process input between rows during a long
                            ' import.
                            Application.DoEvents()
                            ' The asset type is read from the layout's type column; anything
                            ' unrecognised is treated as listed shares.
                            Select Case UCase(Trim(strArr(inthoildsDateCol)))
                                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                    sprCapitalGain_Sheet1.Cells(i, 0).Text = "Units of UTI or Equity Oriented Mutual Fund"
                                Case "LISTED EQUITY SHARE"
                                    sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Shares and Securities"
                                Case Else
                                    sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Shares and Securities"
                            End Select
                            sprCapitalGain_Sheet1.Cells(i, 1).Text = Replace(strArr(IntShareNoCol), ",", "")    'share no
                            ' Values longer than 15 characters give column 3 the 12 characters
                            ' before the final character, such as a code inside a trailing pair of
                            ' parentheses.
                            If strArr(intBuyRateCol).Length > 15 Then
                                sprCapitalGain_Sheet1.Cells(i, 3).Text = strArr(intBuyRateCol).Substring(Len(strArr(intBuyRateCol)) - 13, 12)  'ISCN
                            End If
                            sprCapitalGain_Sheet1.Cells(i, 4).Text = Val(Trim(strArr(intPurchaseCol).Replace("""", "")).Replace(",", "")) 'Qty
                            sprCapitalGain_Sheet1.Cells(i, 5).Text = Val(Trim(strArr(intSaleValueCol).Replace("""", "")).Replace(",", "")) 'sale

                            ' The per-unit purchase price is buy value over quantity to 4 places,
                            ' e.g. 1000 / 40 = 25. If either is zero or missing, the figure in the
                            ' transfer-type column is used instead.
                            If (Val(Trim(strArr(intBuyValueCol).Replace("""", "")).Replace(",", "")) > 0 And Val(Trim(strArr(intPurchaseCol).Replace("""", "")).Replace(",", "")) > 0) Then
                                sprCapitalGain_Sheet1.Cells(i, 6).Text = Math.Round(Val(Trim(strArr(intBuyValueCol).Replace("""", "")).Replace(",", "")) / Val(Trim(strArr(intPurchaseCol).Replace("""", "")).Replace(",", "")), 4)  'Buy PP 
                            Else
                                sprCapitalGain_Sheet1.Cells(i, 6).Text = Val(Trim(strArr(intTransTypeCol).Replace("""", "")).Replace(",", ""))
                            End If
                            sprCapitalGain_Sheet1.Cells(i, 10).Text = Val(Trim(strArr(intBuyValueCol).Replace("""", "")).Replace(",", "")) 'buy value
                            sprCapitalGain_Sheet1.Cells(i, 7).Text = Val(Trim(strArr(intSaleRateCol).Replace("""", "")).Replace(",", "")) 'sale rate
                            ' Column 15 is filled only when columns 7, 4 and 5 are all positive
                            ' and column 7 is below quantity × column 5. For example, 10 × 105.4 =
                            ' 1054 against 1000 gives 54.
                            If Val(sprCapitalGain_Sheet1.Cells(i, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(i, 5).Value) > 0 Then
                                If Val(Trim(strArr(intSaleRateCol).Replace("""", "")).Replace(",", "")) < Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(i, 5).Value) Then
                                    sprCapitalGain_Sheet1.Cells(i, 15).Text = Math.Round((Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(i, 5).Value))) - Val(sprCapitalGain_Sheet1.Cells(i, 7).Value) 'capital gain
                                End If
                            End If
                            ' ShowChkAndBtn sets up the row's checkbox cell before its value is
                            ' set, and the value is left True.
                            Call ShowChkAndBtn(i, 0)
                            sprCapitalGain_Sheet1.Cells(i, 2).Value = -1
                            sprCapitalGain_Sheet1.Cells(i, 2).Value = True

                            If IsDate(strArr(intBuyDateCol)) Then sprCapitalGain_Sheet1.Cells(i, 9).Text = Format(CDate(strArr(intBuyDateCol)), "dd/MM/yyyy") 'purchase date
                            sprCapitalGain_Sheet1.Cells(i, 12).Text = Val(Trim(strArr(intshareholdCol).Replace("""", "")).Replace(",", ""))
                            ' Lines marked short-term get a date built from the first four
                            ' characters of strFinancialYear. Other lines get one of two fixed
                            ' dates, depending on whether the transfer-type column is positive.
                            If UCase(strArr(intSaleDateCol)).Contains("SHORT") Then
                                sprCapitalGain_Sheet1.Cells(i, 13).Text = "01/04/" & Strings.Left(strFinancialYear, 4)
                            Else
                                If Val(strArr(intTransTypeCol)) > 0 Then
                                    sprCapitalGain_Sheet1.Cells(i, 13).Text = "01/01/2018"
                                Else
                                    sprCapitalGain_Sheet1.Cells(i, 13).Text = "30/03/2018"
                                End If
                            End If
                            i = i + 1
                            Me.Label1.Text = "Data Importing....." & linecnt.ToString
                        End If
                    End If
                End If
            End If
            linecnt = linecnt + 1
        Loop
        mFile.Close()
        ' linecnt is reused here as a row index. Each filled row is recalculated with 12 as the
        ' second argument before break-up, totals and set-off are computed once.
        For linecnt = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Me.Label1.Text = "Data Importing....." & linecnt.ToString
            Call CapitalGainCalculation(linecnt, 12, False)
        Next
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        Call CGInterHeadSetoff()
        ' The flag is cleared only after the calculations finish, so it is still True while they
        ' run.
        blnImportExcel = False
        ShowMessage("File Imported Successful..")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuAddRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddRows.Click
        Dim strValue As String = InputBox("Enter number of Rows", "Capital Gains Sheet.", 1)
        Dim intValue As Int16
        ' Text that does not parse, or that exceeds Int16's range, leaves intValue at 0, so no
        ' rows are added; negative numbers are ignored the same way.
        Int16.TryParse(strValue, intValue)
        If intValue > 0 Then
            sprCapitalGain_Sheet1.RowCount = sprCapitalGain_Sheet1.RowCount + intValue
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds each filled row's checkbox, ticks it when the cell is a checkbox type, recalculates
    ''' the row with 12 as the second argument, and then runs the full refresh.
    ''' </summary>
    Private Sub mnuRefreshSTT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshSTT.Click
        For k As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Call ShowChkAndBtn(k, 0)
            If TypeOf sprCapitalGain.ActiveSheet.Cells(k, 2).CellType Is CheckBoxCellType Then
                sprCapitalGain_Sheet1.Cells(k, 2).Value = True
            End If
            Call CapitalGainCalculation(k, 12, False)
            Application.DoEvents()
            Me.Label1.Text = "Data Refreshing....." & k.ToString
        Next
        Call PicReferesh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same per-row pass as the STT refresh, except that all amounts are rounded before the final
    ''' refresh, so the refresh works on whole-number values.
    ''' </summary>
    Private Sub RoundingFormAIS()
        For k As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Call ShowChkAndBtn(k, 0)
            If TypeOf sprCapitalGain.ActiveSheet.Cells(k, 2).CellType Is CheckBoxCellType Then
                sprCapitalGain_Sheet1.Cells(k, 2).Value = True
            End If
            Call CapitalGainCalculation(k, 12, False)
            Application.DoEvents()
            Me.Label1.Text = "Data Refreshing....." & k.ToString
        Next
        Call RoundingAllAmt()
        Call PicReferesh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rounds columns 7, 8, 10, 12 and 15 of every filled row to whole numbers with midpoints away
    ''' from zero, so 2.5 becomes 3 and -2.5 becomes -3.
    ''' </summary>
    Public Sub RoundingAllAmt()
        For k As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(k, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 7).Value), 0, MidpointRounding.AwayFromZero)
            sprCapitalGain_Sheet1.Cells(k, 8).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 8).Value), 0, MidpointRounding.AwayFromZero) ' "Calculated sale price" 
            sprCapitalGain_Sheet1.Cells(k, 10).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 10).Value), 0, MidpointRounding.AwayFromZero) ' "Purchase cost / Cost of acquisition" 
            sprCapitalGain_Sheet1.Cells(k, 12).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 12).Value), 0, MidpointRounding.AwayFromZero) '"Cost of acquisition for Index Purchase"
            sprCapitalGain_Sheet1.Cells(k, 15).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(k, 15).Value), 0, MidpointRounding.AwayFromZero) ' "Capital gain (+) / Capital loss (-) 
            Application.DoEvents()
            Me.Label1.Text = "Data Rounding off....." & k.ToString
        Next
    End Sub

    Private Sub PicReferesh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicReferesh.Click
        ' blnImportExcel stays True for the whole row loop and is cleared before the break-up and
        ' total calculations.
        blnImportExcel = True
        lblTotalmsg.Visible = True
        Application.DoEvents()
        Me.Label1.Text = "Capital Gains Calulating....."
        Dim showmsg As String

        Dim strMsgAddress As String = ""
        For i As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1 Step 1

            ' strAY is compared as text, which orders AY strings of the same form, so "2021-22"
            ' passes. When auto sale price is checked, column 5 becomes column 7 divided by the
            ' quantity to 4 places, e.g. 1054 / 10 = 105.4.
            If strAY >= "2020-21" And chkAutoSalePrice.Checked = True And Val(sprCapitalGain_Sheet1.Cells(i, 4).Value) > 0 Then
                sprCapitalGain_Sheet1.Cells(i, 5).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(i, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(i, 4).Value), 4)
            End If
            ' Rows flagged by ChkSale_PurchaseDate are gathered into one comma list and reported
            ' after the loop, not once per row.
            If ChkSale_PurchaseDate(i, 9) = True Then   'call this public function for validate sale_purchase date
                strMsgAddress = strMsgAddress & "," & (i + 1).ToString
            End If
            ' Rows with no asset type in column 0 are not recalculated but are still checked for
            ' dates.
            If sprCapitalGain_Sheet1.Cells(i, 0).Text <> "" Then
                Call CapitalGainCalculation(i, 9, False)
            End If
            ' Listed share or unit rows with a blank column 3 get a placeholder code so that
            ' column is never left empty for those types.
            If (sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(i, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(i, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(i, 3).Text = "INNOTREQUIRD"
            End If
            ' A blank column 13 date adds the 1-based row number to a second message list.
            If sprCapitalGain_Sheet1.Cells(i, 13).Text = "" Then
                showmsg = showmsg & "," & (i + 1).ToString
            End If
            Application.DoEvents()
            Me.Label1.Text = "Capital Gains Calulating....." & i.ToString
        Next
        blnImportExcel = False
        CalculateCapitalGainBreakUp()
        Call CalculateTotal()
        Call CGInterHeadSetoff()
        If strMsgAddress <> "" Then
            strMsgAddress = " Check wrong sale/ purchase date in Row No. " + strMsgAddress
            ShowMessage(strMsgAddress)
        End If
        If Trim(showmsg) <> "" Then
            ShowMessage("Please Check wrong sale/ purchase date in Row No. " & showmsg)
        End If
        ' The status label finishes with the count of filled rows after the totals and set-off are
        ' recomputed.
        Me.Label1.Text = "CG Total Entries:  " + sprCapitalGain_Sheet1.NonEmptyRowCount.ToString
        lblTotalmsg.Visible = False
    End Sub
End Class
