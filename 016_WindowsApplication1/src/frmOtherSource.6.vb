' Drives the other-sources income screen. It fills the income-nature combo list for the selected
' assessment year, styles the form, and switches the main income grid between the assessee's own
' rows and a minor's rows. In the grid, column 0 holds the source text and columns 2 to 6 hold
' income, expenses, expense description, taxable amount and other info. Those columns map one to
' one onto the OthIncome table, keyed by AssesseeNo, AY and MinorNo, where 0 means the assessee.
' The NSC accrued-interest sheet and the clubbed-income text boxes keep their own running totals
' whenever a value changes.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the list of income natures shown in column 0 of the main grid. The list depends on
    ''' strAY, so it must run after strAY is set and again whenever the year changes.
    ''' </summary>
    Private Sub OSNatureOfIncomeList()
        Dim producttypeList() As String

        ' Assessment years are compared as strings. This only orders correctly because every year
        ' has the same "YYYY-YY" shape: "2020-21" < "2022-23" is True, and so is "2021-22" <
        ' "2022-23". Three lists result: one for 2021-22 exactly, one for earlier years, and one
        ' for 2022-23 and later.
        If strAY < "2022-23" Then
            If strAY = "2021-22" Then
                ' The 2021-22 list has "Dividend income u/s 2(22)(e)", the section 10 disallowance
                ' entry, and the DTAA special-rate entry. It does not have the u/s115BBDA domestic
                ' dividend entry.
                producttypeList = New String() {"Accrued Interest on NSC", "Accrued Interest", _
                                          "Accrued Interest on CTD",
                                          "Accrued Interest on Sukanya Samridhi Account",
                                          "Allowances (Salary) received by Member of Parliament",
                                          "Allowances (other than daily) received by MLA",
                                          "Bank Saving A/c Interest", _
                                          "Bank FDR Interest", "Deduction Not allowable u/s 58", "Deemed Income u/s 115BBE", "Deemed income chargeable to Tax u/s 59", "Dividend", "Dividend income u/s 2(22)(e)", "Director Fees", _
                                          "Daily allowances received by MLA",
                                           "Dividends (other than refered to in Sec. 115-O) received by Foreign Company & NRI (u/s 115A)", _
                                         "Defense Medical Disability Pension", _
                                        "Family Pension", _
                                        "Ground Rent", "Interest on Government Securities", "Interest on Other Securities", "Interest on Debentures", "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]", _
                                        "Interest on IT Refund", _
                                        "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)", _
                                        "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)", _
                                        "Interest on Employee Contribution to Provident Fund", _
                                        "Interest on Kisan Vikas Patras", "Interest on Fixed(Term) Deposites", _
                                        "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)", _
                                        "Interest Received from", "Interest from Cooperative Society", "Income from Patent u/s 115BBF", "Income from Transfer of Carbon Credits u/s 115BBG", "Income from units of UTI / Mutual Fund / Specified Co.", _
                                        "Income from Royalties", "Income from Undisclosed Sources", "Income from owning Race Horses", _
                                        "Income form Subletting", "Income from transfer of units of the Unit Scheme, 1964", _
                                        "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)", _
                                        "Income from Securitization Trust [u/s 10(35A)]", "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]", _
                                        "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]", _
                                        "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]", _
                                        "Income of New Pension System Trust", "Income of Prasar Bharati 10(23BBH)", _
                                        "Income Received by Foreign Company in Indian Currency for Import of Crude Oil", _
      "Income due to disallowance of exemption under clause of section 10", _
                                        "Investment Income u/s 115E(a)", "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)", _
                                        "Other Dividend", _
                                        "Post Office Interest", "PPF Interest", "Pass Through Income in the Nature of Other Sources", _
                                        "Rent from Plant, Machinery Or Furniture", "Rent from Building with Plant, Machinery Or Furniture", _
                                        "Sum Received under Keyman Insurance Policy", "Sum received under a Life Insurance Policy", _
                                        "Scholarships granted to meet the cost of education u/s 10(16)", _
                                        "Voluntary Contributions/Donation for the Corpus", "Winnings from Lotteries, Card Games, Gambling, etc.", _
                                     "Winnings from Races including Horse Races", _
                                     "Tax on Dividend of an Indian Company from specified foreign Company-115BBD", _
                                    "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)", _
                                    "Statuory Provident Fund received u/s 10(11)", "Recognised Provident Fund received u/s 10(12)", _
                                    "Approved superannuation fund received u/s 10(13)", "Award instituted by Government u/s 10(17A)", _
                                    "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)", _
                                    "Armed Forces Family pension in case of death during operational duty u/s 10(19)", _
                                    "Any income as referred to in section u/s 10(26)", "Any income as referred to in section u/s 10(26AAA)", _
                        "Income Chargeable to special rates in India as per DTAA", _
                        "Other (Specify)"}
            Else
                ' The list for years before 2021-22 is the only one with "Dividend Income from
                ' Domestic Company u/s115BBDA". The minor-switch handler below looks for exactly
                ' that text. It has no DTAA entry and no section 10 disallowance entry.
                producttypeList = New String() {"Accrued Interest on NSC", "Accrued Interest", _
                                          "Accrued Interest on CTD",
                                          "Accrued Interest on Sukanya Samridhi Account",
                                          "Allowances (Salary) received by Member of Parliament",
                                          "Allowances (other than daily) received by MLA",
                                          "Bank Saving A/c Interest", _
                                          "Bank FDR Interest", "Deduction Not allowable u/s 58", "Deemed Income u/s 115BBE", "Deemed income chargeable to Tax u/s 59", "Dividend", "Dividend Income from Domestic Company u/s115BBDA", "Director Fees", _
                                          "Daily allowances received by MLA",
                                           "Dividends (other than refered to in Sec. 115-O) received by Foreign Company & NRI (u/s 115A)", _
                                         "Defense Medical Disability Pension", _
                                        "Family Pension", _
                                        "Ground Rent", "Interest on Government Securities", "Interest on Other Securities", "Interest on Debentures", "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]", _
                                        "Interest on IT Refund", _
                                        "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)", _
                                        "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)", _
                                        "Interest on Employee Contribution to Provident Fund", _
                                        "Interest on Kisan Vikas Patras", "Interest on Fixed(Term) Deposites", _
                                        "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)", _
                                        "Interest Received from", "Interest from Cooperative Society", "Income from Patent u/s 115BBF", "Income from Transfer of Carbon Credits u/s 115BBG", "Income from units of UTI / Mutual Fund / Specified Co.", _
                                        "Income from Royalties", "Income from Undisclosed Sources", "Income from owning Race Horses", _
                                        "Income form Subletting", "Income from transfer of units of the Unit Scheme, 1964", _
                                        "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)", _
                                        "Income from Securitization Trust [u/s 10(35A)]", "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]", _
                                        "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]", _
                                        "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]", _
                                        "Income of New Pension System Trust", "Income of Prasar Bharati 10(23BBH)", _
                                        "Income Received by Foreign Company in Indian Currency for Import of Crude Oil", _
      "Investment Income u/s 115E(a)", "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)", _
                                        "Other Dividend", _
                                        "Post Office Interest", "PPF Interest", "Pass Through Income in the Nature of Other Sources", _
                                        "Rent from Plant, Machinery Or Furniture", "Rent from Building with Plant, Machinery Or Furniture", _
                                        "Sum Received under Keyman Insurance Policy", "Sum received under a Life Insurance Policy", _
                                        "Scholarships granted to meet the cost of education u/s 10(16)", _
                                        "Voluntary Contributions/Donation for the Corpus", "Winnings from Lotteries, Card Games, Gambling, etc.", _
                                     "Winnings from Races including Horse Races", _
                                     "Tax on Dividend of an Indian Company from specified foreign Company-115BBD", _
                                    "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)", _
                                    "Statuory Provident Fund received u/s 10(11)", "Recognised Provident Fund received u/s 10(12)", _
                                    "Approved superannuation fund received u/s 10(13)", "Award instituted by Government u/s 10(17A)", _
                                    "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)", _
                                    "Armed Forces Family pension in case of death during operational duty u/s 10(19)", _
                                    "Any income as referred to in section u/s 10(26)", "Any income as referred to in section u/s 10(26AAA)", _
                        "Other (Specify)"}
            End If

        Else
            ' From 2022-23 on, the non-resident dividend entry changes to the u/s 115A(1)(a)(i)
            ' wording. The list also gains the four provident-fund interest proviso entries, the
            ' two u/s 89A retirement-benefit entries, and "Income Claimed Exempt u/s 10" just
            ' before "Other (Specify)".
            producttypeList = New String() {"Accrued Interest on NSC", "Accrued Interest", _
                                          "Accrued Interest on CTD",
                                          "Accrued Interest on Sukanya Samridhi Account",
                                          "Allowances (Salary) received by Member of Parliament",
                                          "Allowances (other than daily) received by MLA",
                                          "Bank Saving A/c Interest", _
                                          "Bank FDR Interest", "Deduction Not allowable u/s 58", "Deemed Income u/s 115BBE", "Deemed income chargeable to Tax u/s 59", "Dividend", "Dividend income u/s 2(22)(e)", _
                                          "Dividends in case of non-residents u/s 115A(1)(a)(i)", "Director Fees", _
                                          "Daily allowances received by MLA",
                                         "Defense Medical Disability Pension", _
                                        "Family Pension", _
                                        "Ground Rent", "Interest on Government Securities", "Interest on Other Securities", "Interest on Debentures", "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]", _
                                        "Interest on IT Refund", _
                                        "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)", _
                                        "Interest on Govt. Securities purchased in Foreign Currency (u/s 115A)", _
                                        "Interest on Employee Contribution to Provident Fund", _
                                        "Interest on Kisan Vikas Patras", "Interest on Fixed(Term) Deposites", _
                                        "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)", _
                                        "Interest Received from", "Interest from Cooperative Society", "Income from Patent u/s 115BBF", "Income from Transfer of Carbon Credits u/s 115BBG", "Income from units of UTI / Mutual Fund / Specified Co.", _
                                        "Income from Royalties", "Income from Undisclosed Sources", "Income from owning Race Horses", _
                                        "Income form Subletting", "Income from transfer of units of the Unit Scheme, 1964", _
                                        "Income from Units of UTI / Mutual Fund purchased in Foreign Currency  (u/s 115A)", _
                                        "Income from Securitization Trust [u/s 10(35A)]", "Income from Royalty And Technical Services [u/s 115A(1)(b)(A)]", _
                                        "Income from Royalty And Technical Services [u/s 115A(1)(b)(B)]", _
                                        "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]", _
                                        "Income of New Pension System Trust", "Income of Prasar Bharati 10(23BBH)", _
                                        "Income Received by Foreign Company in Indian Currency for Import of Crude Oil", _
      "Income due to disallowance of exemption under clause of section 10", _
                                        "Investment Income u/s 115E(a)", "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)", _
                                        "Other Dividend", _
                                        "Post Office Interest", "PPF Interest", "Pass Through Income in the Nature of Other Sources", _
                                        "Rent from Plant, Machinery Or Furniture", "Rent from Building with Plant, Machinery Or Furniture", _
                                        "Sum Received under Keyman Insurance Policy", "Sum received under a Life Insurance Policy", _
                                        "Scholarships granted to meet the cost of education u/s 10(16)", _
                                        "Voluntary Contributions/Donation for the Corpus", "Winnings from Lotteries, Card Games, Gambling, etc.", _
                                     "Winnings from Races including Horse Races", _
                                     "Tax on Dividend of an Indian Company from specified foreign Company-115BBD", _
                                    "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)", _
                                    "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(11)", _
            "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(11)", _
            "Interest accrued on contributions to provident fund to the extent taxable as per first proviso to section 10(12)", _
            "Interest accrued on contributions to provident fund to the extent taxable as per second proviso to section 10(12)", _
            "Retirement benefit in a notified country u/s 89A", _
            "Retirement benefit in a other than notified country u/s 89A", _
            "Statuory Provident Fund received u/s 10(11)", "Recognised Provident Fund received u/s 10(12)", _
                                    "Approved superannuation fund received u/s 10(13)", "Award instituted by Government u/s 10(17A)", _
                                    "Pension received by winner of Param Vir Chakra Or Maha Vir Chakra Or Vir Chakra Or such other gallantry award u/s 10(18)", _
                                    "Armed Forces Family pension in case of death during operational duty u/s 10(19)", _
                                    "Any income as referred to in section u/s 10(26)", "Any income as referred to in section u/s 10(26AAA)", _
                        "Income Chargeable to special rates in India as per DTAA", _
                        "Income Claimed Exempt u/s 10", "Other (Specify)"}
        End If

        ' The combo cell type is set on the whole of column 0, so every row, including rows added
        ' later, offers the same list.
        With sprOthIncome_Sheet1
            Dim cbt As New FarPoint.Win.Spread.CellType.ComboBoxCellType
            cbt.Items = producttypeList
            ' Editable lets the user type a source that is not in the list. Saved rows keep
            ' whatever text was in the cell, whether it came from the list or was typed.
            cbt.Editable = True
            ' Shows up to 20 entries in the drop-down before it scrolls.
            cbt.MaxDrop = 20
            cbt.ListWidth = 0
            .Columns(0).CellType = cbt
        End With
    End Sub
    ''' <summary>
    ''' Applies the form's one-time look: text-box colours, window placement, the title bar, grid
    ''' row colours and button hover handling. It also sets the default option button.
    ''' </summary>
    Private Sub DefaultSetting()
        TextBackColor(Panel1)
        ' strFormStatus is compared as the string "True", not as a Boolean. When it matches, the
        ' form opens as a normal window placed at frmAssesseeIndex's top-left corner. Otherwise it
        ' opens maximised.
        If strFormStatus = "True" Then
            Me.WindowState = FormWindowState.Normal
            StartPosition = FormStartPosition.CenterScreen
            Me.Left = frmAssesseeIndex.Left
            Me.Top = frmAssesseeIndex.Top
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' The title always shows the assessment year, the assessee's name and status, and
        ' labSeniorCitizen. When blnNewTaxRegime is set, the suffix "(Opted New Tax Regime)" is
        ' added.
        If blnNewTaxRegime = True Then
            Me.Text = "TaxPro IT - Other Source - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen & " (Opted New Tax Regime)"
        Else
            Me.Text = "TaxPro IT - Other Source - A.Y. " & strAY & " - " & strAssesseeName & " (" & strAssesseeStatus & " ) " & labSeniorCitizen
        End If
        SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)

        TextBackColor(txtTotalIncome)
        TextBackColor(txtExpenses)
        TextBackColor(txtOthIncTotalTaxableIncome)
        TextBackColor(txtIncOS)
        TextBackColor(txtRaceHorsesProfit)
        TextBackColor(txtOthIncomeCommonExpences)
        TextBackColor(txtNSCAccruedInt)
        TextBackColor(txtOthPerTaxableIncomeTotal)
        TextBackColor(txtWinningLot)
        TextBackColor(txtTotalImovable)
        MouseLeaveEvent(btnRecalculate)
        MouseLeaveEvent(btnAINSCCancel)
        MouseLeaveEvent(btnSaveImmovable)
        MouseLeaveEvent(btnAINSCSave)
        MouseLeaveEvent(btnCommonExpenses)
        MouseLeaveEvent(btnCustomise)
        MouseLeaveEvent(btnVoluntary)
        MouseLeaveEvent(btnKVPClose)
        MouseLeaveEvent(btnKVPSave)
        TextBackColor(txtAmtOthWCon)
        ' The rdoViiiIssue option starts checked each time these defaults are applied.
        rdoViiiIssue.Checked = True
        ' Only Button controls directly inside grbCrtl get the hover handling. Other control types
        ' in that group, and buttons nested deeper, are skipped.
        For Each ctl As Control In grbCrtl.Controls
            If TypeOf ctl Is Button Then
                MouseLeaveEvent(ctl)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Toggles the main grid into a minor's income view. The clicked row gives the minor number:
    ''' row 0 is minor 1, row 2 is minor 3. Clicking the row of the minor who is already open only
    ''' closes that view. Clicking another row closes the open view and then opens the one clicked.
    ''' </summary>
    Private Sub sprMinorIncome_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprMinorIncome.ButtonClicked
        Dim blnSaveFirst As Boolean = True

        SetSpreadMinorColor(sprOthIncome_Sheet1)
        If lblCloseMinorIncome.Visible = True Then

            ' The open minor view is closed first so the grid is back in the assessee's state
            ' before it is saved under MinorNo 0 below.
            labCloseMinorIncome_Click(Nothing, Nothing)
            ' e.Row is zero-based and intMinorNo is one-based. So clicking row 1 while minor 2 is
            ' open matches, and the handler stops after closing.
            If (e.Row + 1) = intMinorNo Then
                blnSaveFirst = False
            Else
                blnSaveFirst = True
            End If

        End If
        If blnSaveFirst = True Then
            ' Records the taxable amount of the u/s115BBDA dividend row in dbl115BDMain, read from
            ' column 1. Each row before the match resets the total to 0, and Exit For stops at the
            ' first match. With the match on row 3 holding 5000, the result is 5000. With no match
            ' it is 0, or left unchanged if the grid has no non-empty rows.
            For k As Short = 0 To sprOthIncome_Sheet1.NonEmptyRowCount - 1
                If sprOthIncome_Sheet1.Cells(k, 0).Text = "Dividend Income from Domestic Company u/s115BBDA" Then
                    dbl115BDMain = dbl115BDMain + Val(sprOthIncome_Sheet1.Cells(k, 1).Value)
                    Exit For
                Else
                    dbl115BDMain = 0
                End If
            Next


            sprOthIncome_Sheet1.ColumnHeader.Columns.Item(0).Label = "Minor's Income Sources"
            ' intMinorNo must be set before LoadMinor, which uses it to choose which minor's rows
            ' to read.
            intMinorNo = e.Row + 1
            SetSpreadMinorColor(sprOthIncome_Sheet1)
            lblCloseMinorIncome.Visible = True
            ' Hides the assessee-only parts of the screen while a minor is shown: race-horse
            ' profit, lottery winnings, common expenses and the total taxable income box.
            txtRaceHorsesProfit.Visible = False
            Label1.Visible = False
            Label12.Visible = False
            txtWinningLot.Visible = False
            Label3.Visible = False
            txtOthIncomeCommonExpences.Visible = False
            btnCommonExpenses.Visible = False
            Label2.Visible = False
            txtOthIncTotalTaxableIncome.Visible = False
            ' blnMinor marks the form as showing a minor. It is set before saving and reloading.
            blnMinor = True

            ' The order matters here. The assessee's grid rows are written under MinorNo 0 first,
            ' because LoadMinor then clears the grid and refills it with the minor's rows.
            ' CalcTaxableIncome then recomputes the totals from the reloaded grid.
            SaveMinorOtherIncome()
            LoadMinor()
            CalcTaxableIncome()
            sprOthIncome.Focus()
            sprOthIncome_Sheet1.SetActiveCell(0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Replaces all of the assessee's rows for the current year (MinorNo 0) with the current
    ''' contents of the main grid. It deletes the stored rows, opens an empty table with the same
    ''' key filter, adds one DataRow per grid row and writes only the added rows back.
    ''' </summary>
    Private Sub SaveMinorOtherIncome()

        Dim intRow As Integer


        On Error GoTo L1


        StrSql = "Delete from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "' and MinorNo='" & 0 & "'"

        RunSql(StrSql)
        ' After the delete, this select returns no rows. It is used to get a table with the
        ' OthIncome schema, so that NewRow and GetChanges work.
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
            " and AY='" & strAY.ToString & "' and MinorNo='" & 0 & "'"
        With GetTable(StrSql)
            Dim drOthIncome As DataRow

            For intRow = 0 To (sprOthIncome_Sheet1.NonEmptyRowCount - 1)
                ' Rows with an empty source in column 0 are not saved. Their amounts are lost even
                ' if columns 2 to 6 hold values.
                If sprOthIncome_Sheet1.Cells(intRow, 0).Text <> String.Empty Then
                    drOthIncome = .NewRow

                    drOthIncome("AssesseeNo") = intAssesseeNo.ToString
                    drOthIncome("AY") = strAY.ToString
                    drOthIncome("MinorNo") = 0
                    ' OthIncomeSource is always stored as 0. The source is kept only as text in
                    ' strOthIncomeSource, and column 1 of the grid is not saved.
                    drOthIncome("OthIncomeSource") = 0
                    drOthIncome("strOthIncomeSource") = sprOthIncome_Sheet1.Cells(intRow, 0).Text
                    ' Val turns blank or non-numeric cell values into 0, so an empty amount is
                    ' stored as 0 and not as a null.
                    drOthIncome("OthIncome") = Val(sprOthIncome_Sheet1.Cells(intRow, 2).Value)
                    drOthIncome("OthIncExpenses") = Val(sprOthIncome_Sheet1.Cells(intRow, 3).Value)
                    drOthIncome("OthIncExpensesDesc") = sprOthIncome_Sheet1.Cells(intRow, 4).Text
                    drOthIncome("OthIncTaxable") = Val(sprOthIncome_Sheet1.Cells(intRow, 5).Value)
                    drOthIncome("OthIncOthInfo") = sprOthIncome_Sheet1.Cells(intRow, 6).Text
                    .Rows.Add(drOthIncome)
                End If

            Next
            ' GetChanges holds only the rows added above. The table is disposed after the write.
            UpdateDataSet(StrSql, .GetChanges)
            .Dispose()
        End With
L0:
        Grid = Nothing
        Exit Sub
' On any error, the error is logged and reported, and execution resumes at L0. No exception
' reaches the caller, so the caller carries on even if nothing was saved.
L1: LogError("frmOtherSource - SaveOtherIncome()")
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' Fills the main grid with the stored rows of the minor numbered intMinorNo for the current
    ''' assessee and year. If there are no rows, the grid stays empty.
    ''' </summary>
    Sub LoadMinor()

        Dim intRow, intColumn As Integer
        Dim dsTemp As DataTable


        On Error GoTo L1

        ' The final True clears only the data, so cell formatting and cell types stay in place
        ' until the loop below swaps them.
        sprOthIncome_Sheet1.ClearRange(0, 0, sprOthIncome_Sheet1.RowCount, sprOthIncome_Sheet1.ColumnCount, True)
        SetSpreadAlternatingRowColor(sprOthIncome_Sheet1)

        ' Every button cell becomes a text cell and every check-box cell becomes a number cell.
        ' The minor view therefore has no clickable buttons or check boxes in any cell.
        For intRow = 0 To sprOthIncome_Sheet1.RowCount - 1
            For intColumn = 0 To sprOthIncome_Sheet1.ColumnCount - 1
                If TypeOf (sprOthIncome_Sheet1.Cells(intRow, intColumn).CellType) Is ButtonCellType Then
                    sprOthIncome_Sheet1.Cells(intRow, intColumn).CellType = New TextCellType
                End If
                If TypeOf (sprOthIncome_Sheet1.Cells(intRow, intColumn).CellType) Is CheckBoxCellType Then
                    sprOthIncome_Sheet1.Cells(intRow, intColumn).CellType = New NumberCellType
                End If
            Next
        Next
        ' Unlike the queries in SaveMinorOtherIncome, MinorNo is written into this query without
        ' quotes.
        StrSql = "select * from OthIncome where AssesseeNo='" & intAssesseeNo.ToString & "' " & _
           " and AY='" & strAY.ToString & "' and MinorNo=" & intMinorNo.ToString & ""
        dsTemp = GetTable(StrSql)


        If dsTemp.Rows.Count > 0 Then
            ' Grows the sheet when there are more stored rows than grid rows. With 10 grid rows
            ' and 15 stored rows, it adds 15 - 10 = 5 rows.
            If sprOthIncome_Sheet1.Rows.Count < dsTemp.Rows.Count Then sprOthIncome_Sheet1.Rows.Add(sprOthIncome_Sheet1.Rows.Count + 1, dsTemp.Rows.Count - sprOthIncome_Sheet1.Rows.Count)

            ' Stored rows fill the grid from row 0 in the order the query returns them. Column 1
            ' is left blank, because it is never stored.
            For intRow = 0 To dsTemp.Rows.Count - 1
                sprOthIncome_Sheet1.Cells(intRow, 0).Text = (dsTemp.Rows(intRow).Item("strOthIncomeSource").ToString)
                sprOthIncome_Sheet1.Cells(intRow, 2).Text = (dsTemp.Rows(intRow).Item("OthIncome").ToString)
                sprOthIncome_Sheet1.Cells(intRow, 3).Text = (dsTemp.Rows(intRow).Item("OthIncExpenses").ToString)
                sprOthIncome_Sheet1.Cells(intRow, 4).Text = (dsTemp.Rows(intRow).Item("OthIncExpensesDesc").ToString)
                sprOthIncome_Sheet1.Cells(intRow, 5).Text = (dsTemp.Rows(intRow).Item("OthIncTaxable").ToString)
                sprOthIncome_Sheet1.Cells(intRow, 6).Text = (dsTemp.Rows(intRow).Item("OthIncOthInfo").ToString)
            Next
        End If

L0:
        Exit Sub
L1: LogError("frmOtherSource - LoadMinor()")
        ReportErrors()
        Resume L0
    End Sub
    ''' <summary>
    ''' When the user moves forward past the end of the NSC sheet, one row is added. This lets entry
    ''' carry on without adding rows by hand.
    ''' </summary>
    Private Sub sprAINSC_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAINSC.Advance
        If e.AdvanceNext = True Then
            sprAINSC_Sheet1.RowCount = sprAINSC_Sheet1.RowCount + 1
        End If

    End Sub



    ''' <summary>
    ''' Keeps each NSC row's accrued interest (column 3) and the txtNSCAccruedInt total current. The
    ''' total is reset to 0 and rebuilt from scratch on every change to any column.
    ''' </summary>
    Private Sub sprAINSC_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAINSC.Change
        Dim intRow As Integer
        txtNSCAccruedInt.Text = 0
        Select Case e.Column
            Case 0, 1 'Col 0-DOP,Col 1-DOM
                Select Case e.Column
                    Case 0
                        ' The year of accrual in column 2 is recomputed only when column 0 holds a
                        ' valid date. An invalid date leaves the old column 2 value in place.
                        If IsDate(sprAINSC_Sheet1.Cells(e.Row, 0).Text) = True Then
                            sprAINSC_Sheet1.Cells(e.Row, 2).Value = CalcYrOfAccrualOfNSC(CDate(sprAINSC_Sheet1.Cells(e.Row, 0).Text))
                        End If
                End Select

                ' Column 3 is recomputed on any change to column 0 or column 1. This happens after
                ' column 2 is updated, so CalcAINSC can read the new accrual year.
                sprAINSC_Sheet1.Cells(e.Row, 3).Value = CalcAINSC(e.Row)
        End Select

        ' Sums column 3 over the non-empty rows. With rows of 1200 and 800, the total becomes
        ' 2000. Blank cells count as 0.
        For intRow = 0 To sprAINSC_Sheet1.NonEmptyRowCount - 1
            txtNSCAccruedInt.Text = Val(txtNSCAccruedInt.Text) + Val(sprAINSC_Sheet1.Cells(intRow, 3).Value)
        Next

    End Sub
    ''' <summary>
    ''' Passes every edit on the main grid, with its row and column, to ChangeOtherIncomeDetails.
    ''' </summary>
    Private Sub sprOthIncome_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprOthIncome.Change
        ChangeOtherIncomeDetails(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Sets the taxable amount in column 5, which is saved as OthIncTaxable, to 0 for the given
    ''' row. The amount is read from column 1's button text when that cell is a button, and from
    ''' column 2 otherwise.
    ''' </summary>
    Private Sub SortExempt(ByVal row As Integer)
        Dim btncell As New ButtonCellType
        Dim dblDeemedIncAmt As Double
        Dim i As Short

        If TypeOf sprOthIncome_Sheet1.Cells(row, 1).CellType Is ButtonCellType Then
            btncell = New ButtonCellType
            btncell = DirectCast(sprOthIncome_Sheet1.Cells(row, 1).CellType, ButtonCellType)
            dblDeemedIncAmt = Val(btncell.Text)
        Else
            dblDeemedIncAmt = sprOthIncome_Sheet1.Cells(row, 2).Value
        End If

        sprOthIncome_Sheet1.Cells(row, 5).Value = 0
    End Sub

    ''' <summary>
    ''' The clubbed-income total is spouse income plus assets transferred to the spouse plus assets
    ''' transferred to the son's wife plus CalcMinorIncome(). For example, 5000 + 2000 + 0 + 1500 =
    ''' 8500. Blank boxes count as 0.
    ''' </summary>
    Private Sub txtSpouceIncome_TextChanged(sender As Object, e As EventArgs) Handles txtSpouceIncome.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()
    End Sub

    Private Sub txtAssetToSpouce_TextChanged(sender As Object, e As EventArgs) Handles txtAssetToSpouce.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()
    End Sub

    Private Sub txtAssetToSunsWife_TextChanged(sender As Object, e As EventArgs) Handles txtAssetToSunsWife.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()
    End Sub

    ''' <summary>
    ''' Rewrites the total from its parts whenever it changes, so text typed straight into the box
    ''' is replaced. Setting Text to the same value raises no further TextChanged event, so this
    ''' handler does not loop.
    ''' </summary>
    Private Sub txtOthPerTaxableIncomeTotal_TextChanged(sender As Object, e As EventArgs) Handles txtOthPerTaxableIncomeTotal.TextChanged
        txtOthPerTaxableIncomeTotal.Text = Val(txtSpouceIncome.Text) + Val(txtAssetToSpouce.Text) + Val(txtAssetToSunsWife.Text) + CalcMinorIncome()
    End Sub
End Class
