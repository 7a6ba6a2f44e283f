' Copies a profit and loss statement laid out side by side in the sprBSH_Sheet1 grid into a
' single-column layout in column 6 of frmBalanceSheet_PL.sprPLComp_Sheet1. In the source grid,
' expenses sit in columns 0 to 2 and income in columns 3 to 5. ConvertPLhorizToVerticalCom first
' blanks the target column. It then walks every source row, reads a group caption and an item name
' from each side, and adds that side's amount into the fixed target row chosen for the pair. Some
' pairs, mostly catch-all items, are also collected as detail rows in a local DataTable, which is
' handed to SaveDetails with the business name from frmBalanceSheet_PL.cboBusinessPL once the walk
' ends.
Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each target cell is a running total: the routine only adds to it and never overwrites it.
    ''' Totals come out right only because the first loop blanks column 6 before any row is read, so
    ''' a second run without that clearing would double every figure. Source rows are read once, in
    ''' order, and each row can feed up to two target cells, one from its expense side and one from
    ''' its income side.
    ''' </summary>
    Private Sub ConvertPLhorizToVerticalCom()
        ' strCaption and strDescCapt hold the expense-side and income-side group captions of the
        ' current source row.
        Dim strCaption As String = ""
        Dim strDescCapt As String = ""
        ' ColHD and ColDHD hold the column index from which each side's item name is read. They
        ' are reset on every row according to whether that side's group caption came from a Tag.
        Dim ColHD As Int16 = 0
        Dim ColDHD As Int16 = 0
        ' Detail rows are collected here for items that land in catch-all target rows or that need
        ' an itemised record. Each row holds a fixed heading text, the business name, the source
        ' description and the amount. Amount is typed String, so the Double produced by Val is
        ' stored in its string form.
        Dim dt As New DataTable
        dt.Columns.Add("Header", GetType(String))
        dt.Columns.Add("BusinessName", GetType(String))
        dt.Columns.Add("Discription", GetType(String))
        ' Every Rows.Add below fills these columns by position, so their order must stay heading,
        ' business name, description, amount.
        dt.Columns.Add("Amount", GetType(String))
        ' Blanks rows 0 through NonEmptyRowCount - 1 of the target sheet. The bound is evaluated
        ' once, when the loop starts. The counter is Int16, so it cannot index past row 32767.
        For i As Int16 = 0 To frmBalanceSheet_PL.sprPLComp_Sheet1.NonEmptyRowCount - 1
            ' Setting Value to Nothing leaves the cell empty, and Val reads it as 0, so the first
            ' amount added to a row starts its total from zero.
            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(i, 6).Value = Nothing
        Next
        ' Walks every non-empty source row under the same Int16 limit. Each row is handled in two
        ' independent halves, expense side first and income side second, and either half may match
        ' nothing.
        For IR As Int16 = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' When column 1 carries a Tag, the Tag names the expense group and the cell's own text
            ' is the item, so ColHD points at column 1. Otherwise column 1's text is the group and
            ' the item is read from column 0. For example, a row whose column 1 has Tag
            ' "Insurance" and text "Life Insurance" matches group INSURANCE and item LIFE
            ' INSURANCE, and adds column 2 to target row 70.
            If sprBSH_Sheet1.Cells(IR, 1).Tag <> "" Then
                ColHD = 1
                strCaption = sprBSH_Sheet1.Cells(IR, 1).Tag
            Else
                ColHD = 0
                strCaption = sprBSH_Sheet1.Cells(IR, 1).Text
            End If
            ' Group and item names are compared in upper case, so letter case in the sheet does
            ' not matter, but spelling, spacing and punctuation must equal the literals exactly. A
            ' group not listed here reaches the empty Case Else at the end, and its amount goes
            ' into no total.
            Select Case strCaption.ToUpper
                Case "INDIRECT EXPENSES"
                    ' Matches on the item name. Each listed item adds column 2 of the source row
                    ' into a fixed row of column 6 in the target sheet.
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "ADVERTISEMENT"
                            ' The pattern used throughout is to read the current total with Val,
                            ' add Val of the source amount and write the sum back. For example,
                            ' two rows of Advertisement, 1500 and 2500, leave 4000 in target row
                            ' 79. Val reads only the leading numeric part of a value, so text that
                            ' does not start with a number adds 0.
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONFERENCE EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(77, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(77, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "AUDIT FEE"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(110, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(110, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CLUB EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(98, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(98, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "COMMISSION TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(81, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(81, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "COMMISSION TO OTHERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(82, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(82, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONVEYANCE EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(95, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(95, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "DEPRECIATION"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(123, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(123, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        ' Plain donations and all three eligibility variants accumulate into the
                        ' same target row 102, so the split between them is not kept in the
                        ' result.
                        Case "DONATION"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "DONATION ELIGIBLE 100%"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "DONATION ELIGIBLE 50 (WITHOUT REST.)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "DONATION ELIGIBLE 50%"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "ENTERTAINMENT"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(75, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "FESTIVAL CELEBRATION EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(99, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "FOREIGN TRAVELLING EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(94, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(94, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "FREIGHT"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(48, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(48, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "GIFT"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(101, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "GUEST HOUSE EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(97, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(97, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "HOSPITALITY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(76, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(76, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "HOTEL BOARDING AND LODGING"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(92, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(92, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        ' Interest items share two target rows. Payments to non-residents, partner
                        ' or not, go to row 120; self-occupied property, others and partners all
                        ' go to row 121.
                        Case "INTEREST ON SELF OCCUPIED PROPERTY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(121, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(120, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(120, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT PARTNER OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(120, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(120, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "INTEREST PAID TO OTHERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(121, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "INTEREST TO PARTNERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(121, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "RENT PAID"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(51, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(51, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "REPAIRS TO BUILDING"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "REPAIRS TO MACHINERY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(53, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(53, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "SCHOLARSHIP"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(100, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(100, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "TELEPHONE EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(96, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(96, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "TRAVELLING EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(93, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(93, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "WORKMEN AND STAFF WELFARE EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(74, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(74, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "POWER AND FUEL"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(50, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "STORES AND SPARE PARTS CONSUMED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        ' Any other indirect expense is added to target row 111 and is also
                        ' itemised in the detail table, so the table records what that single
                        ' total is made of.
                        Case Else
                            ' The description is taken from column 0 whatever ColHD is. For a
                            ' tagged row it is therefore column 0's text, not the item name
                            ' matched in column 1.
                            dt.Rows.Add("Other Expences-PL Account", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(IR, 0).Text, Val(sprBSH_Sheet1.Cells(IR, 2).Value))
                            ' Row 111 totals only the unmatched indirect expenses; the items
                            ' matched above never reach it.
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(111, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(111, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                    End Select
                ' Bad debts are split by item text into rows 112, 113 and 114. An item matching
                ' none of the three is treated like the less-than-one-lakh case and added to row
                ' 114.
                Case "BAD DEBTS"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "BAD DEBTS (PAN IS AVAILABLE)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(112, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(112, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                            ' The PAN-available case is the only bad debt case that is also
                            ' itemised in the detail table, with the description again taken from
                            ' column 0.
                            dt.Rows.Add("Bad debts-PL Account", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(IR, 0).Text, Val(sprBSH_Sheet1.Cells(IR, 2).Value))
                        Case "OTHERS (LESS THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(114, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "OTHERS (MORE THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(113, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(113, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(114, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                    End Select
                ' Employee compensation items map to rows 55 to 64. Contributions to a pension
                ' fund and to any other fund share row 63.
                Case "COMPENSATION TO EMPLOYEES"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "BONUS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(56, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONTRIBUTION TO PENSION FUND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONTRIBUTION TO ANY OTHER FUND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONTRIBUTION TO APPROVED SUPERANNUATION FUND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(60, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(60, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED GRATUITY FUND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(62, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED PROVIDENT FUND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(61, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "LEAVE ENCASHMENT"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(58, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(58, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "LEAVE TRAVEL BENEFITS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "REIMBURSEMENT OF MEDICAL EXPENSES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "ANY OTHER BENEFIT TO EMPLOYEES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "SALARIES AND WAGES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(55, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(55, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        ' An unlisted compensation item reaches this empty branch, so its amount
                        ' is neither added to a target row nor itemised.
                        Case Else

                    End Select
                ' Duties on purchases map to rows 40 to 46. As with compensation, an unlisted item
                ' reaches the empty Case Else and is dropped.
                Case "DUTIES AND TAXES, PAID OR PAYABLE, IN RESPECT OF GOODS AND SERVICES PURCHASED"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "UNION EXCISE DUTIES FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(43, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "SERVICE TAX FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(44, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(44, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "VAT/ SALES TAX FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CUSTOM DUTY FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(40, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(40, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "COUNTER VAILING DUTY FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(41, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(41, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "SPECIAL ADDITIONAL DUTY FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(42, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(42, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                    End Select
                ' This group has no Case Else, so an item outside the five listed names is skipped
                ' the same way.
                Case "RATES AND TAXES, PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "CESS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(107, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "SERVICE TAX"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(105, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "UNION EXCISE DUTIES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(104, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(104, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "VAT/SALES TAX"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(108, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(108, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                    End Select
                ' There is no inner match here: any item under this group adds column 2 straight
                ' into row 128. The income side has a case with the same caption that also adds
                ' into row 128, so amounts from both sides end up summed in one cell.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(128, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(128, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                ' Insurance items map to rows 69 to 72. Plain insurance and other insurance both
                ' land in row 72.
                Case "INSURANCE"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "INSURANCE"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "KEYMANS INSURANCE"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "LIFE INSURANCE"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(70, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(70, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "MEDICAL INSURANCE"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(69, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "OTHER INSURANCE"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        ' Unlisted insurance items also go to row 72, so no amount under this
                        ' group is dropped.
                        Case Else
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                    End Select
                ' Single-row groups such as this one take the amount without looking at the item
                ' name.
                Case "OTHER PROVISION"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(117, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                ' Professional, consultancy and technical fees below all share the same two
                ' targets: row 89 for non-resident payees and row 90 for others. The three groups
                ' are therefore merged in the result, and an unlisted item in any of them is
                ' dropped.
                Case "PROFESSIONAL FEES"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "PROFESSIONAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(89, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(89, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "PROFESSIONAL FEES TO OTHERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                    End Select
                Case "CONSULTANCY FEES"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "CONSULTANCY FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(89, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(89, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "CONSULTANCY FEES TO OTHERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                    End Select
                Case "TECHNICAL FEES"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "TECHNICAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(89, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(89, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "TECHNICAL FEES TO OTHERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                    End Select
                ' Each provision goes to its own row: 116 for doubtful debts, 125 for current tax
                ' and 126 for deferred tax.
                Case "PROVISION FOR BAD AND DOUBTFUL DEBTS"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(116, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(116, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                Case "PROVISION FOR CURRENT TAX"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(125, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(125, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                Case "PROVISION FOR DEFERRED TAX"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(126, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(126, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                ' Royalty uses rows 85 and 86. The non-resident literal here contains a hyphen, so
                ' the sheet text must carry that hyphen to match.
                Case "ROYALTY PAID"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "ROYALTY PAID TO NON-RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(85, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "ROYALTY PAID TO OTHERS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                    End Select
                Case "SALES PROMOTION INCLUDING PUBLICITY"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(78, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(78, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                ' Appropriations map to rows 131 to 134, and any unlisted item is treated as any
                ' other appropriation in row 134.
                Case "APPROPRIATIONS"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "TRANSFERRED TO RESERVES AND SURPLUS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(131, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(131, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "PROPOSED DIVIDEND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(132, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(132, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "TAX ON DIVIDEND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(133, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(133, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        ' Dividend tax for earlier years is folded into the same row 133 as
                        ' current dividend tax.
                        Case "TAX ON DIVIDEND FOR EARLIER YEARS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(133, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(133, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "ANY OTHER APPROPRIATION"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(134, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(134, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(134, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(134, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                    End Select
                ' Opening stock maps to rows 34 to 36. This group has no Case Else, so other stock
                ' items are skipped. The raw material literal here is plural, while the closing
                ' stock case below uses the singular.
                Case "OPENING STOCK"
                    Select Case sprBSH_Sheet1.Cells(IR, ColHD).Text.ToUpper
                        Case "FINISHED GOODS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(36, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "RAW MATERIALS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(34, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(34, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                        Case "WORK-IN-PROGRESS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(35, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(35, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 2).Value)
                    End Select
                ' Any other expense group is left out of both the totals and the detail table.
                Case Else

            End Select

            ' The income side, columns 3 to 5, mirrors the expense side. A Tag on column 4 names
            ' the group and column 4's text is the item; otherwise column 4's text is the group
            ' and column 3's text is the item. The amount is always read from column 5.
            If sprBSH_Sheet1.Cells(IR, 4).Tag <> "" Then
                ColDHD = 4
                strDescCapt = sprBSH_Sheet1.Cells(IR, 4).Tag
            Else
                ColDHD = 3
                strDescCapt = sprBSH_Sheet1.Cells(IR, 4).Text
            End If
            ' Matching follows the same upper-case, exact-text rules as the expense side. The
            ' income cases below write only to target rows 2 to 30 and to row 128.
            Select Case strDescCapt.ToUpper
                ' Other income items map to rows 16 to 24.
                Case "OTHER INCOME"
                    Select Case sprBSH_Sheet1.Cells(IR, ColDHD).Text.ToUpper
                        Case "RENT RECEIVED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(21, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "COMMISSION RECEIVED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(22, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "DIVIDEND"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(17, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "INTEREST RECEIVED"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "PROFIT ON SALE OF FIXED ASSETS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(18, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "PROFIT ON SALE OF INVESTMENT BEING SECURITIES CHARGEABLE TO SECURITIES TRANSACTION TAX (STT)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(19, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "PROFIT ON SALE OF OTHER INVESTMENT"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "PROFIT ON ACCOUNT OF CURRENCY FLUCTUATION"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(23, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "AGRICULTURE INCOME"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        ' Unlisted other income lands in row 25 and is also itemised, so the
                        ' detail table explains that catch-all row.
                        Case Else
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(25, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(25, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                            ' The description here is column 3's text, the income counterpart of
                            ' column 0, again independent of ColDHD.
                            dt.Rows.Add("Any other income-PL Account", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(IR, 3).Text, Val(sprBSH_Sheet1.Cells(IR, 5).Value))
                    End Select
                ' Adds into the same row 128 as the expense-side case, so a brought-forward figure
                ' on both sides of one row is summed, not netted.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(128, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(128, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                ' Sales and other operating revenue are single-row groups keyed only on the group
                ' caption, going to rows 2, 3 and 4.
                Case "SALE OF GOODS"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(2, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                Case "SALES OF SERVICES"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(3, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                Case "OTHER OPERATING REVENUES"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(4, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                    ' Other operating revenue is the only single-row group that is also itemised,
                    ' under its own heading text.
                    dt.Rows.Add("Other operating revenues-PL Account", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(IR, 3).Text, Val(sprBSH_Sheet1.Cells(IR, 5).Value))
                ' Finance company income goes to rows 5 and 6. There is no Case Else, so other
                ' items under this group are skipped.
                Case "FINANCIAL SERVICES"
                    Select Case sprBSH_Sheet1.Cells(IR, ColDHD).Text.ToUpper
                        Case "INTEREST (IN CASE OF FINANCE COMPANY)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(5, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "OTHER FINANCIAL SERVICES (IN CASE OF FINANCE COMPANY)"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(6, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                    End Select
                ' Interest received as a group of its own adds to row 16, the same row used by the
                ' interest item under other income.
                Case "INTEREST RECEIVED"
                    frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                ' Duties on sales map to rows 9 to 12. Any unlisted item is added to row 12
                ' together with the explicit other-duty item.
                Case "DUTIES AND TAXES"
                    Select Case sprBSH_Sheet1.Cells(IR, ColDHD).Text.ToUpper
                        Case "SERVICE TAX"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(10, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "UNION EXCISE DUTIES"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(9, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "VAT/SALES TAX"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(11, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                    End Select
                ' Closing stock maps to rows 28 to 30 and skips unlisted items. The raw material
                ' literal is singular here, so the plural spelling used under opening stock would
                ' not match it.
                Case "CLOSING STOCK"
                    Select Case sprBSH_Sheet1.Cells(IR, ColDHD).Text.ToUpper
                        Case "FINISHED GOODS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(30, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "RAW MATERIAL"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(28, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                        Case "WORK-IN-PROGRESS"
                            frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(29, 6).Value = Val(frmBalanceSheet_PL.sprPLComp_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(IR, 5).Value)
                    End Select
                ' Any other income group is left out of both the totals and the detail table.
                Case Else

            End Select
        Next
        ' Runs once, after all rows are processed. It receives whatever detail rows were gathered,
        ' possibly none, and the business name text as it reads at this point.
        SaveDetails(dt, frmBalanceSheet_PL.cboBusinessPL.Text)
    End Sub
End Class
