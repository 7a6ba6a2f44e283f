' Pushes the line items of the sprBSH_Sheet1 grid into the column 6 cells of three grids on
' frmPL_2019: sprPLComp_Sheet1, spr_Trading_Ind_Sheet1 and sprManu_Ac_Ind_Sheet1. Each source row
' is read twice: once as an expense entry from columns 0 to 2, and once as an income entry from
' columns 3 to 5. A heading taken from a cell Tag or cell text picks a Select Case branch, and the
' upper-cased item text picks a fixed destination row, whose column 6 value grows by the entry's
' amount. Selected items are also gathered into a DataTable for SaveDetails, and then the
' destination grids' change handlers run.
Partial Public Class frmBS
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the column 6 figures from the current contents of sprBSH_Sheet1, so that grid and
    ''' the destination grids on frmPL_2019 must already be populated. Every mapping is a
    ''' read-add-write on one cell: the destination value and the source amount both pass through
    ''' Val, and their sum is written back. Several source rows naming the same item, or different
    ''' items sharing a destination row, therefore accumulate into one total rather than overwriting
    ''' each other. Nothing is returned; the effects are the cell writes, the SaveDetails call and
    ''' the three handler calls at the end.
    ''' </summary>
    Private Sub ConvertPLhorizToVerticalComNew()
        ' Right-side heading for the current row, taken from the Tag of column 4 when one is set,
        ' otherwise from the text of column 4.
        Dim c As String = ""
        ' Left-side heading for the current row, taken from the Tag or the text of column 1.
        Dim ColName As String = ""
        ' Column index that holds the left-side item name. It is 1 when the heading comes from
        ' column 1's Tag, so that cell's visible text is the item. It is 0 when column 1's text is
        ' itself the heading.
        Dim ColFlag As Int16 = 0
        ' Column index that holds the right-side item name, set to 4 or 3 by the same rule as
        ' ColFlag, applied to column 4.
        Dim ColNo As Int16 = 0
        ' Detail rows are added only for four cases: unmatched indirect expenses, bad debts with
        ' PAN available, unmatched other income, and other operating revenues. All four columns
        ' are String, so the Double amounts returned by Val are stored as text by the DataTable.
        Dim dt As New DataTable
        dt.Columns.Add("Header", GetType(String))
        dt.Columns.Add("BusinessName", GetType(String))
        dt.Columns.Add("Discription", GetType(String))
        dt.Columns.Add("Amount", GetType(String))

        ' Empties column 6 of the PL grid before summing, so a repeated run starts its PL totals
        ' from scratch. Only this grid is cleared here. Column 6 of spr_Trading_Ind_Sheet1 and
        ' sprManu_Ac_Ind_Sheet1 is added onto whatever it already holds, so a second run adds the
        ' trading and manufacturing amounts a second time.
        For i As Int16 = 0 To frmPL_2019.sprPLComp_Sheet1.NonEmptyRowCount - 1
            ' Setting Value to Nothing leaves the cell empty, and each destination cell on this
            ' grid builds its sum up from that empty start.
            frmPL_2019.sprPLComp_Sheet1.Cells(i, 6).Value = Nothing
        Next

        ' Walks every non-empty row of the source grid. Each row feeds the left-side Select Case
        ' and then, independently, the right-side one, so a single row can carry both an expense
        ' and an income entry. The counter is Int16, which holds row indices up to 32,767.
        For i As Int16 = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' Tag is an Object, and in this late-bound comparison a Tag of Nothing equals an empty
            ' string. Untagged cells therefore take the Else branch, and their text becomes the
            ' heading.
            If sprBSH_Sheet1.Cells(i, 1).Tag <> "" Then
                ColFlag = 1
                ' Example: column 1 has Tag 'Indirect Expenses', text 'Advertisement' and 5000 in
                ' column 2. ColFlag becomes 1, the heading selects the INDIRECT EXPENSES case, and
                ' the item test reads column 1's text, adding 5000 to PL row 46.
                ColName = sprBSH_Sheet1.Cells(i, 1).Tag
            Else
                ColFlag = 0
                ' Example: column 0 reads 'Audit Fee', column 1 reads 'Indirect Expenses' and
                ' column 2 holds 1200. ColFlag is 0, so the item is read from column 0, and 1200
                ' is added to PL row 81.
                ColName = sprBSH_Sheet1.Cells(i, 1).Text
            End If

            ' Headings are matched after UCase, so letter case does not matter, but spacing,
            ' slashes and punctuation must agree exactly with the literals below. A heading that
            ' matches no case reaches Case Else, and the row's left side is ignored.
            Select Case UCase(ColName)
                'NOW NEED TO FILL EXPENCESE TYPE ITEM UNDER THIS LIST
                Case "INDIRECT EXPENSES"

                    ' Item names are also compared after ToUpper against exact literals. The
                    ' ElseIf chain stops at the first match, so each row's left-side amount goes
                    ' to one destination only.
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ADVERTISEMENT" Then
                        ' The left-side amount is always read from column 2, whatever ColFlag is.
                        ' Val reads leading numeric text and stops at the first character it
                        ' cannot parse, so a text amount such as '1,200' contributes 1, not 1200.
                        frmPL_2019.sprPLComp_Sheet1.Cells(46, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONFERENCE EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(44, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(44, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "AUDIT FEE" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(81, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(81, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CLUB EXPENSES" Then
                        ' Club, festival, gift, scholarship and guest house expenses take separate
                        ' rows between 64 and 68. Commission items below split into non-resident
                        ' row 48 and others row 49.
                        frmPL_2019.sprPLComp_Sheet1.Cells(65, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(65, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "COMMISSION TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(48, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(48, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "COMMISSION TO OTHERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(49, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONVEYANCE EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(62, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DEPRECIATION" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(94, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(94, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DONATION" Then
                        ' All four donation variants (plain, 100%, and both 50% forms) add into
                        ' the same row 69, so that cell holds their combined total.
                        frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DONATION ELIGIBLE 100%" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DONATION ELIGIBLE 50 (WITHOUT REST.)" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DONATION ELIGIBLE 50%" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ENTERTAINMENT" Then
                        ' Entertainment, hospitality, conference expenses and advertisement occupy
                        ' rows 42, 43, 44 and 46. Row 45 is filled by the SALES PROMOTION heading
                        ' further down.
                        frmPL_2019.sprPLComp_Sheet1.Cells(42, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(42, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FESTIVAL CELEBRATION EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(66, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(66, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FOREIGN TRAVELLING EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(61, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FREIGHT" Then
                        ' Freight goes to PL row 15. Rows 15 to 20 also take stores consumed,
                        ' power and fuel, rent and the two repair items.
                        frmPL_2019.sprPLComp_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "GIFT" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(68, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(68, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "GUEST HOUSE EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(64, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "HOSPITALITY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(43, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "HOTEL BOARDING AND LODGING" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(59, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEREST ON SELF OCCUPIED PROPERTY" Then
                        ' Interest on self-occupied property, interest paid to others and interest
                        ' to partners all add into row 92. Both non-resident interest items share
                        ' row 91.
                        frmPL_2019.sprPLComp_Sheet1.Cells(92, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEREST PAID TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(91, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEREST PAID TO NON RESIDENT PARTNER OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(91, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEREST PAID TO OTHERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(92, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEREST TO PARTNERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(92, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "RENT PAID" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(18, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "REPAIRS TO BUILDING" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(19, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "REPAIRS TO MACHINERY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(20, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "SCHOLARSHIP" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(67, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(67, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TELEPHONE EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(63, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TRAVELLING EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(60, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(60, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "WORKMEN AND STAFF WELFARE EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(41, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(41, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "POWER AND FUEL" Then
                        ' These two items go to PL rows 17 and 16. The similar power and fuel
                        ' items under the manufacturing and trading headings go to those grids
                        ' instead.
                        frmPL_2019.sprPLComp_Sheet1.Cells(17, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "STORES AND SPARE PARTS CONSUMED" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(16, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    Else
                        ' An item under INDIRECT EXPENSES that matches no literal is lumped into
                        ' row 82 and also itemised in dt with the header 'Other Expences-PL
                        ' Account'. The description is always column 0's text, which is the item
                        ' name only on untagged rows; on a tagged row it is whatever column 0
                        ' holds.
                        dt.Rows.Add("Other Expences-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(i, 0).Text, Val(sprBSH_Sheet1.Cells(i, 2).Value))
                        frmPL_2019.sprPLComp_Sheet1.Cells(82, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(82, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If


                ' Bad debts split three ways: PAN available goes to row 83, under one lakh without
                ' PAN goes to row 85, and over one lakh without PAN goes to row 84.
                Case "BAD DEBTS"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "BAD DEBTS (PAN IS AVAILABLE)" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(83, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        ' Only the PAN-available bad debts are itemised in dt; the other bad debt
                        ' rows are summed without detail.
                        dt.Rows.Add("Bad debts-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(i, 0).Text, Val(sprBSH_Sheet1.Cells(i, 2).Value))
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "OTHERS (LESS THAN RS. 1 LAKH : PAN NOT AVAILABLE)" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(85, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "OTHERS (MORE THAN RS. 1 LAKH : PAN NOT AVAILABLE)" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(84, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(84, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                        ' Any other bad debt item is treated like the under-one-lakh case and
                        ' added to row 85.
                        frmPL_2019.sprPLComp_Sheet1.Cells(85, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If

                ' Employee compensation items fill rows 22 to 34 of the PL grid. The empty Else
                ' means an item with unrecognised text is dropped and adds nothing anywhere.
                Case "COMPENSATION TO EMPLOYEES"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "BONUS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(23, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONTRIBUTION TO PENSION FUND" Then
                        ' Pension fund and any other fund both add into row 30.
                        frmPL_2019.sprPLComp_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONTRIBUTION TO ANY OTHER FUND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONTRIBUTION TO APPROVED SUPERANNUATION FUND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(27, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(27, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONTRIBUTION TO RECOGNISED GRATUITY FUND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(29, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONTRIBUTION TO RECOGNISED PROVIDENT FUND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(28, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "LEAVE ENCASHMENT" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "LEAVE TRAVEL BENEFITS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(26, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(26, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "REIMBURSEMENT OF MEDICAL EXPENSES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(24, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ANY OTHER BENEFIT TO EMPLOYEES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(31, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "SALARIES AND WAGES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(22, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ANY COMPENSATION PAID TO NON-RESIDENTS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(34, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else

                    End If


                ' Duties on purchases go to rows 28 to 38 of spr_Trading_Ind_Sheet1, not the PL
                ' grid. Each literal ends in 'FOR PURCHASED', and the VAT literal has a space
                ' after the slash, so item text must match that exact form. Unrecognised items are
                ' dropped by the empty Else.
                Case "DUTIES AND TAXES, PAID OR PAYABLE, IN RESPECT OF GOODS AND SERVICES PURCHASED"

                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "UNION EXCISE DUTIES FOR PURCHASED" Then
                        ' Example: 'Union Excise Duties for Purchased' with 800 in column 2 adds
                        ' 800 to row 31 of the trading grid.
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(31, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "SERVICE TAX FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(32, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(32, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "VAT/ SALES TAX FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(33, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(33, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ANY OTHER DUTY, TAX AND CESS FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(38, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CUSTOM DUTY FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(28, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "COUNTER VAILING DUTY FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(29, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "SPECIAL ADDITIONAL DUTY FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CENTRAL GOODS & SERVICE TAX (CGST) FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(34, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "STATE GOODS & SERVICES TAX (SGST) FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(35, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(35, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEGRATED GOODS & SERVICES TAX (IGST) FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(36, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "UNION TERRITORY GOODS & SERVICES TAX (UTGST) FOR PURCHASED" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(37, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    Else


                    End If

                ' Rates and taxes go to rows 71 to 79 of the PL grid. These literals differ from
                ' the purchase-side ones: 'VAT/SALES TAX' has no space, and the GST items carry a
                ' longer suffix. The same tax must therefore be entered in the wording of its own
                ' heading. Unmatched items are dropped.
                Case "RATES AND TAXES, PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"


                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CESS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(74, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(74, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "SERVICE TAX" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(72, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "UNION EXCISE DUTIES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(71, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "VAT/SALES TAX" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(73, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CENTRAL GOODS & SERVICE TAX (CGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(75, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "STATE GOODS & SERVICES TAX (SGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(76, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(76, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INTEGRATED GOODS & SERVICES TAX (IGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(77, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(77, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "UNION TERRITORY GOODS & SERVICES TAX (UTGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(78, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(78, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ANY OTHER DUTY, TAX AND CESS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(79, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    Else



                    End If


                ' There is no item test here, so every row under this heading adds to PL row 99.
                ' The same heading on the right side of a row goes to row 99 of the trading grid
                ' instead.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"

                    frmPL_2019.sprPLComp_Sheet1.Cells(99, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                ' Plain insurance, other insurance and any unrecognised insurance item all land in
                ' row 39. Keyman, life and medical insurance get rows 38, 37 and 36.
                Case "INSURANCE"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INSURANCE" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "KEYMANS INSURANCE" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(38, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "LIFE INSURANCE" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(37, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "MEDICAL INSURANCE" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(36, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "OTHER INSURANCE" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                        frmPL_2019.sprPLComp_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If

                ' Like the provisions and sales promotion cases below, this heading ignores the
                ' item text and adds every amount under it to one row, here row 88.
                Case "OTHER PROVISION"

                    frmPL_2019.sprPLComp_Sheet1.Cells(88, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(88, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Professional, consultancy and technical fees share the same two rows:
                ' non-resident payees go to row 56 and others to row 57. Text that matches neither
                ' is dropped.
                Case "PROFESSIONAL FEES"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "PROFESSIONAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "PROFESSIONAL FEES TO OTHERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                    End If

                Case "CONSULTANCY FEES"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONSULTANCY FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CONSULTANCY FEES TO OTHERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                    End If
                Case "TECHNICAL FEES"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TECHNICAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TECHNICAL FEES TO OTHERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                    End If

                ' Provision for bad and doubtful debts goes to row 87, whatever the item.
                Case "PROVISION FOR BAD AND DOUBTFUL DEBTS"


                    frmPL_2019.sprPLComp_Sheet1.Cells(87, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(87, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)


                ' Current tax provision goes to row 96 and deferred tax to row 97, neither
                ' checking the item text.
                Case "PROVISION FOR CURRENT TAX"


                    frmPL_2019.sprPLComp_Sheet1.Cells(96, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(96, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                Case "PROVISION FOR DEFERRED TAX"


                    frmPL_2019.sprPLComp_Sheet1.Cells(97, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(97, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                ' Royalty splits into non-resident row 52 and others row 53. This literal spells
                ' NON-RESIDENT with a hyphen, unlike the fee literals above, and unmatched text is
                ' dropped.
                Case "ROYALTY PAID"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ROYALTY PAID TO NON-RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(52, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ROYALTY PAID TO OTHERS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(53, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(53, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                    End If


                ' Every amount under this heading adds to row 45.
                Case "SALES PROMOTION INCLUDING PUBLICITY"


                    frmPL_2019.sprPLComp_Sheet1.Cells(45, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                ' Appropriations fill rows 102 to 106. Both dividend tax items share row 104, and
                ' any unrecognised appropriation falls through to row 106 with 'Any other
                ' appropriation'.
                Case "APPROPRIATIONS"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TRANSFERRED TO RESERVES AND SURPLUS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(102, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "PROPOSED DIVIDEND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(103, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TAX ON DIVIDEND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(104, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(104, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "TAX ON DIVIDEND FOR EARLIER YEARS" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(104, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(104, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "APPROPRIATION TOWARDS CORPORATE SOCIAL RESPONSIBILITY (CSR) ACTIVITIES" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(105, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(105, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "ANY OTHER APPROPRIATION" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(106, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    Else
                        frmPL_2019.sprPLComp_Sheet1.Cells(106, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If
                    'Trading
                Case "OPENING STOCK"
                    ' Opening stock is split across two grids: finished goods go to trading row
                    ' 20, while raw materials and work-in-progress go to manufacturing rows 1 and
                    ' 2. There is no Else, so other items are dropped. The literal here is 'RAW
                    ' MATERIALS', plural, while the closing stock case expects 'RAW MATERIAL'.
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FINISHED GOODS" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(20, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "RAW MATERIALS" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "WORK-IN-PROGRESS" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If

                ' Manufacturing direct expenses go to the manufacturing grid. The generic item and
                ' 'other direct expenses' both add into row 9, carriage inward into row 7, and
                ' power and fuel into row 8.
                Case "DIRECT EXPENSES FOR MANUFACTURING"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DIRECT EXPENSES FOR MANUFACTURING" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CARRIAGE INWARD FOR MANUFACTURING" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "POWER AND FUEL FOR MANUFACTURING" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "OTHER DIRECT EXPENSES FOR MANUFACTURING" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If
                ' Factory overheads fill manufacturing rows 12 to 17, one row per item; items
                ' outside the list are dropped.
                Case "FACTORY OVERHEADS"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "INDIRECT WAGES" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FACTORY RENT AND RATES" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FACTORY INSURANCE" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FACTORY FUEL AND POWER" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "FACTORY GENERAL EXPENSES" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DEPRECIATION OF FACTORY MACHINERY" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If

                ' Trading direct expenses mirror the manufacturing case on the trading grid: the
                ' generic and 'other' items both go into row 25, carriage inward into row 23, and
                ' power and fuel into row 24.
                Case "DIRECT EXPENSES FOR TRADING"
                    If sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "DIRECT EXPENSES FOR TRADING" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "CARRIAGE INWARD FOR TRADING" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(23, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "POWER AND FUEL FOR TRADING" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(24, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColFlag).Text.ToUpper = "OTHER DIRECT EXPENSES FOR TRADING" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End If
                ' Manufacturing purchases go to manufacturing row 4 whatever the item text, and
                ' direct wages likewise go to row 5.
                Case "PURCHASES FOR MANUFACTURING"
                    frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                Case "DIRECT WAGES"
                    frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Trading purchases go to trading row 21 for any item.
                Case "PURCHASES FOR TRADING"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(21, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Unrecognised left-side headings, including blank ones, write nothing.
                Case Else

            End Select
            ' NOW LOOP FOR THE PROFIT
            If sprBSH_Sheet1.Cells(i, 4).Tag <> "" Then
                ' The right side follows the same rule as the left: a Tag on column 4 is the
                ' heading, and column 4's text is the item. Example: Tag 'Other Income', text
                ' 'Dividend' and 300 in column 5 give ColNo 4 and add 300 to PL row 4.
                ColNo = 4
                c = sprBSH_Sheet1.Cells(i, 4).Tag
            Else
                ' When column 4 is untagged, its text is the heading and column 3's text is the
                ' item; the amount always comes from column 5.
                ColNo = 3
                c = sprBSH_Sheet1.Cells(i, 4).Text
            End If
            ' The right side is evaluated for every row, even when the left side matched. Its
            ' headings are matched after UCase, and unmatched headings write nothing because there
            ' is no Case Else.
            Select Case UCase(c)
                Case "OTHER INCOME"
                    If sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "RENT RECEIVED" Then
                        ' Example: an untagged row with 'Rent Received' in column 3, 'Other
                        ' Income' in column 4 and 2500 in column 5 adds 2500 to PL row 2.
                        frmPL_2019.sprPLComp_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "COMMISSION RECEIVED" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(3, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "DIVIDEND" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "INTEREST RECEIVED" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "PROFIT ON SALE OF FIXED ASSETS" Then
                        ' The three profit-on-sale items go to rows 6, 7 and 8. Currency
                        ' fluctuation takes row 9, inventory conversion row 10 and agriculture
                        ' income row 11.
                        frmPL_2019.sprPLComp_Sheet1.Cells(6, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "PROFIT ON SALE OF INVESTMENT BEING SECURITIES CHARGEABLE TO SECURITIES TRANSACTION TAX (STT)" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(7, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "PROFIT ON SALE OF OTHER INVESTMENT" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "PROFIT ON ACCOUNT OF CURRENCY FLUCTUATION" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "AGRICULTURE INCOME" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(11, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "PROFIT ON CONVERSION OF INVENTORY INTO CAPITAL ASSET" Then
                        frmPL_2019.sprPLComp_Sheet1.Cells(10, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    Else
                        ' Unrecognised other income is summed into PL row 12 and itemised in dt.
                        ' Its description always comes from column 3, which is the item name only
                        ' on untagged rows.
                        frmPL_2019.sprPLComp_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        dt.Rows.Add("Any other income-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(i, 3).Text, Val(sprBSH_Sheet1.Cells(i, 5).Value))
                    End If
                ' On the right side this heading targets row 99 of the trading grid, whereas the
                ' left-side case of the same name targets row 99 of the PL grid.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(99, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' Revenue headings take no item test: sale of goods goes to trading row 2,
                ' services to row 3, other operating revenues to row 4 and professional receipts
                ' to row 6.
                Case "SALE OF GOODS"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                Case "SALES OF SERVICES"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(3, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                Case "OTHER OPERATING REVENUES"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ' Other operating revenues are the only revenue heading also itemised in dt,
                    ' with column 3's text as the description.
                    dt.Rows.Add("Other operating revenues-PL Account", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(i, 3).Text, Val(sprBSH_Sheet1.Cells(i, 5).Value))
                Case "RECEIPTS FROM PROFESSION"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(6, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' A row headed 'Interest Received' adds to PL row 5, the same cell used by the
                ' 'Interest Received' item under Other Income, so both routes sum together.
                Case "INTEREST RECEIVED"
                    frmPL_2019.sprPLComp_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprPLComp_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' Duties and taxes on the income side go to trading rows 8 to 15, and both 'any
                ' other duty' and unrecognised items end in row 15. These literals have no 'FOR
                ' PURCHASED' suffix, unlike the expense-side heading.
                Case "DUTIES AND TAXES"
                    If sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "UNION EXCISE DUTIES" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "SERVICE TAX" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "VAT/SALES TAX" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(10, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "ANY OTHER DUTY, TAX AND CESS" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "CENTRAL GOODS & SERVICE TAX (CGST)" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(11, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "STATE GOODS & SERVICES TAX (SGST)" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "INTEGRATED GOODS & SERVICES TAX (IGST)" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(13, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "UNION TERRITORY GOODS & SERVICES TAX (UTGST)" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(14, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)

                    Else
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    End If


                ' Closing stock mirrors opening stock: finished goods go to trading row 18, and
                ' raw material and work-in-progress go to manufacturing rows 21 and 22. With no
                ' Else, other items are dropped.
                Case "CLOSING STOCK"
                    If sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "FINISHED GOODS" Then
                        frmPL_2019.spr_Trading_Ind_Sheet1.Cells(18, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "RAW MATERIAL" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    ElseIf sprBSH_Sheet1.Cells(i, ColNo).Text.ToUpper = "WORK-IN-PROGRESS" Then
                        frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    End If
            End Select

        Next

        ' Passes the collected detail rows together with the business selected in cboBusinessPL19.
        ' dt may be empty when no itemised case was hit.
        SaveDetails(dt, frmPL_2019.cboBusinessPL19.Text)
        ' The change handlers are invoked directly, with Nothing as sender and event arguments,
        ' only after every cell has been written, so they see the final column 6 values. Each
        ' handler must therefore tolerate null arguments.
        frmPL_2019.sprManu_Ac_Ind_Change(Nothing, Nothing)
        frmPL_2019.spr_Trading_Ind_Change(Nothing, Nothing)
        frmPL_2019.sprPLComp_Change(Nothing, Nothing)
    End Sub

End Class
