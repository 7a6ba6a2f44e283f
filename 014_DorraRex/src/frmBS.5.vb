' Moves a profit and loss statement from a horizontal layout in the sprBSH_Sheet1 grid into the
' vertical firm layout in frmBalanceSheet_PL.sprPLFirm_Sheet1. Expense items sit in the grid's
' left columns and income items in its right columns. Each grid row is read twice: first columns 0
' to 2 are matched against expense and appropriation categories, then columns 3 to 5 against
' income, revenue and closing-stock categories. Each recognised amount is added to column 6 of a
' fixed target row. Some items have no dedicated target row; these are also recorded with their
' own description in an in-memory detail table, which goes to SaveDetails with the business name
' from cboBusinessPL once every row is done. Existing column 6 values are added to, not replaced,
' so the result depends on what the target already holds.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Microsoft.DiaLym
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports DITUtility.DITEncryption

Partial Public Class frmBS
    Inherits System.Windows.Forms.Form
#Region "BS Methods"

#Region "Convert BS Horizontal To Vertical"

    ''' <summary>
    ''' Works in a single pass and returns nothing; all results are side effects on the other form's
    ''' sheet plus the final SaveDetails call. For each side of a row, the category picks the
    ''' branch, and for categories with items a second label picks the target row. A category that
    ''' matches no Case falls through, and that side's amount is not carried over.
    ''' </summary>
    Private Sub ConvertPLhorizToVerticalFirm()
        ' Holds the category text of whichever side is being read. It is reassigned before the
        ' right-hand pass of each row, so nothing from the left pass leaks into the right.
        Dim BSCase As String = ""
        ' The column holding the left-side item label. It is 1 when column 1 carries a Tag: the
        ' Tag is then the category and the cell text is the item. Otherwise it is 0: column 1 text
        ' is the category and column 0 text is the item.
        Dim ColType As Short = 0
        ' Plays the same role as ColType for the right-hand side, choosing between columns 4 and
        ' 3.
        Dim ColType1 As Short = 0
        ' Collects line items that need their own description downstream; its four columns match,
        ' in order, the four values passed to each Rows.Add call below.
        Dim dtOtherIncomePL As New DataTable
        ' Columns added by name alone are of type String, so the Double amounts passed in later
        ' are stored as text.
        dtOtherIncomePL.Columns.Add("Header")
        dtOtherIncomePL.Columns.Add("BusinessName")
        dtOtherIncomePL.Columns.Add("Discription")
        dtOtherIncomePL.Columns.Add("Amount")
        ' Rows run from 0 to NonEmptyRowCount minus one. When the sheet has no data the body never
        ' runs, and SaveDetails is still called with an empty table. Blank rows inside the range
        ' have an empty category, match no Case and change nothing.
        For i As Short = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1

            ' Tag is an Object; an untagged cell's Nothing compares equal to the empty string
            ' under VB string comparison, so it takes the Else branch.
            If sprBSH_Sheet1.Cells(i, 1).Tag <> "" Then
                ColType = 1
                ' Worked case: column 1 is tagged "Indirect Expenses", its text is "AUDIT FEE" and
                ' column 2 holds 5000. The category upper-cases to INDIRECT EXPENSES and the item
                ' is read from column 1, so 5000 is added to row 111.
                BSCase = CStr(sprBSH_Sheet1.Cells(i, 1).Tag)

            Else
                ColType = 0
                ' With no tag, the visible text of column 1 is itself the category; where an item
                ' label is needed it comes from column 0.
                BSCase = sprBSH_Sheet1.Cells(i, 1).Text
            End If

            ' Category matching ignores letter case because the selector is upper-cased and every
            ' Case literal is already upper case. Only categories listed in this Select have any
            ' effect on the left side.
            Select Case BSCase.ToUpper
                'Horizontal Profit & Loss
                Case "INDIRECT EXPENSES"
                    ' This selector, and the ones under BAD DEBTS and COMPENSATION TO EMPLOYEES,
                    ' compare the raw text. An item written in different letter case misses its
                    ' own Case, and under this heading it then lands in Case Else.
                    Dim CasePLH As String = sprBSH_Sheet1.Cells(i, ColType).Text
                    Select Case CasePLH
                        Case "ADVERTISEMENT"
                            ' Every target write follows one pattern: read column 6 of the target
                            ' row, add the amount from column 2, and write the sum back. Val turns
                            ' blank text into 0, so an empty target starts from zero and repeated
                            ' items accumulate. Example: row 80 holding 1200 plus a source amount
                            ' of 300 leaves 1500.
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(80, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(80, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "AUDIT FEE"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(111, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(111, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CLUB EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(99, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(99, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "COMMISSION TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(82, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(82, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "COMMISSION TO OTHERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(83, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONVEYANCE EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(96, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(96, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                        ' Depreciation belongs to the indirect-expense list but is written to row
                        ' 131, below all the other indirect items.
                        Case "DEPRECIATION"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(131, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(131, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        ' General donations and the three eligibility variants all add into row
                        ' 103, so the target keeps only their combined total.
                        Case "DONATION"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "DONATION ELIGIBLE 100%"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "DONATION ELIGIBLE 50 (WITHOUT REST.)"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "DONATION ELIGIBLE 50%"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "ENTERTAINMENT"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(76, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(76, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "FESTIVAL CELEBRATION EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(100, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(100, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "FOREIGN TRAVELLING EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(95, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(95, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "FREIGHT"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "GIFT"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "GUEST HOUSE EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(98, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(98, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "HOSPITALITY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(77, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(77, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "HOTEL BOARDING AND LODGING"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(93, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(93, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "INTEREST ON SELF OCCUPIED PROPERTY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(115, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(115, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(126, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(126, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "INTEREST PAID TO NON RESIDENT PARTNER OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(125, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(125, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "INTEREST PAID TO OTHERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(129, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(129, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "INTEREST TO PARTNERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(128, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(128, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "RENT PAID"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "REPAIRS TO BUILDING"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(53, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(53, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "REPAIRS TO MACHINERY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(54, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(54, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "SCHOLARSHIP"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(101, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "TELEPHONE EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(97, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(97, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "TRAVELLING EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(94, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(94, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "WORKMEN AND STAFF WELFARE EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(75, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "POWER AND FUEL"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(51, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(51, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "STORES AND SPARE PARTS CONSUMED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(50, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                        ' An indirect expense without its own Case is added to row 114 and also
                        ' listed in the detail table under "Other Expences 1-PL". This keeps the
                        ' lumped total and its breakdown available together.
                        Case Else
                            ' The description always comes from column 0, whatever ColType is, so
                            ' for a tagged column 1 the item text shown there is not what gets
                            ' stored. The business name is the current cboBusinessPL text, read
                            ' afresh for each row.
                            dtOtherIncomePL.Rows.Add("Other Expences 1-PL", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(i, 0).Text, Val(sprBSH_Sheet1.Cells(i, 2).Value))
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(114, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End Select

                ' Bad debts split three ways: items with a PAN go to row 116, the two without-PAN
                ' size bands share row 117, and any other label goes to row 118.
                Case "BAD DEBTS"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text
                        Case "BAD DEBTS (PAN IS AVAILABLE)"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(116, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(116, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                            ' Only the with-PAN item is also written to the detail table, under
                            ' "Bad debts 1-PL", again with column 0 as its description.
                            dtOtherIncomePL.Rows.Add("Bad debts 1-PL", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(i, 0).Text, Val(sprBSH_Sheet1.Cells(i, 2).Value))

                        ' Both size bands land in row 117, so the target no longer shows which
                        ' band an amount came from.
                        Case "OTHERS (LESS THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(117, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "OTHERS (MORE THAN RS. 1 LAKH : PAN NOT AVAILABLE)"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(117, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(118, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(118, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    End Select

                ' Employee compensation items go to rows 56 to 65; pension-fund and other-fund
                ' contributions both add into row 64.
                Case "COMPENSATION TO EMPLOYEES"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text
                        Case "BONUS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONTRIBUTION TO PENSION FUND"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONTRIBUTION TO ANY OTHER FUND"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONTRIBUTION TO APPROVED SUPERANNUATION FUND"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(61, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED GRATUITY FUND"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONTRIBUTION TO RECOGNISED PROVIDENT FUND"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(62, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "LEAVE ENCASHMENT"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "LEAVE TRAVEL BENEFITS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(60, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(60, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "REIMBURSEMENT OF MEDICAL EXPENSES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(58, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(58, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "ANY OTHER BENEFIT TO EMPLOYEES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(65, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(65, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "SALARIES AND WAGES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(56, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        ' A compensation item matching none of the listed labels is dropped; its
                        ' amount reaches neither a target row nor the detail table.
                        Case Else
                    End Select

                ' Duties on purchases map to rows 41 to 46, and any other label under this heading
                ' goes to row 47, so every amount in this category lands somewhere.
                Case "DUTIES AND TAXES, PAID OR PAYABLE, IN RESPECT OF GOODS AND SERVICES PURCHASED"
                    ' From here on, most item selectors are upper-cased, so their labels match
                    ' regardless of letter case.
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper
                        Case "CUSTOM DUTY FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(41, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(41, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "COUNTER VAILING DUTY FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(42, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(42, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "SPECIAL ADDITIONAL DUTY FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(43, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "UNION EXCISE DUTIES FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(44, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(44, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "SERVICE TAX FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "VAT/ SALES TAX FOR PURCHASED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(47, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(47, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                    End Select

                ' Government rates and taxes go to rows 105 to 109.
                Case "RATES AND TAXES, PAID OR PAYABLE TO GOVERNMENT OR ANY LOCAL BODY"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper()
                        Case "CESS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(108, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(108, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "SERVICE TAX"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "UNION EXCISE DUTIES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(105, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "VAT/SALES TAX"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(107, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(109, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(109, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)

                        ' An unlisted rate or tax label is skipped; unlike the purchase duties
                        ' above, this heading has no catch-all row.
                        Case Else

                    End Select

                ' No item is read here; the whole column 2 amount goes to row 136. The right-hand
                ' case of the same name also writes row 136, so a row with this heading on both
                ' sides adds both amounts into that one cell, each with its source sign.
                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(136, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(136, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' The category and one of its items share the name INSURANCE. Plain insurance,
                ' OTHER INSURANCE and any unlisted label all end in row 73, so no insurance amount
                ' is dropped.
                Case "INSURANCE"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper
                        Case "INSURANCE"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "KEYMANS INSURANCE"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "LIFE INSURANCE"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "MEDICAL INSURANCE"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(70, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(70, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "OTHER INSURANCE"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End Select
                ' Single-row categories like this one take the column 2 amount directly and never
                ' look at the item column.
                Case "OTHER PROVISION"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(121, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Professional, consultancy and technical fees all use the same two rows:
                ' non-resident payments go to row 90 and all others to row 91. The three headings
                ' therefore merge in the target.
                Case "PROFESSIONAL FEES"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper
                        Case "PROFESSIONAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "PROFESSIONAL FEES TO OTHERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        ' Under this heading and the two fee headings that follow, a label other
                        ' than the two listed ones is dropped.
                        Case Else

                    End Select
                Case "CONSULTANCY FEES"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper
                        Case "CONSULTANCY FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "CONSULTANCY FEES TO OTHERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case Else

                    End Select
                Case "TECHNICAL FEES"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper
                        Case "TECHNICAL FEES TO NON RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "TECHNICAL FEES TO OTHERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case Else

                    End Select
                Case "PROVISION FOR BAD AND DOUBTFUL DEBTS"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(120, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(120, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Purchases are taken whole into row 39, just above the purchase-duty rows 41 to
                ' 46.
                Case "PURCHASES"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(39, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Current and deferred tax provisions go to rows 133 and 134.
                Case "PROVISION FOR CURRENT TAX"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(133, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(133, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                Case "PROVISION FOR DEFERRED TAX"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(134, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(134, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Royalty has no Case Else, so an unmatched royalty label is ignored.
                Case "ROYALTY PAID"
                    Select Case sprBSH_Sheet1.Cells(i, ColType).Text.ToUpper()
                        Case "ROYALTY PAID TO NON-RESIDENT OTHER THAN A COMPANY OR A FOREIGN COMPANY"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                        Case "ROYALTY PAID TO OTHERS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(87, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(87, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                    End Select
                ' Sales promotion is a category of its own and lands in row 79, next to
                ' advertisement in row 80.
                Case "SALES PROMOTION INCLUDING PUBLICITY"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)
                ' Appropriations go to row 138, two rows below the brought-forward balance in row
                ' 136.
                Case "APPROPRIATIONS"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(138, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(138, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 2).Value)


            End Select


            ' The right-hand side of the same row is decided the same way. A Tag on column 4 makes
            ' the Tag the category and column 4 text the item; otherwise column 4 text is the
            ' category and column 3 text the item.
            If sprBSH_Sheet1.Cells(i, 4).Tag <> "" Then
                ColType1 = 4
                BSCase = CStr(sprBSH_Sheet1.Cells(i, 4).Tag)

            Else
                ColType1 = 3
                BSCase = sprBSH_Sheet1.Cells(i, 4).Text
            End If

            ' The left-hand match has already been applied, so one grid row can feed both an
            ' expense and an income target. All amounts on this side come from column 5.
            Select Case BSCase.ToUpper
                'Horizontal Profit & Loss
                Case "OTHER INCOME"
                    ' The selector is upper-cased, so other-income labels match in any letter
                    ' case.
                    Dim OtherIncome As String = sprBSH_Sheet1.Cells(i, ColType1).Text.ToUpper
                    Select Case OtherIncome

                        Case "RENT RECEIVED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "COMMISSION RECEIVED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(17, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "DIVIDEND"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(18, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "INTEREST RECEIVED"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(19, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "PROFIT ON SALE OF FIXED ASSETS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "PROFIT ON SALE OF INVESTMENT BEING SECURITIES CHARGEABLE TO SECURITIES TRANSACTION TAX (STT)"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(21, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "PROFIT ON SALE OF OTHER INVESTMENT"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(22, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "PROFIT ON ACCOUNT OF CURRENCY FLUCTUATION"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(23, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "AGRICULTURE INCOME"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        ' An unrecognised other-income label is added to row 26 and also listed in
                        ' the detail table under "Any other income 1-PL", with column 3 text as
                        ' its description. Example: an item "Scrap sales" of 800 adds 800 to row
                        ' 26 and one detail row carrying that text and 800.
                        Case Else
                            dtOtherIncomePL.Rows.Add("Any other income 1-PL", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(i, 3).Text, Val(sprBSH_Sheet1.Cells(i, 5).Value))
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(26, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(26, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    End Select

                Case "BALANCE BROUGHT FORWARD FROM PREVIOUS YEAR"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(136, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(136, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' Sales of goods and services go to rows 2 and 3, at the top of the target layout.
                Case "SALE OF GOODS"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(2, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                Case "SALES OF SERVICES"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(3, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' Other operating revenues have no item breakdown. Every such row is added into
                ' row 5 and also listed in the detail table, with column 3 text as its
                ' description.
                Case "OTHER OPERATING REVENUES"
                    dtOtherIncomePL.Rows.Add("Other Operating revenues 1-PL", frmBalanceSheet_PL.cboBusinessPL.Text, sprBSH_Sheet1.Cells(i, 3).Text, Val(sprBSH_Sheet1.Cells(i, 5).Value))
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(5, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                Case "RECEIPTS FROM PROFESSION"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(7, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' Interest received reaches row 19 either as its own category or as an item under
                ' OTHER INCOME, so both routes add into one total.
                Case "INTEREST RECEIVED"
                    frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(19, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                ' Duties and taxes on this side map to rows 9 to 12; any other label joins row 12,
                ' the same row as ANY OTHER DUTY, TAX AND CESS.
                Case "DUTIES AND TAXES"
                    Select Case sprBSH_Sheet1.Cells(i, ColType1).Text.ToUpper
                        Case "SERVICE TAX"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(10, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "UNION EXCISE DUTIES"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(9, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "VAT/SALES TAX"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(11, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "ANY OTHER DUTY, TAX AND CESS"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    End Select
                ' Closing stock is split by item into rows 29 to 31. There is no Case Else, so an
                ' unlisted stock label is ignored.
                Case "CLOSING STOCK"
                    Select Case sprBSH_Sheet1.Cells(i, ColType1).Text.ToUpper

                        Case "FINISHED GOOD-CLOSING"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(31, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "RAW MATERIAL-CLOSING"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(29, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(29, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                        Case "WORK-IN-PROGRESS-CLOSING"
                            frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(30, 6).Value = Val(frmBalanceSheet_PL.sprPLFirm_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(i, 5).Value)
                    End Select
            End Select

        Next
        ' Runs once after every row is converted, passing the collected detail rows and the
        ' business name then shown in cboBusinessPL; the table may be empty.
        SaveDetails(dtOtherIncomePL, frmBalanceSheet_PL.cboBusinessPL.Text)
    End Sub

#End Region

#End Region

End Class
