' Folds a horizontal balance sheet held in sprBSH_Sheet1 into column 6 of the vertical comparison
' sheet sprBSComp_Sheet1 on frmBalanceSheet_PL. The single routine first blanks that column. It
' then walks each non-empty source row twice: columns 0 to 2 are read as the liabilities side and
' columns 3 to 5 as the assets side. On each side it finds a group heading and an item caption,
' matches them against fixed upper-case captions, and adds the side's amount to a hard-coded
' target row. Rows sharing a caption therefore sum into one cell, and the target sheet's row
' layout must match the row numbers used here.
Imports BrightIdeasSoftware
Imports BriteRex.API21
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIO.Rendering
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports Syncfusion.Pdf
Imports Syncfusion.DocToPDFConverter
Imports AngleSharp.Text
Imports Syncfusion.XlsIO
Imports ElvaTec
Partial Public Class frmBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds totals rather than copies. Each matched amount is added to the current value of its
    ''' target cell, so column 6 ends up holding the sum of all source rows that share a caption.
    ''' The liabilities and assets lookups run independently on every row, so one source row can
    ''' feed one liability cell and one asset cell. A caption that matches nothing is skipped unless
    ''' a Case Else sends it to a catch-all row. The loop counters are Short, so a row count above
    ''' 32767 would overflow when the loop bound is converted.
    ''' </summary>
    Private Sub ConvertBShorizToVerticalCom()
        ' Holds the upper-cased liability item caption, and later the asset group heading. The
        ' asset-side assignment always replaces it, so nothing from the liabilities lookup leaks
        ' into the assets lookup.
        Dim strSheetName As String = ""
        ' Liability group heading. It comes from column 1's Tag when that Tag is non-empty,
        ' otherwise from column 1's visible text.
        Dim strRowName As String = ""
        ' Column that holds the liability item caption. It is 1 when column 1 is tagged (its text
        ' is then the item and its Tag the group) and 0 otherwise.
        Dim intFlag As Short
        ' Column that holds the asset item caption. It is 4 when column 1 of the row is tagged and
        ' 3 otherwise.
        Dim intColumn As Short

        'REMOVE PREVIOUS EXCEL DETAIL FROM VERTICAL 
        For I As Short = 0 To frmBalanceSheet_PL.sprBSComp_Sheet1.NonEmptyRowCount - 1
            ' Blanks column 6 in rows 0 to NonEmptyRowCount-1 of the target sheet, so the
            ' additions below start from an empty cell. Without this, running the conversion a
            ' second time would add onto the totals of the first run.
            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(I, 6).Value = Nothing
        Next

        ' Both are reset once here, but each is assigned again on every row before it is read.
        ' These starting values therefore never reach a lookup.
        intFlag = 0
        intColumn = 0
        ' Visits each source row up to the last non-empty one. Amounts come from column 2 for
        ' liabilities and column 5 for assets.
        For liCellIndex As Short = 0 To sprBSH_Sheet1.NonEmptyRowCount - 1
            '*********************************SHARE CAPITAL*********************************
            If sprBSH_Sheet1.Cells(liCellIndex, 1).Tag <> "" Then
                ' A tagged column 1 marks a detail line. Its Tag names the group and its text
                ' names the item, so the item caption is read from column 1 itself.
                intFlag = 1
                strRowName = Trim(sprBSH_Sheet1.Cells(liCellIndex, 1).Tag)
            Else
                ' Without a tag, column 1's text is the group heading and column 0's text is the
                ' item caption. The intFlag column index lets one set of Select statements serve
                ' both layouts.
                intFlag = 0
                strRowName = Trim(sprBSH_Sheet1.Cells(liCellIndex, 1).Text)
            End If


            ' Matching is exact after Trim and upper-casing, so every caption must be spelled
            ' exactly as written, including spaces, hyphens and commas. A row whose group matches
            ' none of these cases adds nothing on the liabilities side.
            Select Case strRowName.ToUpper

                Case "SHARE CAPITAL"
                    ' Item caption comes from column intFlag of the same row. Under this heading
                    ' only the three captions below are recognised.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    ' There is no Case Else here. A SHARE CAPITAL item with any other caption is
                    ' dropped rather than collected in a catch-all row.
                    Select Case strSheetName
                        Case "AUTHORISED"
                            ' This pattern repeats throughout: read the target cell, convert it
                            ' with Val (an empty cell counts as 0), add Val of the source amount,
                            ' and write the result back. For example, two source rows under SHARE
                            ' CAPITAL / AUTHORISED holding 1000 and 500 leave 1500 in row 3,
                            ' column 6.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(3, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(3, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "ISSUED, SUBSCRIBED AND FULLY PAID UP"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(4, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(4, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "SUBSCRIBED BUT NOT FULLY PAID"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(5, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(5, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '*********************************RESERVE AND SURPLUS*********************************
                Case "RESERVE AND SURPLUS"
                    ' Reserve items map to rows 8 to 15. Surplus goes to row 15, after OTHER
                    ' RESERVE in row 14.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        Case "CAPITAL RESERVE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(8, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(8, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "CAPITAL REDEMPTION RESERVE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(9, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(9, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "SECURITIES PREMIUM RESERVE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(10, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(10, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "DEBENTURE REDEMPTION RESERVE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(11, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(11, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "REVALUATION RESERVE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(12, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(12, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "SHARE OPTIONS OUTSTANDING AMOUNT"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(13, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(13, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "SURPLUS I.E. BALANCE IN PROFIT AND LOSS ACCOUNT"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(15, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(15, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "OTHER RESERVE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(14, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        ' Any reserve caption not listed falls into row 14, the same row as OTHER
                        ' RESERVE. For example, a GENERAL RESERVE row of 300 and an OTHER RESERVE
                        ' row of 200 together leave 500 in row 14.
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(14, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(14, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '***********************MONEY RECEIVED AGAINST SHARE WARRANTS*********************************
                Case "MONEY RECEIVED AGAINST SHARE WARRANTS"
                    ' The group heading alone decides the target, with no item lookup. Every row
                    ' under this heading adds to row 17 whatever its item caption says.
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(17, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(17, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    '   '*********************************SHARE APPLICATION MONEY PENDING ALLOTMENT*********************************
                Case "SHARE APPLICATION MONEY PENDING ALLOTMENT"
                    ' There is no Case Else in this inner Select, so share application money with
                    ' any other caption is dropped.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        Case "SHARE APPLICATION MONEY PENDING FOR LESS THAN ONE YEAR"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(20, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(20, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "SHARE APPLICATION MONEY PENDING MORE THAN ONE YEAR"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(21, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(21, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '*********************************NON CURRENT LIABILITIES*********************************
                Case "NON CURRENT LIABILITIES"
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        ' The foreign-currency bond and debenture captions both add into row 26,
                        ' and the two bank captions into row 27. For example, a bond of 400 and a
                        ' debenture of 600 from foreign currency give 1000 in row 26.
                        Case "LONG TERM BOND FROM FOREIGN CURRENCY", "LONG TERM DEBENTURES FROM FOREIGN CURRENCY"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(26, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(26, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "LONG TERM BOND FROM BANK", "LONG TERM DEBENTURES FROM BANK"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(27, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(27, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        ' Target rows here are not in caption order: bank loans go to row 32,
                        ' foreign-currency loans to row 30, and loans from others to row 33. This
                        ' routine writes nothing to rows 28, 29 or 31. There is no Case Else, so
                        ' other non-current liability items are dropped.
                        Case "LONG TERM LOANS FROM BANK"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(32, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(32, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "LONG TERM LOANS FROM FOREIGN CURRENCY"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(30, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(30, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "LONG TERM LOANS FROM OTHERS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(33, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(33, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '                '*********************************DEFERRED PAYMENT LIABILITIES*********************************
                Case "DEFERRED PAYMENT LIABILITIES"
                    ' This and the following group headings map straight to single rows (36 to 41,
                    ' then 43) without reading an item caption. Row 42 receives nothing.
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(36, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(36, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    '                '*********************************DEPOSITS FROM RELATED PARTIES*********************************
                Case "DEPOSITS FROM RELATED PARTIES"
                    ' The same caption also appears as an item under CURRENT LIABILITIES, where it
                    ' goes to row 61. As a group heading it goes to row 37, so the same words land
                    ' in different rows depending on whether they are the group or the item.
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(37, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(37, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                Case "OTHER DEPOSITS"
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(38, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(38, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                Case "LOANS AND ADVANCES FROM RELATED PARTIES"
                    ' As a group heading this caption goes to row 39. As an item under CURRENT
                    ' LIABILITIES it goes to row 62 instead.
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(39, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(39, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                Case "OTHER LOAN AND ADVANCES"
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(40, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(40, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                Case "LONG TERM MATURITIES OF FINANCE LEASE OBLIGATIONS"
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(41, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(41, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                Case "DEFERRED TAX LIABILITIES"
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(43, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(43, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    ''*********************************OTHER LONG-TERM LIABILITIES*********************************

                Case "OTHER LONG-TERM LIABILITIES"
                    ' Trade payables under this heading go to row 45. Every other item under it
                    ' goes to row 46.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        Case "TRADE PAYABLES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(45, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(45, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(46, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(46, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select
                    '*********************************LONG TERM PROVISION*********************************


                Case "LONG TERM PROVISION"
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        ' The caption must be the plural form spelled exactly as shown. The
                        ' short-term provision branch below expects the singular form, so the same
                        ' wording will not match both branches.
                        Case "PROVISION FOR EMPLOYEE BENIFITS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(49, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(49, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case Else
                            ' Any other long-term provision caption adds into row 50.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(50, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(50, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '                    '*********************************CURRENT LIABILITIES*********************************

                Case "CURRENT LIABILITIES"
                    ' Current liability items spread over rows 56 to 68. Rows 60, 65 and 66
                    ' receive nothing from this branch.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        Case "LOAN REPAYABLE ON DEMAND FROM BANK"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(56, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(56, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "LOAN REPAYABLE ON DEMAND FROM NON BANKING FINANCE COMPANIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(57, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(57, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "LOAN REPAYABLE ON DEMAND OTHER FINANCIAL INSTITUTIONS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(58, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(58, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        ' Unlike the group-level case above, this item caption targets row 61. The
                        ' other related-party and deposit captions in this branch likewise target
                        ' rows 62 to 64.
                        Case "DEPOSITS FROM RELATED PARTIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(61, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(61, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "LOANS AND ADVANCES FROM RELATED PARTIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(62, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(62, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "OTHER LOAN AND ADVANCES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(63, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(63, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "OTHER DEPOSITS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(64, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(64, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "TRADE PAYABLES OUTSTANDING FOR MORE THAN 1 YEAR"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(67, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(67, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "TRADE PAYABLES OTHERS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(68, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(68, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case Else
                            ' Unmatched current liability captions go to row 59, which sits just
                            ' after the three on-demand loan rows 56 to 58. For example, a bank
                            ' overdraft row of 250 with an unlisted caption adds 250 to row 59.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(59, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(59, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '*********************************OTHER CURRENT LIABILITIES*********************************

                Case "OTHER CURRENT LIABILITIES"
                    ' Items in this branch map one-to-one onto rows 71 to 79. The captions must
                    ' match the exact wording shown, including the spelling in the
                    ' application-money case.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        Case "CURRENT MATURITIES OF LONG TERM DEBT"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(71, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(71, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "CURRENT MATURITIES OF FINANCE LEASE OBLIGATIONS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(72, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(72, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "INTEREST ACCRUED BUT NOT DUE ON BORROWINGS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(73, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(73, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "INTEREST ACCRUED AND DUE ON BORROWING"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(74, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(74, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "INCOME RECEIVED IN ADVANCE"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(75, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(75, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "UNPAID DIVIDENDS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(76, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(76, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "APPLICATION MONEY RECEIVED FOR AALLOTMENT OF SECURITIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(77, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(77, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "UNPAID MATURED DEPOSITS AND INTEREST ACCRUED THEREON"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(78, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(78, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "UNPAID MATURED DEBENTURE AND INTEREST ACCRUED THEREON"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(79, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(79, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case Else
                            ' Any other current liability item adds into row 80, after the listed
                            ' rows 71 to 79.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(80, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(80, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                    '*********************************SHORT TERM PROVISION*********************************
                Case "SHORT TERM PROVISION"
                    ' Short-term provision items go to rows 83 to 87. Everything else goes to row
                    ' 88.
                    strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, intFlag).Text.ToUpper)
                    Select Case strSheetName
                        ' This branch expects the singular form of the employee-benefit caption,
                        ' unlike the long-term branch above.
                        Case "PROVISION FOR EMPLOYEE BENIFIT"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(83, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(83, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "PROVISION FOR INCOME TAX"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(84, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(84, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "PROVISION FOR WEALTH TAX"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(85, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(85, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "PROPOSED DIVIDEND"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(86, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(86, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case "TAX ON DIVIDEND"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(87, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(87, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(88, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(88, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 2).Value)
                    End Select

                ' An unknown liability group falls through here and nothing is added for this
                ' row's liabilities side. The assets side below is still evaluated.
                Case Else
            End Select

            '*********************************NON CURRENT ASSETS*********************************
            '*********************************TANGIBLE ASSETS*********************************

            If sprBSH_Sheet1.Cells(liCellIndex, 1).Tag <> "" Then
                ' The asset side decides its layout from the Tag of column 1, the same test used
                ' for the liabilities side. When column 1 is tagged, the asset group comes from
                ' column 4's Tag and the item from column 4's text.
                intColumn = 4
                strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, 4).Tag)
            Else
                ' Otherwise column 4's text is the asset group and column 3's text is the item
                ' caption.
                intColumn = 3
                strSheetName = Trim(sprBSH_Sheet1.Cells(liCellIndex, 4).Text)
            End If

            ' Asset amounts are always taken from column 5. A group heading matching none of these
            ' cases contributes nothing, since this Select has no Case Else.
            Select Case strSheetName.ToUpper
                Case "TANGIBLE ASSETS"
                    ' Item caption is read from column intColumn, which is 4 or 3 depending on the
                    ' tag test above.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "DEPRECIATION"
                            ' Tangible assets split three ways. Depreciation goes to row 97,
                            ' impairment losses to row 98, and every other item to row 96. For
                            ' example, items PLANT 1200 and DEPRECIATION 200 put 1200 in row 96
                            ' and 200 in row 97. Values are added exactly as read, with no change
                            ' of sign.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(97, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(97, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "IMPAIRMENT LOSSES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(98, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(98, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(96, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(96, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select
                    '*********************************INTANGIBLE ASSETS*********************************

                Case "INTANGIBLE ASSETS"
                    ' Intangible assets follow the same three-way split. Amortization goes to row
                    ' 102, impairment losses to row 103, and all other items to row 101.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "AMORTIZATION"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(102, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(102, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "IMPAIRMENT LOSSES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(103, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(103, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(101, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(101, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select
                    '*********************************FIXED ASSETS*********************************
                Case "FIXED ASSETS"
                    ' Only the two captions below are recognised under this heading. With no Case
                    ' Else, any other fixed-asset item is dropped.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "CAPITAL WORK IN PROGRESS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(105, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(105, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "INTAGIBLE ASSETS UNDER DEVELOPMENT"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(106, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(106, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select


                    '*********************************NON CURRENT INVESTMENTS*********************************
                Case "NON CURRENT INVESTMENTS"
                    ' Non-current investments use rows 109 to 119, with rows 110 and 113 left
                    ' untouched. Captions here must match this branch's own wording, which differs
                    ' from the current-investments branch, for example DEBENTURE OR BONDS and
                    ' PARTNERSHIP FUNDS.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "PROPERTY"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(109, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(109, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)

                        Case "LISTED EQUITIES INSTRUMENTS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(111, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(111, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "UNLISTED EQUITIES INSTRUMENTS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(112, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(112, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "PREFERENCE SHARES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(114, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(114, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "GOVERNMENT OR TRUST SECURITIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(115, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(115, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "DEBENTURE OR BONDS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(116, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(116, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "MUTUAL FUNDS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(117, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(117, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "PARTNERSHIP FUNDS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(118, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(118, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            ' Any unlisted non-current investment caption adds into row 119.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(119, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(119, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select

                    '*********************************DEFFERED TAX ASSETS*********************************
                Case "DEFFERED TAX ASSETS"
                    ' The group heading alone selects row 121. Every row under it adds there
                    ' regardless of item caption, and the heading must be spelled exactly as
                    ' written.
                    frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(121, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(121, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)

                Case "LONG TERM LOANS AND ADVANCES"
                    ' Long-term loans and advances use rows 123 to 125 for the named captions.
                    ' Anything else goes to row 126.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "CAPITAL ADVANCES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(123, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(123, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "SECURITY DEPOSITS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(124, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(124, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "LOANS AND ADVANCES TO RELATED PARTIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(125, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(125, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(126, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(126, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select
                    '*********************************NON CURRENT LONG TERM TRADE RECEIVABLES*********************************
                Case "NON CURRENT LONG TERM TRADE RECEIVABLES"
                    ' Only the two receivable captions below are matched, each with no space after
                    ' the comma. Any other item under this heading is dropped.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "SECURED,CONSIDERED GOODS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(134, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(134, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "UNSECURED,CONSIDERED GOODS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(135, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(135, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select

                    '*********************************CURRENT INVESTMENTS*********************************

                Case "CURRENT INVESTMENTS"
                    ' Current investments use rows 145 to 153, with row 147 left untouched. This
                    ' branch expects DEBENTURES OR BONDS and PARTNERSHIP FIRMS, not the
                    ' non-current wording.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "LISTED EQUITIES INSTRUMENTS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(145, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(145, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "UNLISTED EQUITIES INSTRUMENTS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(146, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(146, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "PREFERENCE SHARES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(148, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(148, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "GOVERNMENT OR TRUST SECURITIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(149, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(149, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "DEBENTURES OR BONDS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(150, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(150, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "MUTUAL FUNDS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(151, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(151, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "PARTNERSHIP FIRMS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(152, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(152, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            ' Unlisted current investment captions add into row 153.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(153, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(153, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select

                    '*********************************CURRENT INVESTMENTS  INVENTIORIES*********************************

                Case "INVENTORIES"
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        ' RAW MATERIALS and CLOSING STOCK both feed row 156. For example, 700 of
                        ' raw materials and 300 of closing stock leave 1000 there.
                        Case "RAW MATERIALS", "CLOSING STOCK"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(156, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(156, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "WORK IN PROGRESS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(157, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(157, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "FINISHED GOODS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(158, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(158, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "TRADED GOODS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(159, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(159, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "STORES/CONSUMABLES INCLUDING PACKING MATERIAL"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(160, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(160, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "LOOSE TOOLS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(161, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(161, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            ' Any inventory caption not listed adds into row 162.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(162, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(162, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select

                    '*********************************CURRENT TRADE RECEIVABLES*********************************

                Case "TRADE RECEIVABLES"
                    ' Receivables outstanding for more than six months go to row 165. Every other
                    ' receivable item goes to row 166.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "OUTSTANDING FOR MORE THAN 6 MONTHS"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(165, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(165, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(166, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(166, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select
                    '*********************************CASH AND CASH EQUIVALENTS*********************************

                Case "CASH AND CASH EQUIVALENTS"
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "BALANCE IN BANK"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(169, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(169, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        ' Cheques in hand and drafts in hand share row 170, so their amounts are
                        ' summed together.
                        Case "CHEQUES IN HAND"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(170, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(170, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "DRAFTS IN HAND"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(170, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(170, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case "CASH IN HAND"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(171, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(171, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            ' Cash items with any other caption, for example a fixed deposit line,
                            ' add into row 172.
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(172, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(172, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select
                    '*********************************SHORT TERM LOANS AND ADVANCES*********************************

                Case "SHORT TERM LOANS AND ADVANCES"
                    ' Only the related-parties caption gets its own row, 176. All other short-term
                    ' loans and advances add into row 177.
                    Select Case Trim(sprBSH_Sheet1.Cells(liCellIndex, intColumn).Text.ToUpper)
                        Case "RELATED PARTIES"
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(176, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(176, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                        Case Else
                            frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(177, 6).Value = Val(frmBalanceSheet_PL.sprBSComp_Sheet1.Cells(177, 6).Value) + Val(sprBSH_Sheet1.Cells(liCellIndex, 5).Value)
                    End Select


            End Select


        Next
    End Sub

End Class
