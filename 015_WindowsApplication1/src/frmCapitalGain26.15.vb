' Fills and maintains the capital gain grid of a partial form from three sources: rows of an
' imported statement already loaded into sprExcel, the DTAA panel and the non-resident
' exchange-rate panel. The import copies each statement row into the next free grid row and then
' runs CapitalGainCalculation on every non-empty row. The DTAA and exchange-rate OK buttons
' replace the saved database rows for the current asset, then write results back into that asset's
' grid row. All three paths end with the same three calls: CalculateCapitalGainBreakUp,
' CalculateTotal, then CGInterHeadSetoff. The current asset row (intAssetNo) and the
' blnImportExcel and blnLongTerm flags are form fields shared between handlers.
Imports FarPoint.Win.Spread
Imports System
Imports System.IO
Imports System.Web.Mail
Imports System.Data.DataTable
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine

Partial Public Class frmCapitalGain26
    Inherits System.Windows.Forms.Form

#Region "Import Excel"
    ''' <summary>
    ''' Appends rather than replaces: existing grid rows are kept and new rows are added after them.
    ''' blnImportExcel stays True from the first imported row until the final recalculation and
    ''' set-off have finished.
    ''' </summary>
    Private Sub ImportAIScsvFile()
        Dim intRow As Int16
        Dim i As Integer
        Dim intNatureNo, intAMCNameCode, intISIN, intTransactionMode, intInstrumentType, intTotalNumberofUnitsTraded, intTransactionDate As Int16
        Dim intCapitalGainType, intHoldingPeriod, intMode, intTotalSaleValue, intBuyPrice, intPurchaseValue As Int16

        Dim str As String

        ' The header text in row 1, column 7 decides which of two column layouts the sheet uses.
        ' Each int* variable holds a source column index, so a new layout needs only a new index
        ' set here. Index fields the chosen layout does not assign stay at zero.
        str = Trim(sprExcel_Sheet1.Cells(1, 7).Text)
        If str <> "AMC Name (Code)" Then
            intNatureNo = 2
            intTotalNumberofUnitsTraded = 8
            intAMCNameCode = 8
            intInstrumentType = 9
            intBuyPrice = 13
            intISIN = 14
            intTransactionMode = 15
            intTransactionDate = 7
            intPurchaseValue = 17
            intTotalSaleValue = 18
            intHoldingPeriod = 16
            intMode = 12
        Else
            intNatureNo = 2
            intTotalNumberofUnitsTraded = 10
            intAMCNameCode = 10
            intBuyPrice = 14
            intISIN = 15
            intPurchaseValue = 20
            intTransactionMode = 16
            intTransactionDate = 8
            intInstrumentType = 9
            intTotalSaleValue = 20
            intHoldingPeriod = 18
            intMode = 13
            intCapitalGainType = 17
        End If

        ' Writing starts at the first empty grid row. The guard keeps the start index at zero if
        ' the count comes back negative.
        intRow = sprCapitalGain_Sheet1.NonEmptyRowCount
        If intRow < 0 Then
            intRow = 0
        End If
        ' Data starts at sheet row 2, below the two header rows. The loop stops at the first row
        ' whose column 0 is blank, even if filled rows follow.
        For i = 2 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(i, 0).Text = "" Then Exit For
            blnImportExcel = True
            ' Grows the grid one row at a time so there is always a spare row below the one being
            ' written.
            If intRow >= (sprCapitalGain_Sheet1.RowCount - 1) Then
                sprCapitalGain_Sheet1.RowCount = sprCapitalGain_Sheet1.RowCount + 1
            End If
            ' Lets the form repaint so the progress label stays current during long imports.
            Application.DoEvents()
            Dim strNature As String
            strNature = Trim(UCase((sprExcel_Sheet1.Cells(i, intInstrumentType).Text)))
            ' Any instrument type other than the equity-oriented fund text is treated as listed
            ' shares, not only the explicit listed-equity case.
            Select Case strNature

                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Units of UTI or Equity Oriented Mutual Fund"
                Case "LISTED EQUITY SHARE"
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Listed Shares and Securities"
                Case Else
                    sprCapitalGain_Sheet1.Cells(intRow, 0).Text = "Listed Shares and Securities"
            End Select

            ' Thousands separators are stripped so the unit count can be parsed as a number later.
            sprCapitalGain_Sheet1.Cells(intRow, 1).Text = Replace((sprExcel_Sheet1.Cells(i, intTotalNumberofUnitsTraded).Text), ",", "")
            ' Copies the 12 characters that come just before the last character, and only when the
            ' text is longer than 15 characters. For a 20-character value this is Substring(7,
            ' 12), which covers positions 7 to 18 and drops position 19.
            If sprExcel_Sheet1.Cells(i, intAMCNameCode).Text.Length > 15 Then sprCapitalGain_Sheet1.Cells(intRow, 3).Text = sprExcel_Sheet1.Cells(i, intAMCNameCode).Text.Substring(Len(sprExcel_Sheet1.Cells(i, intAMCNameCode).Text) - 13, 12)
            sprCapitalGain_Sheet1.Cells(intRow, 4).Text = sprExcel_Sheet1.Cells(i, intBuyPrice).Text
            sprCapitalGain_Sheet1.Cells(intRow, 5).Text = sprExcel_Sheet1.Cells(i, intISIN).Text
            ' Column 6 is sale value divided by buy price, rounded to 4 places. For example, 1500
            ' / 12 gives 125. If either value is zero or not numeric, the purchase-value column is
            ' copied instead, which also avoids dividing by zero.
            If Val(sprExcel_Sheet1.Cells(i, intTotalSaleValue).Value) > 0 And Val(sprExcel_Sheet1.Cells(i, intBuyPrice).Value) > 0 Then
                sprCapitalGain_Sheet1.Cells(intRow, 6).Text = Math.Round(Val(sprExcel_Sheet1.Cells(i, intTotalSaleValue).Value) / Val(sprExcel_Sheet1.Cells(i, intBuyPrice).Value), 4)
            Else
                sprCapitalGain_Sheet1.Cells(intRow, 6).Text = Val(sprExcel_Sheet1.Cells(i, intPurchaseValue).Text)
            End If

            sprCapitalGain_Sheet1.Cells(intRow, 10).Text = Val(sprExcel_Sheet1.Cells(i, intTotalSaleValue).Text)

            sprCapitalGain_Sheet1.Cells(intRow, 7).Text = sprExcel_Sheet1.Cells(i, intTransactionMode).Text
            ' Sets up the row's check box and button cells before they are given values. Column 2
            ' ends up checked.
            ShowChkAndBtn(intRow, 0)
            sprCapitalGain_Sheet1.Cells(intRow, 2).Value = -1
            sprCapitalGain_Sheet1.Cells(intRow, 2).Value = True
            ' The date is rewritten as dd/MM/yyyy only when it parses. Otherwise column 9 is left
            ' untouched.
            If IsDate(sprExcel_Sheet1.Cells(i, intTransactionDate).Text) Then
                sprCapitalGain_Sheet1.Cells(intRow, 9).Text = Format(CDate(sprExcel_Sheet1.Cells(i, intTransactionDate).Text), "dd/MM/yyyy")
            End If
            sprCapitalGain_Sheet1.Cells(intRow, 12).Text = sprExcel_Sheet1.Cells(i, intHoldingPeriod).Text
            ' Column 13 depends on the mode text. Any value containing SHORT gets the first of
            ' April of the year taken from the first four characters of the financial-year string.
            ' Other rows get one of two fixed dates, chosen by whether the purchase value is
            ' positive.
            If UCase(sprExcel_Sheet1.Cells(i, intMode).Text).Contains("SHORT") Then
                sprCapitalGain_Sheet1.Cells(intRow, 13).Text = "01/04/" & Strings.Left(BriteRexMain.strFinancialYear, 4)
            Else
                If Val(sprExcel_Sheet1.Cells(i, intPurchaseValue).Value) > 0 Then
                    sprCapitalGain_Sheet1.Cells(intRow, 13).Text = "01/01/2018"
                Else
                    sprCapitalGain_Sheet1.Cells(intRow, 13).Text = "30/03/2018"
                End If
            End If

            intRow = intRow + 1
            Label1.Text = "Data Importing....." + i.ToString
        Next
        ' Recalculates every non-empty row, including rows that existed before this import, and
        ' counts from grid row 0.
        For intCalcRow As Int16 = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." + intCalcRow.ToString
            CapitalGainCalculation(intCalcRow, 12, False)
        Next

        ' Break-up, totals and set-off run in this order. Each step works from figures written by
        ' the step before it.
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        blnImportExcel = False
        BriteRexMain.ShowMessage("File Imported Successful..")
        Cursor = Cursors.Default

    End Sub
#End Region
    ''' <summary>
    ''' Opens the previous-year data form and brings it to the front if it is already open.
    ''' </summary>
    Private Sub picPreviousData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()

    End Sub

    ''' <summary>
    ''' Marks this grid as the active spread that shared print and edit routines in the main module
    ''' act on.
    ''' </summary>
    Private Sub sprInvestment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestment.MouseDown
        BriteRexMain.activeSpread = sprInvestment
    End Sub

    ''' <summary>
    ''' Hides working columns only for the print call and then shows them again. The two column
    ''' lists must be kept identical, or a column stays hidden after printing.
    ''' </summary>
    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        BriteRexMain.activeSpread = sprCapitalGain
        sprCapitalGain_Sheet1.Columns(2).Visible = False
        sprCapitalGain_Sheet1.Columns(3).Visible = False
        sprCapitalGain_Sheet1.Columns(4).Visible = False
        sprCapitalGain_Sheet1.Columns(6).Visible = False
        sprCapitalGain_Sheet1.Columns(18).Visible = False
        sprCapitalGain_Sheet1.Columns(15).Visible = False
        sprCapitalGain_Sheet1.Columns(16).Visible = False
        sprCapitalGain_Sheet1.Columns(17).Visible = False
        sprCapitalGain_Sheet1.Columns(20).Visible = False
        sprCapitalGain_Sheet1.Columns(23).Visible = False
        sprCapitalGain_Sheet1.Columns(22).Visible = False
        sprCapitalGain_Sheet1.Columns(24).Visible = False
        sprCapitalGain_Sheet1.Columns(25).Visible = False
        sprCapitalGain_Sheet1.Columns(28).Visible = False
        sprCapitalGain_Sheet1.Columns(29).Visible = False
        BriteRexMain.PrintSpr(BriteRexMain.activeSpread, "", "TaxPro IT")
        sprCapitalGain_Sheet1.Columns(2).Visible = True
        sprCapitalGain_Sheet1.Columns(3).Visible = True
        sprCapitalGain_Sheet1.Columns(4).Visible = True
        sprCapitalGain_Sheet1.Columns(6).Visible = True
        sprCapitalGain_Sheet1.Columns(18).Visible = True
        sprCapitalGain_Sheet1.Columns(15).Visible = True
        sprCapitalGain_Sheet1.Columns(16).Visible = True
        sprCapitalGain_Sheet1.Columns(17).Visible = True
        sprCapitalGain_Sheet1.Columns(20).Visible = True
        sprCapitalGain_Sheet1.Columns(23).Visible = True
        sprCapitalGain_Sheet1.Columns(22).Visible = True
        sprCapitalGain_Sheet1.Columns(24).Visible = True
        sprCapitalGain_Sheet1.Columns(25).Visible = True
        sprCapitalGain_Sheet1.Columns(28).Visible = True
        sprCapitalGain_Sheet1.Columns(29).Visible = True

    End Sub

    Private Sub lnkExcel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        System.Diagnostics.Process.Start("https://downloads.example/temp/CapitalGain.rar")
    End Sub

    ''' <summary>
    ''' Opens the AIS report quick link. It passes the first assessee row's PAN and stored e-filing
    ''' password, plus the browser named by the DefaultWebBrowser setting. If no setting row exists,
    ''' it passes Chrome.
    ''' </summary>
    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        Dim ql As New QuickLinkUtility
        If BriteRexMain.dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            ql.Quicklinks("AIS_REPORT", BriteRexMain.dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString, BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString, BriteRexMain.dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Else
            ql.Quicklinks("AIS_REPORT", "Chrome", BriteRexMain.dtAssessee.Rows(0).Item("PAN").ToString, BriteRexMain.dtAssessee.Rows(0).Item("eFilePwd").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Sends Tab after a combo choice so focus moves on to the next cell without another keypress.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImprovement_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImprovement.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprInvestmentDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestmentDetails.MouseDown
        BriteRexMain.activeSpread = sprInvestmentDetails
    End Sub

    ''' <summary>
    ''' Replaces all saved DTAA rows for this assessee, assessment year and asset. The old rows are
    ''' deleted, and the Select then only supplies an empty table with the right schema. AssetNo is
    ''' stored one-based (intAssetNo + 1), while intAssetNo itself indexes the zero-based grid row.
    ''' </summary>
    Private Sub btnDTAAOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTAAOk.Click
        Dim i As Integer, dtr As DataRow
        Dim celltype As New FarPoint.Win.Spread.CellType.ButtonCellType
        Dim blnMissing As Boolean
        blnMissing = False
        BriteRexMain.StrSql = "Delete from CGDTAA where AssesseeNo=" + BriteRexMain.intAssesseeNo.ToString + " and AssetNo=" + (intAssetNo + 1).ToString + " and AY='" + BriteRexMain.strAY + "'"
        Connect.RunSql(BriteRexMain.StrSql)
        BriteRexMain.StrSql = "Select * from CGDTAA where AssesseeNo=" + BriteRexMain.intAssesseeNo.ToString + " and AssetNo=" + (intAssetNo + 1).ToString + " and AY='" + BriteRexMain.strAY + "'"
        Dim dt As DataTable
        dt = Connect.GetTable(BriteRexMain.StrSql)
        ' Every non-empty grid row is saved, including rows with a blank type or adjustment
        ' choice. Such rows only set blnMissing.
        For i = 0 To sprDTAA_Sheet1.NonEmptyRowCount - 1
            dtr = dt.NewRow
            dtr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
            dtr("AY") = BriteRexMain.strAY
            dtr("AssetNo") = (intAssetNo + 1).ToString
            dtr("CountryName") = sprDTAA_Sheet1.Cells(i, 0).Text
            dtr("CountryCode") = sprDTAA_Sheet1.Cells(i, 1).Text
            dtr("DTAAArticle") = sprDTAA_Sheet1.Cells(i, 2).Text
            dtr("TRCObtained") = sprDTAA_Sheet1.Cells(i, 3).Text
            dtr("DTAAAmount") = Val(sprDTAA_Sheet1.Cells(i, 4).Value)
            dtr("RateAsPerTreaty") = Val(sprDTAA_Sheet1.Cells(i, 5).Value)
            dtr("SecITAct") = sprDTAA_Sheet1.Cells(i, 6).Text
            dtr("RateAsPerITAct") = Val(sprDTAA_Sheet1.Cells(i, 7).Value)
            dtr("ApplicableRate") = Val(sprDTAA_Sheet1.Cells(i, 8).Value)
            dtr("CGTYPE") = sprDTAA_Sheet1.Cells(i, 9).Text
            dtr("DTAAAdjusted") = sprDTAA_Sheet1.Cells(i, 10).Text
            If sprDTAA_Sheet1.Cells(i, 9).Text = "" Or sprDTAA_Sheet1.Cells(i, 10).Text = "" Then
                blnMissing = True
            End If
            dt.Rows.Add(dtr)
        Next
        ' Saves before the completeness check, so the rows are stored even when the panel stays
        ' open with an error.
        Connect.UpdateDataSet(BriteRexMain.StrSql, dt)

        If blnMissing Then
            BriteRexMain.ShowErrorMessage("Please select Capital Gain Type / DTAA Income related to option from list.")
        Else
            grbDTAA.Visible = False
            ' Only the DTAA amount from the first panel row is copied into column 28 of the
            ' asset's row.
            sprCapitalGain_Sheet1.Cells(intAssetNo, 28).Value = Val(sprDTAA_Sheet1.Cells(0, 4).Value)

            CalculateCapitalGainBreakUp()
            CalculateTotal()
            CGInterHeadSetoff()
        End If
    End Sub

    ''' <summary>
    ''' On the country column, a value such as Name-XX is split at the hyphen: Name stays in column
    ''' 0 and XX goes to column 1. Any text after a second hyphen is dropped. Two Tabs then skip the
    ''' filled code column.
    ''' </summary>
    Private Sub sprDTAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDTAA.ComboCloseUp
        If e.Column = 0 Then
            Dim strCountryName As String
            strCountryName = sprDTAA_Sheet1.Cells(e.Row, 0).Text
            If strCountryName <> "" Then
                If strCountryName.Contains("-") Then
                    sprDTAA_Sheet1.Cells(e.Row, 0).Text = strCountryName.Split("-")(0)
                    sprDTAA_Sheet1.Cells(e.Row, 1).Text = strCountryName.Split("-")(1)
                End If
            End If
            SendKeys.Send("{TAB}")
            SendKeys.Send("{TAB}")
        ElseIf e.Column = 3 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Column 8 is kept at the lower of the treaty rate (column 5) and the Income-tax Act rate
    ''' (column 7). For example, 10 and 20 give 10. Non-numeric cells count as 0 through Val. This
    ''' recomputes on every edit change in any column of the row.
    ''' </summary>
    Private Sub sprDTAA_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDTAA.EditChange
        sprDTAA_Sheet1.Cells(e.Row, 8).Value = IIf(Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value) < Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value))
    End Sub

    Private Sub sprDTAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDTAA.MouseDown
        BriteRexMain.activeSpread = sprDTAA
    End Sub

    Private Sub btnDTAAOk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDTAAOk.MouseHover
        BriteRexMain.MouseHoverEvent(sender)
    End Sub

    Private Sub btnDTAAOk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDTAAOk.MouseLeave
        BriteRexMain.MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Double-clicking column 25 reveals columns 11, 26 and 27. Nothing in these handlers hides
    ''' them again.
    ''' </summary>
    Private Sub sprCapitalGain_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCapitalGain.CellDoubleClick
        If e.Column = 25 Then
            sprCapitalGain_Sheet1.SetColumnVisible(11, True)
            sprCapitalGain_Sheet1.SetColumnVisible(26, True)
            sprCapitalGain_Sheet1.SetColumnVisible(27, True)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the saved exchange-rate rows for the current asset in the same delete-then-reinsert
    ''' way as the DTAA panel. Particulars is read from each row's Tag, not its text.
    ''' </summary>
    Private Sub btnNonResidentOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNonResidentOK.Click
        Dim dt As DataTable, i As Int16, dtr As DataRow
        dt = New DataTable()
        BriteRexMain.StrSql = "Delete from CGExchangeRate where AssesseeNo=" + BriteRexMain.intAssesseeNo.ToString + " and AY='" + BriteRexMain.strAY.ToString + "' and AssetNo=" + (intAssetNo + 1).ToString + " "
        Connect.RunSql(BriteRexMain.StrSql)
        BriteRexMain.StrSql = "Select * from CGExchangeRate where AssesseeNo=" + BriteRexMain.intAssesseeNo.ToString + " and AY='" + BriteRexMain.strAY.ToString + "' and AssetNo=" + (intAssetNo + 1).ToString + " "
        dt = Connect.GetTable(BriteRexMain.StrSql)
        For i = 0 To sprExchangeRate_Sheet1.NonEmptyRowCount - 1
            dtr = dt.NewRow
            dtr("AssesseeNo") = BriteRexMain.intAssesseeNo.ToString
            dtr("AY") = BriteRexMain.strAY.ToString
            dtr("AssetNo") = (intAssetNo + 1).ToString
            dtr("Particulars") = sprExchangeRate_Sheet1.Cells(i, 0).Tag
            dtr("AmountRs") = Val(sprExchangeRate_Sheet1.Cells(i, 1).Value)
            dtr("CGDate") = sprExchangeRate_Sheet1.Cells(i, 2).Text
            dtr("CurrencyRs") = sprExchangeRate_Sheet1.Cells(i, 3).Text
            dtr("BuyingRate") = Val(sprExchangeRate_Sheet1.Cells(i, 4).Value)
            dtr("SellingRate") = Val(sprExchangeRate_Sheet1.Cells(i, 5).Value)
            dtr("AverageExchangeRate") = Val(sprExchangeRate_Sheet1.Cells(i, 6).Value)
            dtr("ForeignAmt") = Val(sprExchangeRate_Sheet1.Cells(i, 7).Value)
            dt.Rows.Add(dtr)
        Next
        Connect.UpdateDataSet(BriteRexMain.StrSql, dt)
        ' Reset on every click so a previous asset's result cannot carry over when either date is
        ' missing or invalid.
        blnLongTerm = False
        ' Long term means the row 0 date falls at least one calendar year after the row 1 date.
        ' Year, month and day are compared in that order, so the same month and day one year later
        ' counts, but one day earlier does not.
        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim d1, d2 As Date
            d1 = CDate(sprExchangeRate_Sheet1.Cells(0, 2).Text)
            d2 = CDate(sprExchangeRate_Sheet1.Cells(1, 2).Text)
            If Year(d1) - Year(d2) > 1 Then
                blnLongTerm = True
            ElseIf Year(d1) - Year(d2) = 1 Then
                If Month(d1) > Month(d2) Then
                    blnLongTerm = True
                ElseIf Month(d1) = Month(d2) Then
                    If d1.Day >= d2.Day Then
                        blnLongTerm = True

                    End If
                End If
            End If
        End If

        Dim cellType As New FarPoint.Win.Spread.CellType.ButtonCellType
        ' The grid row is filled only when the amount in panel row 4, column 7 is non-zero. Panel
        ' rows 0 to 3 map to grid columns 7 and 9, 12 and 13, 15, and 19 and 21.
        If Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) <> 0 Then
            cellType.Text = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType = cellType
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text
            sprCapitalGain_Sheet1.Cells(intAssetNo, 12).Text = Val(sprExchangeRate_Sheet1.Cells(1, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 13).Text = sprExchangeRate_Sheet1.Cells(1, 2).Text
            sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Text = Val(sprExchangeRate_Sheet1.Cells(2, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 19).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value)

            ' Panel row 4, column 1 is compared with the string True. Together with the term, this
            ' gives four cases. Long term: the row 4 amount goes to column 23, unless the row 4
            ' flag is True, in which case column 23 is 0. Short term: column 23 is 0 and the
            ' amount goes to column 24. Column 26 finishes as 0, 10, 15 or blank, in branch order.
            If blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 0
            ElseIf blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 10
            ElseIf blnLongTerm = False And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0
                sprCapitalGain_Sheet1.Cells(intAssetNo, 24).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 15
            ElseIf blnLongTerm = False Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0
                sprCapitalGain_Sheet1.Cells(intAssetNo, 24).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = ""
            End If
        Else
            ' With no amount, the Details button is restored and the date and amount columns are
            ' cleared.
            cellType.Text = "Details"
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType = cellType
            sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text = ""
            sprCapitalGain_Sheet1.Cells(intAssetNo, 12).Text = 0
            sprCapitalGain_Sheet1.Cells(intAssetNo, 13).Text = ""
            sprCapitalGain_Sheet1.Cells(intAssetNo, 14).Text = 0
        End If
        ' Hides the panel and reruns the same break-up, total and set-off sequence used after an
        ' import.
        grbNonResident.Visible = False
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

End Class
