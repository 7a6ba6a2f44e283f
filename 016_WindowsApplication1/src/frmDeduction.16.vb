' Shows guidance notes and opens helper screens for the deduction entry form. When the grid's
' current cell moves, the text in column 0 of the destination row is matched exactly against a
' fixed list of deduction section labels, and lblNote is filled with the matching explanatory
' note. For a few sections the note is chosen by comparing the assessment year held in strAY, and
' one section also checks a value on the current-losses sheet and shows a warning. The other
' handlers open the previous-year data form or the other-deductions form through their default
' instances, after setting a value on them, and show or hide the new tax regime panel. Apart from
' the label, the panel and the values set on those forms, the code keeps no state of its own.
Partial Public Class frmDeduction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The note follows the row the cell is moving to (e.NewRow), not the row being left. So moving
    ''' between columns of one row writes the same note again, and moving to another row replaces
    ''' it.
    ''' </summary>
    Private Sub sprDeduction_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles sprDeduction.LeaveCell
        If e.NewRow Or e.NewRow = 0 Then
            ' Matching is by exact text in column 0. If a row label's wording or spacing differs
            ' from these literals in any way, it falls to Case Else and the note is cleared.
            Select Case sprDeduction_Sheet1.Cells(e.NewRow, 0).Text
                Case "80P - Deduction in Respect of Income of Co-Operative Society"
                    ' vbNewLine breaks the note into separate lines inside the label, so each
                    ' clause appears on its own line.
                    lblNote.Text = "Note :- A co-operative society engaged in any other activities." & vbNewLine & "1. Sec.80P(2)(c)(i)Consumer Cooperative Society Other than specified in 80P(2a) or 80P(2b)* – Allowable Deduction Upto Rs 1 lakh" & vbNewLine & "2. Sec.80P(2)(c)(ii)Other Cooperative Society engaged in activities Other than specified in 80P(2a) or 80P(2b) – Allowable Deduction Upto Rs 50,000"
                Case "80CCD(2) - Employer Contribution to New Pension Scheme"
                    lblNote.Text = "Note :- from AY 2020-21, 14% of (Basic Salary + Dearness Allowance), otherwise 10% of (Basic Salary + Dearness Allowance)"
                Case "80CCD1B - Contribution to NPS by Individual"
                    lblNote.Text = "Note :- Maximum Deduction upto Rs.50,000." & vbNewLine & " Maximum Deduction Limit (R.1,50,000) Not Applicable ." & vbNewLine & " Sec.Applicable from A.Y. 2016-17."
                Case "80D - Mediclaim Insurance Premium"
                    ' strAY is compared as text, not as a number. This works because the "YYYY-YY"
                    ' format sorts character by character the same way as the years. For example,
                    ' "2019-20" >= "2016-17" is true because '9' > '6' at the fourth character,
                    ' while "2015-16" gives false and gets the older note.
                    If strAY >= "2016-17" Then
                        lblNote.Text = "Note :- " & vbNewLine & "1. Self and Family Maximum upto Rs. 25000" & vbNewLine & "2. Self (Senior citizen) and Family Maximum upto Rs. 30000" & vbNewLine & "3. Parents Maximum upto Rs. 25000" & vbNewLine & "4. Parents (Senior citizen) Maximum upto Rs. 30000" & vbNewLine & "5. Self and Family including Parents Maximum upto Rs. 50000" & vbNewLine & "6. Self and Family including Senior Citizen Parents Maximum upto Rs. 55000" & vbNewLine & "7. Self (Senior Citizen) and Family including Senior Citizen Parents Maximum upto Rs. 60000"
                    Else
                        lblNote.Text = "Note :- w.e.f A.Y. 2013-14, Expenditure on Preventive Health Check-up upto Rs.5,000.Total Deduction e.g.15000"
                    End If

                Case "80DD - Maintenance & Treatment of Handicapped Dependent"
                    lblNote.Text = "Note :- Person with Sever Disability means a person with 80% or more of one or more disability,as reffered to in sub section (4) of Sec 56 of the serson with disability act ,1955"
                Case "80DDB - Medical Treatment of Specified Disease"
                    ' The thresholds are tested from newest to oldest, and the first match wins.
                    ' "2020-21" takes the first branch, "2017-18" fails it and takes the second,
                    ' and "2014-15" falls through to Else. Putting the "2016-17" test first would
                    ' hide the newest note.
                    If strAY >= "2019-20" Then
                        lblNote.Text = "Note :- " & vbNewLine & "1. Self or dependent upto Rs. 40,000" & vbNewLine & "2. Senior Citizen - Self or dependent upto Rs. 1,00,000"
                    ElseIf strAY >= "2016-17" Then
                        lblNote.Text = "Note :- " & vbNewLine & "1. Self or dependent upto Rs. 40,000" & vbNewLine & "2. Senior Citizen - Self or dependent upto Rs. 60,000" & vbNewLine & "3. Super Senior Citizen - Self or dependent upto Rs. 80,000"
                    Else
                        lblNote.Text = "Note :- " & vbNewLine & "1. Self or dependent upto Rs. 40,000" & vbNewLine & "2. Senior Citizen - Self or dependent upto Rs. 60,000"
                    End If

                Case "80E - Interest on Loan taken for Higher Education"
                    lblNote.Text = "Note :- w.e.f AY 2006-07, no deduction will be available u/s 80E in respect of repayment of principle amount. and not to parent or guardian of the assessee"

                Case "80EE - Deduction in respect of interest on loan taken for residential properties"
                    lblNote.Text = "Note :- Sec 80EE has been inserted from AY 2014-15 for Individual and taken loan for acquisition of residential house property from bank or housing finance company. Loan sanctioned does not exceed Rs.25 Lakh and value of residential house property does not exceed Rs. 40 Lakh. The assessee does not own any residential house property on the date of sanction of loan. Deduction will be available form AY 2017-18 upto Rs.50,000 and before it in respect of interest payable on the loan or 1 lakh whichever is less."

                Case "80EEA - Deduction in respect of interest on loan taken for affordable house property"
                    ' The first assignment replaces whatever note was showing, and each following
                    ' line appends one numbered condition. If these lines are reordered, the
                    ' earlier conditions are lost.
                    lblNote.Text = "Note :- Sec 80EEA has been inserted from AY 2020-21 with following conditions-" & vbNewLine
                    lblNote.Text = lblNote.Text & "1. The assessee is an Individual." & vbNewLine
                    lblNote.Text = lblNote.Text & "2. He is not eligible to claim any deduction u/s 80EE." & vbNewLine
                    lblNote.Text = lblNote.Text & "3. He has taken a loan for the purpose of aquisition of residential house property." & vbNewLine
                    lblNote.Text = lblNote.Text & "4. The stamp duty value of the house property does not exceed Rs. 45 lakh." & vbNewLine
                    lblNote.Text = lblNote.Text & "5. The assessee does not own any residential property on the date of sanction of loan." & vbNewLine
                    lblNote.Text = lblNote.Text & "6. The loan must be taken from a Financial Institution or a Housing Finance Company during 01/04/2019 and 31/03/2020." & vbNewLine
                    lblNote.Text = lblNote.Text & "7. Deduction is available in respect of interest payable upto Rs. 1,50,000."

                Case "80EEB - Deduction in respect of interest on loan taken for purchase of electric vehicle"
                    ' Same build-up pattern as above. Only the first assignment replaces the
                    ' existing text, and every later line appends to it.
                    lblNote.Text = "Note :- Sec 80EEB has been inserted from AY 2020-21 with following conditions-" & vbNewLine
                    lblNote.Text = lblNote.Text & "1. The assessee is an Individual." & vbNewLine
                    lblNote.Text = lblNote.Text & "2. He has taken loan for the purpose of purchase of an electric vehicle." & vbNewLine
                    lblNote.Text = lblNote.Text & "3. The loan must be taken from a Financial Institution " & vbNewLine
                    lblNote.Text = lblNote.Text & "4. Loan sanctioned from 01/04/2019 and 31/03/2023."
                    lblNote.Text = lblNote.Text & "5. Deduction is available in respect of interest payable upto Rs. 1,50,000."

                Case "80G - Donations to Certain Funds, Charitable Institutions"
                    lblNote.Text = "Note :- wef. AY 2013-14 payment exceeding Rs Ten thousand shall only be allowed as a deduction if such sum is paid by any mode other than cash."

                Case "80GG - Rent Paid for Residential Accomodtion"
                    ' The first line resets the label. The following lines add the three limits as
                    ' bullet points, then a blank line and the lettered conditions, in the order
                    ' they should be read.
                    lblNote.Text = "Note :- The deduction limit least of the following: (Assessee should file online Form 10BA." & vbNewLine
                    lblNote.Text = lblNote.Text & "· The monetary limit of Rs 2000 per month has been increased to Rs. 5000 per month effect from the AY 2017-18." & vbNewLine
                    lblNote.Text = lblNote.Text & "· 25% of the total income (excluding long-term capital gain, short-term capital gain, and other deductions under Section 80C to 80U)." & vbNewLine
                    lblNote.Text = lblNote.Text & "· The excess of actual rent paid over 10% of total income (excluding long-term capital gain, short-term capital gain, and less deductions under Section 80C to 80U)." & vbNewLine & vbNewLine
                    lblNote.Text = lblNote.Text & "---Such deduction is permissible subject to the following" & vbNewLine
                    lblNote.Text = lblNote.Text & " a) Not in receipt of any House Rent Allowance at any time during the previous year." & vbNewLine
                    lblNote.Text = lblNote.Text & " b) Should file the declaration in Form No. 10BA." & vbNewLine
                    lblNote.Text = lblNote.Text & " c) Should not own any residential accommodation in India or abroad." & vbNewLine
                    lblNote.Text = lblNote.Text & " d) His spouse or Minor child or HUF not have any residential accommodation at the place where the taxpayer resides."

                Case "80GGA - Donations for Scientific Research or Rural Development"

                    ' Val turns the cell value at row 2, column 1 of the current-losses sheet into
                    ' a number, and text that is not numeric becomes 0. Only a nonzero number
                    ' raises the message.
                    If Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Or Val(sprCurrLosses_Sheet1.Cells(2, 1).Value) <> 0 Then
                        ShowMessage("This deduction is allowed to all assessees except those who have income (or loss) from business and profession.")
                    End If
                    ' The note is written whether or not the message was shown. The warning is
                    ' only informational and does not stop the row from being used.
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
                    lblNote.Text = "Note :- The benefit of section 80-IAC would be available to a start-up which is incorporated on or after April 1,2016 but before April 1 ,2021." & vbNewLine & "      The Total turnover of its business does not exceed Rs.25 crore in the previous year relevant to the assessment year for which deduction is claimed under section 80-IAC."
                Case "80PA - Deduction in respect of certain income of producer companies"
                    lblNote.Text = "Note :-  (1) Where the gross total income of an assessee, being a Producer Company having a total turnover of less than one hundred crore rupees in any previous year,includes any profits and gains derived from eligible business, there shall, in accordance with and subject to the provisions of this section, be allowed, in computing the total income of the assessee, a deduction of an amount equal to one hundred per cent of the profits and gains attributable to such business for the previous year relevant to an assessment year commencing on or after the 1st day of April, 2019, but before the 1st day of April, 2025.eligible business means—" & vbNewLine & "(a) the marketing of agricultural produce grown by the members; or" & vbNewLine & "(b) the purchase of agricultural implements, seeds, livestock or other articles intended for agriculture for the purpose of supplying them to the members; or" & vbNewLine & "(c) the processing of the agricultural produce of the members;"
                Case "80CCG - Investment made under any equity saving scheme"
                    lblNote.Text = "Note :- Rajiv Gandhi Equity Saving Scheme ,Amount of deduction can not be more than 50 % of Invested in equity Shares or 25 Thousand whichever is less. Deduction would be available to new investor whose gross total income for the relevant A.Y. does not exceed Rs. 12 Lakh."

                Case "80TTA - Interest on deposites in Saving account."
                    lblNote.Text = "Note :- w.e.f AY 2013-14 deduction upto Ten Thousand to an Assessee(Individual or HUF)in resepect of interest from saving a/c."
                Case "80TTB - Interest on deposites in case of senior citizen"
                    lblNote.Text = "Note :- w.e.f AY 2019-20 deduction upto 50,000 in resepect of interest on deposits made by senior citizens."
                ' Any label not listed above, including an empty row, clears lblNote, so no note
                ' from an earlier row stays on screen.
                Case Else
                    lblNote.Text = ""
            End Select
        End If
    End Sub

    Private Sub picPreviousData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPreviousData.Click
        ' blnDed is set on the default instance before Show, so the value is already in place when
        ' that form appears.
        frmPreviousYearData.blnDed = True
        frmPreviousYearData.Show()
        ' If the form is already open, Show alone may leave it behind other windows, and
        ' BringToFront raises it.
        frmPreviousYearData.BringToFront()
    End Sub

    Private Sub btnDed10AA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDed10AA.Click
        ' The other-deductions form is a shared screen. The "10AA" code is placed in strDed before
        ' showing it, so the form has the value as it opens.
        frmDeductionOth.strDed = "10AA"
        frmDeductionOth.Show()
        frmDeductionOth.BringToFront()
    End Sub


    Private Sub btnNewTaxRegime_Click(sender As Object, e As EventArgs) Handles btnNewTaxRegime.Click
        ' This works as a toggle. One click shows the panel and the next click hides it, and panel
        ' visibility is the only state tracked.
        If pnlNewRegime.Visible = False Then
            pnlNewRegime.Visible = True
            ' Each time the panel is shown, it is moved back to the form's top-left corner and
            ' resized, so earlier layout changes do not carry over.
            pnlNewRegime.Location = New Point(0, 0)
            ' The point is used as a size: 948 wide by 397 high.
            pnlNewRegime.Size = New Point(948, 397)
            ' BringToFront draws the panel above the grid and other controls that share its area.
            pnlNewRegime.BringToFront()
        Else
            ' Hiding leaves the panel's location and size as they are. They are reset only on the
            ' next show.
            pnlNewRegime.Visible = False
        End If
    End Sub

End Class
