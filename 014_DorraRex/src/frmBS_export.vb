' Posts the amounts of a two-sided statement grid, sprBSH_Sheet1, into single-column statement
' sheets on frmPL_2019. Expenses come from the left half of each row and incomes from the right
' half. Each row is identified by a group heading plus an item name. That pair picks a target cell
' in column 6 of the firm P&L sheet, the trading sheet or the manufacturing sheet, and the row
' amount is added to that cell's current value. Catch-all and selected categories are also
' gathered into a detail table. After the loop, the table goes to SaveDetails and the three target
' sheets' change handlers are fired so they can react to the new values.
Public Partial Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles every grid row in two independent passes: the left half (columns 0–2) feeds expense
    ''' and stock targets, and the right half (columns 3–5) feeds income, tax and closing stock
    ''' targets. One row can therefore post into two cells. Targets are only ever added to, never
    ''' cleared here. Each target cell must already hold its starting figure, and calling the
    ''' routine twice on the same grid doubles every posted amount.
    ''' </summary>
    Private Sub ConvertPLhorizToVerticalFirmNew()
        ' ScrollValue holds the left-side group heading and ScrollCol the column whose text names
        ' the left-side item. Scrollpanel and Scrollpanelcol do the same for the right side. All
        ' four are reassigned at the start of each half of every row, so nothing carries over
        ' between rows.
        Dim ScrollValue As String = ""
        Dim Scrollpanel As String = ""
        Dim ScrollCol As Short = 0
        Dim Scrollpanelcol As Short = 0
        ' Detail rows are added to this table only by the catch-all and selected branches below.
        ' The Amount column is typed String, so the numeric result of Val is stored as its text
        ' form.
        Dim dtscroll As New DataTable
        dtscroll.Columns.Add("Header", GetType(String))
        dtscroll.Columns.Add("BusinessName", GetType(String))
        dtscroll.Columns.Add("Discription", GetType(String))
        dtscroll.Columns.Add("Amount", GetType(String))
        ' NonEmptyRowCount bounds the scan. If the grid has no non-empty rows, the loop body never
        ' runs, but SaveDetails and the three change handlers below still run with an empty table.
        For rowclass1 As Short = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' A non-empty Tag on column 1 marks an item row. In that case the tag supplies the
            ' group heading and column 1's text is the item name. Without a tag, column 1's text
            ' is taken as the group and column 0's text as the item. For example, a row tagged
            ' "Insurance" with text "Life Insurance" is matched as group INSURANCE, item LIFE
            ' INSURANCE.
            If sprBSH_Sheet1.Cells(rowclass1, 1).Tag <> "" Then
                ScrollCol = 1
                ScrollValue = sprBSH_Sheet1.Cells(rowclass1, 1).Tag
            Else
                ScrollCol = 0
                ScrollValue = sprBSH_Sheet1.Cells(rowclass1, 1).Text
            End If
            ' Matching is case-insensitive because both sides are upper-cased. Otherwise the text
            ' must equal a Case label exactly, so extra spaces or different punctuation make a row
            ' fall into an Else branch.
            Select Case ScrollValue.ToUpper
                Case "INDIRECT EXPENSES"
                    ' The item name is read from the column chosen above (1 when tagged, 0
                    ' otherwise) and upper-cased before matching.
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "ADVERTISEMENT"
                            ' Every posting follows this pattern: Val of the target cell plus Val
                            ' of the row amount, written back to the target. Val turns blank or
                            ' non-numeric text into 0, so an empty target starts from 0. For
                            ' example, a target holding 1500 and an amount of 250 ends at 1750.
                            frmPL_2019.sprPLFirm_Sheet1.Cells(46, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "AUDIT FEE"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(81, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(81, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CLUB EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(65, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(65, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "COMMISSION TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(48, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(48, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "COMMISSION TO OTHERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(49, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONVEYANCE EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(62, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "DEPRECIATION"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(99, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "DONATION"
                            ' All four donation item names accumulate into the same row 69 cell,
                            ' so their amounts are summed together.
                            frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "DONATION ELIGIBLE 100%"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "DONATION ELIGIBLE 50 (WITHOUT REST.)"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "DONATION ELIGIBLE 50%"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "ENTERTAINMENT"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(42, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(42, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FESTIVAL CELEBRATION EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(66, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(66, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FOREIGN TRAVELLING EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(61, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FREIGHT"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "GIFT"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(68, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(68, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "GUEST HOUSE EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(64, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "HOSPITALITY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(43, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "HOTEL BOARDING AND LODGING"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(59, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEREST ON SELF OCCUPIED PROPERTY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(83, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(94, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(94, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT PARTNER OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(93, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(93, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEREST PAID TO OTHERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(97, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(97, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEREST TO PARTNERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(96, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(96, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "RENT PAID"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(18, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "REPAIRS TO BUILDING"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(19, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "REPAIRS TO MACHINERY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(20, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "SCHOLARSHIP"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(67, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(67, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "TELEPHONE EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(63, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "TRAVELLING EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(60, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(60, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "WORKMEN AND STAFF WELFARE EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(41, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(41, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "POWER AND FUEL"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(17, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "STORES AND SPARE PARTS CONSUMED"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(16, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONFERENCE EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(44, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(44, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "SALARY TO PARTNERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(82, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(82, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        ' An Indirect Expenses item with no matching name is logged in the detail
                        ' table under "Other Expences 1-PL", with the selected business name,
                        ' column 0's text and the amount. The amount is also added to row 83. For
                        ' example, an unmatched item of 800 produces one detail row and raises row
                        ' 83 by 800.
                        Case Else
                            dtscroll.Rows.Add("Other Expences 1-PL", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(rowclass1, 0).Text, Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value))
                            frmPL_2019.sprPLFirm_Sheet1.Cells(83, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                    End Select
                ' Bad debts are split by item name into rows 84, 85 and 86 of the firm P&L sheet.
                Case "BAD DEBTS"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        ' Only this bad-debt item is both posted to row 84 and written to the
                        ' detail table as "Bad debts 1-PL".
                        Case "BAD DEBTS (PAN IS AVAILABLE)"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(84, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(84, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                            dtscroll.Rows.Add("Bad debts 1-PL", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(rowclass1, 0).Text, Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value))
                        Case "OTHERS (LESS THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(86, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "OTHERS (MORE THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(85, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        ' Unrecognised bad-debt items land in row 86, the same cell as the
                        ' less-than-one-lakh case.
                        Case Else
                            frmPL_2019.sprPLFirm_Sheet1.Cells(86, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                    End Select
                ' Employee compensation items map to rows 22–34 of the firm P&L sheet. Both
                ' pension and any-other-fund contributions share row 30.
                Case "COMPENSATION TO EMPLOYEES"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "BONUS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(23, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONTRIBUTION TO PENSION FUND"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONTRIBUTION TO ANY OTHER FUND"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONTRIBUTION TO APPROVED SUPERANNUATION FUND"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(27, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(27, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED GRATUITY FUND"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(29, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED PROVIDENT FUND"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(28, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "LEAVE ENCASHMENT"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "LEAVE TRAVEL BENEFITS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(26, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(26, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "REIMBURSEMENT OF MEDICAL EXPENSES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(24, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "ANY OTHER BENEFIT TO EMPLOYEES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(31, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "ANY COMPENSATION PAID TO NON-RESIDENTS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(34, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "SALARIES AND WAGES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(22, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        ' This Else is empty, so an unrecognised item under this group is posted
                        ' nowhere and is not logged in the detail table.
                        Case Else
                    End Select
                ' Duties on purchases post to the trading sheet, rows 28–37 by tax type.
                Case "DUTIES AND TAXES, PAID OR PAYABLE, IN RESPECT OF GOODS AND SERVICES PURCHASED"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "CUSTOM DUTY FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(28, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "COUNTER VAILING DUTY FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(29, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "SPECIAL ADDITIONAL DUTY FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(30, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "UNION EXCISE DUTIES FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(31, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "SERVICE TAX FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(32, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(32, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "VAT/ SALES TAX FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(33, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(33, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CENTRAL GOODS & SERVICE TAX (CGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(34, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "STATE GOODS & SERVICES TAX (SGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(35, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(35, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEGRATED GOODS & SERVICES TAX (IGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(36, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "UNION TERRITORY GOODS & SERVICES TAX (UTGST) FOR PURCHASED"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(37, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        ' Any other duty name on purchases falls through to row 38 of the trading
                        ' sheet.
                        Case Else
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(38, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                    End Select
                ' Rates and taxes map to rows 71–79 of the firm P&L sheet.
                Case "RATES AND TAXES, PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "CESS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(74, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(74, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "SERVICE TAX"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(72, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "UNION EXCISE DUTIES"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(71, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "VAT/SALES TAX"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(73, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CENTRAL GOODS & SERVICE TAX (CGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(75, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "STATE GOODS & SERVICES TAX (SGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(76, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(76, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "INTEGRATED GOODS & SERVICES TAX (IGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(77, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(77, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "UNION TERRITORY GOODS & SERVICES TAX (UTGST) PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(78, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(78, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(79, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        ' This Else is empty, so an unrecognised rates-and-taxes item is dropped.
                        Case Else
                    End Select
                ' This group has no item lookup: the amount goes to row 104 whatever the item text
                ' is. The right-side branch for the same heading also adds into row 104, so a row
                ' with brought-forward balances on both sides contributes both amounts.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(104, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(104, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Plain insurance, other insurance and any unrecognised insurance item all
                ' accumulate in row 39. Keyman, life and medical insurance each have their own
                ' row.
                Case "INSURANCE"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "INSURANCE"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "KEYMANS INSURANCE"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(38, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "LIFE INSURANCE"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(37, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "MEDICAL INSURANCE"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(36, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "OTHER INSURANCE"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                            frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                    End Select
                ' Manufacturing direct expenses post to the manufacturing sheet. The generic item
                ' and the "other" item both go to row 9.
                Case "DIRECT EXPENSES FOR MANUFACTURING"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "DIRECT EXPENSES FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CARRIAGE INWARD FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "POWER AND FUEL FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "OTHER DIRECT EXPENSES FOR MANUFACTURING"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        ' Unmatched manufacturing direct expenses are dropped because this Else is
                        ' empty.
                        Case Else
                    End Select
                ' Factory overheads fill rows 12–17 of the manufacturing sheet. Unmatched items
                ' are dropped.
                Case "FACTORY OVERHEADS"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "INDIRECT WAGES"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FACTORY RENT AND RATES"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FACTORY INSURANCE"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FACTORY FUEL AND POWER"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "FACTORY GENERAL EXPENSES"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "DEPRECIATION OF FACTORY MACHINERY"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Trading direct expenses mirror the manufacturing ones on the trading sheet: rows
                ' 23–25, with the generic and "other" items sharing row 25.
                Case "DIRECT EXPENSES FOR TRADING"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "DIRECT EXPENSES FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CARRIAGE INWARD FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(23, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "POWER AND FUEL FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(24, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "OTHER DIRECT EXPENSES FOR TRADING"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Purchases and wages here are matched on the group heading alone, so the item
                ' text is ignored. They post to manufacturing rows 4 and 5 and trading row 21.
                Case "PURCHASES FOR MANUFACTURING"
                    frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                Case "DIRECT WAGES"
                    frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                Case "PURCHASES FOR TRADING"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(21, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Other provision is a group-only match posting to row 89 of the firm P&L sheet.
                Case "OTHER PROVISION"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(89, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(89, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Professional, consultancy and technical fees share two cells: any non-resident
                ' variant goes to row 56 and any "to others" variant to row 57. Unmatched fee
                ' items are dropped.
                Case "PROFESSIONAL FEES"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "PROFESSIONAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "PROFESSIONAL FEES TO OTHERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Consultancy fees use the same row 56 and row 57 targets as professional fees, so
                ' their amounts combine in those cells.
                Case "CONSULTANCY FEES"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "CONSULTANCY FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "CONSULTANCY FEES TO OTHERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Technical fees also feed rows 56 and 57.
                Case "TECHNICAL FEES"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "TECHNICAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(56, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "TECHNICAL FEES TO OTHERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(57, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Provision for bad and doubtful debts is a group-only match into row 88.
                Case "PROVISION FOR BAD AND DOUBTFUL DEBTS"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(88, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(88, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Purchases has no item lookup; the whole amount is added to row 39 of the firm
                ' P&L sheet.
                Case "PURCHASES"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Current tax and deferred tax provisions are group-only matches into rows 101 and
                ' 102.
                Case "PROVISION FOR CURRENT TAX"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(101, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(101, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                Case "PROVISION FOR DEFERRED TAX"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(102, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Royalty is split into row 52 for the non-resident item and row 53 for others.
                ' Unmatched items are dropped.
                Case "ROYALTY PAID"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "ROYALTY PAID TO NON-RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(52, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "ROYALTY PAID TO OTHERS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(53, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(53, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Sales promotion is a group-only match into row 45.
                Case "SALES PROMOTION INCLUDING PUBLICITY"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(45, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                ' Appropriations go to row 106 for reserves and surplus and row 105 for any other.
                ' Unmatched items are dropped.
                Case "APPROPRIATIONS"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "TRANSFERRED TO RESERVES AND SURPLUS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(106, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "ANY OTHER APPROPRIATION"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(105, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(105, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else
                    End Select
                ' Opening stock is split across two sheets: finished goods go to trading row 20,
                ' and raw materials and work-in-progress go to manufacturing rows 1 and 2. The
                ' item must read "RAW MATERIALS" (plural) here, while the closing-stock branch
                ' expects "RAW MATERIAL".
                Case "OPENING STOCK"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, ScrollCol).Text.ToUpper
                        Case "FINISHED GOODS"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(20, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "RAW MATERIALS"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(1, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case "WORK-IN-PROGRESS"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 2).Value)
                        Case Else

                    End Select
                ' A left-side heading that matches no group posts nothing. Heading-only and total
                ' rows therefore pass through without effect.
                Case Else

            End Select
            ' The right half mirrors the left half shifted by three columns. A Tag on column 4
            ' gives the group heading, with column 4's text as the item. Without a tag, column 4's
            ' text is the group and column 3's text is the item. All right-side amounts come from
            ' column 5.
            If sprBSH_Sheet1.Cells(rowclass1, 4).Tag <> "" Then
                Scrollpanelcol = 4
                Scrollpanel = sprBSH_Sheet1.Cells(rowclass1, 4).Tag
            Else
                Scrollpanelcol = 3
                Scrollpanel = sprBSH_Sheet1.Cells(rowclass1, 4).Text
            End If
            ' Right-side headings are matched upper-cased, exactly as on the left.
            Select Case Scrollpanel.ToUpper
                Case "OTHER INCOME"
                    ' Other income items map to rows 2–11 of the firm P&L sheet, using the column
                    ' 5 amount.
                    Select Case sprBSH_Sheet1.Cells(rowclass1, Scrollpanelcol).Text.ToUpper
                        Case "RENT RECEIVED"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "COMMISSION RECEIVED"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(3, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "DIVIDEND"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "INTEREST RECEIVED"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "PROFIT ON SALE OF FIXED ASSETS"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(6, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "PROFIT ON SALE OF INVESTMENT BEING SECURITIES CHARGEABLE TO SECURITIES TRANSACTION TAX (STT)"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(7, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "PROFIT ON SALE OF OTHER INVESTMENT"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "PROFIT ON ACCOUNT OF CURRENCY FLUCTUATION"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "AGRICULTURE INCOME"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(11, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "PROFIT ON CONVERSION OF INVENTORY INTO CAPITAL ASSET"
                            frmPL_2019.sprPLFirm_Sheet1.Cells(10, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        ' Unmatched other income is logged as "Any other income 1-PL", with its
                        ' description taken from column 0's text, and the amount is added to row
                        ' 12.
                        Case Else
                            dtscroll.Rows.Add("Any other income 1-PL", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(rowclass1, 0).Text, Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value))
                            frmPL_2019.sprPLFirm_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                    End Select
                ' The right-side brought-forward amount also adds into row 104, alongside any
                ' left-side amount posted there.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(104, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(104, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                ' Sale of goods and sales of services are group-only matches into trading rows 2
                ' and 3.
                Case "SALE OF GOODS"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(2, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                Case "SALES OF SERVICES"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(3, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                ' Every row under this heading is both logged in the detail table, using column
                ' 3's text as its description, and added to trading row 4.
                Case "OTHER OPERATING REVENUES"
                    dtscroll.Rows.Add("Other Operating revenues 1-PL", frmPL_2019.cboBusinessPL19.Text, sprBSH_Sheet1.Cells(rowclass1, 3).Text, Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value))
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(4, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                ' Professional receipts post to trading row 6.
                Case "RECEIPTS FROM PROFESSION"
                    frmPL_2019.spr_Trading_Ind_Sheet1.Cells(6, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                ' Interest received as a heading posts to row 5, the same cell as the Other Income
                ' item of that name, so both paths accumulate together.
                Case "INTEREST RECEIVED"
                    frmPL_2019.sprPLFirm_Sheet1.Cells(5, 6).Value = Val(frmPL_2019.sprPLFirm_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                ' Output taxes post to trading rows 8–15 by tax type. Unrecognised names fall into
                ' row 15 together with "Any other duty, tax and cess".
                Case "DUTIES AND TAXES"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, Scrollpanelcol).Text.ToUpper
                        Case "CENTRAL GOODS & SERVICE TAX (CGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(11, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "SERVICE TAX"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(9, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "STATE GOODS & SERVICES TAX (SGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(12, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "INTEGRATED GOODS & SERVICES TAX (IGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(13, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "UNION TERRITORY GOODS & SERVICES TAX (UTGST)"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(14, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "UNION EXCISE DUTIES"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(8, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "VAT/SALES TAX"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(10, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case Else
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                    End Select
                ' Closing finished goods post to trading row 18, and raw material and
                ' work-in-progress post to manufacturing rows 21 and 22. Unmatched closing-stock
                ' items are dropped.
                Case "CLOSING STOCK"
                    Select Case sprBSH_Sheet1.Cells(rowclass1, Scrollpanelcol).Text.ToUpper
                        Case "FINISHED GOODS"
                            frmPL_2019.spr_Trading_Ind_Sheet1.Cells(18, 6).Value = Val(frmPL_2019.spr_Trading_Ind_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "RAW MATERIAL"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case "WORK-IN-PROGRESS"
                            frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value = Val(frmPL_2019.sprManu_Ac_Ind_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(rowclass1, 5).Value)
                        Case Else
                    End Select
            End Select

        Next
        ' Runs once, after every row is processed, so the detail table it receives is complete.
        ' The same business name from cboBusinessPL19 is passed that was stamped on each detail
        ' row.
        SaveDetails(dtscroll, frmPL_2019.cboBusinessPL19.Text)
        ' The change handlers are invoked directly with Nothing for both sender and event
        ' arguments, so they must not depend on those parameters. They run in the order
        ' manufacturing, trading, then firm P&L, after all postings are in place.
        frmPL_2019.sprManu_Ac_Ind_Change(Nothing, Nothing)
        frmPL_2019.spr_Trading_Ind_Change(Nothing, Nothing)
        frmPL_2019.sprPLFirm_Change(Nothing, Nothing)
    End Sub

End Class
