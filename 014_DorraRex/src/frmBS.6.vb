' Moves a balance sheet laid out side by side in the sprBSH grid into the vertical firm balance
' sheet on frmBalanceSheet_PL. The single method walks each non-empty row once. It treats columns
' 0 to 2 as the liabilities side and columns 3 to 5 as the assets side. For each side it adds the
' row's amount into a fixed row of column 6 on the target sheet, chosen by the heading and
' sub-item text. The target sheet is shared state reached through that form's default instance.
' The method only adds, so whatever column 6 held beforehand stays in the totals.
Imports System.Data.OleDb
Imports DITUtility.UI.ExcelUtility
Imports FarPoint.Win.Spread
Imports ElvaTec
Imports DITUtility.RichTextEditor

Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each matched amount is added with Val to the current target value, never assigned, so
    ''' calling this twice without resetting column 6 of sprBSFirm_Sheet1 doubles every figure.
    ''' Several headings and sub-items share a target row, which is how different source labels
    ''' merge into one vertical line item. A row whose labels match no case contributes nothing on
    ''' that side.
    ''' </summary>
    Private Sub ConvertBShorizToVerticalFirm()
        ' TxtVal holds the liability-side heading and TxtTag the asset-side heading of the current
        ' row; both are reassigned on every pass, so no value carries over from one row to the
        ' next.
        Dim TxtTag As String = ""
        Dim TxtVal As String = ""
        ' Column that the inner Select Case statements read the liability sub-item from: 1 when
        ' the heading is stored as a tag, 0 when it is the visible text of column 1.
        Dim BsFirmCol As Short = 0
        ' Asset-side counterpart of BsFirmCol, set to 4 or 3 by the tag test further down.
        Dim BsFirmScheduleCol As Short = 0
        ' NonEmptyRowCount bounds the loop, so rows after the last one holding data are never
        ' visited; the counter is a Short, so the row count must stay within that type's range.
        For BSFirmRow As Short = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' A heading can be stored two ways: as the tag of column 1, with the sub-item as that
            ' cell's text, or as the text of column 1, with the sub-item in column 0. For example,
            ' tag "Reserve and Surplus" with text "Capital Reserve" in column 1 gives TxtVal
            ' "Reserve and Surplus" and BsFirmCol 1; the same pair typed into columns 1 and 0
            ' reaches the same case through BsFirmCol 0.
            If sprBSH_Sheet1.Cells(BSFirmRow, 1).Tag <> "" Then
                BsFirmCol = 1
                TxtVal = sprBSH_Sheet1.Cells(BSFirmRow, 1).Tag
            Else
                BsFirmCol = 0
                TxtVal = sprBSH_Sheet1.Cells(BSFirmRow, 1).Text
            End If
            ' ToUpper makes the heading match whatever its letter case, but spacing and
            ' punctuation must match exactly because nothing is trimmed. Every liability amount
            ' comes from column 2 of the row, and Val turns text that does not start with a number
            ' into 0.
            Select Case TxtVal.ToUpper
                Case "CAPITAL"
                    ' Headings without an inner Select Case take the amount as is, whatever
                    ' sub-item text sits beside them.
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(2, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(2, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                Case "CREDIT BALANCE OF PROFIT AND LOSS ACCOUNT"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(8, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                ' Depreciation is read from the liabilities side of the horizontal sheet but
                ' collected into row 37, between the fixed-asset rows 36 and 39 that the assets
                ' side fills.
                Case "DEPRECIATION"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(37, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                Case "RESERVE AND SURPLUS"
                    ' The sub-item comes from column BsFirmCol. Trace: an untagged row with
                    ' "Reserve and Surplus" in column 1, "Statutory Reserve" in column 0 and 2500
                    ' in column 2 adds 2500 to row 6, column 6 of the target.
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "REVALUATION RESERVE"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(4, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "CAPITAL RESERVE"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(5, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "STATUTORY RESERVE"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(6, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' Any reserve not named above is pooled into row 7, so no reserve amount
                        ' under this heading is lost.
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(7, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(7, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                ' This heading has no Case Else: a sub-item other than the two named loan types
                ' adds nothing to the target.
                Case "LOAN FUNDS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "SECURED LOANS"
                            ' Row 16 also receives secured rupee loans from others and unnamed
                            ' secured loans below, and row 24 collects unsecured loans from
                            ' others, so a loan total can arrive under either heading.
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "UNSECURED LOANS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                Case "SECURED LOANS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "SECURED FOREIGN CURRENCY LOANS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(13, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "SECURED RUPEE LOANS FROM BANKS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(15, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "SECURED RUPEE LOANS FROM OTHERS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' Unnamed secured loans share row 16 with loans from others, so both cases
                        ' write the same cell.
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(16, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                Case "UNSECURED LOANS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "UNSECURED FOREIGN CURRENCY LOANS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "UNSECURED LOANS FROM BANKS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(22, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' The label must match character for character, parentheses and section
                        ' number included.
                        Case "UNSECURED RUPEE LOAN FROM PERSONS SPECIFIED IN SECTION 40(A)(2)(B)"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(23, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(23, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "UNSECURED LOANS FROM OTHERS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' Unrecognised unsecured loans fall into row 24 together with loans from
                        ' others.
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(24, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                Case "DEFERRED TAX LIABILITY"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(28, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(28, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                ' Only advances from the specified persons get their own row 30; every other
                ' advance goes to row 31.
                Case "ADVANCES"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "ADVANCE FROM PERSONS SPECIFIED IN SECTION 40A(2)(B) OF THE I.T. ACT"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(30, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(31, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(31, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                ' Current liabilities, creditors and provisions land in rows 100 to 113, so the
                ' vertical layout on frmBalanceSheet_PL must keep those positions; inserting a row
                ' there would shift every index used here.
                Case "CURRENT LIABILITIES"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "LIABILITY FOR LEASED ASSETS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "INTEREST ACCRUED AND DUE ON BORROWINGS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(104, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(104, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "INTEREST ACCRUED BUT NOT DUE ON BORROWINGS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(105, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "INCOME RECEIVED IN ADVANCE"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "INTEREST ACCRUED ON ABOVE"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(107, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' Unlisted current liabilities end up in row 107, the same cell as
                        ' interest accrued on above.
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(107, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(107, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                ' Creditors are split by age: only the exact more-than-one-year label reaches row
                ' 100, all others row 101.
                Case "SUNDRY CREDITORS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "SUNDRY CREDITORS FOR MORE THAN ONE YEAR"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(100, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(100, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(101, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
                Case "PROVISIONS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmCol).Text.ToUpper
                        Case "PROVISION FOR INCOME TAX"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(110, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(110, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' Three employee-benefit provisions share one Case and are therefore
                        ' summed into the single row 112.
                        Case "PROVISION FOR LEAVE ENCASHMENT", "PROVISION FOR SUPERANNUATION", "PROVISION FOR GRATUITY"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(112, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(112, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        Case "PROVISION FOR WEALTH TAX"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(111, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(111, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                        ' Any other provision goes to row 113.
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(113, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(113, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 2).Value)
                    End Select
            End Select
            ' The choice between tag and text on the asset side is driven by the tag of column 1,
            ' not of column 4. A row tagged there takes its asset heading from column 4's tag and
            ' its sub-item from column 4's text. An untagged row takes the heading from column 4's
            ' text and the sub-item from column 3.
            If sprBSH_Sheet1.Cells(BSFirmRow, 1).Tag <> "" Then
                BsFirmScheduleCol = 4
                TxtTag = sprBSH_Sheet1.Cells(BSFirmRow, 4).Tag
            Else
                BsFirmScheduleCol = 3
                TxtTag = sprBSH_Sheet1.Cells(BSFirmRow, 4).Text
            End If

            ' Asset amounts always come from column 5, with the same case-insensitive but
            ' otherwise exact matching as the liability side.
            Select Case TxtTag.ToUpper
                ' Capital work in progress is kept apart in row 39; every other fixed-asset
                ' sub-item joins row 36.
                Case "FIXED ASSETS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "CAPITAL WORK IN PROGRESS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(39, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(36, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
                ' These headings need no sub-item check and go straight to row 36, the same row as
                ' the Fixed Assets fallback, so that row is built from several headings.
                Case "PLANT AND MACHINERY", "INTANGIBLE ASSETS", "FURNITURE AND FITTING"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(36, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                ' The deferred tax asset, the debit balance of profit and loss and unadjusted
                ' miscellaneous expenditure fill rows 118, 119 and 117.
                Case "DEFERRED TAX ASSET"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(118, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(118, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                Case "DEBIT BALANCE IN PROFIT AND LOSS ACCOUNT"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(119, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(119, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                Case "MISCELLANEOUS EXPENDITURE NOT WRITTEN OFF OR ADJUSTED"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(117, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                ' Inventory sub-items map to rows 69 to 75, with row 75 catching anything not
                ' named.
                Case "INVENTORIES"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "STORES/CONSUMABLES INCLUDING PACKING MATERIAL"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(73, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "RAW MATERIALS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(69, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(69, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "WORK IN PROGRESS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(70, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(70, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LOOSE TOOLS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(74, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(74, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        ' Finished goods and closing stock are treated as one item and summed into
                        ' row 71.
                        Case "FINISHED GOODS", "CLOSING STOCK"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "TRADED GOODS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(75, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
                ' Both this heading and the combined current-assets heading below add into row 86
                ' without looking at the sub-item.
                Case "CURRENT ASSETS"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                ' Example: a sub-item reading "Sundry Debtors for more than one year" with 1200 in
                ' column 5 adds 1200 to row 78; any other debtor label, a blank one included, goes
                ' to row 79.
                Case "SUNDRY DEBTORS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "SUNDRY DEBTORS FOR MORE THAN ONE YEAR"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(78, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(78, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
                ' Cash at bank and cash in hand have rows 82 and 83; other cash items fall into
                ' row 84.
                Case "CASH AND BANK BALANCE"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "CASH AT BANK"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(82, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(82, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "CASH IN HAND"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(83, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(84, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(84, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
                Case "CURRENT ASSETS,LOANS AND ADVANCES"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                ' As with Loan Funds, there is no Case Else here, so a loan or advance with any
                ' other sub-item label adds nothing to the target.
                Case "LOAN AND ADVANCES"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "DEPOSITS, LOANS AND ADVANCES TO CORPORATES AND OTHERS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(90, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(90, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "ADVANCES RECOVERABLE IN CASH OR IN KIND OR FOR VALUE TO BE RECEIVED"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(89, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(89, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "BALANCE WITH REVENUE AUTHORITIES, ETC."
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(91, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(91, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
                ' Long-term investments fill rows 43 to 52, with quoted and unquoted government
                ' securities merged into the listed and unlisted equity rows 45 and 46.
                Case "LONG TERM INVESTMENT"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "LONG-TERM INVESTMENT IN PROPERTY"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(43, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LONG-TERM LISTED EQUITY SHARES", "LONG-TERM GOVT. AND OTHER SECURITIES-QUOTED"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LONG-TERM UNLISTED EQUITY SHARES", "LONG-TERM GOVT. AND OTHER SECURITIES-UNQUOTED"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LONG-TERM PREFERENCE SHARES"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(48, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(48, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LONG-TERM GOVERNMENT OR TRUST SECURITIES"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LONG-TERM DEBENTURE OR BONDS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(50, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "LONG-TERM MUTUAL FUNDS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(51, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(51, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        ' Anything else long term lands in row 52, the row the bare Investments
                        ' heading also uses.
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
                Case "INVESTMENTS"
                    frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(52, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(52, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                ' Short-term investments use rows 56 to 63, with 63 as the catch-all for unnamed
                ' sub-items.
                Case "SHORT TERM INVESTMENTS"
                    Select Case sprBSH_Sheet1.Cells(BSFirmRow, BsFirmScheduleCol).Text.ToUpper
                        Case "SHORT-TERM LISTED EQUITY SHARES"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(56, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "SHORT-TERM UNLISTED EQUITY SHARES"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "SHORT-TERM PREFERENCE SHARES"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "SHORT-TERM GOVERNMENT OR TRUST SECURITIES"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(60, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(60, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "SHORT-TERM DEBENTURE OR BONDS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(61, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case "SHORT-TERM MUTUAL FUNDS"
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(62, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprBSFirm_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(BSFirmRow, 5).Value)
                    End Select
            End Select
        Next
    End Sub
End Class
