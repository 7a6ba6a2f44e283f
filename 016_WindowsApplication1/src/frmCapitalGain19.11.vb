' Handles the capital-gain entry form's foreign-exchange, buyer, refresh and export actions,
' feeding everything into the asset grid sprCapitalGain, where each asset occupies one column
' numbered by intAssetNo. The exchange-rate grid converts rupee amounts to foreign amounts as
' cells change, and its OK button saves those rows and copies the results into the asset's column.
' The buyer panel writes its rows into CGBuyer through SQL Server or MySQL depending on
' blnIsMySql. After grid values change, the handlers call CalculateCapitalGainBreakUp,
' CalculateTotal and CGInterHeadSetoff in that order so totals and set-offs match the updated
' cells.
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain19
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the exchange-rate grid for the current assessee, year and asset, then copies its
    ''' results into this asset's column of the capital-gain grid, hides the panel and recalculates.
    ''' </summary>
    Private Sub btnNonResidentOK_Click(sender As Object, e As EventArgs) Handles btnNonResidentOK.Click
        Dim foreigndt As New DataTable

        ' Existing rows are deleted first so the save below replaces the whole set rather than
        ' adding duplicates.
        StrSql = "Delete from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "' " &
                 "and AssetNo=" & intAssetNo.ToString & " "
        Connect.RunSql(StrSql)

        ' After the delete this select returns no rows; it is used for the table's column layout
        ' and is passed again to UpdateDataSet as the command to save against.
        StrSql = "Select * from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString.Replace("'", "''") & "' and AssetNo=" & intAssetNo.ToString & " "


        foreigndt = Connect.GetTable(StrSql)
        Dim dr As DataRow
        ' Each non-empty grid row becomes one record; Particulars is taken from the first cell's
        ' Tag, not its text.
        For r As Int16 = 0 To sprExchangeRate_Sheet1.NonEmptyRowCount - 1
            dr = foreigndt.NewRow
            dr("AssesseeNo") = intAssesseeNo.ToString
            dr("AY") = strAY.ToString
            dr("AssetNo") = intAssetNo.ToString
            dr("Particulars") = sprExchangeRate_Sheet1.Cells(r, 0).Tag
            dr("AmountRs") = Val(sprExchangeRate_Sheet1.Cells(r, 1).Value)
            dr("CGDate") = sprExchangeRate_Sheet1.Cells(r, 2).Text
            dr("CurrencyRs") = sprExchangeRate_Sheet1.Cells(r, 3).Text
            dr("BuyingRate") = Val(sprExchangeRate_Sheet1.Cells(r, 4).Value)
            dr("SellingRate") = Val(sprExchangeRate_Sheet1.Cells(r, 5).Value)
            dr("AverageExchangeRate") = Val(sprExchangeRate_Sheet1.Cells(r, 6).Value)
            dr("ForeignAmt") = Val(sprExchangeRate_Sheet1.Cells(r, 7).Value)
            foreigndt.Rows.Add(dr)
        Next
        Connect.UpdateDataSet(StrSql, foreigndt)

        ' Long term means the row 0 date is at least one calendar year after the row 1 date.
        ' Example: 15-Jun-2021 against 15-Jun-2020 gives a year difference of 1, equal months and
        ' equal days, so long term; 14-Jun-2021 gives short term. A later row 1 date gives a
        ' negative difference and stays short term.
        blnLongTerm = False
        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim dtt As Date = sprExchangeRate_Sheet1.Cells(0, 2).Text
            Dim dtt1 As Date = sprExchangeRate_Sheet1.Cells(1, 2).Text
            If DateAndTime.Year(dtt) - DateAndTime.Year(dtt1) > 1 Then
                blnLongTerm = True
            ElseIf DateAndTime.Year(dtt) - DateAndTime.Year(dtt1) = 1 Then
                If DateAndTime.Month(dtt) > DateAndTime.Month(dtt1) Then
                    blnLongTerm = True
                ElseIf DateAndTime.Month(dtt) = DateAndTime.Month(dtt1) Then
                    If dtt.Day >= dtt1.Day Then blnLongTerm = True
                End If
            End If
        End If

        Dim bt As New ButtonCellType

        ' A non-zero gain in row 4, column 7 means the conversion was filled in; otherwise the
        ' asset column is reset and its button shows the "Details" caption again.
        If Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) <> 0 Then
            ' The button caption and the cell value both hold row 0's foreign amount, so the
            ' figure stays visible on the button.
            bt.Text = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)
            sprCapitalGain_Sheet1.Cells(6, intAssetNo).CellType = bt
            sprCapitalGain_Sheet1.Cells(6, intAssetNo).Value = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)

            sprCapitalGain_Sheet1.Cells(8, intAssetNo).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text
            sprCapitalGain_Sheet1.Cells(11, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(1, 7).Value)
            sprCapitalGain_Sheet1.Cells(12, intAssetNo).Text = sprExchangeRate_Sheet1.Cells(1, 2).Text
            sprCapitalGain_Sheet1.Cells(14, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(2, 7).Value)
            sprCapitalGain_Sheet1.Cells(17, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value)
            sprCapitalGain_Sheet1.Cells(19, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value)

            ' Row 4 column 1 holding "True" selects the zero-gain branches: long term writes 0 to
            ' rows 21 and 24, short term writes 0 to row 21 and 15 to row 24; without the flag,
            ' long term gets rate 10 and short term a blank rate.
            If blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then
                sprCapitalGain_Sheet1.Cells(21, intAssetNo).Text = 0
                sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(24, intAssetNo).Text = 0
            ElseIf blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(21, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(24, intAssetNo).Text = 10
            ElseIf Not blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then
                sprCapitalGain_Sheet1.Cells(21, intAssetNo).Text = 0
                sprCapitalGain_Sheet1.Cells(22, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(24, intAssetNo).Text = 15
            ElseIf Not blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(21, intAssetNo).Text = 0
                sprCapitalGain_Sheet1.Cells(22, intAssetNo).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(23, intAssetNo).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(24, intAssetNo).Text = ""
            End If
        Else
            bt.Text = "Details"
            sprCapitalGain_Sheet1.Cells(6, intAssetNo).CellType = bt
            sprCapitalGain_Sheet1.Cells(8, intAssetNo).Text = ""
            sprCapitalGain_Sheet1.Cells(11, intAssetNo).Text = 0
            sprCapitalGain_Sheet1.Cells(12, intAssetNo).Text = ""
            sprCapitalGain_Sheet1.Cells(13, intAssetNo).Text = 0
        End If

        ' Recalculation runs after the panel is hidden and the column is written, in the same
        ' order as the refresh handler.
        grbNonResident.Visible = False

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    ''' <summary>
    ''' Keeps the exchange-rate grid's derived cells current after any cell change.
    ''' </summary>
    Private Sub sprExchangeRate_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExchangeRate.Change

        ' Column 7 is column 1 divided by column 6, rounded to 2 places, e.g. 8000 / 80 = 100.00;
        ' a zero or blank rate leaves column 7 as it was.
        If Not (Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value) = 0) Then
            sprExchangeRate_Sheet1.Cells(e.Row, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(e.Row, 1).Value) / Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value), 2)
        End If

        ' Row 3 is row 0 minus rows 1 and 2, then row 4 multiplies that by row 4's rate in column
        ' 4. Example: 100 - 60 - 5 = 35, and 35 * 82 = 2870.
        sprExchangeRate_Sheet1.Cells(3, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(0, 7).Value) - Val(sprExchangeRate_Sheet1.Cells(1, 7).Value) - Val(sprExchangeRate_Sheet1.Cells(2, 7).Value), 2)
        sprExchangeRate_Sheet1.Cells(4, 7).Value = Math.Round(Val(sprExchangeRate_Sheet1.Cells(3, 7).Value) * Val(sprExchangeRate_Sheet1.Cells(4, 4).Value), 2)

        ' Uses the same one-calendar-year test as the OK button, so the row 4 caption shows the
        ' term that will be saved.
        blnLongTerm = False
        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim dtt As Date = sprExchangeRate_Sheet1.Cells(0, 2).Text
            Dim dtt1 As Date = sprExchangeRate_Sheet1.Cells(1, 2).Text
            If DateAndTime.Year(dtt) - DateAndTime.Year(dtt1) > 1 Then
                blnLongTerm = True
            ElseIf DateAndTime.Year(dtt) - DateAndTime.Year(dtt1) = 1 Then
                If DateAndTime.Month(dtt) > DateAndTime.Month(dtt1) Then
                    blnLongTerm = True
                ElseIf DateAndTime.Month(dtt) = DateAndTime.Month(dtt1) Then
                    If dtt.Day >= dtt1.Day Then blnLongTerm = True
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
    ''' While row 0 is edited, its date, currency and rate columns are copied down to the rows that
    ''' share them, so those are entered once.
    ''' </summary>
    Private Sub sprExchangeRate_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprExchangeRate.EditChange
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


    ''' <summary>
    ''' Recalculates every asset column; blnImportExcel stays True for the loop and is reset before
    ''' the totals are worked out.
    ''' </summary>
    Private Sub PicReferesh_Click(sender As Object, e As EventArgs) Handles PicReferesh.Click
        blnImportExcel = True
        Application.DoEvents()
        Label1.Text = "Capital Gains Calulating....."
        Dim strDate As String = ""
        ' Column 0 is not treated as an asset; the loop starts at 1.
        For c As Int16 = 1 To sprCapitalGain_Sheet1.NonEmptyColumnCount - 1
            ' Compares year strings as text, which orders correctly for the same "YYYY-YY" form.
            ' When auto sale price is checked and row 3 is positive, row 4 becomes row 6 divided
            ' by row 3, rounded to 2 places.
            If strAY >= "2020-21" And chkAutoSalePrice.Checked And Val(sprCapitalGain_Sheet1.Cells(3, c).Value) > 0 Then
                sprCapitalGain_Sheet1.Cells(4, c).Text = Math.Round(Val(sprCapitalGain_Sheet1.Cells(6, c).Value) / Val(sprCapitalGain_Sheet1.Cells(3, c).Value), 2)
            End If
            ' Column numbers flagged by ChkSale_PurchaseDate build up as ",3,5" for columns 3 and
            ' 5 and appear in the closing message.
            If ChkSale_PurchaseDate(8, c) Then strDate = strDate & "," & c.ToString
            If sprCapitalGain_Sheet1.Cells(0, c).Text <> "" Then CapitalGainCalculation(8, c)
            ' Listed-security columns with an empty row 2 get the fixed default ISIN text, the
            ' same as the default-ISIN link does.
            If (sprCapitalGain_Sheet1.Cells(0, c).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(0, c).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(0, c).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(2, c).Text = "" Then sprCapitalGain_Sheet1.Cells(2, c).Text = "INNOTAVAILAB"
        Next
        blnImportExcel = False

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()

        If strDate <> "" Then strDate = " Check wrong sale/ purchase date in Column No. " & strDate
        ShowMessage("Calculation Done... " & strDate)

    End Sub

    ''' <summary>
    ''' Runs the tax-details button handler with no sender or event arguments.
    ''' </summary>
    Private Sub TsbReturn_Click(sender As Object, e As EventArgs) Handles TsbReturn.Click
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the cost inflation index page through explorer, maximized.
    ''' </summary>
    Private Sub lnkCII_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCII.LinkClicked
        Shell("explorer https://www.incometaxindia.gov.in/charts%20%20tables/cost-inflation-index.htm", vbMaximizedFocus)
    End Sub

    ''' <summary>
    ''' Opens the long-term gain FAQ document through explorer, maximized.
    ''' </summary>
    Private Sub picNew_Click(sender As Object, e As EventArgs) Handles picNew.Click
        Shell("explorer https://products.example/temp/FAQs%20on%20LTCG.pdf", vbMaximizedFocus)
    End Sub

    ''' <summary>
    ''' Adds a row when the user moves forward past the end of the buyer grid, so entry can continue
    ''' without a separate add step.
    ''' </summary>
    Private Sub sprBuyer_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBuyer.Advance
        If e.AdvanceNext Then sprBuyer_Sheet1.RowCount += 1
    End Sub


    ''' <summary>
    ''' Replaces the current asset's buyer rows: deletes the stored set, then inserts each grid row
    ''' that has a name or a non-zero percentage.
    ''' </summary>
    Private Sub btnBuyer_Click(sender As Object, e As EventArgs) Handles btnBuyer.Click
        grbCGBuyer.Visible = False

        StrSql = "Delete From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(strAY, "'", "''") & "' and AssetNo=" & intAssetNo.ToString & ""
        Connect.RunSql(StrSql)

        ' Both branches run the same parameterized insert; only the connection and command types
        ' differ. The connection is opened if needed and left open here.
        If Not blnIsMySql Then

            If cnTPIT.State <> ConnectionState.Open Then cnTPIT.Open()

            For r As Int16 = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(r, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(r, 0).Text <> "" Then
                    StrSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar)"
                    Dim cmd As New SqlClient.SqlCommand(StrSql, cnTPIT)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("AssetNo", intAssetNo)
                    cmd.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(r, 0).Text)
                    cmd.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(r, 1).Text)
                    cmd.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(r, 2).Text)
                    cmd.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(r, 3).Value))
                    cmd.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(r, 4).Value))
                    cmd.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(r, 5).Text)
                    cmd.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(r, 6).Text)
                    cmd.ExecuteNonQuery()
                End If
            Next
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then cnTPITMysql.Open()

            For r As Int16 = 0 To sprBuyer_Sheet1.NonEmptyRowCount - 1
                If Val(sprBuyer_Sheet1.Cells(r, 3).Value) <> 0 Or sprBuyer_Sheet1.Cells(r, 0).Text <> "" Then
                    StrSql = "Insert Into CGBuyer(AssesseeNo,AY,BuyName,BuyPAN,BuyPer,BuyAmount,BuyAddress,BuyPin,AssetNo,BuyAadhar) values(@AssesseeNo,@AY,@BuyName,@BuyPAN,@BuyPer,@BuyAmount,@BuyAddress,@BuyPin,@AssetNo,@BuyAadhar)"
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                    cmd.Parameters.AddWithValue("AssesseeNo", intAssesseeNo.ToString)
                    cmd.Parameters.AddWithValue("AY", strAY)
                    cmd.Parameters.AddWithValue("AssetNo", intAssetNo)
                    cmd.Parameters.AddWithValue("BuyName", sprBuyer_Sheet1.Cells(r, 0).Text)
                    cmd.Parameters.AddWithValue("BuyPAN", sprBuyer_Sheet1.Cells(r, 1).Text)
                    cmd.Parameters.AddWithValue("BuyAadhar", sprBuyer_Sheet1.Cells(r, 2).Text)
                    cmd.Parameters.AddWithValue("BuyPer", Val(sprBuyer_Sheet1.Cells(r, 3).Value))
                    cmd.Parameters.AddWithValue("BuyAmount", Val(sprBuyer_Sheet1.Cells(r, 4).Value))
                    cmd.Parameters.AddWithValue("BuyAddress", sprBuyer_Sheet1.Cells(r, 5).Text)
                    cmd.Parameters.AddWithValue("BuyPin", sprBuyer_Sheet1.Cells(r, 6).Text)
                    cmd.ExecuteNonQuery()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Exports the capital-gain grid without headers; any error is logged and reported, then Resume
    ''' jumps to the exit label.
    ''' </summary>
    Private Sub picExportExcel_Click(sender As Object, e As EventArgs) Handles picExportExcel.Click
        On Error GoTo L1

        Dim sfd As New SaveFileDialog()
        sfd.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"

        ' Index 2 selects the "All files" filter entry by default.
        sfd.FilterIndex = 2
        sfd.RestoreDirectory = True
        sfd.FileName = "Capital Gains AY-" & strAY.ToString
        If sfd.ShowDialog() = DialogResult.OK Then
            ' ".xls" is appended to whatever name the dialog returns.
            sprCapitalGain.SaveExcel(sfd.FileName & ".xls", FarPoint.Win.Spread.Model.IncludeHeaders.None)
            ShowMessage("File Exported Successfully.")
        End If
L0:
        Exit Sub
L1:
        Dim cst As String = "frmCapitalGains - picExportExcel_Click"
        ClsError.LogError(cst)
        ClsError.ReportErrors()
        Resume L0
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shows the ISIN form and brings it in front of this one.
        frmCapitalISIN.Show()
        frmCapitalISIN.BringToFront()
    End Sub

    ''' <summary>
    ''' Switches between a large and a normal grid size; blnMaxi tracks which one is shown so the
    ''' next click does the opposite.
    ''' </summary>
    Private Sub btnExpand_Click(sender As Object, e As EventArgs) Handles btnExpand.Click

        If blnMaxi = False Then
            sprCapitalGain.Width = pnlmain.Width - 50
            sprCapitalGain.Height = 620
            sprCapitalGain.BringToFront()
            blnMaxi = True
        Else
            sprCapitalGain.Size = New Point(995, 470)
            blnMaxi = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the default ISIN text into every listed-security column whose row 2 is empty, without
    ''' recalculating.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        For c As Int16 = 1 To sprCapitalGain_Sheet1.NonEmptyColumnCount - 1
            If (sprCapitalGain_Sheet1.Cells(0, c).Text = "Listed Shares and Securities" Or sprCapitalGain_Sheet1.Cells(0, c).Text = "Units of UTI or Equity Oriented Mutual Fund" Or sprCapitalGain_Sheet1.Cells(0, c).Text = "Listed Securities/Units") And sprCapitalGain_Sheet1.Cells(2, c).Text = "" Then sprCapitalGain_Sheet1.Cells(2, c).Text = "INNOTAVAILAB"
        Next
        ShowMessage("Default ISIN filled Successfully...")

    End Sub
End Class
