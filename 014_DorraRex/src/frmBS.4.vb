' Merges a two-sided grid into one column. In sprBSH_Sheet1, each row holds a liability entry in
' columns 0 to 2 and an asset entry in columns 3 to 5. Each amount is added into column 6 of
' frmBalanceSheet_PL.sprBalSheetInd_Sheet1, at a fixed row picked from the entry's heading and
' item name. Both sides of a row are handled in the same pass, so one grid row can feed two target
' cells. The targets are only ever added to, never reset, so the result depends on what the target
' sheet holds before the call.
Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every non-empty source row and runs two independent Select Case mappings on it,
    ''' liability first and then asset. Neither returns a value. All work is done by side effects on
    ''' frmBalanceSheet_PL's sheet, so the caller must have that sheet laid out with the row
    ''' positions used below. Calling the method twice adds every amount a second time.
    ''' </summary>
    Private Sub ConvertBShorizToVerticalInd()
        ' The heading drives the outer Select Case and the column index drives the inner one. They
        ' are reassigned on every row, so nothing carries over between rows.
        Dim assetHead = "", liabilityHead = "", liabilityCol As Int16 = 0, assetCol As Int16 = 0
        ' Int16 limits the counter to 32767, so a sheet with more non-empty rows would overflow
        ' the loop variable. With zero non-empty rows, the upper bound is -1 and the body never
        ' runs.
        For row As Int16 = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            ' A non-empty Tag on column 1 marks a detail row. The tag holds the group heading and
            ' column 1's text holds the item name, so the inner Select reads column 1.
            If sprBSH_Sheet1.Cells(row, 1).Tag <> "" Then
                liabilityCol = 1
                liabilityHead = sprBSH_Sheet1.Cells(row, 1).Tag
            Else
                liabilityCol = 0
                ' On an untagged row, column 1's text is itself the heading and column 0 is used
                ' as the item name for the inner Select.
                liabilityHead = sprBSH_Sheet1.Cells(row, 1).Text
            End If

            ' ToUpper makes the match case-insensitive against the upper-case literals. A heading
            ' that matches no Case adds nothing for the liability side of this row.
            Select Case liabilityHead.ToUpper
                Case "CAPITAL"
                    ' Each branch follows the same accumulate pattern: the current target value
                    ' plus the source amount in column 2, both read through Val. Val reads only a
                    ' leading number, so text without one counts as 0, and a formatted value such
                    ' as "1,250.00" reads as 1. For example, CAPITAL rows of 50000 and 25000 leave
                    ' cell (1,6) at 75000 if it started blank.
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(1, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(1, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                Case "CREDIT BALANCE OF PROFIT AND LOSS ACCOUNT"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(6, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                Case "DEPRECIATION"
                    ' This is the only liability branch that assigns the sum to Value instead of
                    ' Text. The arithmetic is the same.
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(26, 6).Value = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(26, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                Case "RESERVE AND SURPLUS"
                    ' The item name comes from column 1 on tagged rows and column 0 on untagged
                    ' rows. Any other reserve name falls to Case Else and joins row 6, the same
                    ' row the CREDIT BALANCE OF PROFIT AND LOSS ACCOUNT heading feeds.
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        Case "REVALUATION RESERVE"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(3, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "CAPITAL RESERVE"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(4, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "STATUTORY RESERVE"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(5, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(6, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(6, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select
                Case "LOAN FUNDS"
                    ' With no Case Else here, a LOAN FUNDS row whose item is neither listed name
                    ' adds nothing.
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        Case "SECURED LOANS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "UNSECURED LOANS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select

                ' Secured foreign currency loans go to row 11 and rupee bank loans to row 13.
                ' Every other secured item, named or not, lands in row 14, which LOAN FUNDS /
                ' SECURED LOANS also feeds.
                Case "SECURED LOANS"
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        Case "SECURED FOREIGN CURRENCY LOANS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(11, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "SECURED RUPEE LOANS FROM BANKS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(13, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "SECURED RUPEE LOANS FROM OTHERS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select
                ' Row 19 collects unsecured loans from others, unmatched unsecured items, LOAN
                ' FUNDS / UNSECURED LOANS and the ADVANCES heading. Only the "from banks" item has
                ' its own row, 18.
                Case "UNSECURED LOANS"
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        Case "UNSECURED LOANS FROM BANKS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(18, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(18, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "UNSECURED LOANS FROM OTHERS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select
                Case "ADVANCES"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(19, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                Case "DEFERRED TAX LIABILITY"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(22, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(22, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                ' Income received in advance shares row 64 with SUNDRY CREDITORS and with the
                ' non-provision items under CURRENT LIABILITIES AND PROVISIONS.
                Case "CURRENT LIABILITIES"
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        Case "INCOME RECEIVED IN ADVANCE"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "LIABILITY FOR LEASED ASSETS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(65, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(65, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "INTEREST ACCRUED BUT NOT DUE ON BORROWINGS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(67, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(67, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        ' Either item name adds into row 66, while the "not due" item goes to row
                        ' 67.
                        Case "INTEREST ACCRUED ON ABOVE", "INTEREST ACCRUED AND DUE ON BORROWINGS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(66, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(66, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case Else
                            ' Unmatched current-liability items go to row 49, which the asset
                            ' side's SUNDRY DEBTORS heading also adds into. Both kinds of amount
                            ' then end up in the same cell.
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(49, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select
                Case "SUNDRY CREDITORS"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                Case "CURRENT LIABILITIES AND PROVISIONS"
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        ' Under this combined heading, only an item named exactly PROVISIONS
                        ' reaches row 73. Everything else counts as a current liability in row 64.
                        Case "PROVISIONS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(73, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select
                Case "PROVISIONS"
                    ' Income tax goes to row 70 and wealth tax to row 71. The three
                    ' employee-benefit provisions share row 72, and any other provision falls to
                    ' row 73.
                    Select Case sprBSH_Sheet1.Cells(row, liabilityCol).Text.ToUpper
                        Case "PROVISION FOR INCOME TAX"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(70, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(70, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "PROVISION FOR LEAVE ENCASHMENT", "PROVISION FOR SUPERANNUATION", "PROVISION FOR GRATUITY"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(72, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case "PROVISION FOR WEALTH TAX"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(71, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(73, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(row, 2).Value)
                    End Select
            End Select
            ' The asset side repeats the column-1 tag test. A tagged row takes its asset heading
            ' from column 4's Tag and its item from column 4's text. An untagged row uses column
            ' 4's text as the heading and column 3 as the item.
            If sprBSH_Sheet1.Cells(row, 1).Tag <> "" Then
                assetCol = 4
                assetHead = sprBSH_Sheet1.Cells(row, 4).Tag
            Else
                assetCol = 3
                assetHead = sprBSH_Sheet1.Cells(row, 4).Text
            End If
            ' As on the liability side, an unmatched asset heading adds nothing. The amount for
            ' every asset branch is read from column 5.
            Select Case assetHead.ToUpper
                Case "LOAN AND ADVANCES"
                    ' There is no Case Else, so a loans-and-advances item other than these three
                    ' names is dropped.
                    Select Case sprBSH_Sheet1.Cells(row, assetCol).Text.ToUpper
                        Case "ADVANCES RECOVERABLE IN CASH OR IN KIND OR FOR VALUE TO BE RECEIVED"
                            ' Asset branches read the existing total through Text rather than
                            ' Value. Val then parses that displayed string.
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(57, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(57, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "DEPOSITS, LOANS AND ADVANCES TO CORPORATES AND OTHERS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(58, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(58, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "BALANCE WITH REVENUE AUTHORITIES, ETC."
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(59, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(59, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                    End Select
                Case "FIXED ASSETS"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(25, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(25, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                ' These three headings and FIXED ASSETS all add into row 25, so fixed-asset detail
                ' rows and a summary row would both be counted there.
                Case "PLANT AND MACHINERY", "INTANGIBLE ASSETS", "FURNITURE AND FITTING"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(25, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(25, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "DEFERRED TAX ASSET"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(78, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(78, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "DEBIT BALANCE IN PROFIT AND LOSS ACCOUNT"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(79, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(79, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "MISCELLANEOUS EXPENDITURE NOT WRITTEN OFF OR ADJUSTED"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(77, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(77, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "INVENTORIES"
                    ' Inventory items map to rows 44 to 47. Items with no matching name add
                    ' nothing, and OTHER CURRENT ASSETS listed here joins row 54 with the CURRENT
                    ' ASSETS headings.
                    Select Case sprBSH_Sheet1.Cells(row, assetCol).Text.ToUpper
                        Case "STORES/CONSUMABLES INCLUDING PACKING MATERIAL"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(44, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(44, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "STOCK-IN-PROGRESS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(46, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(46, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "RAW MATERIALS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(45, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(45, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "FINISHED GOODS", "TRADED GOODS", "CLOSING STOCK"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(47, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(47, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "OTHER CURRENT ASSETS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(54, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(54, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                    End Select
                Case "SUNDRY DEBTORS"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(49, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(49, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "CASH AND BANK BALANCE"
                    ' Contains is case-sensitive. An item such as "Cash at Bank" goes to row 52,
                    ' but "BANK" or "bank" in other casing falls to the cash row 51.
                    If sprBSH_Sheet1.Cells(row, assetCol).Text.Contains("Bank") Then
                        frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(52, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(52, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                    Else
                        frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(51, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(51, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                    End If
                ' Both spellings of the current-assets heading add their whole amount into row 54
                ' without looking at the item name.
                Case "CURRENT ASSETS", "CURRENT ASSETS,LOANS AND ADVANCES"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(54, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(54, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "LONG TERM INVESTMENT"
                    ' Quoted securities go to row 32. Unquoted and any other long-term item both
                    ' go to row 33, which the plain INVESTMENTS heading below also feeds.
                    Select Case sprBSH_Sheet1.Cells(row, assetCol).Text.ToUpper
                        Case "LONG-TERM GOVT. AND OTHER SECURITIES-QUOTED"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(32, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(32, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "LONG-TERM GOVT. AND OTHER SECURITIES-UNQUOTED"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                    End Select

                Case "INVESTMENTS"
                    frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(33, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                Case "SHORT TERM INVESTMENTS"
                    ' Listed and unlisted equity share row 36 and preference shares use row 37.
                    ' Debentures, bonds and every unmatched short-term item accumulate in row 38.
                    Select Case sprBSH_Sheet1.Cells(row, assetCol).Text.ToUpper
                        Case "SHORT-TERM-LISTED EQUITY SHARES", "SHORT-TERM-UNLISTED EQUITY SHARES"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(36, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(36, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "SHORT-TERM-PREFERENCE SHARES"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(37, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(37, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case "SHORT-TERM-DEBENTURE OR BONDS"
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(38, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(38, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(38, 6).Text = Val(frmBalanceSheet_PL.sprBalSheetInd_Sheet1.Cells(38, 6).Text) + Val(sprBSH_Sheet1.Cells(row, 5).Value)
                    End Select
            End Select


        Next
    End Sub


End Class
