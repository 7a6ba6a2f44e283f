' Sets up one row of the other-income spreadsheet when a cell changes, then recomputes taxable
' income. The first block runs when column 0, 2, 3, 4 or 5 changes. It reads the source name in
' column 0, shows a note, and picks cell types for column 1 (a "..." button or a locked number)
' and column 6 (text, checkbox or drop-down). The second block runs when column 0, 2, 3, 5 or 6
' changes. It locks or unlocks columns 3 and 4 and writes the taxable amount into column 5. The
' assessment-year, residential-status, assessee-status and regime values it reads come from the
' enclosing class or module.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports WindowsApplication1.BriteRexMain
Imports WindowsApplication1.ClsError

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row is the sheet row that changed and Col is its column. A change in column 1 runs neither
    ''' block and only triggers the recalculation at the end. A change in column 4 runs only the
    ''' first block, and a change in column 6 runs only the second.
    ''' </summary>
    Public Sub ChangeOtherIncomeDetails(Row As Integer, Col As Integer)
        ' Any runtime error jumps to the handler, which logs and reports it and then leaves
        ' through L113. In that case CalcTaxableIncome is skipped for this change.
        On Error GoTo L114
        Dim blnAllowChange As Boolean
        Dim pbuttoncell As New ButtonCellType
        Dim pCheckboxCell As New CheckBoxCellType

        ' Used for column 1 whenever the source gets no button: whole numbers only, shown with
        ' thousands separators, within the given bounds.
        Dim objCell As New NumberCellType
        objCell.MaximumValue = "999999999999"
        objCell.MinimumValue = "-9999999999999"
        objCell.DecimalPlaces = 0
        objCell.Separator = ","
        objCell.ShowSeparator = True

        ' One shared button instance is given to every row and case below that needs a "..." entry
        ' in column 1.
        pbuttoncell.Text = "..."
        pbuttoncell.ButtonColor = Color.FromArgb(236, 229, 155)
        Dim txtCell As New TextCellType

        Dim stroth As String
        ' The source name in column 0 is matched exactly in both Select Case blocks, so a name
        ' that differs in any character falls to the default handling.
        stroth = Me.sprOthIncome_Sheet1.Cells(Row, 0).Text
        If Col = 0 Or Col = 2 Or Col = 3 Or Col = 4 Or Col = 5 Then

            ' Column 6 is reset to plain text first, so a checkbox or drop-down left from an
            ' earlier source is replaced unless the case below sets its own type again.
            Me.sprOthIncome.ActiveSheet.Cells(Row, 6).CellType = txtCell
            ' Stays False unless a case turns it on; after the Select it decides whether column 1
            ' becomes an unlocked button or a locked number cell.
            blnAllowChange = False
            ' General note shown for any source whose case does not replace it, including names
            ' with no matching case.
            lblNote.Text = "1. Income will be considered as Interest Income if the word 'Interest' appears in Income Source column." & vbCrLf & "2. Income will be considered wholly exempt if the word 'Exempt' appears in Remark column."
            Select Case stroth
                Case "Dividend"
                    ' Assessment years are compared as strings, which orders correctly only
                    ' because every value shares the "YYYY-YY" form; for example "2022-23" >=
                    ' "2021-22" is True and "2020-21" is not.
                    If strAY >= "2021-22" Then
                        lblNote.Text = "From F.Y 2020-21, no exemption available u/s 10(34)."
                        blnAllowChange = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 1).CellType = pbuttoncell
                    Else
                        lblNote.Text = "Dividend is fully exempt u/s 10(34)"
                    End If
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    If strAY >= "2021-22" Then
                        blnAllowChange = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 1).CellType = pbuttoncell
                        lblNote.Text = "From AY 2021-22, Section 115BBDA which provides for taxability of dividend in excess of Rs. 10 lakh has no relevance as the entire amount of dividend shall be taxable in the hands of the shareholder."
                    Else
                        ' Below 2021-22 the button is offered only from 2019-20 onward, with the
                        ' extra sentence about choosing quarterly date ranges; for 2017-18 and
                        ' 2018-19 only the note is shown.
                        If strAY >= "2019-20" Then
                            blnAllowChange = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 1).CellType = pbuttoncell
                            lblNote.Text = "From AY 2017-18, Dividend in excess of Rs. 10 Lakh shall not be Exempt from Tax in the case of a Resident Individual,Resident HUF or a Resident Firm (for the AY 2017-18) or any other person [not being a domestic company, or a fund/institution/trust/university/educational institution/hospital/other medical institution from the AY 2018-19.] . Chargeable to Tax @10% u/s 115BBDA." & vbCrLf & "From AY 2019-20 select Income on Quarter.(Date range)"
                        Else
                            lblNote.Text = "From AY 2017-18, Dividend in excess of Rs. 10 Lakh shall not be Exempt from Tax in the case of a Resident Individual,Resident HUF or a Resident Firm (for the AY 2017-18) or any other person [not being a domestic company, or a fund/institution/trust/university/educational institution/hospital/other medical institution from the AY 2018-19.] . Chargeable to Tax @10% u/s 115BBDA."
                        End If

                    End If
                Case "Income Chargeable to special rates in India as per DTAA"
                    blnAllowChange = True
                    Me.sprOthIncome_Sheet1.Cells(Row, 1).CellType = pbuttoncell
                Case "PPF Interest"
                    lblNote.Text = "PPF Interest is fully exempt u/s 10(11)"
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    If strAY >= "2021-22" Then
                        lblNote.Text = "Not Exempt u/s 10(35).        Income arising from the 'Transfer' of the units of the Administrator of the specified undertaking or of the specified company or of a Mutual Fund will be chargeable to tax."
                    Else
                        lblNote.Text = "Exempt u/s 10(35).        Income arising from the 'Transfer' of the units of the Administrator of the specified undertaking or of the specified company or of a Mutual Fund will be chargeable to tax."
                    End If
                Case "Tax on Dividend of an Indian Company from specified foreign Company-115BBD"
                    ' The shared helper receives the sheet and the row so it can prompt for the
                    ' date range of this income.
                    BriteRexMain.GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Winnings from Lotteries, Card Games, Gambling, etc."
                    lblNote.Text = "The expression 'Lottery' to include winnings from prizes awarded to any person by draw of lots or by chance or in any other manner whatsoever,under any scheme or arrangement by whatever name called """
                    ' Clearing the cell-level type lets column 6 fall back to whatever row, column
                    ' or sheet default applies instead of the text type set above.
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = Nothing
                    BriteRexMain.GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Dividends in case of non-residents u/s 115A(1)(a)(i)"
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = Nothing
                    BriteRexMain.GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Winnings from Races including Horse Races"
                    BriteRexMain.GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Income from transfer of units of the Unit Scheme, 1964"
                    lblNote.Text = "Exempt u/s 10(33).   The transfer of units should take place on or after first day of April, 2002."
                Case "Allowances (other than daily) received by MLA"
                    lblNote.Text = "Fully exempt u/s 10(17) from AY 2007-08 onwards"
                Case "Family Pension"
                    lblNote.Text = "Deduction upto Rs. 15,000/- or 33 (1/3) per cent of such income, whichever is lower.  Family Pension received by any member of the family of an Individual who has been awarded by 'Param Vir Chakra', 'Maha Vir Chakra', or 'Vir Chakra' is wholly exempt u/s 10(18). ( 1 / 3 deduction not allowed in New Tax Regime.)"
                Case "Income of Prasar Bharati 10(23BBH)"
                    lblNote.Text = "Exempt u/s 10(44). Established in Feb 27, 2008"
                Case "Income of new Pension System Trust"
                    lblNote.Text = "Exempt u/s 10(44). Established in Feb 27, 2008"
                Case "Sum received under a Life Insurance Policy  Sec10(10D)"
                    lblNote.Text = "Exempt available if annual premium payable is not more than 20% of sum assured."
                Case "Income Received by Foreign Company in Indian Currency for Import of Crude Oil"
                    lblNote.Text = "Exempt from AY 2013-14."
                Case "Dividends (other than refered to in Sec. 115-O) received by Foreign Company & NRI (u/s 115A)"
                    lblNote.Text = "Applicable only in case of Non-Resident Assessee & the Assessee becomes Resident and availing benefit u/s 115H or Foreign Companies"
                Case "Interest on Debentures / Deposits in Foreign Currency with Public Ltd. Co. (u/s 115A)"
                    lblNote.Text = "Applicable only in case of Non-Resident Assessee & the Assessee becomes Resident and availing benefit u/s 115H or Foreign Companies"
                Case "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]"
                    lblNote.Text = "Exempt for Non-Resident Assessee."
                Case "Pass Through Income in the Nature of Income from Special Rates"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Accrued Interest on NSC"
                    blnAllowChange = True
                    ' The button and the annexure checkbox are applied only when column 1 is not
                    ' already a button, so repeat calls on this row do not replace the cell types
                    ' already in place.
                    If Not TypeOf Me.sprOthIncome_Sheet1.Cells(Row, 1).CellType Is ButtonCellType Then
                        Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                        pCheckboxCell.Caption = "Seperate Annexure for AINSC"
                        Me.sprOthIncome.ActiveSheet.Cells(Row, 6).CellType = pCheckboxCell
                    End If
                Case "Retirement benefit in a notified country u/s 89A"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Interest on Kisan Vikas Patras"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Interest on Fixed(Term) Deposites"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Voluntary Contributions/Donation for the Corpus"
                    ' The button appears only up to assessment year 2016-17; for later years
                    ' blnAllowChange stays False and column 1 becomes a locked number.
                    If strAY <= "2016-17" Then
                        Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                        blnAllowChange = True
                    End If
                Case "Post Office Interest"
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = Nothing
                    ' A new checkbox instance is created so the caption set here does not alter
                    ' the one assigned earlier to the NSC case.
                    pCheckboxCell = New CheckBoxCellType
                    pCheckboxCell.Caption = "Being Time Deposit"
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = pCheckboxCell
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                    blnAllowChange = True
                    lblNote.Text = "Invest in the post office saving accounts scheme, will now have to show the interest earned on this scheme while filing their income-tax returns. Interest up to Rs 3,500, in the case of single accounts and Rs 7,000 in the case of joint accounts, is exempted"
                Case "Immovable property received for inadequate consideration"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Money or Property Received for Inadequate / Without Consideration sec.56(2)(x)"
                    blnAllowChange = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = pbuttoncell
                Case "Accrued Interest on Sukanya Samridhi Account"
                    ' A non-individual assessee gets a message and the method returns at once.
                    ' Column 6 has already been reset to text, but column 1 is neither locked nor
                    ' changed, column 5 is not touched, and no recalculation runs.
                    If strAssesseeStatus <> "Individual" Then
                        BriteRexMain.ShowMessage("Available for Individual only.")
                        Exit Sub
                    End If
                    lblNote.Text = "Interest Totally Exempt from Tax u/s 10(11A);Investment Qualifies for Deduction u/s 80C."
                Case "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]"
                    lblNote.Text = "Exempt u/s 10(15)(vi)"
                Case "Other Dividend"
                    lblNote.Text = "Not exempt u/s. 10(34) and u/s. 10(35)"
                Case "Deemed Income u/s 115BBE"
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = Nothing
                    ' Column 6 becomes a drop-down of the six deeming sections so the nature of
                    ' the deemed income can be picked from the list.
                    Dim cbocell As New ComboBoxCellType
                    cbocell.ListWidth = 0
                    Dim strNature(0 To 5) As String
                    strNature(0) = "Cash credits u/s 68"
                    strNature(1) = "Unexplained investments u/s 69"
                    strNature(2) = "Unexplained money etc. u/s 69A"
                    strNature(3) = "Undisclosed investments etc. u/s 69B"
                    strNature(4) = "Unexplained expenditurte etc. u/s 69C"
                    strNature(5) = "Amount borrowed or repaid on hundi u/s 69D"

                    cbocell.Items = strNature
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = cbocell
                    lblNote.Text = "Income refered to in section 68, 69, 69A, 69B, 69C and 69D is Taxable @60 % and Surcharge @25 from AY 2017-18."
                ' Both names share a two-item drop-down in column 6 that separates race-horse
                ' income from all other income.
                Case "Deemed income chargeable to Tax u/s 59", "Deduction not allowable u/s 58"
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = Nothing
                    Dim cbocell As New ComboBoxCellType

                    Dim strNature(0 To 1) As String
                    strNature(0) = "From Owning or Maintaining Race Horses"
                    strNature(1) = "From Others"
                    cbocell.Items = strNature
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = cbocell
                    lblNote.Text = "Applicable from AY 2018-19."
                Case "Income from Patent u/s 115BBF"
                    lblNote.Text = "Income by way of royalty in respect of a patent developed (at least seventy-five per cent of the expenditure incurred in India by the eligible assessee for any invention in respect of which patent is granted under the Patents Act,) and registered in India(received by a Resident Assessee who is patentee. Taxable @10%."
                Case "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)"
                    lblNote.Text = "Deduction [Section 57(iv), a deduction of a sum equal to 50% of such income shall be allowed to the assessee"

            End Select
            ' Without a button, column 1 is locked as a plain number; with a button it is unlocked
            ' so the button can be clicked.
            If blnAllowChange = False Then
                Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = objCell
                Me.sprOthIncome.ActiveSheet.Cells(Row, 1).Locked = True
            Else
                Me.sprOthIncome.ActiveSheet.Cells(Row, 1).Locked = False
            End If

        End If

        ' Columns 3 and 4 are unlocked first and stay open unless the matched case locks them
        ' again for an exempt source.
        If Col = 0 Or Col = 2 Or Col = 3 Or Col = 5 Or Col = 6 Then
            Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = False
            Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = False
            Select Case stroth
                ' Fully exempt sources: columns 3 and 4 are locked, taxable column 5 is forced to
                ' 0, and SortExempt is called for the row.
                Case "PPF Interest", "Allowances (other than daily) received by MLA", "Sum received under a Life Insurance Policy", "Income of Prasar Bharati 10(23BBH)", "Income Received by Foreign Company in Indian Currency for Import of Crude Oil", "Allowances (Salary) received by Member of Parliament", "Income from transfer of units of the Unit Scheme, 1964", "Daily allowances received by MLA", "Accrued Interest on Sukanya Samridhi Account", "Income of new Pension System Trust", "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]", "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]", "Scholarships granted to meet the cost of education u/s 10(16)"
                    Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                    Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                    Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                    SortExempt(Row)
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    ' From 2021-22 the income is taxable as column 2 minus column 3; for earlier
                    ' years it is handled as exempt, like the list above.
                    If strAY >= "2021-22" Then
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)

                    Else
                        Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                        SortExempt(Row)
                    End If
                ' A second list of exempt sources that gets the same lock, zero and SortExempt
                ' treatment.
                Case "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)", "Statuory Provident Fund received u/s 10(11)", "Recognised Provident Fund received u/s 10(12)", "Approved superannuation fund received u/s 10(13)", "Award instituted by Government u/s 10(17A)", "Pension received by winner of Param Vir Chakra or Maha Vir Chakra or Vir Chakra or such other gallantry award u/s 10(18)", "Armed Forces Family pension in case of death during operational duty u/s 10(19)", "Any income as referred to in section u/s 10(26)", "Any income as referred to in section u/s 10(26AAA)"
                    Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                    Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                    Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                    SortExempt(Row)
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    ' From 2021-22 the whole of column 2 becomes taxable, and column 3 is not
                    ' subtracted here.
                    If strAY >= "2021-22" Then
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value)
                    Else
                        ' For 2018-19 to 2020-21, resident Individuals, HUFs, any status
                        ' containing "Firm", AOPs, BOIs and AJPs get column 5 from
                        ' Cal115BBDAExemption applied to column 2. For 2017-18 only Individuals,
                        ' HUFs and firms qualify, and everyone else is treated as exempt.
                        If strAY >= "2018-19" And strResStatus = "Resident" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus.Contains("Firm") Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "AJP") Then
                            Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Cal115BBDAExemption(Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value))

                        ElseIf strAY >= "2017-18" And strResStatus = "Resident" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus.Contains("Firm")) Then
                            Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Cal115BBDAExemption(Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value))
                        Else
                            Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                            SortExempt(Row)
                        End If
                    End If
                ' Before 2021-22 a dividend is exempt with column 5 set to 0; from 2021-22 the
                ' full amount in column 2 is taxable.
                Case "Dividend"
                    If strAY >= "2021-22" Then
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value)
                    Else
                        Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                        SortExempt(Row)
                    End If
                Case "Family Pension"
                    ' Under the new regime from 2021-22 no deduction is allowed, so the whole of
                    ' column 2 is taxable.
                    If strAY >= "2021-22" And blnNewTaxRegime Then
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value)
                    Else
                        ' The deduction is one third of the pension, capped at 15000. For 60000
                        ' that is 20000, capped to 15000, giving 45000. For 30000 it is 10000,
                        ' giving 20000. Math.Round then gives a whole number.
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Math.Round(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value - IIf((Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3) > 15000, 15000, (Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3)))
                    End If
                Case "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)"
                    ' Half the income is taxable after the 50% deduction. Math.Round uses banker's
                    ' rounding by default, so 90001 / 2 = 45000.5 becomes 45000, while 45001.5
                    ' would become 45002.
                    Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Math.Round(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value / 2)
                Case "Post Office Interest"
                    pCheckboxCell = New CheckBoxCellType
                    pCheckboxCell.Caption = "Being Time Deposit"
                    Me.sprOthIncome_Sheet1.Cells(Row, 6).CellType = pCheckboxCell
                    ' The Tag on column 1 selects the limit: "1" means the 3500 limit and "2" the
                    ' 7000 limit, matching the single and joint account figures in the note. Any
                    ' other tag means no exemption.
                    Dim strCheck
                    strCheck = Me.sprOthIncome_Sheet1.Cells(Row, 1).Tag
                    If strCheck = "1" Then
                        ' Example with tag "1": interest 5000 and column 3 at 200 gives 5000 -
                        ' 3500 - 200 = 1300. Interest of 3500 or less gives 0, and column 3 is
                        ' then ignored.
                        If Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) > 3500 Then
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) - 3500 - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)
                        Else
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                        End If
                    ElseIf strCheck = "2" Then
                        If Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) > 7000 Then
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) - 7000 - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)
                        Else
                            Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                        End If
                    Else
                        ' With no recognised tag, the taxable amount is simply column 2 minus
                        ' column 3, with no exempt limit.
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)
                    End If
                ' No statement follows this case, so column 5 keeps whatever value it already
                ' holds.
                Case "Accrued Interest on NSC"
                Case "Voluntary Contributions/Donation for the Corpus"
                    ' The taxable amount is column 2 minus column 3; for example 100000 with 20000
                    ' in column 3 gives 80000.
                    Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)

                Case Else
                    ' InStr returns a position, so any occurrence of "exempt" in any letter case
                    ' in the column 6 remark counts as True. The row is then treated as wholly
                    ' exempt with column 5 set to 0, but SortExempt is not called here.
                    If InStr(UCase(Me.sprOthIncome_Sheet1.Cells(Row, 6).Text), "EXEMPT", CompareMethod.Text) Then
                        Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = 0
                    ElseIf TypeOf Me.sprOthIncome.ActiveSheet.Cells(Row, 2).CellType Is ButtonCellType Then
                        Dim pAmountButton As ButtonCellType
                        Dim dblAmount As Double
                        pAmountButton = Me.sprOthIncome.ActiveSheet.Cells(Row, 2).CellType
                        dblAmount = Val(pAmountButton.Text)
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = dblAmount - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)
                    Else
                        ' Default rule: taxable amount is gross column 2 minus column 3, with Val
                        ' turning non-numeric text into 0.
                        Me.sprOthIncome_Sheet1.Cells(Row, 5).Value = Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(Me.sprOthIncome_Sheet1.Cells(Row, 3).Value)
                    End If
            End Select
        End If
        ' Runs on every normal exit from the blocks above, so totals reflect the column 5 value
        ' just written.
        CalcTaxableIncome()
L113:
        Exit Sub
' Logs the failure with the method name and reports it; Resume then continues at L113 and exits,
' leaving cells in whatever state they had reached.
L114:
        ClsError.LogError("frmOtherSource - ChangeOtherIncomeDetails()")
        ClsError.ReportErrors()
        Resume L113
    End Sub

End Class
