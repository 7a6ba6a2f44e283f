' Imports capital-gain rows from a spreadsheet grid loaded from a file into the main capital-gain
' grid, and handles the form's print, preview, link and grid-editing events. It also saves the
' DTAA and exchange-rate detail panels to their tables. Import, DTAA save and exchange-rate save
' each end by calling CalculateCapitalGainBreakUp, CalculateTotal and CGInterHeadSetoff in that
' order, so totals and set-off follow the updated rows. The shared intAssetNo picks which
' capital-gain row a detail panel writes back to. It is stored in the database as intAssetNo + 1.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmCapitalGain25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each data row of sprExcel into new rows of sprCapitalGain, mapping source columns
    ''' through c1..c13. It then recalculates every row and the totals.
    ''' </summary>
    Private Sub ImportAIScsvFile()

        Dim intCount As Short = 0

        Dim c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, c11, c12, c13 As Short

        Dim strAMCCode As String

        ' The header text in row 1, column 7 selects between two source column layouts. Only the
        ' first layout assigns c13.
        strAMCCode = Trim(sprExcel_Sheet1.Cells(1, 7).Text)

        If strAMCCode = "AMC Name (Code)" Then
            c1 = 2
            c2 = 10
            c3 = 10
            c4 = 14
            c5 = 15
            c6 = 20
            c7 = 16
            c8 = 8
            c9 = 9
            c10 = 20
            c11 = 18
            c12 = 13
            c13 = 17
            GoTo Import
        End If

        c1 = 2
        c2 = 8
        c3 = 8
        c9 = 9
        c4 = 13
        c5 = 14
        c7 = 15
        c8 = 7
        c6 = 17
        c10 = 18
        c11 = 16
        c12 = 12

Import:
        ' Imported rows are appended after the rows already filled, so existing entries are kept.
        intCount = sprCapitalGain_Sheet1.NonEmptyRowCount

        If intCount < 0 Then
            intCount = 0
        End If

        Dim i As Integer

        ' Data starts at row 2, below the header rows. The loop stops at the first row whose
        ' column 0 is blank, even if filled rows follow.
        For i = 2 To sprExcel_Sheet1.NonEmptyRowCount - 1
            If sprExcel_Sheet1.Cells(i, 0).Text = "" Then
                Exit For
            End If

            ' blnImportExcel stays True for the whole import and is cleared only after the totals
            ' are recalculated.
            blnImportExcel = True
            ' Adds a row whenever the write position reaches the last row, so one spare row always
            ' remains below the data.
            If intCount >= (sprCapitalGain_Sheet1.RowCount - 1) Then
                sprCapitalGain_Sheet1.RowCount += 1
            End If
            ' Lets the form repaint the progress label during long imports.
            Application.DoEvents()

            ' Any category text other than the two recognised ones is filed as listed shares.
            Select Case Trim(UCase(sprExcel_Sheet1.Cells(i, c9).Text))
                Case "UNIT OF EQUITY ORIENTED MUTUAL FUND"
                    sprCapitalGain_Sheet1.Cells(intCount, 0).Text = "Units of UTI or Equity Oriented Mutual Fund"
                Case "LISTED EQUITY SHARE"
                    sprCapitalGain_Sheet1.Cells(intCount, 0).Text = "Listed Shares and Securities"
                Case Else
                    sprCapitalGain_Sheet1.Cells(intCount, 0).Text = "Listed Shares and Securities"


            End Select

            ' Strips thousands separators so the value reads as a plain number.
            sprCapitalGain_Sheet1.Cells(intCount, 1).Text = Replace(sprExcel_Sheet1.Cells(i, c2).Text, ",", "")

            ' The value is used only when it is longer than 15 characters. The code then takes 12
            ' characters ending one before the last: for a 20-character value, Substring(7, 12)
            ' takes characters 7 to 18.
            If sprExcel_Sheet1.Cells(i, c3).Text.Length > 15 Then
                sprCapitalGain_Sheet1.Cells(intCount, 3).Text = sprExcel_Sheet1.Cells(i, c3).Text.Substring(Len(sprExcel_Sheet1.Cells(i, c3).Text) - 13, 12)
            End If
            sprCapitalGain_Sheet1.Cells(intCount, 4).Text = sprExcel_Sheet1.Cells(i, c4).Text
            sprCapitalGain_Sheet1.Cells(intCount, 5).Text = sprExcel_Sheet1.Cells(i, c5).Text

            ' The per-unit figure is column c10 divided by column c4 and rounded to 4 places, so
            ' 1000 over 3 gives 333.3333. If either value is not positive, column c6 is used as
            ' given.
            If Val(sprExcel_Sheet1.Cells(i, c10).Value) > 0 And Val(sprExcel_Sheet1.Cells(i, c4).Value) > 0 Then
                sprCapitalGain_Sheet1.Cells(intCount, 6).Text = Math.Round(Val(sprExcel_Sheet1.Cells(i, c10).Value) / Val(sprExcel_Sheet1.Cells(i, c4).Value), 4)
            Else
                sprCapitalGain_Sheet1.Cells(intCount, 6).Text = Val(sprExcel_Sheet1.Cells(i, c6).Text)
            End If

            sprCapitalGain_Sheet1.Cells(intCount, 10).Text = Val(sprExcel_Sheet1.Cells(i, c10).Text)
            sprCapitalGain_Sheet1.Cells(intCount, 7).Text = sprExcel_Sheet1.Cells(i, c7).Text

            ShowChkAndBtn(intCount, 0)

            sprCapitalGain_Sheet1.Cells(intCount, 2).Value = -1
            sprCapitalGain_Sheet1.Cells(intCount, 2).Value = True

            ' Only text that parses as a date is copied, reformatted day-first. Otherwise column 9
            ' is left as it was.
            If IsDate(sprExcel_Sheet1.Cells(i, c8).Text) Then
                sprCapitalGain_Sheet1.Cells(intCount, 9).Text = Format(CDate(sprExcel_Sheet1.Cells(i, c8).Text), "dd/MM/yyyy")
            End If
            sprCapitalGain_Sheet1.Cells(intCount, 12).Text = sprExcel_Sheet1.Cells(i, c11).Text

            ' If the term text contains SHORT, the date becomes 1 April of the year in the first
            ' four characters of strFinancialYear. Otherwise one of two fixed dates is chosen by
            ' whether column c6 is positive.
            If UCase(sprExcel_Sheet1.Cells(i, c12).Text).Contains("SHORT") Then
                sprCapitalGain_Sheet1.Cells(intCount, 13).Text = "01/04/" & Strings.Left(strFinancialYear, 4)
            Else
                If Val(sprExcel_Sheet1.Cells(i, c6).Value) > 0 Then
                    sprCapitalGain_Sheet1.Cells(intCount, 13).Text = "01/01/2018"
                Else
                    sprCapitalGain_Sheet1.Cells(intCount, 13).Text = "30/03/2018"
                End If
            End If

            intCount = intCount + 1
            Label1.Text = "Data Importing....." & i.ToString
        Next i

        ' A second pass runs CapitalGainCalculation on every non-empty row, including rows present
        ' before the import. That way each row's figures exist before the breakup and totals are
        ' built.
        For k As Short = 0 To sprCapitalGain_Sheet1.NonEmptyRowCount - 1
            Application.DoEvents()
            Label1.Text = "Data Importing....." & k.ToString
            CapitalGainCalculation(k, 12)
        Next

        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
        blnImportExcel = False
        ShowMessage("File Imported Successful..")

        Cursor = Cursors.Default
    End Sub

    Private Sub picPreviousData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub

    Private Sub sprInvestment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestment.MouseDown
        activeSpread = sprInvestment
    End Sub

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click
        ' Hides 15 working columns so the printout shows only the main figures, prints, then shows
        ' the same columns again.
        activeSpread = sprCapitalGain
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

        PrintSpr(activeSpread, "", "TaxPro IT")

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
    ''' <summary>
    ''' Opens the sample-file download address with the system's default handler.
    ''' </summary>
    Private Sub lnkExcel_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked
        System.Diagnostics.Process.Start("https://downloads.example/temp/CapitalGain.rar")
    End Sub

    ''' <summary>
    ''' Opens the AIS report quick link with the PAN and e-filing password from the first assessee
    ''' row.
    ''' </summary>
    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        Dim objQuickLinks As New QuickLinkUtility


        ' Uses the DefaultWebBrowser value from application settings when that key exists.
        ' Otherwise it passes a fixed browser name.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            objQuickLinks.Quicklinks("AIS_REPORT", dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0).Item("KeyValue").ToString, dtAssessee.Rows(0).Item("PAN").ToString, dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Else
            objQuickLinks.Quicklinks("AIS_REPORT", "Chrome", dtAssessee.Rows(0).Item("PAN").ToString, dtAssessee.Rows(0).Item("eFilePwd").ToString)
        End If
    End Sub

    ''' <summary>
    ''' Tabs out after a combo choice so the selection is committed and focus moves on.
    ''' </summary>
    Private Sub sprDeemedCapitalGain_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDeemedCapitalGain.ComboCloseUp

        SendKeys.Send("{Tab}")

    End Sub

    Private Sub sprImprovement_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprImprovement.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprInvestmentDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestmentDetails.MouseDown
        activeSpread = sprInvestmentDetails
    End Sub
    ''' <summary>
    ''' Replaces the saved DTAA rows for the current assessee, asset and AY with the rows in the
    ''' grid.
    ''' </summary>
    Private Sub btnDTAAOk_Click(sender As Object, e As EventArgs) Handles btnDTAAOk.Click

        Dim dr As DataRow
        Dim ddType As New ButtonCellType
        Dim i As Int32
        Dim blnCheck As Boolean = False

        ' Deleting first means the following select returns an empty table with the right schema.
        ' Adding the grid rows to it then rewrites the whole set.
        StrSql = "Delete from CGDTAA" & _
                   " where AssesseeNo=" & _
                   intAssesseeNo.ToString & _
                   " and AssetNo=" & _
                   (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
        RunSql(StrSql)

        StrSql = "Select * from CGDTAA" & _
                        " where AssesseeNo=" & _
                        intAssesseeNo.ToString & " and AssetNo=" & _
                        (intAssetNo + 1).ToString & " and AY='" & strAY & "'"

        Dim dtfrmDetails As DataTable = GetTable(StrSql)

        ' Each non-empty grid row becomes one record. AssetNo is stored one higher than the grid
        ' row index held in intAssetNo.
        For i = 0 To sprDTAA_Sheet1.NonEmptyRowCount - 1
            dr = dtfrmDetails.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY
            dr.Item("AssetNo") = (intAssetNo + 1).ToString
            dr.Item("CountryName") = sprDTAA_Sheet1.Cells(i, 0).Text
            dr.Item("CountryCode") = sprDTAA_Sheet1.Cells(i, 1).Text
            dr.Item("DTAAArticle") = sprDTAA_Sheet1.Cells(i, 2).Text
            dr.Item("TRCObtained") = sprDTAA_Sheet1.Cells(i, 3).Text
            dr.Item("DTAAAmount") = Val(sprDTAA_Sheet1.Cells(i, 4).Value)
            dr.Item("RateAsPerTreaty") = Val(sprDTAA_Sheet1.Cells(i, 5).Value)
            dr.Item("SecITAct") = sprDTAA_Sheet1.Cells(i, 6).Text
            dr.Item("RateAsPerITAct") = Val(sprDTAA_Sheet1.Cells(i, 7).Value)
            dr.Item("ApplicableRate") = Val(sprDTAA_Sheet1.Cells(i, 8).Value)
            dr.Item("CGTYPE") = sprDTAA_Sheet1.Cells(i, 9).Text
            dr.Item("DTAAAdjusted") = sprDTAA_Sheet1.Cells(i, 10).Text


            ' Records a row that lacks the capital-gain type or the adjusted-against option. The
            ' rows are still saved before the message appears.
            If sprDTAA_Sheet1.Cells(i, 9).Text = "" Or sprDTAA_Sheet1.Cells(i, 10).Text = "" Then
                blnCheck = True
            End If

            dtfrmDetails.Rows.Add(dr)
        Next

        UpdateDataSet(StrSql, dtfrmDetails)

        ' On missing selections the panel stays open and no totals are recalculated.
        If blnCheck Then
            ShowErrorMessage("Please select Capital Gain Type / DTAA Income related to option from list.")
            Exit Sub
        End If

        grbDTAA.Visible = False
        ' Only the first DTAA row's amount is copied into column 28 of the asset row.
        sprCapitalGain_Sheet1.Cells(intAssetNo, 28).Value = Val(sprDTAA_Sheet1.Cells(0, 4).Value)
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    ''' <summary>
    ''' After a country is picked, text of the form name-code is split at the hyphen. The part
    ''' before the first hyphen stays in column 0 and the part after it goes to column 1.
    ''' </summary>
    Private Sub sprDTAA_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprDTAA.ComboCloseUp
        If e.Column = 0 Then
            Dim strCountry As String
            strCountry = sprDTAA_Sheet1.Cells(e.Row, 0).Text
            If strCountry <> "" Then
                If strCountry.Contains("-") Then
                    sprDTAA_Sheet1.Cells(e.Row, 0).Text = strCountry.Split("-")(0)
                    sprDTAA_Sheet1.Cells(e.Row, 1).Text = strCountry.Split("-")(1)
                End If
            End If

            ' Two tabs move past the code column, which the split has just filled.
            SendKeys.Send("{TAB}")
            SendKeys.Send("{TAB}")

        ElseIf e.Column = 3 Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Column 8 takes the lower of the treaty rate (column 5) and the Act rate (column 7). For 10
    ''' and 20 it holds 10, and when they are equal it takes column 7.
    ''' </summary>
    Private Sub sprDTAA_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles sprDTAA.EditChange
        sprDTAA_Sheet1.Cells(e.Row, 8).Value = IIf(Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value) < Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value))
    End Sub

    Private Sub sprDTAA_MouseDown(sender As Object, e As MouseEventArgs) Handles sprDTAA.MouseDown
        activeSpread = sprDTAA
    End Sub

    Private Sub btnDTAAOk_MouseHover(sender As Object, e As EventArgs) Handles btnDTAAOk.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDTAAOk_MouseLeave(sender As Object, e As EventArgs) Handles btnDTAAOk.MouseLeave
        MouseLeaveEvent(sender)
    End Sub

    ''' <summary>
    ''' Double-clicking column 25 reveals columns 11, 26 and 27 for that sheet.
    ''' </summary>
    Private Sub sprCapitalGain_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprCapitalGain.CellDoubleClick
        If e.Column = 25 Then
            sprCapitalGain_Sheet1.SetColumnVisible(11, True)
            sprCapitalGain_Sheet1.SetColumnVisible(26, True)
            sprCapitalGain_Sheet1.SetColumnVisible(27, True)
        End If
    End Sub

    ''' <summary>
    ''' Saves the exchange-rate grid for the current asset, then writes its foreign-amount figures
    ''' back into the asset's capital-gain row.
    ''' </summary>
    Private Sub btnNonResidentOK_Click(sender As Object, e As EventArgs) Handles btnNonResidentOK.Click

        Dim dr As DataRow
        Dim dtfrmDetails As New DataTable

        ' Same delete-then-reinsert pattern as the DTAA save, keyed by assessee, AY and intAssetNo
        ' + 1.
        StrSql = "Delete from CGExchangeRate" & _
            " where AssesseeNo=" & _
            intAssesseeNo.ToString & _
            " and AY='" & _
            strAY.ToString & _
            "' and AssetNo=" & _
            (intAssetNo + 1).ToString & " "
        RunSql(StrSql)

        StrSql = "Select * from CGExchangeRate" & _
                " where AssesseeNo=" & _
                intAssesseeNo.ToString & _
                 " and AY='" & _
                strAY.ToString & _
                "' and AssetNo=" & _
                (intAssetNo + 1).ToString & " "
        dtfrmDetails = GetTable(StrSql)
        Dim i As Int16
        For i = 0 To sprExchangeRate_Sheet1.NonEmptyRowCount - 1
            dr = dtfrmDetails.NewRow
            dr.Item("AssesseeNo") = intAssesseeNo.ToString
            dr.Item("AY") = strAY.ToString
            dr.Item("AssetNo") = (intAssetNo + 1).ToString
            ' The particulars value comes from the cell Tag, not its displayed text.
            dr.Item("Particulars") = sprExchangeRate_Sheet1.Cells(i, 0).Tag
            dr.Item("AmountRs") = Val(sprExchangeRate_Sheet1.Cells(i, 1).Value)
            dr.Item("CGDate") = sprExchangeRate_Sheet1.Cells(i, 2).Text
            dr.Item("CurrencyRs") = sprExchangeRate_Sheet1.Cells(i, 3).Text
            dr.Item("BuyingRate") = Val(sprExchangeRate_Sheet1.Cells(i, 4).Value)
            dr.Item("SellingRate") = Val(sprExchangeRate_Sheet1.Cells(i, 5).Value)
            dr.Item("AverageExchangeRate") = Val(sprExchangeRate_Sheet1.Cells(i, 6).Value)
            dr.Item("ForeignAmt") = Val(sprExchangeRate_Sheet1.Cells(i, 7).Value)
            dtfrmDetails.Rows.Add(dr)
        Next

        UpdateDataSet(StrSql, dtfrmDetails)

        Dim dtFrom As Date
        Dim dtTo As Date
        ' The term is decided only when both row 0 and row 1 dates parse. Otherwise it stays
        ' short-term.
        blnLongTerm = False

        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            dtFrom = CDate(sprExchangeRate_Sheet1.Cells(0, 2).Text)
            dtTo = CDate(sprExchangeRate_Sheet1.Cells(1, 2).Text)

            ' The row 0 date counts as long-term against the row 1 date if its year is more than
            ' one later, or exactly one later with a later month, or the same month and an equal
            ' or later day. With years one apart and months 5 and 5, day 10 against day 10 gives
            ' long-term, but day 9 does not.
            If DateAndTime.Year(dtFrom) - DateAndTime.Year(dtTo) > 1 Then
                blnLongTerm = True
            ElseIf DateAndTime.Year(dtFrom) - DateAndTime.Year(dtTo) = 1 Then

                If DateAndTime.Month(dtFrom) > DateAndTime.Month(dtTo) Then
                    blnLongTerm = True
                ElseIf DateAndTime.Month(dtFrom) = DateAndTime.Month(dtTo) Then
                    If dtFrom.Day >= dtTo.Day Then
                        blnLongTerm = True
                    End If
                End If
            End If
        End If

        Dim ddType As New ButtonCellType

        ' Row 4, column 7 holding a non-zero amount decides whether the converted figures are
        ' copied. A zero there resets the asset row instead.
        If Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) <> 0 Then

            ' The asset cell becomes a button captioned with the converted row 0 amount, which
            ' also stays as its value.
            ddType.Text = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType = ddType 'Type of Asset
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value) 'Type of Asset

            sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text 'Date of Cost of Acquisition
            sprCapitalGain_Sheet1.Cells(intAssetNo, 12).Text = Val(sprExchangeRate_Sheet1.Cells(1, 7).Value) 'Cost of Acquisition
            sprCapitalGain_Sheet1.Cells(intAssetNo, 13).Text = sprExchangeRate_Sheet1.Cells(1, 2).Text 'Cost of Acquisition Date

            sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Text = Val(sprExchangeRate_Sheet1.Cells(2, 7).Value) 'Cost of Improvement

            sprCapitalGain_Sheet1.Cells(intAssetNo, 19).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value) 'Transfer Expenses
            sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value) 'Transfer Amount

            ' Row 4, column 1 holding "True" combines with the term to pick which gain columns get
            ' the row 4 amount and which get zero.
            If blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0 'STCG Amount
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 0 'LTCG Amount
            ElseIf blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) 'STCG Amount 
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 10
            ElseIf Not blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0 'STCG Amount
                sprCapitalGain_Sheet1.Cells(intAssetNo, 24).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) 'LTCG Amount
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 15
            ElseIf Not blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0 'STCG Amount
                sprCapitalGain_Sheet1.Cells(intAssetNo, 24).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) 'LTCG Amount
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = ""
            End If

        Else
            ' Without a converted gain, the asset cell returns to a Details button, and the
            ' acquisition date, cost and improvement fields are cleared.
            ddType.Text = "Details"
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType = ddType 'Type of Asset

            sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text = "" 'Date of Cost of Acquisition
            sprCapitalGain_Sheet1.Cells(intAssetNo, 12).Text = 0 'Cost of Acquisition
            sprCapitalGain_Sheet1.Cells(intAssetNo, 13).Text = "" 'Cost of Acquisition Date


            sprCapitalGain_Sheet1.Cells(intAssetNo, 14).Text = 0 'Cost of Improvement

        End If

        ' The panel closes before the recalculation, so the grid shows the refreshed totals.
        grbNonResident.Visible = False
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub
End Class
