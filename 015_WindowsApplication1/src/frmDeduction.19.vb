' Event handlers for a tax deduction form built on FarPoint Spread grids. They total the 80U
' detail grid into the main deduction grid and show a guidance note for whichever deduction row
' the user moves to. They also cap a current-year depreciation set-off and spread it over the
' depreciation grid and the previous-loss grid, and open related forms and panels. The handlers
' share form-level state: the running 80U amount, the target row index int80CCERow, the reusable
' button cell btnCell and the assessment year string strAY. The set-off path runs in a fixed
' order: the text-change handler validates the amount, then DepreciationLossSetoff fills the
' depreciation grid, calls its change handler and fills the previous-loss grid.
Imports FarPoint.Win
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the 80U detail panel after carrying its total into the main grid. It sums column 1 of
    ''' every non-empty detail row into dblAmtDed80U, shows that sum as the button caption in column
    ''' 2 of row int80CCERow and as the amount in column 3, then rebuilds the form-wide deductible
    ''' total.
    ''' </summary>
    Private Sub btnclose80UDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose80UDetails.Click
        dblAmtDed80U = 0
        ' Val turns blank or non-numeric text into 0, so rows holding 1000, an empty cell and
        ' "abc" give a total of 1000 instead of an error.
        For ind = 0 To (spr80UDetails_Sheet1.NonEmptyRowCount - 1)
            dblAmtDed80U = dblAmtDed80U + Val(spr80UDetails_Sheet1.Cells(ind, 1).Value)
        Next
        ' The amount reaches the grid through the button cell type's caption, so the value is set
        ' on btnCell before that cell type is assigned to the row.
        btnCell.Text = dblAmtDed80U
        sprDeduction_Sheet1.Cells.Item(int80CCERow, 2).CellType = btnCell
        sprDeduction_Sheet1.Cells.Item(int80CCERow, 3).Text = dblAmtDed80U
        ' The total is reset and rebuilt from column 3 of every non-empty row, so it reflects the
        ' new 80U amount plus all other deductions rather than adding to an old total.
        txtDeductibleAmtTotal.Text = 0
        For rw = 0 To sprDeduction_Sheet1.NonEmptyRowCount - 1
            txtDeductibleAmtTotal.Text = Val(txtDeductibleAmtTotal.Text) + Val(sprDeduction_Sheet1.Cells.Item(rw, 3).Value)
        Next rw
        sprDeduction.Focus()
        ' Moves the active cell to column 0 of the row below the 80U entry, so keyboard entry
        ' resumes after the panel closes.
        sprDeduction_Sheet1.SetActiveCell(int80CCERow + 1, 0)
        pnl80UDetails.Visible = False
    End Sub

    ''' <summary>
    ''' Lets Enter act like a click. When column 2 of the active row holds a button cell, the button
    ''' handler runs with event arguments built from the active row and column.
    ''' </summary>
    Private Sub sprDeduction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDeduction.KeyDown
        If e.KeyValue = Keys.Enter Then
            If TypeOf sprDeduction.ActiveSheet.Cells.Item(sprDeduction_Sheet1.ActiveRowIndex, 2).CellType Is FarPoint.Win.Spread.CellType.ButtonCellType Then
                sprDeduction_ButtonClicked(sender, New FarPoint.Win.Spread.EditorNotifyEventArgs(New FarPoint.Win.Spread.SpreadView(sprDeduction), sprDeduction.EditingControl, sprDeduction_Sheet1.ActiveRowIndex, sprDeduction_Sheet1.ActiveColumnIndex))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blocks a set-off in column 2 for the row whose column 0 text equals the current assessment
    ''' year strAY. The cell is forced back to 0 after the message, so only earlier years' rows can
    ''' keep a set-off.
    ''' </summary>
    Private Sub sprDepreciation_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDepreciation.EditChange
        If sprDepreciation_Sheet1.Cells(e.Row, 0).Text = strAY And e.Column = 2 Then
            ShowMessage("Set off not allowed againest Current Year Income.")
            sprDepreciation_Sheet1.Cells(e.Row, 2).Text = 0
        End If
    End Sub

    ''' <summary>
    ''' Validates the typed current depreciation set-off and then distributes it. The available
    ''' limit is the sum over previous-loss rows of column 1 minus column 2. Example: rows (5000,
    ''' 1000) and (2000, 500) give 5500.
    ''' </summary>
    Private Sub txtCurDepSetoff_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurDepSetoff.TextChanged
        Dim dblDepLossSetoff As Double
        dblDepLossSetoff = 0
        For rwd As Short = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
            dblDepLossSetoff = dblDepLossSetoff + Val(sprPrevLossSetOff_Sheet1.Cells.Item(rwd, 1).Value) - Val(sprPrevLossSetOff_Sheet1.Cells.Item(rwd, 2).Value)
        Next rwd

        ' Caps the set-off at the brought-forward depreciation. For example, with 8000 typed and
        ' txtDepBF at 5000, the box becomes 5000. Changing Text here raises TextChanged again, so
        ' the handler re-runs with the capped value.
        If Val(txtCurDepSetoff.Text) > Val(txtDepBF.Text) Then
            txtCurDepSetoff.Text = Val(txtDepBF.Text)
        End If

        ' Amounts within the available limit are distributed as typed. Larger amounts are replaced
        ' by the value in row 1, column 5 of the previous-loss grid before being distributed.
        If Val(txtCurDepSetoff.Text) <= dblDepLossSetoff Then
            DepreciationLossSetoff(Val(txtCurDepSetoff.Text))
        Else
            txtCurDepSetoff.Text = sprPrevLossSetOff_Sheet1.Cells(1, 5).Value
            DepreciationLossSetoff(Val(txtCurDepSetoff.Text))
        End If
    End Sub

    ''' <summary>
    ''' Spreads a set-off amount in two passes. The first pass clears column 2 of the depreciation
    ''' grid, then fills it from the bottom row upward, giving each row the smaller of its column 1
    ''' balance and what remains. The second pass spreads txtDepSetOff over column 3 of the
    ''' previous-loss grid, top down, capped by column 5.
    ''' </summary>
    Private Sub DepreciationLossSetoff(ByVal dblDepSetOff As Double)
        For rws As Short = 0 To sprDepreciation_Sheet1.NonEmptyRowCount - 1
            sprDepreciation_Sheet1.Cells(rws, 2).Text = 0
        Next
        If Val(dblDepSetOff) > 0 Then
            ' Walking from the last non-empty row to row 0 uses up the later rows first. Example:
            ' column 1 balances of 4000 in row 0 and 1500 in row 1 with a set-off of 3000 put 1500
            ' in row 1 and the remaining 1500 in row 0.
            For ry As Short = sprDepreciation_Sheet1.NonEmptyRowCount - 1 To 0 Step -1
                If Val(sprDepreciation_Sheet1.Cells(ry, 1).Value) > 0 And dblDepSetOff > 0 Then
                    ' When a row's balance covers the remainder, that row takes all of it and the
                    ' remainder drops to 0. Later iterations then skip, because the And test needs
                    ' a positive remainder.
                    If Val(sprDepreciation_Sheet1.Cells(ry, 1).Value) >= dblDepSetOff Then
                        sprDepreciation_Sheet1.Cells(ry, 2).Value = dblDepSetOff
                        dblDepSetOff = 0
                    Else
                        sprDepreciation_Sheet1.Cells(ry, 2).Value = Val(sprDepreciation_Sheet1.Cells(ry, 1).Value)
                        dblDepSetOff = dblDepSetOff - Val(sprDepreciation_Sheet1.Cells(ry, 1).Value)
                    End If
                End If
            Next
        End If

        ' The depreciation change handler runs with Nothing for both arguments. It runs after
        ' column 2 is refilled and before txtDepSetOff is read below, so that read sees any state
        ' the handler leaves.
        Call sprDepreciation_Change(Nothing, Nothing)

        ' The parameter is reused for the second pass. Its value now comes from txtDepSetOff, not
        ' from the amount passed in.
        dblDepSetOff = Val(txtDepSetOff.Text)
        For rwd As Short = 0 To sprPrevLossSetOff_Sheet1.NonEmptyRowCount - 1
            ' Column 3 is cleared on every row, even after the amount is used up, so figures from
            ' an earlier run do not linger. Example: 7000 across column 5 values of 5000 and 4000
            ' gives 5000 and 2000.
            sprPrevLossSetOff_Sheet1.Cells(rwd, 3).Text = 0
            If dblDepSetOff > 0 And Val(sprPrevLossSetOff_Sheet1.Cells.Item(rwd, 5).Value) > 0 Then
                If dblDepSetOff >= Val(sprPrevLossSetOff_Sheet1.Cells.Item(rwd, 5).Value) Then
                    dblDepSetOff = dblDepSetOff - Val(sprPrevLossSetOff_Sheet1.Cells.Item(rwd, 5).Value)
                    sprPrevLossSetOff_Sheet1.Cells(rwd, 3).Text = Val(sprPrevLossSetOff_Sheet1.Cells.Item(rwd, 5).Value)
                Else
                    sprPrevLossSetOff_Sheet1.Cells(rwd, 3).Text = dblDepSetOff
                    dblDepSetOff = 0
                End If
            End If
        Next rwd

    End Sub

    ''' <summary>
    ''' The toolbar return button goes through the same handler as the tax details button.
    ''' </summary>
    Private Sub TsbReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsbReturn.Click
        btnTaxDetails_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sets lblNote from the deduction section named in column 0 of the row being entered. The If
    ''' test holds for every row index, so the note updates on each cell move.
    ''' </summary>
    Private Sub sprDeduction_LeaveCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprDeduction.LeaveCell

        If e.NewRow <> 0 Or e.NewRow = 0 Then
            ' Matching is an exact comparison of the whole section text. A label differing by even
            ' one character falls to Case Else, which clears the note.
            Select Case sprDeduction_Sheet1.Cells(e.NewRow, 0).Text
                Case "80P - Deduction in Respect of Income of Co-Operative Society"
                    lblNote.Text = "Note :- A co-operative society engaged in any other activities." & vbCrLf & _
                                    "1. Sec.80P(2)(c)(i)Consumer Cooperative Society Other than specified in 80P(2a) or 80P(2b)* – Allowable Deduction Upto Rs 1 lakh" & vbCrLf & _
                                    "2. Sec.80P(2)(c)(ii)Other Cooperative Society engaged in activities Other than specified in 80P(2a) or 80P(2b) – Allowable Deduction Upto Rs 50,000"
                Case "80CCD(2) - Employer Contribution to New Pension Scheme"
                    lblNote.Text = "Note :- from AY 2020-21,For State/Central Govt Employer- 14% of (Basic Salary + Dearness Allowance), otherwise 10% of (Basic Salary + Dearness Allowance)"
                Case "80CCD1B - Contribution to NPS by Individual"
                    lblNote.Text = "Note :- Maximum Deduction upto Rs.50,000." & vbCrLf & _
                                   " Maximum Deduction Limit (R.1,50,000) Not Applicable ." & vbCrLf & _
                                    " Sec.Applicable from A.Y. 2016-17."
                Case "80D - Mediclaim Insurance Premium"
                    ' Assessment years are compared as "YYYY-YY" strings, which sort in year order
                    ' character by character. For example, "2015-16" < "2016-17" selects the older
                    ' note.
                    If strAY < "2016-17" Then
                        lblNote.Text = "Note :- w.e.f A.Y. 2013-14, Expenditure on Preventive Health Check-up upto Rs.5,000.Total Deduction e.g.15000"
                    Else
                        lblNote.Text = "Note :- " & vbCrLf & _
                                        "1. Self and Family Maximum upto Rs. 25000" & vbCrLf & _
                                        "2. Self (Senior citizen) and Family Maximum upto Rs. 30000" & vbCrLf & _
                                        "3. Parents Maximum upto Rs. 25000" & vbCrLf & _
                                        "4. Parents (Senior citizen) Maximum upto Rs. 30000" & vbCrLf & _
                                        "5. Self and Family including Parents Maximum upto Rs. 50000" & vbCrLf & _
                                        "6. Self and Family including Senior Citizen Parents Maximum upto Rs. 55000" & vbCrLf & _
                                        "7. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 60000"
                    End If
                Case "80DD - Maintenance & Treatment of Handicapped Dependent"
                    lblNote.Text = "Note :- Person with Sever Disability means a person with 80% or more of one or more disability,as reffered to in sub section (4) of Sec 56 of the serson with disability act ,1955"
                Case "80DDB - Medical Treatment of Specified Disease"
                    ' The newest threshold is tested first, so "2020-21" takes the first branch,
                    ' "2017-18" the second, and "2015-16" the last.
                    If strAY >= "2019-20" Then
                        lblNote.Text = "Note :- " & vbCrLf & _
                                        "1. Self or dependent upto Rs. 40,000" & vbCrLf & _
                                        "2. Senior Citizen - Self or dependent upto Rs. 1,00,000"
                    ElseIf strAY >= "2016-17" Then
                        lblNote.Text = "Note :- " & vbCrLf & _
                                        "1. Self or dependent upto Rs. 40,000" & vbCrLf & _
                                        "2. Senior Citizen - Self or dependent upto Rs. 60,000" & vbCrLf & _
                                        "3. Super Senior Citizen - Self or dependent upto Rs. 80,000"
                    Else
                        lblNote.Text = "Note :- " & vbCrLf & _
                                        "1. Self or dependent upto Rs. 40,000" & vbCrLf & _
                                        "2. Senior Citizen - Self or dependent upto Rs. 60,000"
                    End If
                Case "80E - Interest on Loan taken for Higher Education"
                    lblNote.Text = "Note :- w.e.f AY 2006-07, no deduction will be available u/s 80E in respect of repayment of principle amount. and not to parent or guardian of the assessee"
                Case "80EE - Deduction in respect of interest on loan taken for residential properties"
                    lblNote.Text = "Note :- Sec 80EE has been inserted from AY 2014-15 for Individual and taken loan for acquisition of residential house property from bank or housing finance company. Loan sanctioned does not exceed Rs.25 Lakh and value of residential house property does not exceed Rs. 40 Lakh. The assessee does not own any residential house property on the date of sanction of loan. Deduction will be available form AY 2017-18 upto Rs.50,000 and before it in respect of interest payable on the loan or 1 lakh whichever is less."
                Case "80EEA - Deduction in respect of interest on loan taken for affordable house property"
                    ' The note is built up one condition per line. Each line except the last ends
                    ' with vbCrLf, so the label has no trailing blank line.
                    lblNote.Text = "Note :- Sec 80EEA has been inserted from AY 2020-21 with following conditions-" & vbCrLf
                    lblNote.Text = lblNote.Text & "1. The assessee is an Individual." & vbCrLf
                    lblNote.Text = lblNote.Text & "2. He is not eligible to claim any deduction u/s 80EE." & vbCrLf
                    lblNote.Text = lblNote.Text & "3. He has taken a loan for the purpose of aquisition of residential house property." & vbCrLf
                    lblNote.Text = lblNote.Text & "4. The stamp duty value of the house property does not exceed Rs. 45 lakh." & vbCrLf
                    lblNote.Text = lblNote.Text & "5. The assessee does not own any residential property on the date of sanction of loan." & vbCrLf
                    lblNote.Text = lblNote.Text & "6. The loan must be taken from a Financial Institution or a Housing Finance Company during 01/04/2019 and 31/03/2020." & vbCrLf
                    lblNote.Text = lblNote.Text & "7. Deduction is available in respect of interest payable upto Rs. 1,50,000."
                Case "80EEB - Deduction in respect of interest on loan taken for purchase of electric vehicle"
                    ' Same line-by-line build as the 80EEA note, with the conditions for the
                    ' electric vehicle loan section.
                    lblNote.Text = "Note :- Sec 80EEB has been inserted from AY 2020-21 with following conditions-" & vbCrLf
                    lblNote.Text = lblNote.Text & "1. The assessee is an Individual." & vbCrLf
                    lblNote.Text = lblNote.Text & "2. He has taken loan for the purpose of purchase of an electric vehicle." & vbCrLf
                    lblNote.Text = lblNote.Text & "3. The loan must be taken from a Financial Institution " & vbCrLf
                    lblNote.Text = lblNote.Text & "4. Loan sanctioned from 01/04/2019 and 31/03/2023." & vbCrLf
                    lblNote.Text = lblNote.Text & "5. Deduction is available in respect of interest payable upto Rs. 1,50,000."

                Case "80G - Donations to Certain Funds, Charitable Institutions"
                    lblNote.Text = "Note :- wef. AY 2013-14 payment exceeding Rs Ten thousand shall only be allowed as a deduction if such sum is paid by any mode other than cash."
                Case "80GG - Rent Paid for Residential Accomodtion"
                    lblNote.Text = "Note :- The deduction limit least of the following: (Assessee should file online Form 10BA." & vbCrLf & _
                                    "· The monetary limit of Rs 2000 per month has been increased to Rs. 5000 per month effect from the AY 2017-18." & vbCrLf & _
                                    "· 25% of the total income (excluding long-term capital gain, short-term capital gain, and other deductions under Section 80C to 80U)." & vbCrLf & _
                                    "· The excess of actual rent paid over 10% of total income (excluding long-term capital gain, short-term capital gain, and less deductions under Section 80C to 80U)." & vbCrLf & vbCrLf & _
                                    "---Such deduction is permissible subject to the following" & vbCrLf & _
                                    " a) Not in receipt of any House Rent Allowance at any time during the previous year." & vbCrLf & _
                                    " b) Should file the declaration in Form No. 10BA." & vbCrLf & _
                                    " c) Should not own any residential accommodation in India or abroad." & vbCrLf & _
                                    " d) His spouse or Minor child or HUF not have any residential accommodation at the place where the taxpayer resides."
                Case "80GGA - Donations for Scientific Research or Rural Development"
                    ' A warning appears when row 2, column 1 of the current-losses grid is
                    ' non-zero. The note below is set either way, so the warning does not stop the
                    ' section from being used.
                    If Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Or Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Then
                        ShowMessage("This deduction is allowed to all assessees except those who have income (or loss) from business and profession.")
                    End If
                    lblNote.Text = "Note :- w.e.f. AY 2013-14 payment exceeding Rs Ten thousand shall only be allowed as a deduction if such sum is paid by any mode other than cash."
                Case "80U - Permanent Physical Disability"
                    lblNote.Text = "Note :- Person with SEVERE DISABILITY means a person with 80% or more of one or more disabilities, as reffered to in sub section (4) of Sec. 56 of the Person with Disablities Act, 1955"
                Case "80IA - Profits from industrial undertakings engaged in Infrastructure development, etc"
                    lblNote.Text = "Note :- w.e.f AY 2006-07 onwards, deduction u/s 80IA will be available only if return of income is being submitted within the due date specified u/s 139(1)"
                Case "80IB - Profits from industrial undertakings other than Infrastructure development"
                    lblNote.Text = "Note :- w.e.f AY 2006-07 onwards, deduction u/s 80IB will be available only if return of income is being submitted within the due date specified u/s 139(1)"
                Case "80QQB - Royalty income of aurthors of books other than text books"
                    lblNote.Text = "Note :- Maximum deduction upto Rs. 3,00,000"

                Case "80IAC - Special provision in respect of specified business"
                    lblNote.Text = "Note :- The benefit of section 80-IAC would be available to a start-up which is incorporated on or after April 1,2016 but before April 1 ,2021." & vbCrLf & _
                                   "      The Total turnover of its business does not exceed Rs.25 crore in the previous year relevant to the assessment year for which deduction is claimed under section 80-IAC."
                Case "80PA - Deduction in respect of certain income of producer companies"
                    lblNote.Text = "Note :-  (1) Where the gross total income of an assessee, being a Producer Company having a total turnover of less than one hundred crore rupees in any previous year,includes any profits and gains derived from eligible business, there shall, in accordance with and subject to the provisions of this section, be allowed, in computing the total income of the assessee, a deduction of an amount equal to one hundred per cent of the profits and gains attributable to such business for the previous year relevant to an assessment year commencing on or after the 1st day of April, 2019, but before the 1st day of April, 2025.eligible business means—" & vbCrLf & _
                                   "(a) the marketing of agricultural produce grown by the members; or" & vbCrLf & _
                                   "(b) the purchase of agricultural implements, seeds, livestock or other articles intended for agriculture for the purpose of supplying them to the members; or" & vbCrLf & _
                                   "(c) the processing of the agricultural produce of the members;"
                Case "80CCG - Investment made under any equity saving scheme"
                    lblNote.Text = "Note :- Rajiv Gandhi Equity Saving Scheme ,Amount of deduction can not be more than 50 % of Invested in equity Shares or 25 Thousand whichever is less. Deduction would be available to new investor whose gross total income for the relevant A.Y. does not exceed Rs. 12 Lakh."
                Case "80TTA - Interest on deposites in Saving account."
                    lblNote.Text = "Note :- w.e.f AY 2013-14 deduction upto Ten Thousand to an Assessee(Individual or HUF)in resepect of interest from saving a/c."
                Case "80TTB - Interest on deposites in case of senior citizen"
                    lblNote.Text = "Note :- w.e.f AY 2019-20 deduction upto 50,000 in resepect of interest on deposits made by senior citizens."
                ' Any section without a note, or an empty row, clears the label so an earlier
                ' section's note is not left showing.
                Case Else
                    lblNote.Text = ""
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The flag on the previous-year data form is set before Show, so that form already holds it
    ''' when it opens. BringToFront raises it if it is already open.
    ''' </summary>
    Private Sub picPreviousData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        frmPreviousYearData.blnDed = True
        frmPreviousYearData.Show()
        frmPreviousYearData.BringToFront()
    End Sub

    ''' <summary>
    ''' The shared deduction form is told which section to handle, "10AA", before it is shown and
    ''' brought forward.
    ''' </summary>
    Private Sub btnDed10AA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDed10AA.Click
        frmDeductionOth.strDed = "10AA"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub

    ''' <summary>
    ''' Toggles the new-regime panel. When shown, it is placed at the form's top-left corner, sized
    ''' 948 by 397 and raised above other controls. Hiding it leaves its position and size
    ''' unchanged.
    ''' </summary>
    Private Sub btnNewTaxRegime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewTaxRegime.Click
        If pnlNewRegime.Visible = False Then
            pnlNewRegime.Visible = True
            pnlNewRegime.Location = New Point(0, 0)
            pnlNewRegime.Size = New Point(948, 397)
            pnlNewRegime.BringToFront()
        Else
            pnlNewRegime.Visible = False
        End If
    End Sub
End Class
