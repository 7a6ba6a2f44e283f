' Event handlers for a capital gains form built on spreadsheet grids. They print the main grid
' with some columns hidden, open an external link or report, and move focus with simulated Tab
' keys after a combo closes. Two popup dialogs, one for treaty (DTAA) details and one for exchange
' rates, save their grid rows for the current assessee, assessment year and asset, then copy
' figures into that asset's row of sprCapitalGain. The shared fields intAssesseeNo, strAY and
' intAssetNo pick the target, and intAssetNo is a zero-based grid row that is stored plus one.
' After each dialog save, CalculateCapitalGainBreakUp, CalculateTotal and CGInterHeadSetoff run in
' that order.
Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    Private Sub PicPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicPreview.Click

        ' activeSpread is the shared field that PrintSpr receives, so it is pointed at the main
        ' grid before printing. The MouseDown handlers below repoint it.
        activeSpread = sprCapitalGain

        ' These columns are hidden only for the print call and are made visible again straight
        ' after it. Any of them that was already hidden before printing comes back visible
        ' afterwards.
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

    Private Sub lnkExcel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkExcel.LinkClicked


        ' The address is handed to explorer, which opens it with the system's default handler. The
        ' False argument means the call does not wait for the launched process.
        Shell("explorer https://products.peldedor.com/temp/CapitalGain.rar", AppWinStyle.MaximizedFocus, False)

    End Sub

    Private Sub picPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPrint.Click
        Dim objQuickLinkUtility As New QuickLinkUtility()
        ' The browser name comes from the DefaultWebBrowser application setting when such a row
        ' exists, and otherwise from a fixed default name. The PAN and eFilePwd values are read
        ' from row 0 of dtAssessee, so that table must hold at least one row.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            objQuickLinkUtility.Quicklinks("AIS_REPORT", dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString, dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        Else
            objQuickLinkUtility.Quicklinks("AIS_REPORT", "Chrome", dtAssessee.Rows(0)("PAN").ToString, dtAssessee.Rows(0)("eFilePwd").ToString)
        End If
    End Sub

    Private Sub sprDeemedCapitalGain_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDeemedCapitalGain.ComboCloseUp
        ' Sending Tab after the dropdown closes moves the cursor to the next cell, so the user
        ' doesn't need to press a key.
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprImprovement_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImprovement.ComboCloseUp
        SendKeys.Send("{Tab}")
    End Sub

    Private Sub sprInvestmentDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprInvestmentDetails.MouseDown
        ' Records which grid the user last pressed in, so shared actions such as printing work on
        ' that grid.
        activeSpread = sprInvestmentDetails
    End Sub

    Private Sub btnDTAAOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTAAOk.Click
        Dim dtrDTAA As DataRow
        Dim ButtonType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
        ' Saving works as delete, reload, then insert. Old treaty rows for this assessee,
        ' assessment year and asset are deleted first. The reselect then returns an empty table
        ' with the right columns, which receives the new rows. AssetNo is intAssetNo + 1, so grid
        ' row 0 is stored as asset 1.
        StrSql = "Delete from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & _
        " and AssetNo=" & intAssetNo + 1 & " and AY='" & strAY & "'"
        RunSql(StrSql)
        StrSql = "Select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & _
        " and AssetNo=" & intAssetNo + 1 & " and AY='" & strAY & "'"

        Dim dtCGDTAA As DataTable = GetTable(StrSql)

        ' Every grid row counted by NonEmptyRowCount becomes one new DataRow. Val turns blank or
        ' non-numeric amount and rate cells into 0 instead of failing.
        For i As Integer = 0 To sprDTAA_Sheet1.NonEmptyRowCount - 1
            dtrDTAA = dtCGDTAA.NewRow
            dtrDTAA("AssesseeNo") = intAssesseeNo.ToString
            dtrDTAA("AY") = strAY
            dtrDTAA("AssetNo") = (intAssetNo + 1).ToString
            dtrDTAA("CountryName") = sprDTAA_Sheet1.Cells(i, 0).Text
            dtrDTAA("CountryCode") = sprDTAA_Sheet1.Cells(i, 1).Text
            dtrDTAA("DTAAArticle") = sprDTAA_Sheet1.Cells(i, 2).Text
            dtrDTAA("TRCObtained") = sprDTAA_Sheet1.Cells(i, 3).Text
            dtrDTAA("DTAAAmount") = Val(sprDTAA_Sheet1.Cells(i, 4).Value)
            dtrDTAA("RateAsPerTreaty") = Val(sprDTAA_Sheet1.Cells(i, 5).Value)
            dtrDTAA("SecITAct") = sprDTAA_Sheet1.Cells(i, 6).Text
            dtrDTAA("RateAsPerITAct") = Val(sprDTAA_Sheet1.Cells(i, 7).Value)
            dtrDTAA("ApplicableRate") = Val(sprDTAA_Sheet1.Cells(i, 8).Value)
            dtrDTAA("CGTYPE") = sprDTAA_Sheet1.Cells(i, 9).Text

            dtCGDTAA.Rows.Add(dtrDTAA)
        Next
        ' UpdateDataSet is given the same select text, so it writes the added rows back to the
        ' CGDTAA table.
        UpdateDataSet(StrSql, dtCGDTAA)
        grbDTAA.Visible = False
        ' Only the first treaty row's amount (row 0, column 4) is copied into column 28 of the
        ' asset row. The three recalculations run after this write so that they read the new
        ' amount.
        sprCapitalGain_Sheet1.Cells(intAssetNo, 28).Value = Val(sprDTAA_Sheet1.Cells(0, 4).Value)
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    Private Sub sprDTAA_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDTAA.ComboCloseUp

        ' A country entry of the form "Name-Code" is split at the hyphen: the first piece goes to
        ' column 0 and the second to column 1. For example "X-YZ" gives "X" and "YZ". Text without
        ' a hyphen is left as it is.
        If e.Column = 0 Then
            Dim strCountry As String = sprDTAA_Sheet1.Cells(e.Row, 0).Text
            If strCountry <> "" Then
                If strCountry.Contains("-") Then
                    sprDTAA_Sheet1.Cells(e.Row, 0).Text = strCountry.Split("-")(0)
                    sprDTAA_Sheet1.Cells(e.Row, 1).Text = strCountry.Split("-")(1)
                End If
            End If
            ' Two Tabs jump past the code column, which was just filled, to the next column.
            ' Closing the column 3 combo sends only one Tab.
            SendKeys.Send("{TAB}")
            SendKeys.Send("{TAB}")
        ElseIf e.Column = 3 Then
            SendKeys.Send("{TAB}")
        End If

    End Sub

    Private Sub sprDTAA_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDTAA.EditChange
        ' The applicable rate in column 8 is the lower of the treaty rate (column 5) and the
        ' income tax act rate (column 7). For example, rates of 10 and 20 give 10. When the two
        ' are equal, the column 7 value is used, which is the same number.
        sprDTAA_Sheet1.Cells(e.Row, 8).Value = IIf(Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value) < Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 5).Value), Val(sprDTAA_Sheet1.Cells(e.Row, 7).Value))
    End Sub

    Private Sub sprDTAA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprDTAA.MouseDown
        ' The delete menu item is hidden while the treaty grid is the active grid.
        mnuDelete.Visible = False
        activeSpread = sprDTAA
    End Sub

    Private Sub btnDTAAOk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDTAAOk.MouseHover
        MouseHoverEvent(sender)
    End Sub

    Private Sub btnDTAAOk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDTAAOk.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub sprCapitalGain_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCapitalGain.CellDoubleClick
        ' Double-clicking column 25 shows columns 11, 26 and 27. The show-hidden menu below
        ' restores only 26 and 27.
        If e.Column = 25 Then
            sprCapitalGain_Sheet1.SetColumnVisible(11, True)
            sprCapitalGain_Sheet1.SetColumnVisible(26, True)
            sprCapitalGain_Sheet1.SetColumnVisible(27, True)
        End If
    End Sub

    Private Sub btnNonResidentOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNonResidentOK.Click
        Dim dtExchangeRate As New DataTable
        ' This uses the same delete, reload and insert pattern as the treaty dialog, on
        ' CGExchangeRate, keyed by assessee, assessment year and AssetNo = intAssetNo + 1.
        StrSql = "Delete from CGExchangeRate" + _
        " where AssesseeNo=" & intAssesseeNo.ToString & _
        " and AY='" & strAY.ToString & "' and AssetNo=" & intAssetNo + 1 & " "

        RunSql(StrSql)

        StrSql = "Select * from CGExchangeRate" + _
        " where AssesseeNo=" & intAssesseeNo.ToString & _
        " and AY='" & strAY.ToString & "' and AssetNo=" & intAssetNo + 1 & " "

        dtExchangeRate = GetTable(StrSql)

        Dim dtrExchangeRate As DataRow
        For intRowCount As Int16 = 0 To sprExchangeRate_Sheet1.NonEmptyRowCount - 1
            dtrExchangeRate = dtExchangeRate.NewRow
            dtrExchangeRate("AssesseeNo") = intAssesseeNo.ToString
            dtrExchangeRate("AY") = strAY.ToString
            dtrExchangeRate("AssetNo") = (intAssetNo + 1).ToString
            ' Particulars is read from the cell's Tag, not from its visible label. The Change
            ' handler rewrites the row 4 label with a suffix, so Tag is what gets stored here.
            dtrExchangeRate("Particulars") = sprExchangeRate_Sheet1.Cells(intRowCount, 0).Tag
            dtrExchangeRate("AmountRs") = Val(sprExchangeRate_Sheet1.Cells(intRowCount, 1).Value)
            dtrExchangeRate("CGDate") = sprExchangeRate_Sheet1.Cells(intRowCount, 2).Text
            dtrExchangeRate("CurrencyRs") = sprExchangeRate_Sheet1.Cells(intRowCount, 3).Text
            dtrExchangeRate("BuyingRate") = Val(sprExchangeRate_Sheet1.Cells(intRowCount, 4).Value)
            dtrExchangeRate("SellingRate") = Val(sprExchangeRate_Sheet1.Cells(intRowCount, 5).Value)
            dtrExchangeRate("AverageExchangeRate") = Val(sprExchangeRate_Sheet1.Cells(intRowCount, 6).Value)
            dtrExchangeRate("ForeignAmt") = Val(sprExchangeRate_Sheet1.Cells(intRowCount, 7).Value)
            dtExchangeRate.Rows.Add(dtrExchangeRate)
        Next

        UpdateDataSet(StrSql, dtExchangeRate)

        ' The flag is reset first. If either date cell does not parse, blnLongTerm stays False and
        ' the short-term branches below are taken.
        blnLongTerm = False

        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim dtBuy As Date = sprExchangeRate_Sheet1.Cells(0, 2).Text
            Dim dtSell As Date = sprExchangeRate_Sheet1.Cells(1, 2).Text

            If (Year(dtBuy) - Year(dtSell)) > 1 Then
                blnLongTerm = True
            ElseIf (Year(dtBuy) - Year(dtSell)) = 1 Then
                If Month(dtBuy) > Month(dtSell) Then
                    blnLongTerm = True
                ElseIf Month(dtBuy) = Month(dtSell) Then
                    If dtBuy.Day >= dtSell.Day Then
                        blnLongTerm = True
                    End If
                End If
            End If
        End If


        Dim BType As New FarPoint.Win.Spread.CellType.ButtonCellType
        ' The asset row is filled only when the computed gain in row 4, column 7 is non-zero.
        ' Otherwise the Else branch turns column 7 back into a "Details" button and clears the
        ' purchase and sale fields.
        If Val(sprExchangeRate_Sheet1.Cells(4, 7).Value) <> 0 Then

            ' The button caption shows the row 0 foreign amount, and the same number is stored as
            ' the cell value.
            BType.Text = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)

            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType = BType
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value = Val(sprExchangeRate_Sheet1.Cells(0, 7).Value)

            ' The mapping into the asset row is: row 0's amount to column 7 and its date to column
            ' 9, row 1's amount and date to columns 12 and 13, row 2's amount to column 15, and
            ' row 3's amount to both column 19 and column 21.
            sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text = sprExchangeRate_Sheet1.Cells(0, 2).Text

            sprCapitalGain_Sheet1.Cells(intAssetNo, 12).Text = Val(sprExchangeRate_Sheet1.Cells(1, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 13).Text = sprExchangeRate_Sheet1.Cells(1, 2).Text

            sprCapitalGain_Sheet1.Cells(intAssetNo, 15).Text = Val(sprExchangeRate_Sheet1.Cells(2, 7).Value)

            sprCapitalGain_Sheet1.Cells(intAssetNo, 19).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value)
            sprCapitalGain_Sheet1.Cells(intAssetNo, 21).Text = Val(sprExchangeRate_Sheet1.Cells(3, 7).Value)

            ' There are four branches, chosen by blnLongTerm and by whether row 4, column 1 holds
            ' "True". The long-term-with-flag case zeroes column 23. The long-term case without
            ' the flag puts the row 4 gain in column 23. Both short-term cases zero column 23 and
            ' put the gain in column 24.
            If blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then

                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 0
            ElseIf blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 10
            ElseIf Not blnLongTerm And sprExchangeRate_Sheet1.Cells(4, 1).Value = "True" Then

                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0
                sprCapitalGain_Sheet1.Cells(intAssetNo, 24).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = 15
            ElseIf Not blnLongTerm Then
                sprCapitalGain_Sheet1.Cells(intAssetNo, 23).Text = 0
                sprCapitalGain_Sheet1.Cells(intAssetNo, 24).Text = Val(sprExchangeRate_Sheet1.Cells(4, 7).Value)
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "STCG"
                sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = ""
            End If
        Else
            BType.Text = "Details"
            sprCapitalGain_Sheet1.Cells(intAssetNo, 7).CellType = BType

            sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text = ""

            sprCapitalGain_Sheet1.Cells(intAssetNo, 12).Text = 0
            sprCapitalGain_Sheet1.Cells(intAssetNo, 13).Text = ""

            sprCapitalGain_Sheet1.Cells(intAssetNo, 14).Text = 0

        End If
        ' The dialog closes before the recalculations, which then see the updated asset row.
        grbNonResident.Visible = False
        CalculateCapitalGainBreakUp()
        CalculateTotal()
        CGInterHeadSetoff()
    End Sub

    Private Sub sprExchangeRate_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprExchangeRate.Change


        ' Column 7 is column 1 divided by the rate in column 6, rounded to 2 places. For example,
        ' 85000 / 85 = 1000.00. The zero check keeps an infinite or NaN result out of the cell
        ' when no rate has been entered.
        If Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value) <> 0 Then
            sprExchangeRate_Sheet1.Cells(e.Row, 7).Value = Math.Round((Val(sprExchangeRate_Sheet1.Cells(e.Row, 1).Value) / Val(sprExchangeRate_Sheet1.Cells(e.Row, 6).Value)), 2)
        End If
        ' Rows 3 and 4 are recomputed on every change, so anything typed there is overwritten. Row
        ' 3 is row 0 minus row 1 minus row 2. Row 4 is row 3 times the rate in row 4, column 4.
        ' For example, 1500 − 1000 − 100 = 400, and 400 × 80 = 32000.00.
        sprExchangeRate_Sheet1.Cells(3, 7).Value = Math.Round((Val(sprExchangeRate_Sheet1.Cells(0, 7).Value) - (Val(sprExchangeRate_Sheet1.Cells(1, 7).Value)) - (Val(sprExchangeRate_Sheet1.Cells(2, 7).Value))), 2)
        sprExchangeRate_Sheet1.Cells(4, 7).Value = Math.Round((Val(sprExchangeRate_Sheet1.Cells(3, 7).Value) * Val(sprExchangeRate_Sheet1.Cells(4, 4).Value)), 2)

        blnLongTerm = False

        If IsDate(sprExchangeRate_Sheet1.Cells(0, 2).Text) And IsDate(sprExchangeRate_Sheet1.Cells(1, 2).Text) Then
            Dim dtBuy As Date = sprExchangeRate_Sheet1.Cells(0, 2).Text
            Dim dtSell As Date = sprExchangeRate_Sheet1.Cells(1, 2).Text

            If (Year(dtBuy) - Year(dtSell)) > 1 Then
                blnLongTerm = True
            ElseIf (Year(dtBuy) - Year(dtSell)) = 1 Then
                If Month(dtBuy) > Month(dtSell) Then
                    blnLongTerm = True
                ElseIf Month(dtBuy) = Month(dtSell) Then
                    If dtBuy.Day >= dtSell.Day Then
                        blnLongTerm = True
                    End If
                End If
            End If
        End If

        ' The row 4 label shows LTCG or STCG according to blnLongTerm as just computed.
        If blnLongTerm Then
            sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
        Else
            sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
        End If


    End Sub

    Private Sub sprExchangeRate_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprExchangeRate.EditChange
        ' Values typed in row 0 are copied down so the user does not have to repeat them. The date
        ' goes to rows 2 and 4, the currency to rows 1, 2 and 4, and the column 4 rate to rows 2
        ' and 4. That row 4 copy is the multiplier the Change handler uses.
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
        If ShowDialogMSG("Do you want to fill details from Schedule PTI?") = Windows.Forms.DialogResult.Yes Then
            ' Only the four capital gain income heads are read from Schedule PTI. Each matching
            ' record adds one new row to the main grid.
            StrSql = "select * from SchedulePTI where AssesseeNo=" & intAssesseeNo.ToString & _
                            " and AY='" & strAY & "' and IncomeHead in ('STCG_Sec111A','STCG_Others','LTCG_Others','LTCG_Sec112A')"
            Dim dtPTI As DataTable = GetTable(StrSql)
            For i = 0 To dtPTI.Rows.Count - 1
                ' The new row goes just after the last non-empty row. The grid grows by one
                ' whenever that row is the final row or beyond. For example, with 5 non-empty rows
                ' and a RowCount of 6, row 5 is used and RowCount becomes 7, so one spare row
                ' stays at the bottom.
                Dim Row As Int16 = sprCapitalGain_Sheet1.NonEmptyRowCount - 1
                Row += 1
                If Row >= sprCapitalGain_Sheet1.RowCount - 1 Then sprCapitalGain_Sheet1.RowCount += 1

                Select Case dtPTI.Rows(i)("IncomeHead").ToString
                    Case "STCG_Sec111A"
                        sprCapitalGain_Sheet1.Cells(Row, 0).Text = "Pass Through Income in the nature of STCG @ 15%"
                    Case "STCG_Others"
                        sprCapitalGain_Sheet1.Cells(Row, 0).Text = "Pass Through Income in the nature of STCG @ applicable rates"
                    Case "LTCG_Others"
                        sprCapitalGain_Sheet1.Cells(Row, 0).Text = "Pass Through Income in the nature of LTCG @ 10%"
                    Case "LTCG_Sec112A"
                        sprCapitalGain_Sheet1.Cells(Row, 0).Text = "Pass Through Income in the nature of LTCG 112A"
                End Select

                ' A negative net figure is entered as a positive amount in column 12. A zero or
                ' positive figure goes to column 7 as text.
                If Val(dtPTI.Rows(i)("NetIncomeLoss").ToString) < 0 Then
                    sprCapitalGain_Sheet1.Cells(Row, 12).Text = -Val(dtPTI.Rows(i)("NetIncomeLoss").ToString)
                Else
                    sprCapitalGain_Sheet1.Cells(Row, 7).Text = dtPTI.Rows(i)("NetIncomeLoss").ToString
                End If

                ' Both date columns get "30/03/" followed by the first four characters of strAY.
                sprCapitalGain_Sheet1.Cells(Row, 9).Text = "30/03/" & Microsoft.VisualBasic.Left(strAY, 4)
                sprCapitalGain_Sheet1.Cells(Row, 13).Text = "30/03/" & Microsoft.VisualBasic.Left(strAY, 4)
            Next
            ' The refresh handler runs once, after all rows are added, not once per row.
            PicReferesh_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btn111Aapp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn111ANotapp.Click, btn111Aapp.Click
        ' Both 111A buttons share this handler. strDed is set before Show so the deduction form
        ' can read the "CG" value when it opens.
        frmDeductionOth.strDed = "CG"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()

    End Sub

    Private Sub mnuOpenPTI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenPTI.Click
        frmAssesseeOthInfo.Show()
        frmAssesseeOthInfo.BringToFront()
    End Sub

    Private Sub HideColumnsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideColumnsToolStripMenuItem.Click
        ' This hides whichever column holds the active cell. Columns hidden this way stay hidden
        ' until something else sets them visible again.
        sprCapitalGain_Sheet1.Columns(sprCapitalGain_Sheet1.ActiveColumnIndex).Visible = False
    End Sub

    Private Sub mnuShowHiddenColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowHiddenColumn.Click
        sprCapitalGain_Sheet1.Columns(26).Visible = True
        sprCapitalGain_Sheet1.Columns(27).Visible = True
    End Sub

End Class
