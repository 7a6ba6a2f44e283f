' Reacts to an edit in one row of the other-income Spread grid. The income-source text in column 0
' decides how the row's cells behave and what its column 5 amount becomes. A first pass runs for
' edits in columns 0 and 2 to 5: it sets the note label, swaps the cell types of columns 1 and 6
' (detail button, locked number, checkbox or drop-down), and may open the dividend-details form
' for the row. A second pass also runs for column 6: it unlocks columns 3 and 4, then either
' relocks them and zeroes column 5 for exempt sources, or computes column 5 from column 2 less
' column 3 or by a source-specific rule. Both passes read shared form state such as strAY,
' strAssesseeStatus, strResStatus, blnMinor and blnNewTaxRegime. The method ends by calling
' CalcTaxableIncome so that totals follow the row change.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmOtherSource
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and Col are the grid coordinates of the edited cell. Editing column 1 skips both passes
    ''' below and only recalculates totals. Editing column 6 runs only the second pass.
    ''' </summary>
    Public Sub ChangeOtherIncomeDetails(ByVal Row As Integer, ByVal Col As Integer)
        ' Any runtime error jumps to ErrHand, which logs it and leaves through L2, so
        ' CalcTaxableIncome is not reached for that edit.
        On Error GoTo ErrHand

        ' Fresh cell-type objects are built on every call. The cases below assign them to cells of
        ' this row only.
        Dim cellButton As ButtonCellType = New ButtonCellType()
        Dim oCheckBox As New CheckBoxCellType()
        Dim numCell As CellType.NumberCellType = New CellType.NumberCellType
        ' The number type used when column 1 is not editable allows whole amounts from
        ' -9999999999999 to 999999999999, shown with comma grouping and no decimals.
        numCell.MaximumValue = "999999999999"
        numCell.MinimumValue = "-9999999999999"
        numCell.DecimalPlaces = 0
        numCell.Separator = ","
        numCell.ShowSeparator = True
        ' The "..." button colour set here is what a newly assigned detail button in column 1
        ' shows.
        cellButton.Text = "..."
        cellButton.ButtonColor = Color.FromArgb(236, 229, 155)
        Dim oText As CellType.TextCellType = New CellType.TextCellType

        ' Both Select Case blocks below match on this exact column 0 text. A source with different
        ' spacing or spelling falls to the default handling.
        Dim strIncome As String = sprOthIncome_Sheet1.Cells(Row, 0).Text
        ' The first pass covers columns 0, 2, 3, 4 and 5. Column 6 is left out, so changing the
        ' remark does not reset the cell types set here.
        If Col = 0 Or Col = 2 Or Col = 3 Or Col = 4 Or Col = 5 Then
            ' Column 6 is put back to plain text before the cases run. Any case that needs a
            ' checkbox, drop-down or cleared type overrides it afterwards.
            Me.sprOthIncome.ActiveSheet.Cells(Row, 6).CellType = oText
            ' blnEditable decides, after the Select Case, whether column 1 stays an unlocked
            ' button or becomes a locked number cell.
            Dim blnEditable As Boolean = False
            ' This default note stays visible for any source whose case sets no note of its own,
            ' and for sources no case matches.
            lblNote.Text = "1. Income will be considered as Interest Income if the word 'Interest' appears in Income Source column." + vbNewLine _
                + "2. Income will be considered wholly exempt if the word 'Exempt' appears in Remark column."
            ' The assessment-year tests below compare strAY as text. Because every value has the
            ' same yyyy-yy layout, a later year sorts higher; for example, "2024-25" >= "2021-22"
            ' is true.
            Select Case strIncome
                Case "Dividend income u/s 2(22)(f)"
                    ' Before AY 2025-26 only the note is set. Column 1 then ends up as a locked
                    ' number cell because blnEditable stays False.
                    If strAY >= "2025-26" Then
                        lblNote.Text = "Applicable From AY 2025-26."
                        blnEditable = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType = cellButton
                        ' The row, the minor flag (1 or 0) and a section code are placed on
                        ' frmDividendDtls before Show and BringToFront. The code string here is
                        ' "DIVUS2(22)F"; the two dividend cases below use "DIV10(34)" and
                        ' "DIV115BBDA".
                        frmDividendDtls.intDivRow = Row
                        If blnMinor Then frmDividendDtls.intMinor = 1 Else frmDividendDtls.intMinor = 0
                        frmDividendDtls.strIncDtls = "DIVUS2(22)F"
                        frmDividendDtls.Show()
                        frmDividendDtls.BringToFront()
                    Else
                        lblNote.Text = "Applicable From AY 2025-26."
                    End If
                Case "Dividend"
                    ' From AY 2021-22 a dividend row gets the button and the details form. Earlier
                    ' years only show the exemption note and keep column 1 locked.
                    If strAY >= "2021-22" Then
                        lblNote.Text = "From F.Y 2020-21, no exemption available u/s 10(34)."
                        blnEditable = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType = cellButton
                        frmDividendDtls.intDivRow = Row
                        If blnMinor Then frmDividendDtls.intMinor = 1 Else frmDividendDtls.intMinor = 0
                        frmDividendDtls.strIncDtls = "DIV10(34)"
                        frmDividendDtls.Show()
                        frmDividendDtls.BringToFront()
                    Else
                        lblNote.Text = "Dividend is fully exempt u/s 10(34)"
                    End If
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    ' Three year bands apply here. From 2021-22 the details form opens. From
                    ' 2019-20 to 2020-21 the button is given without opening the form. Before
                    ' 2019-20 only the note is shown and column 1 stays locked.
                    If strAY >= "2021-22" Then
                        blnEditable = True
                        Me.sprOthIncome_Sheet1.Cells(Row, 1).CellType = cellButton
                        frmDividendDtls.intDivRow = Row
                        If blnMinor Then frmDividendDtls.intMinor = 1 Else frmDividendDtls.intMinor = 0
                        frmDividendDtls.strIncDtls = "DIV115BBDA"
                        frmDividendDtls.Show()
                        frmDividendDtls.BringToFront()
                        lblNote.Text = "From AY 2021-22, Section 115BBDA which provides for taxability of dividend in excess of Rs. 10 lakh has no relevance as the entire amount of dividend shall be taxable in the hands of the shareholder."
                    Else
                        If strAY >= "2019-20" Then
                            blnEditable = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType = cellButton
                            lblNote.Text = "From AY 2017-18, Dividend in excess of Rs. 10 Lakh shall not be Exempt from Tax in the case of a Resident Individual,Resident HUF or a Resident Firm (for the AY 2017-18) or any other person [not being a domestic company, or a fund/institution/trust/university/educational institution/hospital/other medical institution from the AY 2018-19.] . Chargeable to Tax @10% u/s 115BBDA." + vbNewLine + "From AY 2019-20 select Income on Quarter.(Date range)"
                        Else
                            lblNote.Text = "From AY 2017-18, Dividend in excess of Rs. 10 Lakh shall not be Exempt from Tax in the case of a Resident Individual,Resident HUF or a Resident Firm (for the AY 2017-18) or any other person [not being a domestic company, or a fund/institution/trust/university/educational institution/hospital/other medical institution from the AY 2018-19.] . Chargeable to Tax @10% u/s 115BBDA."
                        End If
                    End If
                ' The three DTAA and section 10 sources below make column 1 an unlocked button,
                ' and they do not open the dividend form.
                Case "Income Chargeable to special rates in India as per DTAA"
                    blnEditable = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType = cellButton
                    lblNote.Text = "The Double Taxation Avoidance Agreement or DTAA is a tax treaty signed between India and another country ( or any two/multiple countries) so that taxpayers can avoid paying double taxes on their income earned from the source country as well as the residence country."
                Case "Income claimed as not chargeable to tax as per DTAA"
                    blnEditable = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType = cellButton
                    lblNote.Text = "Exempt Income-Please report in this column any income which is not chargeable to tax in accordance with the relevant article of the Double Taxation Avoidance Agreement (DTAA) of India with another country."
                Case "Income Claimed Exempt u/s 10"
                    blnEditable = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType = cellButton
                    lblNote.Text = "Income Claimed Exempt u/s 10-Only for ITR-5/ITR-6"
                Case "PPF Interest"
                    lblNote.Text = "PPF Interest is fully exempt u/s 10(11)"
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    If strAY >= "2021-22" Then
                        lblNote.Text = "Not Exempt u/s 10(35).        Income arising from the 'Transfer' of the units of the Administrator of the specified undertaking or of the specified company or of a Mutual Fund will be chargeable to tax."
                    Else
                        lblNote.Text = "Exempt u/s 10(35).        Income arising from the 'Transfer' of the units of the Administrator of the specified undertaking or of the specified company or of a Mutual Fund will be chargeable to tax."
                    End If
                Case "Tax on Dividend of an Indian Company from specified foreign Company-115BBD"
                    ' Only GetDateRange runs for this source. The default note remains, and column
                    ' 1 becomes a locked number cell.
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Winnings from Lotteries, Card Games, Gambling, etc."
                    lblNote.Text = "The expression 'Lottery' to include winnings from prizes awarded to any person by draw of lots or by chance or in any other manner whatsoever,under any scheme or arrangement by whatever name called """
                    ' Setting the cell type to Nothing removes the plain text type assigned at the
                    ' top before GetDateRange is called for the row. The five non-resident and GDR
                    ' dividend cases below follow the same pattern, each with its own rate note.
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Dividends in case of non-residents u/s 115A(1)(a)(i)"
                    lblNote.Text = "Dividend Income u/s 115A(1)(a)(i) other than first proviso to section 115A(1)(a)(A)  @ 20% ( Including PTI Income)"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Dividend in the case of non-resident received from a unit in an International Financial Services Centre u/s 115A(1)(a)(A)"
                    lblNote.Text = "Dividend income under proviso to section 115A(1)(a)(A) @ 10% (Including PTI Income)"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Income (being dividend) received by an FII in respect of securities (other than units referred to in section 115AB) u/s 115AD(1)(i)"
                    lblNote.Text = "Dividend Income (other than units referred to in section 115AB) u/s 115AD(1)(i) @ 20% (Including PTI Income)" & vbTab
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Income by way of Dividend on GDRs purchased in foreign currency - non-resident u/s 115AC(1)(b)"
                    lblNote.Text = "Dividend Income u/s 115AC   @ 10% (Including PTI Income)"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Dividend Income from GDR purchased in foreign currency-resident u/s 115ACA(1)(a)"
                    lblNote.Text = "Dividend Income u/s 115ACA (1)(a) @ 10% (Including PTI Income)"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Winnings from Races including Horse Races"
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Income from transfer of units of the Unit Scheme, 1964"
                    lblNote.Text = "Exempt u/s 10(33).   The transfer of units should take place on or after first day of April, 2002."
                Case "Allowances (other than daily) received by MLA"
                    lblNote.Text = "Fully exempt u/s 10(17) from AY 2007-08 onwards"
                Case "Family Pension"
                    ' Three notes are chosen by year: 2025-26 onward mentions the 25,000 limit,
                    ' 2024-25 the 15,000 limit in the new regime, and earlier years the 15,000
                    ' limit. The second pass applies the matching arithmetic.
                    If strAY >= "2025-26" Then
                        lblNote.Text = "(Applicable from AY 2024-25 in both old and New Tax Regime) Deduction upto Rs. 25,000/- or 33 (1/3) per cent of such income, whichever is lower.  Family Pension received by any member of the family of an Individual who has been awarded by 'Param Vir Chakra', 'Maha Vir Chakra', or 'Vir Chakra' is wholly exempt u/s 10(18)."
                    ElseIf strAY >= "2024-25" Then
                        lblNote.Text = "(Applicable from AY 2024-25 in New Tax Regime) Deduction upto Rs. 15,000/- or 33 (1/3) per cent of such income, whichever is lower.  Family Pension received by any member of the family of an Individual who has been awarded by 'Param Vir Chakra', 'Maha Vir Chakra', or 'Vir Chakra' is wholly exempt u/s 10(18)."
                    Else
                        lblNote.Text = "Deduction upto Rs. 15,000/- or 33 (1/3) per cent of such income, whichever is lower.  Family Pension received by any member of the family of an Individual who has been awarded by 'Param Vir Chakra', 'Maha Vir Chakra', or 'Vir Chakra' is wholly exempt u/s 10(18). ( 1 / 3 deduction not allowed in New Tax Regime.)"
                    End If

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
                    blnEditable = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                Case "Accrued Interest on NSC"
                    blnEditable = True
                    ' The button and the "Seperate Annexure for AINSC" checkbox are assigned only
                    ' while column 1 is not already a button cell. blnEditable is set regardless,
                    ' so column 1 stays unlocked.
                    If Not TypeOf Me.sprOthIncome_Sheet1.Cells.Item(Row, 1).CellType Is ButtonCellType Then
                        Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                        oCheckBox.Caption = "Seperate Annexure for AINSC"
                        Me.sprOthIncome.ActiveSheet.Cells(Row, 6).CellType = oCheckBox
                    End If
                Case "Retirement benefit in a notified country u/s 89A"
                    blnEditable = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                ' Both listed sources share one handling: an unlocked detail button in column 1.
                Case "Interest on Kisan Vikas Patras", "Interest on Fixed(Term) Deposites"
                    blnEditable = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                Case "Voluntary Contributions/Donation for the Corpus"
                    ' The corpus donation button is offered only up to AY 2016-17. For later years
                    ' blnEditable stays False, so column 1 is locked as a number cell.
                    If strAY <= "2016-17" Then
                        Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                        blnEditable = True
                    End If
                Case "Post Office Interest"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    ' A new checkbox replaces the one created at the top so that this row gets its
                    ' own "Being Time Deposit" caption in column 6.
                    oCheckBox = New CellType.CheckBoxCellType()
                    oCheckBox.Caption = "Being Time Deposit"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = oCheckBox
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                    blnEditable = True
                    lblNote.Text = "Invest in the post office saving accounts scheme, will now have to show the interest earned on this scheme while filing their income-tax returns. Interest up to Rs 3,500, in the case of single accounts and Rs 7,000 in the case of joint accounts, is exempted"
                ' The three spellings listed all map to the same button handling, so either
                ' capitalisation of "Or" in the source text is accepted.
                Case "Immovable property received for inadequate consideration", "Money Or Property Received for Inadequate / Without Consideration sec.56(2)(x)", "Money or Property Received for Inadequate / Without Consideration sec.56(2)(x)"
                    blnEditable = True
                    Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = cellButton
                Case "Accrued Interest on Sukanya Samridhi Account"
                    ' For a non-Individual assessee the method warns and returns at once. The rest
                    ' of the first pass, the whole second pass and CalcTaxableIncome are all
                    ' skipped for this edit.
                    If strAssesseeStatus <> "Individual" Then
                        ShowMessage("Available for Individual only.")
                        Exit Sub
                    Else
                        lblNote.Text = "Interest Totally Exempt from Tax u/s 10(11A);Investment Qualifies for Deduction u/s 80C."
                    End If
                Case "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]"
                    lblNote.Text = "Exempt u/s 10(15)(vi)"
                Case "Other Dividend"
                    lblNote.Text = "Not exempt u/s. 10(34) and u/s. 10(35)"
                Case "Deemed Income u/s 115BBE"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    ' The drop-down in column 6 offers six section choices (array bounds 0 to 5)
                    ' and is tinted light pink to mark it for selection.
                    Dim mobjcombo As New CellType.ComboBoxCellType
                    mobjcombo.ListWidth = 0
                    Dim List5(5) As String
                    List5(0) = "Cash credits u/s 68"
                    List5(1) = "Unexplained investments u/s 69"
                    List5(2) = "Unexplained money etc. u/s 69A"
                    List5(3) = "Undisclosed investments etc. u/s 69B"
                    List5(4) = "Unexplained expenditurte etc. u/s 69C"
                    List5(5) = "Amount borrowed or repaid on hundi u/s 69D"
                    mobjcombo.Items = List5
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = mobjcombo
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).BackColor = Color.LightPink
                    lblNote.Text = "Income refered to in section 68, 69, 69A, 69B, 69C and 69D is Taxable @60 % and Surcharge @25 from AY 2017-18."
                ' Both sources get a two-item drop-down in column 6, separating race-horse income
                ' from other income.
                Case "Deemed income chargeable to Tax u/s 59", "Deduction not allowable u/s 58"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = Nothing
                    Dim mobjcombo As New CellType.ComboBoxCellType
                    Dim List5(1) As String
                    List5(0) = "From Owning or Maintaining Race Horses"
                    List5(1) = "From Others"
                    mobjcombo.Items = List5
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = mobjcombo
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).BackColor = Color.LightPink
                    lblNote.Text = "Applicable from AY 2018-19."
                Case "Income from Patent u/s 115BBF"
                    lblNote.Text = "Income by way of royalty in respect of a patent developed (at least seventy-five per cent of the expenditure incurred in India by the eligible assessee for any invention in respect of which patent is granted under the Patents Act,) and registered in India(received by a Resident Assessee who is patentee. Taxable @10%."
                Case "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)"
                    lblNote.Text = "Deduction [Section 57(iv), a deduction of a sum equal to 50% of such income shall be allowed to the assessee"
                Case "Winnings from Online games taxable u/s 115BBJ"
                    lblNote.Text = "Applicable From AY 2024-25 Section 115BBJ is proposed to be inserted which provides the tax rate of 30% on any winning from online gaming."
                    GetDateRange(Me.sprOthIncome_Sheet1, Row)
                Case "Any specified sum received by a unit holder from a business trust during the previous year referred to in section 56(2)(xii)"
                    lblNote.Text = "Applicable From AY 2024-25-Specified sum received by a unitholder from a business trust shall be chargeable to tax under the head other sources if-(a) such sum is not in the nature of interest/dividend from SPV and rental income of REIT as referred to in Section 10(23FC) and Section 10(23FCA);(b) such sum is not chargeable to tax in the hands of business trust under Section 115UA"
                Case "Any sum received,including the amount allocated by way of bonus,at any time during a previous year,under a life insurance policy referred to in section 56(2)(xiii)"
                    lblNote.Text = "Applicable From AY 2024-25-Receipts arising from life insurance policies issued on or after April 1st, 2023 shall be considered as income from other sources if the premium paid exceeds Rs. 5,00,000 in a given year. The exemption for receipts in the event of the insured person's death shall remain unchanged"
                Case "Receipts from the Agniveer Corpus Fund Exempt u/s 10(12C)"
                    lblNote.Text = "Receipts from the ‘Agniveer Corpus Fund’ by a person enrolled under the ‘Agnipath Scheme 2022’ shall be exempt from tax under Section 10(12C).."
            End Select

            ' When no case marked the row editable, column 1 becomes the locked number cell.
            ' Otherwise it is unlocked and keeps whatever type the case gave it.
            If blnEditable = False Then
                Me.sprOthIncome.ActiveSheet.Cells(Row, 1).CellType = numCell
                Me.sprOthIncome.ActiveSheet.Cells(Row, 1).Locked = True
            Else
                Me.sprOthIncome.ActiveSheet.Cells(Row, 1).Locked = False
            End If
        End If

        ' The second pass also runs for column 6, so editing the remark or a checkbox there
        ' recomputes column 5.
        If Col = 0 Or Col = 2 Or Col = 3 Or Col = 5 Or Col = 6 Or Col = 4 Then
            ' Columns 3 and 4 are unlocked first. A row that moves from an exempt source to a
            ' taxable one therefore becomes editable again, and only the exempt cases below relock
            ' them.
            Me.sprOthIncome_Sheet1.Cells(Row, 3).Locked = False
            Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = False
            Select Case strIncome
                ' For these exempt sources the row is frozen: columns 3 and 4 are locked, column 5
                ' is set to 0, and the row is passed to SortExempt.
                Case "PPF Interest", "Allowances (other than daily) received by MLA", _
                    "Sum received under a Life Insurance Policy", _
                    "Income of Prasar Bharati 10(23BBH)", _
                    "Income Received by Foreign Company in Indian Currency for Import of Crude Oil", _
                    "Allowances (Salary) received by Member of Parliament", _
                    "Income from transfer of units of the Unit Scheme, 1964", _
                    "Daily allowances received by MLA", _
                    "Accrued Interest on Sukanya Samridhi Account", _
                    "Income of new Pension System Trust", _
                    "Interest on Gold Monetisation Scheme u/s [10(15)(vi)]", _
                    "Income from Royalty/fee for Technical Services by NTRO [u/s 10(6D)]", _
                    "Scholarships granted to meet the cost of education u/s 10(16)", _
                    "Receipts from the Agniveer Corpus Fund Exempt u/s 10(12C)"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                    Call SortExempt(Row)
                Case "Income claimed as not chargeable to tax as per DTAA"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                    Call SortExempt(Row)
                Case "Income from units of UTI / Mutual Fund / Specified Co."
                    ' From AY 2021-22 the unit income counts as column 2 less column 3; for
                    ' example, 50,000 less 5,000 gives 45,000. Earlier years treat it as exempt,
                    ' the same as the list above.
                    If strAY >= "2021-22" Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)
                    Else
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                        Call SortExempt(Row)
                    End If
                ' The section 10 receipts listed here are handled like the exempt list above:
                ' columns 3 and 4 are locked, column 5 is zeroed, and SortExempt is called.
                Case "Any amount from the Central/State Govt./local authority by way of compensation on account of any disaster u/s 10(10BC)", _
                    "Statuory Provident Fund received u/s 10(11)", _
                    "Recognised Provident Fund received u/s 10(12)", _
                    "Approved superannuation fund received u/s 10(13)", _
                    "Award instituted by Government u/s 10(17A)", _
                    "Pension received by winner of Param Vir Chakra or Maha Vir Chakra or Vir Chakra or such other gallantry award u/s 10(18)", _
                    "Armed Forces Family pension in case of death during operational duty u/s 10(19)", _
                    "Any income as referred to in section u/s 10(26)", _
                    "Any income as referred to in section u/s 10(26AAA)"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                    Call SortExempt(Row)
                Case "Dividend Income from Domestic Company u/s115BBDA"
                    ' From AY 2021-22 column 5 takes all of column 2, with no deduction from
                    ' column 3.
                    If strAY >= "2021-22" Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value)
                    Else
                        ' For AY 2018-19 to 2020-21, resident Individuals, HUFs, firms, AOPs, BOIs
                        ' and AJPs get column 5 from Cal115BBDAExemption applied to column 2. For
                        ' 2017-18 only the Individual, HUF and firm statuses qualify. All other
                        ' combinations are zeroed and sorted as exempt.
                        If strAY >= "2018-19" And strResStatus = "Resident" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus.Contains("Firm") Or strAssesseeStatus = "AOP" Or strAssesseeStatus = "BOI" Or strAssesseeStatus = "AJP") Then
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Cal115BBDAExemption(Val(sprOthIncome_Sheet1.Cells(Row, 2).Value))
                        ElseIf strAY >= "2017-18" And strResStatus = "Resident" And (strAssesseeStatus = "Individual" Or strAssesseeStatus = "HUF" Or strAssesseeStatus.Contains("Firm")) Then
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Cal115BBDAExemption(Val(sprOthIncome_Sheet1.Cells(Row, 2).Value))
                        Else
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                            Call SortExempt(Row)
                        End If
                    End If
                Case "Dividend"
                    ' A dividend from AY 2021-22 is taxed in full from column 2. Earlier years
                    ' lock the row as exempt with column 5 at 0.
                    If strAY >= "2021-22" Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value)
                    Else
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                        Call SortExempt(Row)
                    End If
                Case "Family Pension"
                    ' The deduction is the lower of one third of column 2 and a cap. Under the new
                    ' regime from 2025-26 the cap is 25,000; for example, 90,000 / 3 = 30,000
                    ' exceeds it, giving 90,000 - 25,000 = 65,000. For 2024-25 in the new regime,
                    ' and in the final branch, the cap is 15,000.
                    If strAY >= "2025-26" And blnNewTaxRegime Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Math.Round(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value - IIf(Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3 > 25000, 25000, Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3))
                    ElseIf strAY >= "2024-25" And blnNewTaxRegime Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Math.Round(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value - IIf(Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3 > 15000, 15000, Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3))
                    ElseIf strAY >= "2021-22" And blnNewTaxRegime Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value)
                    Else
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Math.Round(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value - IIf(Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3 > 15000, 15000, Val(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value) / 3))
                    End If

                Case "Interest on Compensation Or Enhanced Compensation u/s 56(2)(viii)"
                    ' Half of column 2 is kept as taxable; for example, 9,000 gives 4,500.
                    ' Math.Round removes any fraction left by an odd amount.
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Math.Round(Me.sprOthIncome_Sheet1.Cells(Row, 2).Value / 2)
                Case "Post Office Interest"
                    ' The "Being Time Deposit" checkbox is put back in column 6 on this pass as
                    ' well, because the first pass resets column 6 to text for edits in columns 0
                    ' and 2 to 5.
                    oCheckBox = New CellType.CheckBoxCellType()
                    oCheckBox.Caption = "Being Time Deposit"
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 6).CellType = oCheckBox
                    ' The Tag on column 1 chooses the exempt threshold: "1" uses 3,500 and "2"
                    ' uses 7,000. Any other tag subtracts only column 3.
                    Select Case sprOthIncome_Sheet1.Cells.Item(Row, 1).Tag
                        Case "1"
                            ' With tag "1", for example, 5,000 in column 2 and 200 in column 3
                            ' give 5,000 - 3,500 - 200 = 1,300. Any amount up to 3,500 gives 0.
                            If Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) > 3500 Then
                                Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) - 3500 - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)
                            Else
                                Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                            End If
                        Case "2"
                            ' With tag "2", for example, 9,000 in column 2 and nothing in column 3
                            ' give 9,000 - 7,000 = 2,000. Any amount up to 7,000, such as 6,500,
                            ' gives 0.
                            If Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) > 7000 Then
                                Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) - 7000 - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)
                            Else
                                Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                            End If
                        Case Else
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)
                    End Select

                ' No calculation runs for NSC interest, so column 5 keeps whatever value it
                ' already holds.
                Case "Accrued Interest on NSC"

                Case "Voluntary Contributions/Donation for the Corpus"
                    ' The corpus donation amount in column 5 is column 2 less column 3 in every
                    ' year.
                    Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)

                Case Else


                    ' InStr returns the position of "EXEMPT" in the remark, and any non-zero
                    ' position counts as true. A remark with "exempt" anywhere, in any case, locks
                    ' the row and zeroes column 5.
                    If InStr(UCase(sprOthIncome_Sheet1.Cells(Row, 6).Text), "EXEMPT", CompareMethod.Text) Then
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                        Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                    Else
                        ' When column 2 holds a button, the amount is read from the button's
                        ' caption with Val instead of the cell value; for example, a caption of
                        ' "45000" less 5,000 in column 3 gives 40,000.
                        If TypeOf Me.sprOthIncome.ActiveSheet.Cells(Row, 2).CellType Is ButtonCellType Then
                            Dim cellB As ButtonCellType = DirectCast(Me.sprOthIncome.ActiveSheet.Cells(Row, 2).CellType(), ButtonCellType)
                            Dim num As Double = Val(cellB.Text)
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = num - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)
                        Else
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = Val(sprOthIncome_Sheet1.Cells(Row, 2).Value) - Val(sprOthIncome_Sheet1.Cells(Row, 3).Value)
                        End If

                    End If

                    ' From AY 2026-27 a source text starting with "EXEMPT" (any case) is locked,
                    ' zeroed and passed to LoadExemptSubCategory with that text before SortExempt
                    ' runs. This overrides the amount computed just above.
                    If strAY >= "2026-27" Then
                        If UCase(Me.sprOthIncome_Sheet1.Cells(Row, 0).Text).StartsWith("EXEMPT") Then
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                            LoadExemptSubCategory(Me.sprOthIncome_Sheet1, Row, sprOthIncome_Sheet1.Cells(Row, 0).Text)
                            Call SortExempt(Row)
                        End If

                        ' Both prefix tests are case-sensitive. On a match, column 4 is unlocked
                        ' again even if it was locked above, turned light green, and given a note
                        ' asking for the exempt description. Otherwise its colour and note are
                        ' cleared.
                        If sprOthIncome_Sheet1.Cells(Row, 6).Text.StartsWith("Exempt-Income exempt") Or sprOthIncome_Sheet1.Cells(Row, 6).Text.StartsWith("Exempt-Receipts not in the nature of Income") Then
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).BackColor = Color.LightGreen
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).Locked = False
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).Note = "Please enter exempt description"
                        Else
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).BackColor = Color.Transparent
                            Me.sprOthIncome_Sheet1.Cells(Row, 4).Note = ""
                        End If

                    ElseIf strAY >= "2025-26" Then
                        If UCase(Me.sprOthIncome_Sheet1.Cells(Row, 0).Text).StartsWith("EXEMPT") Then
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 3).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 4).Locked = True
                            Me.sprOthIncome_Sheet1.Cells.Item(Row, 5).Value = 0
                            SortExempt(Row)
                        End If

                    End If
            End Select

        End If
        cellButton.ButtonColor = Color.LightPink
        ' Totals are recalculated after every edit that reaches this line, including edits to
        ' column 1, which skip both passes.
        CalcTaxableIncome()
L2:
        Exit Sub
ErrHand:
        ' The routine name is logged and errors are reported. Resume L2 then clears the error and
        ' exits, without recalculating totals.
        Call ClsError.LogError("frmOtherSource - ChangeOtherIncomeDetails()") : ClsError.ReportErrors()
        Resume L2

    End Sub


End Class
