' Event handlers for a form that works out capital gains on two grids. sprExchangeRate is a small
' fixed-layout sheet: it converts amounts at an exchange rate, nets them, and labels the result
' long or short term from two dates. sprCapitalGain holds one row per asset. Its rows come from
' Schedule PTI records, a tab-separated import file or manual entry. PicReferesh_Click is the
' common finishing pass: it recalculates every non-empty row and then runs
' CalculateCapitalGainBreakUp, CalculateTotal and CGInterHeadSetoff in that order, and the import
' routine ends with the same three calls.
Imports System.IO
Imports System.IO.StreamReader
Imports System.Deployment.Application
Imports Microsoft.VisualBasic
Imports FarPoint.Win.Spread


Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell change in the rate sheet. It recomputes the whole summary column and the
    ''' term label, whichever cell was edited.
    ''' </summary>
    Private Sub sprExchangeRate_Change(sender As Object, e As ChangeEventArgs) Handles sprExchangeRate.Change
        ' Column 7 is column 1 divided by column 6, rounded to 2 places, e.g. 1000 / 80 = 12.5.
        ' When column 6 is zero or non-numeric the division is skipped and the old value stays.
        If Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value) <> 0 Then sprExchangeRate_Sheet1.Cells(e.Row, 7).Value = System.Math.Round(Val(sprExchangeRate_Sheet1.Cells(e.Row, 1).Value) / Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value), 2)
        ' Row 3 nets the converted amounts: row 0 minus rows 1 and 2. For example, 5000 - 3000 -
        ' 200 = 1800.
        sprExchangeRate_Sheet1.Cells(3, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(0, 7).Value) - Val(sprExchangeRate_Sheet1.Cells(1, 7).Value) - Val(sprExchangeRate_Sheet1.Cells(2, 7).Value), 2)
        ' Row 4 scales that net by row 4 column 4. EditChange copies that cell from row 0 column
        ' 4.
        sprExchangeRate_Sheet1.Cells(4, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(3, 7).Value) * Val(sprExchangeRate_Sheet1.Cells(4, 4).Value), 2)
        ' Reset before the date test, so missing or invalid dates give the short-term label.
        blnLongTerm = False
        ' Row 0 column 2 is read as the sale date and row 1 column 2 as the purchase date.
        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim dtSale As Date = sprExchangeRate_Sheet1.Cells(0, 2).Text
            Dim dtPur As Date = sprExchangeRate_Sheet1.Cells(1, 2).Text
            ' Long term means the sale falls on or after the same calendar day one year later. For
            ' a purchase on 15 June of year Y, a sale on 15 June of Y+1 passes through the year,
            ' month and day checks. A sale on 14 June of Y+1 fails the day check and stays short
            ' term.
            If DateAndTime.Year(dtSale) - DateAndTime.Year(dtPur) > 1 Then
                blnLongTerm = True
            Else
                If DateAndTime.Year(dtSale) - DateAndTime.Year(dtPur) = 1 Then
                    If DateAndTime.Month(dtSale) > DateAndTime.Month(dtPur) Then
                        blnLongTerm = True
                    Else
                        If DateAndTime.Month(dtSale) = DateAndTime.Month(dtPur) Then
                            If dtSale.Day >= dtPur.Day Then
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
    ''' Fires while a cell is still being edited. It mirrors row 0 values into the other rows so
    ''' those rows share row 0's entries without retyping.
    ''' </summary>
    Private Sub sprExchangeRate_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprExchangeRate.EditChange
        If e.Column = 2 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(2, 2).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text
            sprExchangeRate_Sheet1.Cells(4, 2).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text
        End If
        ' Column 3 is copied to rows 1, 2 and 4, while the other columns skip row 1.
        If e.Column = 3 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(1, 3).Text = sprExchangeRate_Sheet1.Cells(0, 3).Text
            sprExchangeRate_Sheet1.Cells(2, 3).Text = sprExchangeRate_Sheet1.Cells(0, 3).Text
            sprExchangeRate_Sheet1.Cells(4, 3).Text = sprExchangeRate_Sheet1.Cells(0, 3).Text
        End If

        ' Row 4 column 4 is the multiplier used by the Change handler.
        If e.Column = 4 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(2, 4).Text = sprExchangeRate_Sheet1.Cells(0, 4).Text
            sprExchangeRate_Sheet1.Cells(4, 4).Text = sprExchangeRate_Sheet1.Cells(0, 4).Text
        End If

        If e.Column = 5 And e.Row = 0 Then
            sprExchangeRate_Sheet1.Cells(2, 5).Text = sprExchangeRate_Sheet1.Cells(0, 5).Text
        End If
    End Sub

    ''' <summary>
    ''' Appends capital-gain pass-through rows for the current assessee and AY from SchedulePTI,
    ''' then runs the full recalculation.
    ''' </summary>
    Private Sub mnuPTI_Click(sender As Object, e As EventArgs) Handles mnuPTI.Click
        Dim dtCG As DataTable
        If ShowDialogMSG("Do you want to fill details from Schedule PTI?") = DialogResult.Yes Then
            StrSql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and IncomeHead in ('STCG_Sec111A','STCG_Others','LTCG_Others','LTCG_Sec112A')"
            dtCG = GetTable(StrSql)
            For i = 0 To dtCG.Rows.Count - 1
                ' Starts at NonEmptyRowCount, the first row after existing data. A row is added
                ' when that reaches the last row, so a spare empty row remains below the data.
                Dim intRow As Short = sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                intRow = intRow + 1
                If intRow >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1
                ' Each of the four IncomeHead codes maps to a fixed description in column 0. Any
                ' other value would leave column 0 empty, but the query only returns these four.
                Select Case dtCG.Rows(i)("IncomeHead").ToString
                    Case "STCG_Sec111A"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of STCG @ 15%"
                    Case "STCG_Others"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of STCG @ applicable rates"
                    Case "LTCG_Others"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of LTCG @ 10%"
                    Case "LTCG_Sec112A"
                        sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Pass Through Income in the nature of LTCG 112A"
                End Select
                ' A loss is stored as a positive number in column 12 and a gain goes into column
                ' 7. For example, -500 writes 500 to column 12, and 800 writes 800 to column 7.
                If Val(dtCG.Rows(i)("NetIncomeLoss").ToString) < 0 Then sprCapitalGain_Sheet1.Cells(intRow, 12).Text = -Val(dtCG.Rows(i)("NetIncomeLoss").ToString) Else sprCapitalGain_Sheet1.Cells(intRow, 7).Text = dtCG.Rows(i)("NetIncomeLoss").ToString
                ' Columns 9 and 13 get the same date string, built from the first four characters
                ' of strAY.
                sprCapitalGain_Sheet1.Cells(intRow, 9).Text = "30/03/" & Strings.Left(strAY, 4)
                sprCapitalGain_Sheet1.Cells(intRow, 13).Text = "30/03/" & Strings.Left(strAY, 4)
            Next
            PicReferesh_Click(Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Both buttons share this handler. strDed is set before Show so the deduction form sees "CG"
    ''' when it opens.
    ''' </summary>
    Private Sub btn111Aapp_Click(sender As Object, e As EventArgs) Handles btn111ANotapp.Click, btn111Aapp.Click
        frmDeductionOth.strDed = "CG"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    Private Sub mnuOpenPTI_Click(sender As Object, e As EventArgs) Handles mnuOpenPTI.Click
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()
    End Sub

    ''' <summary>
    ''' Hides whichever column is active. mnuShowHiddenColumn only brings back columns 26, 27 and
    ''' 35.
    ''' </summary>
    Private Sub HideColumnsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HideColumnsToolStripMenuItem.Click
        sprCapitalGain_Sheet1.Columns(sprCapitalGain_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub mnuShowHiddenColumn_Click(sender As Object, e As EventArgs) Handles mnuShowHiddenColumn.Click
        sprCapitalGain_Sheet1.Columns(26).Visible = True
        sprCapitalGain_Sheet1.Columns(27).Visible = True
        sprCapitalGain_Sheet1.Columns(35).Visible = True
    End Sub

    ''' <summary>
    ''' Rounds column 12 of every non-empty row to a whole number. Math.Round rounds halves to even,
    ''' so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Private Sub mnuRoundOffAcquisitionCost_Click(sender As Object, e As EventArgs) Handles mnuRoundOffAcquisitionCost.Click
        Dim intRate As Short
        For intRate = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            sprCapitalGain_Sheet1.Cells(intRate, 12).Value = System.Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRate, 12).Value))
        Next
    End Sub
    ''' <summary>
    ''' Column 26 selects the treatment. For STCG rows, columns 4 to 6 are zeroed and column 7 is
    ''' rounded. For LTCG rows only column 7 is rounded, and any other value leaves the row
    ''' unchanged.
    ''' </summary>
    Private Sub mnuRoundOffSTCG_Click(sender As Object, e As EventArgs) Handles mnuRoundOffSTCG.Click
        Dim intRate As Short
        For intRate = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If sprCapitalGain_Sheet1.Cells(intRate, 26).Text = "STCG" Then
                sprCapitalGain_Sheet1.Cells(intRate, 4).Value = 0
                sprCapitalGain_Sheet1.Cells(intRate, 5).Value = 0
                sprCapitalGain_Sheet1.Cells(intRate, 6).Value = 0
                sprCapitalGain_Sheet1.Cells(intRate, 7).Value = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRate, 7).Value))
            ElseIf sprCapitalGain_Sheet1.Cells(intRate, 26).Text = "LTCG" Then
                sprCapitalGain_Sheet1.Cells(intRate, 7).Value = System.Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRate, 7).Value))
            End If
        Next

    End Sub
    ''' <summary>
    ''' Collects the 1-based row numbers whose column 22 is zero, e.g. "2,5". It then deletes
    ''' CGInvestment records whose AssetNo is in that list, treating AssetNo as the row's position.
    ''' </summary>
    Private Sub DeleToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim strDelRow As String = ""
        Dim intRow As Short
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            If Val(sprCapitalGain_Sheet1.Cells(intRow, 22).Value) = 0 Then
                If strDelRow = "" Then
                    strDelRow = (intRow + 1).ToString
                Else
                    strDelRow = strDelRow & "," & (intRow + 1).ToString
                End If

            End If
        Next
        ' With no matching rows the list is empty and no SQL is run.
        If strDelRow <> "" Then
            StrSql = "Delete from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo in (" & strDelRow.ToString & ")"
            RunSql(StrSql)
        End If
    End Sub

    Private Sub ImportAIScsvFileText(ByVal strTextFileName As String)

        Dim intBlankLine As Short = 0
        Dim arrFund(25) As String
        Dim Sr As StreamReader = File.OpenText(strTextFileName)
        Dim lngNoOfProperty As Long
        Dim lngFieldCount As Long
        Dim strScheduleFA As String
        ' Yes clears the grid to two empty rows and writes from row 0. No appends after the
        ' existing non-empty rows.
        If ShowDialogMSG("Do you want to delete existing Data and add new Data") = DialogResult.Yes Then
            Me.sprCapitalGain_Sheet1.RowCount = 0
            Me.sprCapitalGain_Sheet1.RowCount = 2
        Else
            intBlankLine = sprCapitalGain_Sheet1.NonEmptyRowCount
        End If
        ' The flag stays True until the rows are written and recalculated. PicReferesh_Click sets
        ' it in the same way.
        blnImportExcel = True
        Dim colSTT, colAmcName, colUnits, colAcqPrice, colTotalCost, colSaleConsideration As Short
        Dim colSaleExpenses, colSaleValue, colSaleType, colPurDate, colSaleDate, colODValue As Short
        Dim colInvestType As Short
        While Not Sr.EndOfStream
            strScheduleFA = Sr.ReadLine()
            If strScheduleFA <> "" And lngNoOfProperty > 0 Then

                arrFund = Split(strScheduleFA, vbTab)
                If lngNoOfProperty = 1 Then

                    Dim strTest As String = Trim(arrFund(7))
                    If strTest = "AMC Name (Code)" Then
                        colODValue = 2
                        colPurDate = 8
                        colInvestType = 9
                        colSaleExpenses = 10
                        colAmcName = 10
                        colUnits = 14
                        colAcqPrice = 15
                        colTotalCost = 16
                        colSaleValue = 19
                        colSTT = 20
                        colSaleConsideration = 21
                        colSaleType = 13
                        colSaleDate = 17
                    Else
                        colODValue = 2
                        colSaleExpenses = 8
                        colAmcName = 8
                        colInvestType = 9
                        colUnits = 13
                        colAcqPrice = 14
                        colTotalCost = 15
                        colPurDate = 7
                        colSTT = 18
                        colSaleConsideration = 19
                        colSaleValue = 17
                        colSaleType = 12
                    End If
                End If
                If lngNoOfProperty > 1 Then
                    lngFieldCount = arrFund.Length
                    ' An empty second field ends the import, so any lines after it are never read.
                    If arrFund(1).Trim() = "" Then Exit While
                    If lngFieldCount > 0 Then
                        ' Rows marked "Inactive" in field 14 are skipped and do not use up a grid
                        ' row.
                        If arrFund(14) <> "Inactive" Then
                            If (intBlankLine >= sprCapitalGain_Sheet1.RowCount - 1) Then
                                sprCapitalGain_Sheet1.RowCount += 1
                            End If
                            System.Windows.Forms.Application.DoEvents()
                            Dim strType As String = UCase(Trim(arrFund(colInvestType)))
                            Select Case strType
                                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                                    sprCapitalGain_Sheet1.Cells(intBlankLine, 0).Text = "Units of UTI or Equity Oriented Mutual Fund"
                                Case "LISTED EQUITY SHARE"
                                    sprCapitalGain_Sheet1.Cells(intBlankLine, 0).Text = "Listed Shares and Securities"
                                Case Else
                                    sprCapitalGain_Sheet1.Cells(intBlankLine, 0).Text = "Listed Shares and Securities"
                            End Select
                            sprCapitalGain_Sheet1.Cells(intBlankLine, 1).Text = Replace(arrFund(colSaleExpenses), ",", "")
                            ' Only names longer than 15 characters are cut. The code takes 12
                            ' characters starting 13 from the end, so the last character is
                            ' dropped; a 20-character name gives characters 7 to 18.
                            If arrFund(colAmcName).Length > 15 Then
                                sprCapitalGain_Sheet1.Cells(intBlankLine, 3).Text = arrFund(colAmcName).Substring(Len(arrFund(colAmcName)) - 13, 12)
                            End If
                            ' Numeric fields have quotes and thousands separators removed before
                            ' Val. For example, "1,250.50" in quotes becomes 1250.5.
                            sprCapitalGain_Sheet1.Cells(intBlankLine, 4).Text = (Val(Trim(arrFund(colUnits).Replace(Chr(34), "")).Replace(",", "")))
                            sprCapitalGain_Sheet1.Cells(intBlankLine, 5).Text = (Val(Trim(arrFund(colAcqPrice).Replace(Chr(34), "")).Replace(",", "")))
                            ' Both parts of the And are always evaluated, but the division itself
                            ' is guarded. Consideration 10000 over 3 units gives 3333.3333. When
                            ' either value is zero, the STT field goes into column 6 instead.
                            If Val(Trim(arrFund(colSaleConsideration).Replace(Chr(34), "")).Replace(",", "")) > 0 And Val(Trim(arrFund(colUnits).Replace(Chr(34), "")).Replace(",", "")) > 0 Then
                                sprCapitalGain_Sheet1.Cells(intBlankLine, 6).Text = System.Math.Round(Val(Trim(arrFund(colSaleConsideration).Replace(Chr(34), "")).Replace(",", "")) / (Val(Trim(arrFund(colUnits).Replace(Chr(34), "")).Replace(",", ""))), 4)
                            Else
                                sprCapitalGain_Sheet1.Cells(intBlankLine, 6).Text = Val(Trim(arrFund(colSTT).Replace(Chr(34), "")).Replace(",", ""))
                            End If


                            sprCapitalGain_Sheet1.Cells(intBlankLine, 10).Text = (Val(Trim(arrFund(colSaleConsideration).Replace(Chr(34), "")).Replace(",", "")))

                            sprCapitalGain_Sheet1.Cells(intBlankLine, 7).Text = (Val(Trim(arrFund(colTotalCost).Replace(Chr(34), "")).Replace(",", "")))
                            If Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 7).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 4).Value) > 0 And Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 5).Value) > 0 Then

                                ' When total cost is below units times price, the rounded
                                ' shortfall goes to column 15. For example, 10 units at 101.5 is
                                ' 1015, so a total cost of 1000 puts 15 in column 15.
                                If Val(Trim(arrFund(colTotalCost).Replace(Chr(34), "")).Replace(",", "")) < Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 5).Value) Then
                                    sprCapitalGain_Sheet1.Cells(intBlankLine, 15).Text = System.Math.Round(Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 4).Value) * Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 5).Value)) - Val(sprCapitalGain_Sheet1.Cells(intBlankLine, 7).Value)
                                End If
                            End If
                            ShowChkAndBtn(intBlankLine, 0)
                            sprCapitalGain_Sheet1.Cells(intBlankLine, 2).Value = -1
                            sprCapitalGain_Sheet1.Cells(intBlankLine, 2).Value = True
                            ' The purchase date is reformatted to dd/MM/yyyy only if it parses.
                            ' Otherwise column 9 is left as it was.
                            If IsDate(arrFund(colPurDate)) Then
                                sprCapitalGain_Sheet1.Cells(intBlankLine, 9).Text = Format(CDate(arrFund(colPurDate)), "dd/MM/yyyy")
                            End If

                            sprCapitalGain_Sheet1.Cells(intBlankLine, 12).Text = (Val(Trim(arrFund(colSaleValue).Replace(Chr(34), "")).Replace(",", "")))

                            ' A sale type containing "SHORT" gets a date built from the first four
                            ' characters of strFinancialYear. Any other type gets one of two fixed
                            ' dates, chosen by whether the STT field is above zero.
                            If UCase(arrFund(colSaleType)).Contains("SHORT") Then
                                sprCapitalGain_Sheet1.Cells(intBlankLine, 13).Text = "01/04/" & Strings.Left(strFinancialYear, 4)
                            Else
                                If Val(arrFund(colSTT)) > 0 Then
                                    sprCapitalGain_Sheet1.Cells(intBlankLine, 13).Text = "01/01/2018"
                                Else
                                    sprCapitalGain_Sheet1.Cells(intBlankLine, 13).Text = "30/03/2018"
                                End If
                            End If
                            intBlankLine = intBlankLine + 1
                            Label1.Text = "Data Importing....." & lngNoOfProperty.ToString
                        End If
                    End If
                End If
            End If
            lngNoOfProperty = lngNoOfProperty + 1
        End While
        ' Once the reader is closed, every non-empty row is recalculated with argument 12 before
        ' the totals are rebuilt.
        Sr.Close()
        For lngNoOfProperty = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            System.Windows.Forms.Application.DoEvents()
            Label1.Text = "Data Importing....." & lngNoOfProperty.ToString
            CapitalGainCalculation(lngNoOfProperty, 12)
        Next
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        blnImportExcel = False
        ShowMessage("File Imported Successful..")
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub mnuAddRows_Click(sender As Object, e As EventArgs) Handles mnuAddRows.Click
        Dim intNoOfRow As Short
        ' Val turns a cancelled or non-numeric entry into 0, so nothing is added.
        intNoOfRow = Val(InputBox("Enter number of Rows", "Capital Gains Sheet.", 1))
        If intNoOfRow > 0 Then
            sprCapitalGain_Sheet1.RowCount += intNoOfRow
        End If
    End Sub

    ''' <summary>
    ''' Re-creates the row controls and ticks column 2 wherever it is a checkbox. It recalculates
    ''' each row with argument 12, then runs the full refresh, which recalculates again with
    ''' argument 9.
    ''' </summary>
    Private Sub mnuRefreshSTT_Click(sender As Object, e As EventArgs) Handles mnuRefreshSTT.Click
        Dim intRow As Short
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            ShowChkAndBtn(intRow, 0)
            If TypeOf sprCapitalGain.ActiveSheet.Cells(intRow, 2).CellType Is CellType.CheckBoxCellType Then
                sprCapitalGain_Sheet1.Cells(intRow, 2).Value = True
            End If
            CapitalGainCalculation(intRow, 12)
            System.Windows.Forms.Application.DoEvents()
            Label1.Text = "Data Loading....." & intRow.ToString
        Next
        PicReferesh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Full recalculation: it checks and recalculates each non-empty row, then rebuilds the
    ''' break-up, totals and set-off, and finally reports rows with date problems.
    ''' </summary>
    Private Sub PicReferesh_Click(sender As Object, e As EventArgs) Handles PicReferesh.Click
        Dim strNotApp As String
        Dim strDatWrong As String = ""
        blnImportExcel = True
        lblTotalmsg.Visible = True
        System.Windows.Forms.Application.DoEvents()
        Label1.Text = "Capital Gains Calulating....."
        Dim intRow As Short
        For intRow = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            ' strAY is compared as a string, which orders these fixed-width year labels by
            ' starting year. When auto sale price is ticked, column 5 becomes column 7 divided by
            ' column 4, rounded to 4 places; 1000 / 8 gives 125.
            If strAY >= "2020-21" And chkAutoSalePrice.Checked = True Then
                If Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value) > 0 Then
                    sprCapitalGain_Sheet1.Cells(intRow, 5).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(intRow, 7).Value) / Val(sprCapitalGain_Sheet1.Cells(intRow, 4).Value), 4)
                End If
            End If
            ' Row numbers are 1-based and each one is appended with a leading comma, so the list
            ' reads like ",3,7".
            If ChkSale_PurchaseDate(intRow, 9) = True Then
                strDatWrong = strDatWrong & "," & (intRow + 1).ToString
            End If
            ' Rows with no description in column 0 are not recalculated, but they are still
            ' checked for dates.
            If sprCapitalGain_Sheet1.Cells(intRow, 0).Text <> "" Then
                CapitalGainCalculation(intRow, 9)
            End If
            ' The three listed-security categories get this fixed text in column 3 when it is
            ' empty.
            If (sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(intRow, 3).Text = "" Then
                sprCapitalGain_Sheet1.Cells(intRow, 3).Text = "INNOTREQUIRD"
            End If
            If sprCapitalGain_Sheet1.Cells(intRow, 13).Text = "" Then
                strNotApp = strNotApp & "," & (intRow + 1).ToString
            End If
            System.Windows.Forms.Application.DoEvents()
            Label1.Text = "Data Loading....." & intRow.ToString
        Next
        ' The flag is cleared before the totals run, unlike the import routine, which clears it
        ' after them.
        blnImportExcel = False
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        If strDatWrong <> "" Then
            strDatWrong = " Check wrong sale/ purchase date in Row No. " & strDatWrong
            ShowMessage(strDatWrong)
        End If

        ' Rows with an empty column 13 are reported in a second message, separate from the
        ' date-check list.
        If Trim(strNotApp) <> "" Then
            ShowMessage("Please Check wrong sale/ purchase date in Row No. " & strNotApp)
        End If
        Label1.Text = "CG Total Entries:  " & sprCapitalGain_Sheet1.NonEmptyRowCount.ToString
        lblTotalmsg.Visible = False
    End Sub
End Class
