' Drives the capital gain entry screen. On load it sets window placement, colours and
' year-dependent grid columns, then fills the main grid and the improvement-year list while
' blnFormLoad is True. Keyboard handlers map Ctrl to showing or hiding the grbCrtl strip, and map
' function keys and Alt combinations to the same click handlers the toolbar buttons use. Clicking
' a button cell in the main grid stores the row in intAssetNo and its asset type in strAssetType.
' It then opens one pop-up group box (buyers, exchange rates, improvements, DTAA or investments)
' and fills its sheet from a table keyed by assessee, assessment year and the 1-based asset
' number.
Imports FarPoint.Win.Spread

Partial Public Class frmCapitalGain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any key press with Ctrl held takes one of the first two branches. So Ctrl only toggles
    ''' grbCrtl: the first press shows it at a fixed size, and the next press hides it and clears
    ''' blnCntrl.
    ''' </summary>
    Private Sub frmCapitalGain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And grbCrtl.Visible = False Then
            grbCrtl.Visible = True
            grbCrtl.Size = New Point(955, 42)
        ElseIf e.Control = True And grbCrtl.Visible = True Then
            grbCrtl.Visible = False
            blnCntrl = False
        Else

            ' Shortcut keys are checked only when Ctrl is not held. Each one calls the matching
            ' click handler with the KeyEventArgs as its EventArgs. The Alt shortcuts compare
            ' Modifiers for equality, so Alt must be the only modifier: Alt+Shift+Right matches
            ' nothing. F9 has no mapping.
            If e.KeyCode = Keys.F5 Then
                'F5 = Index
                TsbHome_Click(sender, e)
            ElseIf e.KeyCode = Keys.F6 Then
                'F6=Salary
                btnSalary_Click(sender, e)
            ElseIf e.KeyCode = Keys.F7 Then
                'F7=HP
                btnHP_Click(sender, e)
            ElseIf e.KeyCode = Keys.F8 Then
                'F8=Business
                btnBusiness_Click(sender, e)
            ElseIf e.KeyCode = Keys.F10 Then
                'F10=OS
                btnOS_Click(sender, e)
            ElseIf e.KeyCode = Keys.F11 Then
                'F11=Deductions
                btnDeduction_Click(sender, e)
            ElseIf e.KeyCode = Keys.F12 Then
                'F12=Tax Calculation
                btnTaxDetails_Click(sender, e)
            ElseIf e.KeyCode = Keys.Right And e.Modifiers = Keys.Alt Then
                'Alt+Right=Forward
                TsbNext_Click(sender, e)
            ElseIf e.KeyCode = Keys.Left And e.Modifiers = Keys.Alt Then
                'Alt+Left=Back
                TsbBack_Click(sender, e)
            ElseIf e.KeyCode = Keys.Y And e.Modifiers = Keys.Alt Then
                'Alt+Y=Update from Previous year
                picPreviousData_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Escape acts on KeyUp, which fires once per release, so holding the key down navigates back
    ''' only once.
    ''' </summary>
    Private Sub frmCapitalGain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            TsbBack_Click(sender, e)
        End If
    End Sub


    Private Sub frmCapitalGain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The caption is built from shared values set elsewhere: assessment year, assessee name,
        ' status and labSeniorCitizen.
        Me.Text = "TaxPro IT - Capital Gain - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen

        ' The tooltip lists three distance bands, each tied to a population range, for the
        ' agricultural land exemption box.
        Dim Toolip As String = "2 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than ten thousand but less than 1 lakh " _
           & vbCrLf & "6 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 1 lakh but less than 10 lakh" _
           & vbCrLf & "8 KM from the local limits of Municipality/Cantonment Board - If the population of the Municipality/Cantonment Board is more than 10 lakh"
        ToolTip1.SetToolTip(txtAgriLandExempt, Toolip)

        ' DefaultSetting runs before any data is loaded, so year-dependent labels, visible and
        ' locked columns and combo cell types are already in place when the grids are filled.
        DefaultSetting()
        blnFormLoad = True

        LoadDeemedCapital()
        LoadCapitalGains()
        ImprovementYear()
        ' This runs after all loading steps, so values written by those loads are what the change
        ' tracking starts from.
        ResetChanges(FormChangedComponent1)
        ' NonEmptyColumnCount counts columns up to the last one with data. If columns 0 to 4 hold
        ' data, the count is 5 and the cursor lands in row 0, column 5.
        sprCapitalGain_Sheet1.SetActiveCell(0, sprCapitalGain_Sheet1.NonEmptyColumnCount)

        blnFormLoad = False
    End Sub

    ''' <summary>
    ''' Sets up layout, colours and year-dependent grid settings only; no saved data is read here.
    ''' </summary>
    Private Sub DefaultSetting()

        ' The string "True" means windowed mode. The form is then placed at the same top-left
        ' corner as frmAssesseeIndex; any other value maximises it.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            Me.StartPosition = FormStartPosition.CenterScreen

            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

        TextBackColor(pnlmain)

        ' Three nested loops reach only controls exactly three levels below the form. Buttons
        ' nested at any other depth keep their own background image.
        For Each ctl As Control In Me.Controls
            For Each ctl1 As Control In ctl.Controls
                For Each ctl2 As Control In ctl1.Controls
                    If TypeOf ctl2 Is Button Then
                        ctl2.BackgroundImage = frmAssesseeIndex.btnViolet.BackgroundImage
                    End If
                Next
            Next
        Next

        blnBack = False
        blnNext = False
        blnCntrl = False

        ' Every button in grbCrtl goes through MouseLeaveEvent, so all start in the same look they
        ' return to when the pointer leaves them.
        For Each ctl As Control In grbCrtl.Controls
            If TypeOf ctl Is Button Then
                MouseLeaveEvent(CType(ctl, Button))
            End If
        Next

        ' strAY is compared as text. For labels shaped like "2019-20" this orders by year:
        ' "2019-20" >= "2018-19" because '9' > '8' at the fourth character. The branch picks the
        ' index table and the base-date note for column 12.
        If strAY >= "2018-19" Then
            CapitalGainGIndexFrom2018_19()
            sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-2001 then Acquisition Cost will be the fair market value as on 01-04-2001"

        Else
            CapitalGainGIndexUpTo2017_18()
            sprCapitalGain_Sheet1.Cells(0, 12).Note = "If the Asset is Purchased or Acquired by any mode referred to in section 49(1) before 01-04-1981 then Acquisition Cost will be the fair market value as on 01-04-1981"

        End If


        ' The year checks below are separate Ifs, not ElseIfs, so they add up. For "2021-22", all
        ' three blocks run: column 10 is shown, relabelled, locked, and the txt947 boxes turn
        ' read-only.
        If strAY >= "2019-20" Then
            sprCapitalGain_Sheet1.Columns(10).Visible = True
            txtLTCGExemptCalculated.Enabled = False
        End If

        If strAY >= "2020-21" Then
            lblBuyback.Text = "4. Income from Buy Back of shares (Listed/Unlisted) by the company."

            ' From 2020-21 the headers for columns 11, 12 and 14 describe a higher-of-A-or-B cost,
            ' and column 10 becomes locked after being made visible above.
            sprCapitalGain_Sheet1.Columns(11).Label = "COA Without indexation (higher of A or B)"
            sprCapitalGain_Sheet1.Columns(12).Label = "Acquisition Cost   (A)"

            sprCapitalGain_Sheet1.Columns(14).Label = "If LTCG asset acquired before 01/02/2018, Lower of (Sale & FMV )      (B)"

            sprCapitalGain_Sheet1.Columns(10).Locked = True
        End If


        ' From 2021-22 the two txt947 boxes can no longer be typed into, and the btn111Aapp and
        ' btn111ANotapp buttons are shown.
        If strAY >= "2021-22" Then
            txt947111A.ReadOnly = True
            txt947Not111A.ReadOnly = True
            btn111Aapp.Visible = True
            btn111ANotapp.Visible = True

            TextBackColor(btn111Aapp)
            TextBackColor(btn111ANotapp)

        End If

        ' Every column is visited once. The listed column indexes get a fixed background colour,
        ' and columns 3 to 6 get red header text. All other columns are left unchanged.
        For i As Int16 = 0 To sprCapitalGain_Sheet1.ColumnCount - 1
            Select Case i
                Case 10, 11, 14, 16, 17, 19, 21, 22, 24, 25, 26, 27, 28
                    sprCapitalGain_Sheet1.Columns(i).BackColor = Color.FromArgb(CType("&HFF", Byte), CType("&HEC", _
                                                       Byte), CType("&HE5", Byte), CType("&HFF", Byte))
                Case 3 To 6
                    sprCapitalGain_Sheet1.ColumnHeader.Columns(i).ForeColor = Color.FromName("RED")
            End Select
        Next
        ' The width follows pnlmain only here at setup; later resizing of the panel does not
        ' change it.
        sprCapitalGain.Width = pnlmain.Width - 50


        TextBackColorSubForm(grbCGBuyer)
        TextBackColorSubForm(grbDeemedCapital)

        TextBackColorSubForm(grbImprovement)
        TextBackColorSubForm(grbInvestment)
        TextBackColorSubForm(grbDTAA)

        ' Buyer column 7 becomes a state drop-down filled from arrStateList. Typing one letter
        ' jumps to a matching entry, and at most 15 entries show at once.
        Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType

        cmb.Items = arrStateList
        cmb.AutoSearch = FarPoint.Win.AutoSearch.SingleCharacter
        cmb.MaxDrop = 15
        cmb.ListWidth = 0
        sprBuyer_Sheet1.Columns(7).CellType = cmb
    End Sub
    ''' <summary>
    ''' Builds the list of financial-year labels for improvement sheet column 0, newest first. The
    ''' list runs down to 2001 from 2018-19 onward, and down to 1981 for earlier years.
    ''' </summary>
    Private Sub ImprovementYear()
        Dim arrData As New ArrayList()
        Dim strData As Object
        ' The value set here is replaced when the For loop starts, so the list begins at strAYLeft
        ' itself.
        Dim iFYLength As Integer = CInt(Convert.ToDouble(strAYLeft)) - 1
        Dim strFYList() As String
        If strAY >= "2018-19" Then
            ' Each label is the year, a dash, then the last two digits of the next year. With
            ' strAYLeft "2019" this gives "2019-20", "2018-19" and so on to "2001-02", which is 19
            ' entries.
            For iFYLength = Convert.ToDouble(strAYLeft) To 2001 Step -1
                strData = iFYLength.ToString & "-" & Microsoft.VisualBasic.Right((iFYLength + 1).ToString, 2)
                arrData.Add(strData)
            Next
        Else
            For iFYLength = Convert.ToDouble(strAYLeft) To 1981 Step -1
                strData = iFYLength.ToString & "-" & Microsoft.VisualBasic.Right((iFYLength + 1).ToString, 2)
                arrData.Add(strData)
            Next
        End If

        strFYList = arrData.ToArray(GetType(String))
        Dim cmb As New FarPoint.Win.Spread.CellType.ComboBoxCellType
        cmb.Items = strFYList
        sprImprovement_Sheet1.Columns(0).CellType = cmb

    End Sub

    ''' <summary>
    ''' When the user moves forward past the end of the sheet, one row is added so entry can go on.
    ''' </summary>
    Private Sub sprCapitalGain_Advance(sender As Object, e As AdvanceEventArgs) Handles sprCapitalGain.Advance
        If e.AdvanceNext = True Then
            sprCapitalGain_Sheet1.RowCount += 1
        End If
    End Sub


    ''' <summary>
    ''' e.Row is 0-based, while saved records use AssetNo = intAssetNo + 1. Nothing opens until
    ''' column 0 names the asset type. Clicking row 2 with no type shows "Row No. 3" and returns the
    ''' cursor to that row's type cell.
    ''' </summary>
    Private Sub sprCapitalGain_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCapitalGain.ButtonClicked
        Dim dt As New DataTable
        intAssetNo = e.Row
        If sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text = "" Then
            ShowErrorMessage("Please select Type of Asset in Row No. " & (intAssetNo + 1).ToString)
            sprCapitalGain_Sheet1.SetActiveCell(intAssetNo, 0)
            Exit Sub
        Else
            strAssetType = sprCapitalGain_Sheet1.Cells(intAssetNo, 0).Text
        End If
        ' Column 2 opens buyers, 4 opens exchange rates, 18 opens improvements and 29 opens DTAA.
        ' Any other button column opens the investment panel.
        Select Case e.Column
            Case 2
                ' Column 2 holds a button only in some rows. In the other rows the click goes to
                ' CapitalGainCalculation instead.
                If TypeOf sprCapitalGain_Sheet1.Cells(e.Row, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                    grbCGBuyer.Text = "Buyer's details of " & strAssetType
                    grbCGBuyer.Size = New Point(980, 321)
                    grbCGBuyer.Location = New Point(50, 100)
                    grbCGBuyer.Visible = True
                    grbCGBuyer.BringToFront()
                    ' Setting RowCount to 0 and then to 2 drops the previous asset's buyers and
                    ' leaves two blank rows.
                    sprBuyer_Sheet1.RowCount = 0
                    sprBuyer_Sheet1.RowCount = 2
                    ' In strAY, backslashes are doubled and single quotes are doubled before it is
                    ' placed inside the quoted SQL literal.
                    StrSql = "select * From CGBuyer where AssesseeNo='" & intAssesseeNo.ToString & "' and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
                    dt = GetTable(StrSql)
                    If dt.Rows.Count > 0 Then
                        Dim iLoop As Integer
                        For iLoop = 0 To dt.Rows.Count - 1
                            ' The sheet keeps one blank row after the last loaded buyer. With 2
                            ' rows and 3 saved buyers, rows are added at iLoop 1 and 2, ending
                            ' with 4 rows.
                            If iLoop >= (sprBuyer_Sheet1.RowCount - 1) Then
                                sprBuyer_Sheet1.RowCount += 1

                            End If
                            sprBuyer_Sheet1.Cells(iLoop, 0).Text = dt.Rows(iLoop).Item("BuyName").ToString
                            sprBuyer_Sheet1.Cells(iLoop, 1).Text = dt.Rows(iLoop).Item("BuyPAN").ToString
                            sprBuyer_Sheet1.Cells(iLoop, 2).Text = dt.Rows(iLoop).Item("BuyAadhar").ToString
                            sprBuyer_Sheet1.Cells(iLoop, 3).Text = Val(dt.Rows(iLoop).Item("BuyPer").ToString)
                            sprBuyer_Sheet1.Cells(iLoop, 4).Text = Val(dt.Rows(iLoop).Item("BuyAmount").ToString)
                            sprBuyer_Sheet1.Cells(iLoop, 5).Text = dt.Rows(iLoop).Item("BuyAddress").ToString
                            sprBuyer_Sheet1.Cells(iLoop, 6).Text = dt.Rows(iLoop).Item("BuyPin").ToString
                            sprBuyer_Sheet1.Cells(iLoop, 7).Text = dt.Rows(iLoop).Item("Buystate").ToString

                        Next

                    Else
                        ' With no saved buyers, the first buyer's amount defaults to column 7 of
                        ' the asset row; Val turns a blank cell into 0.
                        sprBuyer_Sheet1.Cells(0, 4).Text = Val(sprCapitalGain_Sheet1.Cells(intAssetNo, 7).Value)
                    End If
                    dt.Dispose()
                Else
                    CapitalGainCalculation(e.Row, e.Column)

                End If
            Case 4
                grbNonResident.Visible = True
                grbNonResident.Size = New Point(801, 239)
                grbNonResident.Location = New Point(81, 130)

                ' Clears data in the five columns starting at column 1 across all rows; the row
                ' captions in column 0 stay.
                sprExchangeRate_Sheet1.ClearRange(0, 1, sprExchangeRate_Sheet1.RowCount, 5, True)
                StrSql = "select * from CGExchangeRate where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' and AssetNo=" & (intAssetNo + 1).ToString & " "
                dt.Clear()
                dt = GetTable(StrSql)

                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim iRowNo As Integer
                    ' Each saved record goes to a fixed row by its Particulars text: sale
                    ' consideration is row 0, and capital gain is row 4.
                    Select Case dt.Rows(i).Item("Particulars").ToString
                        Case "SaleConsideration"
                            iRowNo = 0
                        Case "Acquisition"
                            iRowNo = 1
                        Case "Expenditure"
                            iRowNo = 2
                        Case "Balance"
                            iRowNo = 3
                        Case "CapitalGain"
                            iRowNo = 4
                    End Select
                    ' Row 4 column 1 holds a true/false value, not an amount. An AmountRs of "0"
                    ' or blank gives False, while "1250" gives True.
                    If iRowNo = 4 Then '5th row
                        sprExchangeRate_Sheet1.Cells(iRowNo, 1).Value = IIf(Val(dt.Rows(i).Item("AmountRs").ToString) = 0, False, True)
                    Else
                        sprExchangeRate_Sheet1.Cells(iRowNo, 1).Value = dt.Rows(i).Item("AmountRs").ToString
                    End If

                    sprExchangeRate_Sheet1.Cells(iRowNo, 2).Value = dt.Rows(i).Item("CGDate").ToString
                    sprExchangeRate_Sheet1.Cells(iRowNo, 3).Value = dt.Rows(i).Item("CurrencyRs").ToString
                    sprExchangeRate_Sheet1.Cells(iRowNo, 4).Value = dt.Rows(i).Item("BuyingRate").ToString
                    sprExchangeRate_Sheet1.Cells(iRowNo, 5).Value = dt.Rows(i).Item("SellingRate").ToString
                    sprExchangeRate_Sheet1.Cells(iRowNo, 6).Value = dt.Rows(i).Item("AverageExchangeRate").ToString
                    sprExchangeRate_Sheet1.Cells(iRowNo, 7).Value = dt.Rows(i).Item("ForeignAmt").ToString
                Next
                ' Only the exact text "LTCG" in column 26 gives the LTCG caption; any other text,
                ' blank included, shows STCG.
                If sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text = "LTCG" Then
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-LTCG"
                Else
                    sprExchangeRate_Sheet1.Cells(4, 0).Text = "Capital Gains (Rs.)-STCG"
                End If
                dt.Dispose()

            Case 18
                'Capital Gain - Improvement
                If IsDate(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text) Then
                    Dim dtSaleDate As Date = DateValue(Format(Convert.ToDateTime(sprCapitalGain_Sheet1.Cells(intAssetNo, 9).Text), "dd/MM/yyyy"))
                    intSaleIndex = SearchCostIndex(FYOfDate(dtSaleDate))
                End If

                ' The total is rebuilt from scratch by summing column 2, the indexed cost of each
                ' loaded row. Rows of 100000 and 50000 give 150000.
                txtTotalImprovement.Text = 0
                grbImprovement.Location = New Point(110, 350)
                grbImprovement.Size = New Point(427, 214)
                grbImprovement.Visible = True
                grbImprovement.BringToFront()
                ' Starts with 10 blank rows. A row is added only when more than 10 improvements
                ' are saved, so a full sheet has no spare row.
                sprImprovement_Sheet1.RowCount = 0
                sprImprovement_Sheet1.RowCount = 10
                StrSql = "select * from CGImprovement where AssesseeNo=" & intAssesseeNo.ToString & " and AssetNo=" & (intAssetNo + 1).ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "'"
                dt = New DataTable
                dt = GetTable(StrSql)
                For i As Integer = 0 To dt.Rows.Count - 1
                    If i >= sprImprovement_Sheet1.RowCount Then
                        sprImprovement_Sheet1.RowCount += 1

                    End If
                    sprImprovement_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("ImprovementFY").ToString
                    sprImprovement_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("ImprovementCost").ToString
                    sprImprovement_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("ImprovementCostIndex").ToString
                    sprImprovement_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("CostRate").ToString
                    txtTotalImprovement.Text = Val(txtTotalImprovement.Text) + Val(sprImprovement_Sheet1.Cells(i, 2).Value)
                Next
                ' Focus moves to the improvement grid's first cell so year selection can start at
                ' once.
                grbImprovement.Focus()
                sprImprovement.Focus()
                sprImprovement_Sheet1.SetActiveCell(0, 0)
                dt.Dispose()
            Case 29
                ' The message is only a notice. The DTAA panel still opens and loads for any
                ' residential status.
                If strResStatus <> "Non-Resident" Then
                    ShowMessage("Applicable for Non-Resident only.")
                End If

                ' The country drop-down for column 0 is rebuilt from a new ClsError instance on
                ' each click.
                Dim combo As New FarPoint.Win.Spread.CellType.ComboBoxCellType
                Dim NewClsError As New ClsError
                combo.Items = NewClsError.arrCountryList
                sprDTAA_Sheet1.Columns(0).CellType = combo

                grbDTAA.Location = New Point(110, 410)
                grbDTAA.Size = New Point(1127, 158)
                grbDTAA.Visible = True
                grbDTAA.BringToFront()
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2

                Dim DtDTAA As New DataTable
                StrSql = "select * from CGDTAA where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' and AssetNo=" & (intAssetNo + 1).ToString & " "
                DtDTAA = GetTable(StrSql)
                sprDTAA_Sheet1.RowCount = 0
                sprDTAA_Sheet1.RowCount = 2
                For i As Integer = 0 To DtDTAA.Rows.Count - 1
                    sprDTAA_Sheet1.Cells(i, 0).Text = DtDTAA.Rows(i).Item("CountryName").ToString
                    sprDTAA_Sheet1.Cells(i, 1).Text = DtDTAA.Rows(i).Item("CountryCode").ToString
                    sprDTAA_Sheet1.Cells(i, 2).Text = DtDTAA.Rows(i).Item("DTAAArticle").ToString
                    sprDTAA_Sheet1.Cells(i, 3).Text = DtDTAA.Rows(i).Item("TRCObtained").ToString
                    ' Numeric fields go through Val, so blank or non-numeric saved text shows as
                    ' 0.
                    sprDTAA_Sheet1.Cells(i, 4).Value = Val(DtDTAA.Rows(i).Item("DTAAAmount").ToString)
                    sprDTAA_Sheet1.Cells(i, 5).Value = Val(DtDTAA.Rows(i).Item("RateAsPerTreaty").ToString)
                    sprDTAA_Sheet1.Cells(i, 6).Value = DtDTAA.Rows(i).Item("SecITAct").ToString
                    sprDTAA_Sheet1.Cells(i, 7).Value = Val(DtDTAA.Rows(i).Item("RateAsPerITAct").ToString)
                    sprDTAA_Sheet1.Cells(i, 8).Value = Val(DtDTAA.Rows(i).Item("ApplicableRate").ToString)
                    sprDTAA_Sheet1.Cells(i, 9).Text = DtDTAA.Rows(i).Item("CGTYPE").ToString
                Next
                DtDTAA.Dispose()
            Case Else
                ' The exemption options show only when more than two rows of the main grid hold
                ' data.
                If sprCapitalGain_Sheet1.NonEmptyRowCount > 2 Then
                    chkMultipalExemption.Visible = True
                    Label21.Visible = True
                    chkLTCG20.Visible = True

                Else
                    chkMultipalExemption.Visible = False
                    Label21.Visible = False
                    chkLTCG10.Visible = False
                    chkLTCG20.Visible = False
                End If
                ' The investment choices depend on the trimmed column 26 text of the clicked
                ' asset, the same cell that sets the LTCG/STCG caption.
                InvestItemList(Trim(sprCapitalGain_Sheet1.Cells(intAssetNo, 26).Text))


                ' The exempt total restarts at 0 and is summed from column 5 (ExemptAmount) of
                ' each loaded record.
                txtTotalCGExempt.Text = 0
                grbInvestment.Location = New Point(110, 350)
                grbInvestment.Size = New Point(1300, 300)
                grbInvestment.Visible = True
                grbInvestment.BringToFront()
                sprInvestment_Sheet1.RowCount = 0
                sprInvestment_Sheet1.RowCount = 2
                StrSql = "select * from CGInvestment where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(Replace(strAY, "\", "\\"), "'", "''") & "' and AssetNo=" & (intAssetNo + 1).ToString & ""
                dt = GetTable(StrSql)
                If dt.Rows.Count > 0 Then
                    ' Rows.Add inserts the missing rows at index 1 so every record has a row. Five
                    ' records on a 2-row sheet add 3 rows, giving 5.
                    If sprInvestment_Sheet1.RowCount < dt.Rows.Count Then
                        sprInvestment_Sheet1.Rows.Add(1, dt.Rows.Count - sprInvestment_Sheet1.Rows.Count)

                    End If
                    For dtr As Integer = 0 To dt.Rows.Count - 1
                        sprInvestment_Sheet1.Cells(dtr, 0).Text = dt.Rows(dtr).Item("GainInvestedIn").ToString
                        sprInvestment_Sheet1.Cells(dtr, 1).Text = dt.Rows(dtr).Item("Section").ToString
                        sprInvestment_Sheet1.Cells(dtr, 2).Text = dt.Rows(dtr).Item("InvestmentDate").ToString
                        sprInvestment_Sheet1.Cells(dtr, 3).Text = dt.Rows(dtr).Item("InvestmentPeriod").ToString
                        sprInvestment_Sheet1.Cells(dtr, 4).Text = dt.Rows(dtr).Item("InvestmentAmount").ToString
                        sprInvestment_Sheet1.Cells(dtr, 5).Text = dt.Rows(dtr).Item("ExemptAmount").ToString
                        sprInvestment_Sheet1.Cells(dtr, 6).Value = dt.Rows(dtr).Item("CapitalGain").ToString
                        sprInvestment_Sheet1.Cells(dtr, 8).Text = dt.Rows(dtr).Item("ASDepositDate").ToString
                        sprInvestment_Sheet1.Cells(dtr, 9).Text = dt.Rows(dtr).Item("ASAccountNo").ToString
                        sprInvestment_Sheet1.Cells(dtr, 10).Text = dt.Rows(dtr).Item("ASIFSCode").ToString
                        txtTotalCGExempt.Text = Val(txtTotalCGExempt.Text) + Val(sprInvestment_Sheet1.Cells(dtr, 5).Value)
                    Next

                End If
                sprInvestment_Sheet1.SetActiveCell(0, sprInvestment_Sheet1.NonEmptyRowCount)
                sprInvestment.Focus()
                dt.Dispose()

        End Select
    End Sub
End Class
