' Sets up the capital-gain form and opens its per-asset detail panels. The setup routine lays out
' the window and colours, picks the index table and column texts by the year string, and fills
' drop-down lists in the buyer and improvement grids. Clicking a cell button in the main grid
' records the row in the shared intAssetNo and strAssetType fields. It then opens the panel for
' that column and reloads its grid from the database rows for the current assessee, year and asset
' number. The database asset number is the grid row plus one.
Imports FarPoint.Win.Spread


Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form's look and year-dependent grid layout, so it must run before the grids are
    ''' shown. The year checks compare strings, not numbers. This works only because every value has
    ''' the same "YYYY-YY" shape. For example, "2019-20" &gt;= "2018-19" holds because '9' &gt; '8'
    ''' at the fourth character.
    ''' </summary>
    Private Sub DefaultSetting()

        ' When strFormStatus is "True" the form opens as a normal window at the same position as
        ' frmAssesseeIndex; otherwise it fills the screen.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

        TextBackColor(pnlmain)
        ' The nested loops reach only controls exactly three levels below the form, so buttons at
        ' other depths keep their own background image.
        For Each ctrl As Control In Me.Controls
            For Each cntrl1 As Control In ctrl.Controls
                For Each cntrl As Control In cntrl1.Controls
                    If TypeOf cntrl Is Button Then
                        cntrl.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                Next
            Next
        Next

        ' Clears the navigation flags and puts each button in grbCrtl into its mouse-leave look,
        ' so the form opens with no button highlighted.
        blnBack = False
        blnNext = False
        blnCntrl = False
        For Each ctrl As Control In grbCrtl.Controls
            If TypeOf ctrl Is Button Then
                MouseLeaveEvent(ctrl)
            End If
        Next

        ' The two index routines and the note on cell (0, 12) switch together at "2018-19", when
        ' the base date in the note moves from 1981 to 2001.
        If strAY >= "2018-19" Then
            CapitalGainGIndexFrom2018_19()
            sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-2001 then Acquisition Cost will be the fair market value as on 01-04-2001"
        Else
            CapitalGainGIndexUpTo2017_18()
            sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-1981 then Acquisition Cost will be the fair market value as on 01-04-1981"
        End If

        ' The year checks add up. A "2021-22" year passes all three, so it gets column 10 shown
        ' and locked, the renamed columns and the read-only section boxes.
        If strAY >= "2019-20" Then
            sprCapitalGain_Sheet1.Columns(10).Visible = True
            txtLTCGExemptCalculated.Enabled = False
        End If
        If strAY >= "2020-21" Then
            lblBuyback.Text = "4. Income from Buy Back of shares (Listed/Unlisted) by the company."
            sprCapitalGain_Sheet1.Columns(11).Label = "COA Without indexation (higher of A or B)"
            sprCapitalGain_Sheet1.Columns(12).Label = "Acquisition Cost   (A)"
            sprCapitalGain_Sheet1.Columns(14).Label = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)"
            sprCapitalGain_Sheet1.Columns(10).Locked = True
        End If

        If strAY >= "2021-22" Then
            txt947111A.ReadOnly = True
            txt947Not111A.ReadOnly = True
            btn111Aapp.Visible = True
            btn111ANotapp.Visible = True
            TextBackColor(btn111Aapp)
            TextBackColor(btn111ANotapp)
        End If

        ' Tints the listed columns (25 To 28 covers four columns) and turns the header text of
        ' columns 3 to 6 red; other columns keep their default colours.
        For ctr As Int16 = 0 To sprCapitalGain_Sheet1.ColumnCount - 1
            Select Case ctr
                Case 10, 11, 14, 16, 17, 19, 21, 22, 24, 25 To 28
                    sprCapitalGain_Sheet1.Columns(ctr).BackColor = Drawing.Color.FromArgb(236, 229, 255)
            End Select
            Select Case ctr
                Case 3 To 6
                    sprCapitalGain_Sheet1.ColumnHeader.Columns(ctr).ForeColor = Color.Red
            End Select
        Next

        sprCapitalGain.Width = pnlmain.Width - 50
        Call TextBackColorSubForm(grbCGBuyer)
        Call TextBackColorSubForm(grbDeemedCapital)
        Call TextBackColorSubForm(grbImprovement)
        Call TextBackColorSubForm(grbInvestment)
        Call TextBackColorSubForm(grbDTAA)
        ' Column 7 of the buyer grid becomes a drop-down of arrStateList. It searches on a single
        ' typed character and shows up to 15 entries at a time.
        Dim ComboCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboCellType.Items = arrStateList
        ComboCellType.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        ComboCellType.MaxDrop = 15
        ComboCellType.ListWidth = 0
        sprBuyer_Sheet1.Columns(7).CellType = ComboCellType
    End Sub

    ''' <summary>
    ''' Fills column 0 of the improvement grid with year strings running down from strAYLeft. Each
    ''' entry is the year plus the last two digits of the next year. With strAYLeft "2020" and a
    ''' year from "2018-19" on, the list runs "2020-21", "2019-20" … "2001-02". Earlier years run
    ''' down to "1981-82". The starting value given to inti is replaced by the loop. strAYLeft must
    ''' parse as an integer or CInt throws.
    ''' </summary>
    Private Sub ImprovementYear()
        Dim arrList As New ArrayList
        Dim strtemp As Object
        Dim inti As Integer = CInt(strAYLeft) - 1
        Dim StorageYear() As String
        If strAY >= "2018-19" Then
            For inti = CInt(strAYLeft) To 2001 Step -1
                strtemp = inti.ToString & "-" & Microsoft.VisualBasic.Right((inti + 1).ToString, 2)
                arrList.Add(strtemp)
            Next
        Else
            For inti = CInt(strAYLeft) To 1981 Step -1
                strtemp = inti.ToString & "-" & Microsoft.VisualBasic.Right((inti + 1).ToString, 2)
                arrList.Add(strtemp)
            Next
        End If

        ' ToArray with GetType(String) builds a typed array, because Items on the combo cell takes
        ' a String() rather than an ArrayList.
        StorageYear = CType(arrList.ToArray(GetType(String)), String())
        Dim ComboCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboCellType.Items = StorageYear
        sprImprovement_Sheet1.Columns(0).CellType = ComboCellType
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last cell, the grid gains one row, so entry can go on
    ''' without a separate add action.
    ''' </summary>
    Private Sub sprCapitalGain_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCapitalGain.Advance
        If e.AdvanceNext Then
            sprCapitalGain_Sheet1.RowCount += 1
        End If
    End Sub

    ''' <summary>
    ''' Opens the detail panel that belongs to the clicked column of the main grid. intAssetNo and
    ''' strAssetType are set before any panel opens, and the save and calculation code elsewhere on
    ''' the form reads these shared fields. Column 0 must hold an asset type; if it is blank the
    ''' method shows an error, moves focus to that cell and returns without opening anything.
    ''' </summary>
    Private Sub sprCapitalGain_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprCapitalGain.ButtonClicked
        Dim dtList As New DataTable
        intAssetNo = e.Row

        If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "" Then
            ShowErrorMessage("Please select Type of Asset in Row No. " & (intAssetNo + 1).ToString)
            sprCapitalGain_Sheet1.SetActiveCell(intAssetNo, 0)
            Exit Sub
        End If
        strAssetType = sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text
        Dim cntR As Integer
        Select Case e.Column
            ' Column 2 behaves as a button only when its cell type is ButtonCellType; otherwise
            ' the click is handed to CapitalGainCalculation for that row and column.
            Case 2
                If TypeOf (sprCapitalGain_Sheet1.Cells(e.Row, 2).CellType) Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    grbCGBuyer.Text = "Buyer's details of " & strAssetType
                    grbCGBuyer.Size = New Point(980, 321)
                    grbCGBuyer.Location = New Point(50, 100)
                    grbCGBuyer.Visible = True
                    grbCGBuyer.BringToFront()
                    ' Setting RowCount to 0 and then 2 clears the rows left from the last asset
                    ' before the saved buyers are loaded.
                    sprBuyer_Sheet1.RowCount = 0
                    sprBuyer_Sheet1.RowCount = 2
                    StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
                    dtList = Connect.GetTable(StrSql)
                    If dtList.Rows.Count > 0 Then
                        For cntR = 0 To dtList.Rows.Count - 1
                            ' The grid grows when the loop reaches its last row, so one blank row
                            ' is always left after the loaded buyers. With 2 rows and 2 records,
                            ' the second record (cntR = 1) meets 1 >= 1 and the grid grows to 3.
                            If cntR >= sprBuyer_Sheet1.RowCount - 1 Then
                                sprBuyer_Sheet1.RowCount += 1
                            End If
                            sprBuyer_Sheet1.Cells(cntR, 0).Text = dtList.Rows(cntR).Item("BuyName").ToString()
                            sprBuyer_Sheet1.Cells(cntR, 1).Text = dtList.Rows(cntR).Item("BuyPAN").ToString()
                            sprBuyer_Sheet1.Cells(cntR, 2).Text = dtList.Rows(cntR).Item("BuyAadhar").ToString()
                            sprBuyer_Sheet1.Cells(cntR, 3).Text = Val(dtList.Rows(cntR).Item("BuyPer").ToString())
                            sprBuyer_Sheet1.Cells(cntR, 4).Text = Val(dtList.Rows(cntR).Item("BuyAmount").ToString())
                            sprBuyer_Sheet1.Cells(cntR, 5).Text = dtList.Rows(cntR).Item("BuyAddress").ToString()
                            sprBuyer_Sheet1.Cells(cntR, 6).Text = dtList.Rows(cntR).Item("BuyPin").ToString()
                            sprBuyer_Sheet1.Cells(cntR, 7).Text = dtList.Rows(cntR).Item("Buystate").ToString()
                        Next
                    Else
                        ' When no buyers are saved yet, the first buyer's amount is filled in from
                        ' column 7 of the asset's row as a starting value.
                        sprBuyer_Sheet1.Cells(0, 4).Text = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                    End If
                    dtList.Dispose()
                Else
                    CapitalGainCalculation(e.Row, e.Column)
                End If
            ' Column 4 opens the non-resident exchange-rate panel. Columns 1 to 5 are cleared
            ' first, then each saved record is placed on a fixed row according to its Particulars
            ' text.
            Case 4
                grbNonResident.Visible = True
                grbNonResident.Size = New Point(801, 239)
                grbNonResident.Location = New Point(81, 130)
                sprExchangeRate_Sheet1.ClearRange(0, 1, sprExchangeRate_Sheet1.RowCount, 5, True)
                StrSql = "select * from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY.ToString & "' and AssetNo=" & (intAssetNo + 1).ToString & " "
                dtList.Clear()
                dtList = Connect.GetTable(StrSql)

                Dim intRow As Int16
                For cntR = 0 To dtList.Rows.Count - 1
                    Dim strPart As String = dtList.Rows(cntR).Item("Particulars").ToString
                    ' Maps each Particulars value to its row: SaleConsideration 0, Acquisition 1,
                    ' Expenditure 2, Balance 3, CapitalGain 4.
                    Select Case strPart
                        Case "SaleConsideration"
                            intRow = 0
                        Case "Acquisition"
                            intRow = 1
                        Case "Expenditure"
                            intRow = 2
                        Case "Balance"
                            intRow = 3
                        Case "CapitalGain"
                            intRow = 4
                    End Select
                    ' Row 4 holds a true/false flag in column 1 rather than an amount. A non-zero
                    ' saved AmountRs gives True; zero or non-numeric text gives False.
                    If intRow = 4 Then
                        sprExchangeRate_Sheet1.Cells(intRow, 1).Value = IIf(Val(dtList.Rows(cntR).Item("AmountRs").ToString) = 0, False, True)
                    Else
                        sprExchangeRate_Sheet1.Cells(intRow, 1).Value = dtList.Rows(cntR).Item("AmountRs").ToString
                    End If
                    sprExchangeRate_Sheet1.Cells(intRow, 2).Value = dtList.Rows(cntR).Item("CGDate").ToString
                    sprExchangeRate_Sheet1.Cells(intRow, 3).Value = dtList.Rows(cntR).Item("CurrencyRs").ToString
                    sprExchangeRate_Sheet1.Cells(intRow, 4).Value = dtList.Rows(cntR).Item("BuyingRate").ToString
                    sprExchangeRate_Sheet1.Cells(intRow, 5).Value = dtList.Rows(cntR).Item("SellingRate").ToString
                    sprExchangeRate_Sheet1.Cells(intRow, 6).Value = dtList.Rows(cntR).Item("AverageExchangeRate").ToString
                    sprExchangeRate_Sheet1.Cells(intRow, 7).Value = dtList.Rows(cntR).Item("ForeignAmt").ToString
                Next
                ' The caption on row 4 follows the gain type in column 26 of the asset row: "LTCG"
                ' gets the LTCG caption, and any other text gets the STCG caption.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" Then
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
                Else
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
                End If
                dtList.Dispose()
            ' Column 18 opens the improvement panel. If column 9 holds a valid sale date,
            ' intSaleIndex is set from the cost index of that date's year, so the improvement grid
            ' can use it. If the date is invalid, the earlier value of intSaleIndex stays.
            Case 18
                If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                    Dim dtmSaleDate As Date = DateValue(Format(CDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text), "dd/MM/yyyy"))
                    intSaleIndex = SearchCostIndex(FYOfDate(dtmSaleDate))
                End If
                txtTotalImprovement.Text = 0
                grbImprovement.Location = New Point(110, 350)
                grbImprovement.Size = New Point(427, 214)
                grbImprovement.Visible = True
                grbImprovement.BringToFront()
                ' Ten blank rows are set up; the grid grows only when there are more than ten
                ' saved improvements.
                sprImprovement_Sheet1.RowCount = 0
                sprImprovement_Sheet1.RowCount = 10
                StrSql = "select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & strAY & "'"
                dtList = New DataTable
                dtList = Connect.GetTable(StrSql)
                For cntR = 0 To dtList.Rows.Count - 1
                    If cntR >= sprImprovement_Sheet1.RowCount Then
                        sprImprovement_Sheet1.RowCount += 1
                    End If
                    sprImprovement_Sheet1.Cells(cntR, 0).Text = dtList.Rows(cntR).Item("ImprovementFY").ToString
                    sprImprovement_Sheet1.Cells(cntR, 1).Text = dtList.Rows(cntR).Item("ImprovementCost").ToString
                    sprImprovement_Sheet1.Cells(cntR, 2).Text = dtList.Rows(cntR).Item("ImprovementCostIndex").ToString
                    sprImprovement_Sheet1.Cells(cntR, 3).Text = dtList.Rows(cntR).Item("CostRate").ToString
                    ' The running total adds up column 2 (ImprovementCostIndex) of each loaded
                    ' row. Rows with empty or non-numeric text count as zero through Val.
                    txtTotalImprovement.Text = Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(cntR, 2).Value)
                Next
                grbImprovement.Focus()
                sprImprovement.Focus()
                sprImprovement_Sheet1.SetActiveCell(0, 0)
                dtList.Dispose()
            ' Column 29 opens the treaty panel. The non-resident message is only a notice; the
            ' panel still opens and loads for any residential status.
            Case 29
                If strResStatus <> "Non-Resident" Then
                    ShowMessage("Applicable for Non-Resident only.")
                End If
                ' Column 0 of the treaty grid becomes a drop-down of the country list held by a
                ' new ClsError instance.
                Dim ComboCellType As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
                Dim objError As New ClsError
                ComboCellType.Items = objError.arrCountryList
                sprDTAA_Sheet1.Columns(0).CellType = ComboCellType

                grbDTAA.Location = New Point(110, 410)
                grbDTAA.Size = New Point(1127, 158)
                grbDTAA.Visible = True
                grbDTAA.BringToFront()
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2
                dtList = New DataTable
                StrSql = "select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & " "
                dtList = Connect.GetTable(StrSql)
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2
                For cntR = 0 To dtList.Rows.Count - 1
                    sprDTAA_Sheet1.Cells(cntR, 0).Text = dtList.Rows(cntR).Item("CountryName").ToString()
                    sprDTAA_Sheet1.Cells(cntR, 1).Text = dtList.Rows(cntR).Item("CountryCode").ToString()
                    sprDTAA_Sheet1.Cells(cntR, 2).Text = dtList.Rows(cntR).Item("DTAAArticle").ToString()
                    sprDTAA_Sheet1.Cells(cntR, 3).Text = dtList.Rows(cntR).Item("TRCObtained").ToString()
                    sprDTAA_Sheet1.Cells(cntR, 4).Value = Val(dtList.Rows(cntR).Item("DTAAAmount").ToString())
                    sprDTAA_Sheet1.Cells(cntR, 5).Value = Val(dtList.Rows(cntR).Item("RateAsPerTreaty").ToString())
                    sprDTAA_Sheet1.Cells(cntR, 6).Value = dtList.Rows(cntR).Item("SecITAct").ToString()
                    sprDTAA_Sheet1.Cells(cntR, 7).Value = Val(dtList.Rows(cntR).Item("RateAsPerITAct").ToString())
                    sprDTAA_Sheet1.Cells(cntR, 8).Value = Val(dtList.Rows(cntR).Item("ApplicableRate").ToString())
                Next
                dtList.Dispose()
            ' Every other button column opens the investment panel. The panel loads the investment
            ' items for the gain type in column 26 of the asset row.
            Case Else
                ' The multiple-exemption checkbox shows only when the main grid has more than two
                ' non-empty rows.
                If sprCapitalGain_Sheet1.NonEmptyRowCount > 2 Then
                    chkMultipalExemption.Visible = True
                Else
                    chkMultipalExemption.Visible = False
                End If
                Call InvestItemList(Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text))

                txtTotalCGExempt.Text = 0
                grbInvestment.Location = New Point(110, 350)
                grbInvestment.Size = New Point(892, 300)
                grbInvestment.Visible = True
                grbInvestment.BringToFront()
                sprInvestment_Sheet1.RowCount = 0
                sprInvestment_Sheet1.RowCount = 2
                StrSql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & strAY & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
                dtList = Connect.GetTable(StrSql)
                If dtList.Rows.Count > 0 Then
                    ' When there are more saved investments than the two blank rows, Rows.Add
                    ' inserts the difference at index 1, so every record has a row. For example, 5
                    ' records add 3 rows for 5 in all.
                    If sprInvestment_Sheet1.RowCount < dtList.Rows.Count Then
                        sprInvestment_Sheet1.Rows.Add(1, dtList.Rows.Count - sprInvestment_Sheet1.Rows.Count)
                    End If
                    For cntR = 0 To dtList.Rows.Count - 1
                        sprInvestment_Sheet1.Cells(cntR, 0).Text = dtList.Rows(cntR).Item("GainInvestedIn").ToString
                        sprInvestment_Sheet1.Cells(cntR, 1).Text = dtList.Rows(cntR).Item("Section").ToString
                        sprInvestment_Sheet1.Cells(cntR, 2).Text = dtList.Rows(cntR).Item("InvestmentDate").ToString
                        sprInvestment_Sheet1.Cells(cntR, 3).Text = dtList.Rows(cntR).Item("InvestmentPeriod").ToString
                        sprInvestment_Sheet1.Cells(cntR, 4).Text = dtList.Rows(cntR).Item("InvestmentAmount").ToString
                        sprInvestment_Sheet1.Cells(cntR, 5).Text = dtList.Rows(cntR).Item("ExemptAmount").ToString
                        sprInvestment_Sheet1.Cells(cntR, 6).Value = dtList.Rows(cntR).Item("CapitalGain").ToString
                        ' txtTotalCGExempt is rebuilt as the sum of column 5 (ExemptAmount) of the
                        ' loaded rows, starting from the zero set above.
                        txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(cntR, 5).Value)
                    Next
                End If
                sprInvestment_Sheet1.SetActiveCell(0, sprInvestment_Sheet1.NonEmptyRowCount)
                sprInvestment.Focus()
                dtList.Dispose()
        End Select
    End Sub

End Class
