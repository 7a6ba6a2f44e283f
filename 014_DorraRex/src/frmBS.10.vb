' Moves a two-sided statement from the sprBSH sheet into the vertical manufacturing, trading and
' profit and loss sheets of frmPL_2019. On the sprBSH sheet, columns 0 to 2 hold the expense side
' and columns 3 to 5 hold the income side. Each row is read once: its expense half is classified
' by an account group and a sub-head, and its amount is added to a fixed cell in column 6 of one
' target sheet; its income half is then classified the same way. Amounts are added onto whatever
' the target cells already hold, so values present before the call stay in the totals. Ledgers
' under a few catch-all heads are also collected in a DataTable and passed to SaveDetails, after
' which the change handlers of the three target sheets are run.
Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every non-empty row of sprBSH_Sheet1 from the top, posting the expense side first and
    ''' the income side second for the same row. It then saves the collected detail rows and calls
    ''' the target sheets' handlers. It takes no arguments and returns nothing: all input comes from
    ''' this form's sheet, and all output goes to frmPL_2019's sheets and to SaveDetails.
    ''' </summary>
    Private Sub ConvertPLhorizToVerticalIndNew()
        ' Account group of the expense half of the current row, taken from the column 1 tag when
        ' one is present and otherwise from column 1 text; it is upper-cased only at the Select.
        Dim strAccount As String = ""
        ' Account group of the income half, taken the same way from column 4: the tag first, then
        ' the text.
        Dim strAccounthead As String = ""
        ' Row index for the loop. As a Short it can only reach 32767, so a sheet with more
        ' non-empty rows than that would overflow the loop counter.
        Dim VAL1 As Short = 0
        ' Column that holds the sub-head to match within a group. On the expense side it is 1 or
        ' 0, and on the income side 4 or 3, depending on whether the group came from a tag.
        Dim VAL2 As Short = 0
        ' Collects the ledgers posted to catch-all cells, and to the PAN-available bad-debt line,
        ' so SaveDetails receives their individual descriptions and amounts and not only the
        ' summed cell.
        Dim dtLedgerDetails As DataTable = New DataTable()
        ' Header names the catch-all line that a detail row belongs to, for example "Other
        ' Expences-PL Account"; these header strings are used exactly as written.
        dtLedgerDetails.Columns.Add("Header", GetType(String))
        ' Filled from cboBusinessPL19 on frmPL_2019 for every detail row, so all rows from one run
        ' carry the same business.
        dtLedgerDetails.Columns.Add("BusinessName", GetType(String))
        ' Holds the ledger name: column 0 text for expense-side rows and column 3 text for
        ' income-side rows.
        dtLedgerDetails.Columns.Add("Discription", GetType(String))
        ' Amount is a String column, so the Double that Val returns is stored in its text form
        ' when each row is added.
        dtLedgerDetails.Columns.Add("Amount", GetType(String))

        ' NonEmptyRowCount bounds the loop. With an empty sheet the upper bound is -1 and the body
        ' never runs, so only SaveDetails, with an empty table, and the three handlers execute.
        For VAL1 = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' A cell with no tag holds Nothing, which Visual Basic compares as equal to an empty
            ' string, so untagged cells take the Else branch. For example, a tag of "Indirect
            ' Expenses" with text "Audit Fee" in column 1 takes the group from the tag and the
            ' sub-head from column 1. With no tag, column 1 text "Indirect Expenses" is the group
            ' and column 0 text "Audit Fee" is the sub-head.
            If sprBSH_Sheet1.Cells(VAL1, 1).Tag <> "" Then
                VAL2 = 1
                ' The tag is an Object converted to String here. Because VAL2 is 1, the sub-head
                ' will be read from this same cell's text.
                strAccount = sprBSH_Sheet1.Cells(VAL1, 1).Tag
            Else
                VAL2 = 0
                ' Untagged rows keep the group in column 1's text and the sub-head in column 0,
                ' the same column later used as the detail-row description.
                strAccount = sprBSH_Sheet1.Cells(VAL1, 1).Text
            End If
            ' Matching ignores case only because both the group and every sub-head are upper-cased
            ' before comparison. Each Case label must therefore be in upper case and match the
            ' full text exactly, including spacing and punctuation.
            Select Case strAccount.ToUpper
                Case "INDIRECT EXPENSES"
                    ' Sub-head read from the column chosen above; in the tagged layout this is the
                    ' same cell whose tag supplied the group.
                    Dim strIndIncomeHead As String = sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                    Select Case strIndIncomeHead
                        Case "ADVERTISEMENT"
                            ' Every posting follows this pattern: Val of the target cell plus Val
                            ' of the amount in column 2, written back to column 6. Val gives 0 for
                            ' an empty cell, so an empty target plus "2500" becomes 2500, and a
                            ' second ADVERTISEMENT row of "500" makes it 3000. For text values Val
                            ' reads only the leading number, so "1,500" counts as 1.
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(46, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONFERENCE EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(44, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(44, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "AUDIT FEE"
                            ' Each sub-head maps to one P&L row. Several heads share a row, so
                            ' changing a row number here can merge or split totals that other Case
                            ' lines also feed.
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(81, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(81, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CLUB EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(65, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(65, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        ' Commission splits by payee: non-residents other than a company go to row
                        ' 48, and all other commission goes to row 49.
                        Case "COMMISSION TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(48, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(48, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "COMMISSION TO OTHERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(49, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONVEYANCE EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(62, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "DEPRECIATION"
                            ' Depreciation under indirect expenses posts to P&L row 94, apart from
                            ' depreciation of factory machinery, which goes to the manufacturing
                            ' sheet.
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(94, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(94, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "DONATION"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        ' The general donation head and all three eligibility variants accumulate
                        ' into the same P&L row 69, so the eligibility split is not kept on the
                        ' target sheet.
                        Case "DONATION ELIGIBLE 100%"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "DONATION ELIGIBLE 50 (WITHOUT REST.)"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "DONATION ELIGIBLE 50%"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "ENTERTAINMENT"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(42, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(42, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FESTIVAL CELEBRATION EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(66, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(66, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FOREIGN TRAVELLING EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(61, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FREIGHT"
                            ' Freight, stores, power and fuel, rent and the two repair heads in
                            ' this group post to P&L rows 15 to 20, well below the rows 41 to 94
                            ' used by most other indirect expenses.
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "GIFT"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(68, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(68, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "GUEST HOUSE EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(64, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "HOSPITALITY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(43, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "HOTEL BOARDING AND LODGING"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(59, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "INTEREST ON SELF OCCUPIED PROPERTY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(92, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        ' Both non-resident interest heads go to row 91. Interest on self-occupied
                        ' property, interest to others and interest to partners all go to row 92.
                        Case "INTEREST PAID TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(91, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT PARTNER OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(91, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "INTEREST PAID TO OTHERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(92, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "INTEREST TO PARTNERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(92, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "RENT PAID"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(18, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "REPAIRS TO BUILDING"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(19, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "REPAIRS TO MACHINERY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(20, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "SCHOLARSHIP"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(67, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(67, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "TELEPHONE EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(63, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        ' Hotel, travelling, foreign travelling, conveyance, telephone, guest
                        ' house, club, festival, scholarship, gift and donation heads occupy the
                        ' consecutive P&L rows 59 to 69.
                        Case "TRAVELLING EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(60, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(60, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "WORKMEN AND STAFF WELFARE EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(41, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(41, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "POWER AND FUEL"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(17, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "STORES AND SPARE PARTS CONSUMED"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(16, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            ' Any indirect expense not named above is recorded individually under
                            ' "Other Expences-PL Account", using the column 0 description and the
                            ' selected business, and is also summed into P&L row 82. For example,
                            ' an unrecognised "Printing" row of 800 adds one detail row with
                            ' amount "800" and adds 800 to row 82.
                            dtLedgerDetails.Rows.Add(New Object() {"Other Expences-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(VAL1, 0).Text, Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)})
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(82, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(82, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                    End Select
                ' Bad debts are split by PAN availability and a one lakh threshold into P&L rows
                ' 83, 84 and 85.
                Case "BAD DEBTS"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "BAD DEBTS (PAN IS AVAILABLE)"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(83, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                            ' Only the PAN-available branch writes a detail row; the two
                            ' PAN-not-available heads are summed without one.
                            dtLedgerDetails.Rows.Add(New Object() {"Bad debts-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(VAL1, 0).Text, Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)})
                        Case "OTHERS (LESS THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(85, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "OTHERS (MORE THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(84, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(84, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        ' An unrecognised bad-debt sub-head is treated like the "less than Rs. 1
                        ' lakh" head and joins row 85.
                        Case Else
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(85, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                    End Select
                ' Employee compensation maps to P&L rows 22 to 34; contributions to a pension fund
                ' and to any other fund share row 30.
                Case "COMPENSATION TO EMPLOYEES"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "BONUS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(23, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONTRIBUTION TO PENSION FUND"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONTRIBUTION TO ANY OTHER FUND"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONTRIBUTION TO APPROVED SUPERANNUATION FUND"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(27, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(27, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED GRATUITY FUND"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(29, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED PROVIDENT FUND"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(28, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "LEAVE ENCASHMENT"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "LEAVE TRAVEL BENEFITS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(26, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(26, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "REIMBURSEMENT OF MEDICAL EXPENSES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(24, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "ANY OTHER BENEFIT TO EMPLOYEES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(31, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "SALARIES AND WAGES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(22, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "ANY COMPENSATION PAID TO NON-RESIDENTS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(34, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        ' Unlike indirect expenses, an unrecognised sub-head here posts nowhere,
                        ' so its amount is left out of every target sheet. The same holds for
                        ' every group below whose Case Else is empty.
                        Case Else
                            'Nothing
                    End Select
                ' Duties and taxes on purchases go to the trading sheet, not the P&L sheet. The
                ' "rates and taxes" group below uses P&L rows 71 to 79 instead.
                Case "DUTIES AND TAXES, PAID OR PAYABLE, IN RESPECT OF GOODS AND SERVICES PURCHASED"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        ' Purchase-side trading rows run as follows: custom duty 28,
                        ' countervailing 29, special additional 30, excise 31, service tax 32, VAT
                        ' 33, CGST 34, SGST 35, IGST 36, UTGST 37 and any other duty 38.
                        Case "UNION EXCISE DUTIES FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(31, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "SERVICE TAX FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(32, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(32, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "VAT/ SALES TAX FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(33, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(33, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(38, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CUSTOM DUTY FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(28, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "COUNTER VAILING DUTY FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(29, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "SPECIAL ADDITIONAL DUTY FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CENTRAL GOODS & SERVICE TAX (CGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(34, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "STATE GOODS & SERVICES TAX (SGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(35, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(35, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "INTEGRATED GOODS & SERVICES TAX (IGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(36, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "UNION TERRITORY GOODS & SERVICES TAX (UTGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(37, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                ' Taxes paid to government post to P&L rows 71 to 79. These labels differ from the
                ' sale-side ones under the income group "DUTIES AND TAXES", so a ledger is posted
                ' to the right side only if its text matches that side's labels exactly.
                Case "RATES AND TAXES, PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        ' CGST, SGST, IGST and UTGST paid go to rows 75 to 78, after the excise,
                        ' service tax, VAT and cess rows 71 to 74; "any other duty" uses row 79.
                        Case "CENTRAL GOODS & SERVICE TAX (CGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(75, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CESS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(74, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(74, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "SERVICE TAX"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(72, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "UNION EXCISE DUTIES"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(71, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "VAT/SALES TAX"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(73, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "STATE GOODS & SERVICES TAX (SGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(76, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(76, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "INTEGRATED GOODS & SERVICES TAX (IGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(77, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(77, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "UNION TERRITORY GOODS & SERVICES TAX (UTGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(78, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(78, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(79, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                ' This group has no sub-heads, and the whole amount goes to row 99. The income
                ' side has the same group and also adds into row 99, so a row with this group on
                ' both sides adds both amounts to one cell: 1000 and 400 give 1400.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(99, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                ' Plain "INSURANCE", "OTHER INSURANCE" and any unrecognised sub-head all go to row
                ' 39; keyman, life and medical insurance use rows 38, 37 and 36.
                Case "INSURANCE"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "INSURANCE"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "KEYMANS INSURANCE"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(38, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "LIFE INSURANCE"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(37, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "MEDICAL INSURANCE"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(36, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "OTHER INSURANCE"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                    End Select
                ' Single-cell groups such as this one ignore the sub-head text entirely.
                Case "OTHER PROVISION"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(88, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(88, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                ' Professional, consultancy and technical fees share the same two rows:
                ' non-resident payees go to row 56 and others to row 57, so the three kinds of fee
                ' are summed together.
                Case "PROFESSIONAL FEES"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "PROFESSIONAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "PROFESSIONAL FEES TO OTHERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                Case "CONSULTANCY FEES"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "CONSULTANCY FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CONSULTANCY FEES TO OTHERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                Case "TECHNICAL FEES"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "TECHNICAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "TECHNICAL FEES TO OTHERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'nothig
                    End Select
                ' The three provision groups each post straight to one row (87, 96 and 97) without
                ' looking at the sub-head.
                Case "PROVISION FOR BAD AND DOUBTFUL DEBTS"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(87, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(87, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)

                Case "PROVISION FOR CURRENT TAX"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(96, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(96, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                Case "PROVISION FOR DEFERRED TAX"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(97, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(97, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)

                ' Royalty splits into row 52 for non-residents and row 53 for others; any other
                ' sub-head is dropped.
                Case "ROYALTY PAID"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "ROYALTY PAID TO NON-RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(52, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "ROYALTY PAID TO OTHERS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(53, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(53, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            ' nothing
                    End Select

                ' Posts directly to row 45 whatever the sub-head.
                Case "SALES PROMOTION INCLUDING PUBLICITY"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(45, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                ' Transfers to reserves and surplus go to row 101, and a sub-head that itself
                ' reads "APPROPRIATIONS" goes to row 100. In the untagged layout, the ledger name
                ' in column 0 must itself be "Appropriations" to reach row 100.
                Case "APPROPRIATIONS"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "TRANSFERRED TO RESERVES AND SURPLUS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(101, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(101, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "APPROPRIATIONS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(100, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(100, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                ' Opening stock is split across two target sheets: finished goods go to trading
                ' row 20, while raw materials and work-in-progress go to manufacturing rows 1 and
                ' 2.
                Case "OPENING STOCK"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "FINISHED GOODS"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(20, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "RAW MATERIALS"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "WORK-IN-PROGRESS"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                ' The generic and "other" direct manufacturing heads both land in manufacturing
                ' row 9; carriage inward and power and fuel use rows 7 and 8.
                Case "DIRECT EXPENSES FOR MANUFACTURING"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "DIRECT EXPENSES FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CARRIAGE INWARD FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "POWER AND FUEL FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "OTHER DIRECT EXPENSES FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            ' Nothing
                    End Select
                ' Factory overheads fill manufacturing rows 12 to 17, one head per row.
                Case "FACTORY OVERHEADS"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "INDIRECT WAGES"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FACTORY RENT AND RATES"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FACTORY INSURANCE"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FACTORY FUEL AND POWER"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "FACTORY GENERAL EXPENSES"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "DEPRECIATION OF FACTORY MACHINERY"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                ' Trading direct expenses mirror the manufacturing ones: the generic and "other"
                ' heads both go to trading row 25, carriage inward to 23, and power and fuel to
                ' 24.
                Case "DIRECT EXPENSES FOR TRADING"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "DIRECT EXPENSES FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "CARRIAGE INWARD FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(23, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "POWER AND FUEL FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(24, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case "OTHER DIRECT EXPENSES FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                        Case Else
                            'Nothing
                    End Select
                ' These three groups post directly: manufacturing purchases to manufacturing row
                ' 4, direct wages to manufacturing row 5, and trading purchases to trading row 21.
                Case "PURCHASES FOR MANUFACTURING"
                    frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                Case "DIRECT WAGES"
                    frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                Case "PURCHASES FOR TRADING"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(21, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 2).Value)
                ' A row whose expense-side group is blank or unknown adds nothing on that side but
                ' still reaches the income-side check below.
                Case Else
            End Select
            ' The income half of the same row is classified independently, using columns 3 to 5 as
            ' columns 0 to 2 were used, so one row can feed two target cells. VAL2 is reassigned
            ' here, so the expense-side value does not carry over.
            If sprBSH_Sheet1.Cells(VAL1, 4).Tag <> "" Then
                VAL2 = 4
                strAccounthead = sprBSH_Sheet1.Cells(VAL1, 4).Tag
            Else
                VAL2 = 3
                strAccounthead = sprBSH_Sheet1.Cells(VAL1, 4).Text
            End If
            ' Amounts on this side are always read from column 5.
            Select Case strAccounthead.ToUpper
                ' Other income sub-heads fill P&L rows 2 to 11. Matching is exact, so listing the
                ' STT-chargeable investment head before the plain "profit on sale of investment"
                ' head does not change which row either one reaches.
                Case "OTHER INCOME"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "RENT RECEIVED"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "COMMISSION RECEIVED"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(3, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "DIVIDEND"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "INTEREST RECEIVED"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "PROFIT ON SALE OF FIXED ASSETS"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(6, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "PROFIT ON SALE OF INVESTMENT BEING SECURITIES CHARGEABLE TO SECURITIES TRANSACTION TAX (STT)"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(7, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "PROFIT ON SALE OF INVESTMENT"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "PROFIT ON ACCOUNT OF CURRENCY FLUCTUATION"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "AGRICULTURE INCOME"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(11, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "PROFIT ON CONVERSION OF INVENTORY INTO CAPITAL ASSET"
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(10, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case Else
                            ' Unrecognised other income goes to row 12 and is also recorded as a
                            ' detail row under "Any other income-PL Account", with the description
                            ' taken from column 3.
                            frmPL_2019.sprPLAccountInd_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                            dtLedgerDetails.Rows.Add(New Object() {"Any other income-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(VAL1, 3).Text, Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)})
                    End Select
                ' Adds the income-side amount into the same row 99 used by the expense side.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(99, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                ' Revenue groups go to the trading sheet: goods to row 2, services to row 3, other
                ' operating revenues to row 4 and professional receipts to row 6.
                Case "SALE OF GOODS"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                Case "SALES OF SERVICES"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(3, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                Case "OTHER OPERATING REVENUES"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                    ' Other operating revenues is the only direct group that also writes a detail
                    ' row, so each such ledger is listed individually as well as summed.
                    dtLedgerDetails.Rows.Add(New Object() {"Other operating revenues-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(VAL1, 3).Text, Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)})
                Case "RECEIPTS FROM PROFESSION"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(6, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                ' A top-level "INTEREST RECEIVED" group posts to P&L row 5, the same cell used by
                ' the interest sub-head under "OTHER INCOME", so both layouts add into one total.
                Case "INTEREST RECEIVED"
                    frmPL_2019.sprPLAccountInd_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprPLAccountInd_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                ' Duties and taxes on sales go to trading rows: excise 8, service tax 9, VAT 10,
                ' CGST 11, SGST 12, IGST 13 and UTGST 14. Both the explicit "any other" head and
                ' any unrecognised sub-head go to row 15.
                Case "DUTIES AND TAXES"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "SERVICE TAX"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "UNION EXCISE DUTIES"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "VAT/SALES TAX"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(10, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "CENTRAL GOODS & SERVICE TAX (CGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(11, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "STATE GOODS & SERVICES TAX (SGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "INTEGRATED GOODS & SERVICES TAX (IGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(13, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "UNION TERRITORY GOODS & SERVICES TAX (UTGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(14, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case Else
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                    End Select
                ' Finished goods go to trading row 18, and raw material and work-in-progress to
                ' manufacturing rows 21 and 22. The raw material label here is singular while the
                ' opening-stock label is "RAW MATERIALS", so each ledger must match the exact text
                ' its own Case expects.
                Case "CLOSING STOCK"
                    Select Case sprBSH_Sheet1.Cells(VAL1, VAL2).Text.ToUpper
                        Case "FINISHED GOODS"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(18, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "RAW MATERIAL"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case "WORK-IN-PROGRESS"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(VAL1, 5).Value)
                        Case Else
                            'Nothing
                    End Select
            End Select
        Next VAL1
        ' Runs once after every row is posted, passing the collected detail rows and the business
        ' currently selected on frmPL_2019. If no catch-all ledger was seen, the table is empty
        ' but is still passed.
        SaveDetails(dtLedgerDetails, frmPL_2019.cboBusinessPL19.Text)

        ' The change handlers of the three target sheets are called directly, with Nothing for
        ' both sender and event arguments, only after all amounts are in place. Manufacturing runs
        ' first, then trading, then the P&L sheet.
        frmPL_2019.sprManu_Ac_Ind_Change(Nothing, Nothing)
        frmPL_2019.spr_Trading_Ind_Change(Nothing, Nothing)
        frmPL_2019.sprPLAccountInd_Change(Nothing, Nothing)

    End Sub

End Class
