' Copies balance-sheet figures from an XML document into two grid sheets on this form: fixed
' amounts go to sprBalanceSheet_Sheet1 and a variable list of other reserves goes to
' sprBSDetails_Sheet1. The single method finds one root element, then walks its children through
' fixed levels of nesting. At each level it strips the namespace prefix from the element name and
' picks a branch with Select Case. Each branch writes the parsed number into a fixed row of one
' shared column. Some groups are matched child by child by name, others are read by child
' position. Errors are skipped one statement at a time, so a missing or malformed element leaves
' its cell as it was and the import carries on.
Imports System.Xml
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grids from the element found as strVar &amp; RootNodeName and gives nothing back.
    ''' strVar is both added to the root name for the XPath lookup and removed from every element
    ''' name before the Case labels are compared, so it has to be the exact prefix text used in the
    ''' document. nsmgr has to resolve that prefix for the XPath query. Values are only written
    ''' here, never summed or checked, so every total row shows the figure from the file even when
    ''' it does not match its parts.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' Any statement that throws is skipped, and execution goes on with the next statement. For
        ' example, if a group has three children, reading ChildNodes(3).InnerText fails and only
        ' that one cell assignment is lost. The caller is never told, and a cell whose element is
        ' missing keeps whatever value it held before this call.
        On Error Resume Next
        ' Every amount on the balance-sheet sheet goes into column index 5, so each element's
        ' destination is decided by its row number alone. Changing this one value moves the whole
        ' import to another column.
        Dim BSCol As Integer = 5
        Dim TraceRootNode As XmlNode
        ' The "//" axis matches the first element with this qualified name anywhere in the
        ' document, so with a prefix "x:" and a root name "Root" the query is "//x:Root". If the
        ' prefix is not declared in nsmgr the call throws, the error handler skips it, and
        ' TraceRootNode stays Nothing.
        TraceRootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TraceRootNode Is Nothing Then
            ' No root element means no cell in either grid is touched.
            Exit Sub
        End If
        ' Next free row in sprBSDetails_Sheet1 for the other-reserve entries. It goes up by one
        ' for each entry written.
        Dim intCurRow As Integer = 0
        Dim intCurRow1 As Integer = 0
        Dim intCurRow2 As Integer = 0
        Dim intCurRow3 As Integer = 0
        ' A root with no children writes nothing and the method just ends.
        If TraceRootNode.HasChildNodes Then
            Dim nodeCurrNode As XmlNode
            Dim i As Integer
            ' Children are visited in document order, but each named element has its own fixed
            ' row, so their order in the file does not matter. If a named element appears twice,
            ' the later one overwrites the same cell.
            For i = 0 To TraceRootNode.ChildNodes.Count - 1
                nodeCurrNode = TraceRootNode.ChildNodes(i)
                ' Only this outer level checks for Nothing. The deeper loops rely on the error
                ' handler instead.
                If nodeCurrNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. Elements with any other prefix are left unchanged by it, so they match
                    ' no Case and are silently ignored.
                    Select Case nodeCurrNode.Name.Replace(strVar, "")
                        ' The label has to match the element name exactly as it is spelt in the
                        ' document. This branch fills rows 3 to 91 of the balance-sheet sheet.
                        Case "EquityAndLiablities"
                            ' ** Part A - Balance Sheet as at MARCH 31, 20XX - Column S
                            ' ** Equity and Liabilities
                            If nodeCurrNode.HasChildNodes Then
                                Dim n As Integer
                                ' Each child of the equity-and-liabilities group is dispatched by
                                ' its stripped name. Unknown names fall through without any
                                ' effect.
                                For n = 0 To nodeCurrNode.ChildNodes.Count - 1
                                    Dim CurrNode As XmlNode
                                    CurrNode = nodeCurrNode.ChildNodes(n)
                                    Select Case CurrNode.Name.Replace(strVar, "")
                                        ' Fills rows 3 to 18, except row 7, which this method
                                        ' never writes.
                                        Case "ShareHolderFund"

                                            'Shareholder's Fund

                                            If CurrNode.HasChildNodes Then
                                                Dim m As Integer
                                                ' Children of the shareholder-fund group are matched
                                                ' by name, so ShareCapital, ResrNSurp and the two
                                                ' single amounts can come in any order.
                                                For m = 0 To CurrNode.ChildNodes.Count - 1
                                                    Select Case CurrNode.ChildNodes(m).Name.Replace(strVar, "")
                                                        ' ShareCapital is read by position: children 0 to 3
                                                        ' go to rows 3 to 6. Positional reads count every
                                                        ' child node, so an XML comment, or whitespace kept
                                                        ' by the document, between the elements would shift
                                                        ' the values into the wrong rows.
                                                        Case "ShareCapital"
                                                            'Share Capital

                                                            'Authorised
                                                            sprBalanceSheet_Sheet1.Cells(3, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            'Issued
                                                            sprBalanceSheet_Sheet1.Cells(4, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            'Subscribed but not fully paid up
                                                            sprBalanceSheet_Sheet1.Cells(5, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            'Called-up Share Capital not paid which is not treated as Asset under section 92D(2)NO
                                                            sprBalanceSheet_Sheet1.Cells(6, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(3).InnerText)
                                                        ' Reserves and surplus are matched child by child by
                                                        ' name and fill rows 8 to 16. Their other-reserve
                                                        ' entries, however, go to the separate details
                                                        ' sheet.
                                                        Case "ResrNSurp"

                                                            'Reserves and Surplus

                                                            If CurrNode.ChildNodes(m).HasChildNodes Then
                                                                ' Each ResrNSurp element restarts the details list
                                                                ' at row 0. A second such element therefore
                                                                ' overwrites the first one's rows. Rows beyond the
                                                                ' new list's length, left from an earlier import,
                                                                ' keep their old text because nothing here clears
                                                                ' them.
                                                                intCurRow = 0
                                                                Dim intRNS As Integer
                                                                ' The loop runs over the children of this reserves
                                                                ' element only, so intCurRow counts only the entries
                                                                ' found under it.
                                                                For intRNS = 0 To CurrNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Dim CurrResrNSurp As XmlNode
                                                                    CurrResrNSurp = CurrNode.ChildNodes(m).ChildNodes(intRNS)
                                                                    Select Case CurrResrNSurp.Name.Replace(strVar, "")
                                                                        Case "CapResr"
                                                                            ' Val reads the leading numeric part of the text:
                                                                            ' "1500" gives 1500, "12abc" gives 12, and text with
                                                                            ' no leading digits gives 0. So a non-numeric value
                                                                            ' shows as 0 instead of raising an error.
                                                                            sprBalanceSheet_Sheet1.Cells(8, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        Case "CapRedempResr"

                                                                            sprBalanceSheet_Sheet1.Cells(9, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        Case "SecurPremResr"

                                                                            sprBalanceSheet_Sheet1.Cells(10, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        Case "DebunRedResr"

                                                                            sprBalanceSheet_Sheet1.Cells(11, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        Case "RevResr"

                                                                            sprBalanceSheet_Sheet1.Cells(12, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        Case "ShareOptOSAmount"

                                                                            sprBalanceSheet_Sheet1.Cells(13, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        ' There may be any number of OtherResrvDtls
                                                                        ' elements. Each one becomes a new row of name and
                                                                        ' amount on the details sheet, in document order.
                                                                        Case "OtherResrvDtls"

                                                                            'Name
                                                                            'Amount

                                                                            If intCurRow >= sprBSDetails_Sheet1.RowCount - 1 Then sprBSDetails_Sheet1.RowCount += 1
                                                                            ' The line above keeps at least one empty row after
                                                                            ' the row being written. With RowCount 1 and
                                                                            ' intCurRow 0, the test 0 >= 0 grows the sheet to 2
                                                                            ' rows and row 0 is filled. The next entry, with
                                                                            ' intCurRow 1, grows it to 3. Each entry reads its
                                                                            ' name from child 0.
                                                                            sprBSDetails_Sheet1.Cells(intCurRow, 0).Text = CurrResrNSurp.ChildNodes(0).InnerText
                                                                            ' The amount comes from child 1 and is parsed by Val
                                                                            ' before being stored as Text. So "2500.50" is shown
                                                                            ' as "2500.5", and a non-numeric amount is shown as
                                                                            ' "0".
                                                                            sprBSDetails_Sheet1.Cells(intCurRow, 1).Text = Val(CurrResrNSurp.ChildNodes(1).InnerText)
                                                                            ' The counter only moves on after both cells are
                                                                            ' written. The next entry then lands on the row
                                                                            ' below, which the growth rule has already made
                                                                            ' available.
                                                                            intCurRow = intCurRow + 1
                                                                        ' Row 14 takes the total given in the file. It is
                                                                        ' not the sum of the detail rows written above, so
                                                                        ' the two can disagree.
                                                                        Case "OtherResrvTotal"

                                                                            sprBalanceSheet_Sheet1.Cells(14, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        Case "PLAccount"

                                                                            sprBalanceSheet_Sheet1.Cells(15, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                        ' Row 16 is again the file's own total and is not
                                                                        ' checked against rows 8 to 15.
                                                                        Case "TotResrNSurp"

                                                                            sprBalanceSheet_Sheet1.Cells(16, BSCol).Value = Val(CurrResrNSurp.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        ' A single-valued element directly under the
                                                        ' shareholder-fund group, read from its own text.
                                                        Case "MoneyRecvdAgainstShares"

                                                            'Money received against Share Warrants 
                                                            sprBalanceSheet_Sheet1.Cells(17, BSCol).Value = Val(CurrNode.ChildNodes(m).InnerText)
                                                        ' Total shareholder fund goes to row 18 exactly as
                                                        ' supplied in the file.
                                                        Case "TotShareHolderFund"

                                                            sprBalanceSheet_Sheet1.Cells(18, BSCol).Value = Val(CurrNode.ChildNodes(m).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        ' Sits directly under equity and liabilities, not under
                                        ' the shareholder fund. Its three children are read by
                                        ' position into rows 20 to 22, and row 19 is not written.
                                        Case "ShareAppMoneyAllot"
                                            'Share application money pending Allotment

                                            '1) Not Exceeding One Year 
                                            sprBalanceSheet_Sheet1.Cells(20, BSCol).Value = Val(CurrNode.ChildNodes(0).InnerText)
                                            '2) Exceeding One Year and not Exceeding Three Year  
                                            sprBalanceSheet_Sheet1.Cells(21, BSCol).Value = Val(CurrNode.ChildNodes(1).InnerText)
                                            '3) Exceeding Three Year                    
                                            sprBalanceSheet_Sheet1.Cells(22, BSCol).Value = Val(CurrNode.ChildNodes(2).InnerText)
                                        ' Non-current liabilities fill rows 26 to 52. Rows 29, 31,
                                        ' 44 and 48 are not written by any branch here.
                                        Case "NonCurrLiabilities"
                                            'Non-Current Liabilities
                                            If CurrNode.HasChildNodes Then
                                                Dim o As Integer
                                                ' This o lives only inside this Case block, so the
                                                ' later o declared in the current-liabilities branch
                                                ' is a separate variable.
                                                For o = 0 To CurrNode.ChildNodes.Count - 1
                                                    Select Case CurrNode.ChildNodes(o).Name.Replace(strVar, "")
                                                        Case "LongTermBorrowings"

                                                            'Long-Term Borrowing 

                                                            'Bonds and Debentures
                                                            'Term Loans
                                                            'Deposits from related parties
                                                            'Deposits from Others
                                                            'Long Term Maturities of Finance Lease Obligations (2.26)
                                                            'Total
                                                            If CurrNode.ChildNodes(o).HasChildNodes Then
                                                                intCurRow1 = 0
                                                                Dim intLTB As Integer
                                                                ' Each long-term borrowing child is matched by name.
                                                                ' Some children are groups read by position, others
                                                                ' are single amounts.
                                                                For intLTB = 0 To CurrNode.ChildNodes(o).ChildNodes.Count - 1
                                                                    Dim CurrLTBorr As XmlNode
                                                                    CurrLTBorr = CurrNode.ChildNodes(o).ChildNodes(intLTB)
                                                                    Select Case CurrLTBorr.Name.Replace(strVar, "")
                                                                        ' Three positional children go to rows 26, 27 and
                                                                        ' 28.
                                                                        Case "BondsDebentures"
                                                                            sprBalanceSheet_Sheet1.Cells(26, BSCol).Value = Val(CurrLTBorr.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(27, BSCol).Value = Val(CurrLTBorr.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(28, BSCol).Value = Val(CurrLTBorr.ChildNodes(2).InnerText)

                                                                        ' TermLoans mixes levels. Child 0 goes to row 30.
                                                                        ' Child 1 is itself a group whose three children go
                                                                        ' to rows 32 to 34. Child 2 goes to row 35. Row 31
                                                                        ' is left untouched.
                                                                        Case "TermLoans"
                                                                            sprBalanceSheet_Sheet1.Cells(30, BSCol).Value = Val(CurrLTBorr.ChildNodes(0).InnerText)
                                                                            ''SecureLoans
                                                                            sprBalanceSheet_Sheet1.Cells(32, BSCol).Value = Val(CurrLTBorr.ChildNodes(1).ChildNodes(0).InnerText)

                                                                            ''FromBanks
                                                                            sprBalanceSheet_Sheet1.Cells(33, BSCol).Value = Val(CurrLTBorr.ChildNodes(1).ChildNodes(1).InnerText)

                                                                            ''FromOthers
                                                                            sprBalanceSheet_Sheet1.Cells(34, BSCol).Value = Val(CurrLTBorr.ChildNodes(1).ChildNodes(2).InnerText)

                                                                            ' The third direct child of TermLoans, written after
                                                                            ' the nested group's rows.
                                                                            sprBalanceSheet_Sheet1.Cells(35, BSCol).Value = Val(CurrLTBorr.ChildNodes(2).InnerText)

                                                                        ' From here to TotalLTBorrowings each element holds
                                                                        ' one amount, and they fill rows 36 to 42 in turn.
                                                                        Case "DeferredPymtLiabilities"
                                                                            sprBalanceSheet_Sheet1.Cells(36, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                        ' The same element name also appears under
                                                                        ' ShortTrmBorrowings. Only the parent being walked
                                                                        ' decides the row: 37 here, 61 there.
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(37, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                        Case "OtherDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(38, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                        ' LoansAndAdv also appears under short-term
                                                                        ' borrowings, where it lands in row 62 instead of
                                                                        ' 39.
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(39, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                        Case "OthersLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(40, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                        Case "LongTermMaturities"
                                                                            sprBalanceSheet_Sheet1.Cells(41, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                        ' The file's long-term borrowing total goes to row
                                                                        ' 42 without being recomputed.
                                                                        Case "TotalLTBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(42, BSCol).Value = Val(CurrLTBorr.InnerText)

                                                                    End Select
                                                                Next
                                                            End If

                                                        ' A single amount read straight from the element's
                                                        ' text into row 43.
                                                        Case "NetDefferedTaxLiability"
                                                            'Net Deferred tax liability
                                                            sprBalanceSheet_Sheet1.Cells(43, BSCol).Value = Val(CurrNode.ChildNodes(o).InnerText)

                                                        ' Three positional children go to rows 45 to 47. Row
                                                        ' 44 is not written here.
                                                        Case "OthLongTermLiablities"
                                                            'Other Long term liabilities  
                                                            'Trade Payables
                                                            'Others
                                                            'Total
                                                            sprBalanceSheet_Sheet1.Cells(45, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(0).InnerText)
                                                            ' The second child goes to row 46.
                                                            sprBalanceSheet_Sheet1.Cells(46, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(47, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(2).InnerText)
                                                        ' Long-term provisions are read the same way as the
                                                        ' group above: three positional children into rows
                                                        ' 49 to 51.
                                                        Case "LongTermProvisions"
                                                            'Long term provisions
                                                            sprBalanceSheet_Sheet1.Cells(49, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(50, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(51, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(2).InnerText)

                                                        ' The file's own non-current total goes to row 52.
                                                        Case "TotalNonCurrLiabilites"

                                                            'Total Non Current Liability 
                                                            sprBalanceSheet_Sheet1.Cells(52, BSCol).Value = Val(CurrNode.ChildNodes(o).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        ' Current liabilities fill rows 56 to 90. Rows 66, 70 and
                                        ' 82 are not written by any branch here.
                                        Case "CurrentLiabilities"
                                            'Current Liabilities

                                            If CurrNode.HasChildNodes Then
                                                Dim o As Integer
                                                ' Children are dispatched by name, so the four
                                                ' groups and the total can appear in any order.
                                                For o = 0 To CurrNode.ChildNodes.Count - 1
                                                    Select Case CurrNode.ChildNodes(o).Name.Replace(strVar, "")
                                                        Case "ShortTrmBorrowings"
                                                            'Short Term Borrowings 

                                                            'Loans repayble on demand
                                                            'Deposits from related parties
                                                            'Loans and advances
                                                            'Other Loans and advances                                                         
                                                            'Deposits from Others
                                                            'Total                                                          

                                                            If CurrNode.ChildNodes(o).HasChildNodes Then
                                                                ' Each short-term borrowing child is matched by name
                                                                ' inside this loop.
                                                                intCurRow2 = 0
                                                                Dim intSHB As Integer
                                                                For intSHB = 0 To CurrNode.ChildNodes(o).ChildNodes.Count - 1
                                                                    Dim CurrSTBorr As XmlNode
                                                                    CurrSTBorr = CurrNode.ChildNodes(o).ChildNodes(intSHB)
                                                                    Select Case CurrSTBorr.Name.Replace(strVar, "")
                                                                        ' Five positional children go to rows 56 to 60. A
                                                                        ' group with fewer children fills only the rows it
                                                                        ' has, and the failed reads are skipped.
                                                                        Case "LoansRepaybleOnDemand"
                                                                            sprBalanceSheet_Sheet1.Cells(56, BSCol).Value = Val(CurrSTBorr.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(57, BSCol).Value = Val(CurrSTBorr.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(58, BSCol).Value = Val(CurrSTBorr.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(59, BSCol).Value = Val(CurrSTBorr.ChildNodes(3).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(60, BSCol).Value = Val(CurrSTBorr.ChildNodes(4).InnerText)

                                                                        ' This name, and the three after it, reuse labels
                                                                        ' from the long-term group but land in rows 61 to
                                                                        ' 64.
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(61, BSCol).Value = Val(CurrSTBorr.InnerText)

                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(62, BSCol).Value = Val(CurrSTBorr.InnerText)

                                                                        Case "OthLoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(63, BSCol).Value = Val(CurrSTBorr.InnerText)

                                                                        Case "OthDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(64, BSCol).Value = Val(CurrSTBorr.InnerText)

                                                                        ' The file's short-term borrowing total goes to row
                                                                        ' 65.
                                                                        Case "TotShortTrmBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(65, BSCol).Value = Val(CurrSTBorr.InnerText)


                                                                    End Select
                                                                Next
                                                            End If
                                                        ' Only child positions 0, 1 and 2 are read, into
                                                        ' rows 67 to 69. Any further children of this
                                                        ' element are not imported by this code.
                                                        Case "TradePayables"
                                                            'Trade Payables
                                                            'Total Outstanding dues of Micro, Small and Medium Enterprises
                                                            'Total Outstanding dues of Other than Micro, Small and Medium Enterprises
                                                            'Disputed Dues- Micro, Small and Medium Enterprises
                                                            'Disputed Dues- Other than Micro, Small and Medium Enterprises
                                                            'Total

                                                            sprBalanceSheet_Sheet1.Cells(67, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(68, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(69, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(2).InnerText)

                                                        ' Eleven positional children go to rows 71 to 81.
                                                        ' Positions 2 and 3 cross over: row 73 takes child 3
                                                        ' and row 74 takes child 2, so child index 2 shows
                                                        ' up in row 74. The other positions follow in order.
                                                        Case "OthCurrLiabilities"
                                                            'Other Current Liabilities 
                                                            'Total Outstanding dues of Micro, Small and Medium Enterprises
                                                            'Total Outstanding dues of Other than Micro, Small and Medium Enterprises
                                                            'Disputed Dues- Micro, Small and Medium Enterprises
                                                            'Disputed Dues- Other than Micro, Small and Medium Enterprises
                                                            'Interest Accrued but Not due on Borrowings
                                                            'Interest accrued and due on Borrowings
                                                            'Income received In advance
                                                            'Unpaid Matured Deposits and Interest accrued thereon
                                                            'Unpaid Matured Debentures and Interest Accrued thereon
                                                            'Interest accrued but not due on Deposits From Related Parties
                                                            'Interest accrued and due on Deposits From Related Parties    
                                                            'Total                                        

                                                            sprBalanceSheet_Sheet1.Cells(71, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(72, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(73, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(74, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(75, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(76, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(77, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(78, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(7).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(79, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(8).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(80, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(9).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(81, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(10).InnerText)

                                                        ' The layout of this group depends on
                                                        ' TPITRMod1.strAY, which is read from outside this
                                                        ' method and must already be set. The value is
                                                        ' compared as text, so "2016-17" sorts before
                                                        ' "2017-18" and takes the Else branch, while
                                                        ' "2017-18" or later takes the first branch.
                                                        Case "ShortTermProv"
                                                            'Short Term Provisions
                                                            If Not TPITRMod1.strAY < "2017-18" Then
                                                                'Provision for employee benifits
                                                                'Provision-Others
                                                                'Total

                                                                sprBalanceSheet_Sheet1.Cells(83, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(0).InnerText)
                                                                ' In the later-year layout there are six children.
                                                                ' Children 0 and 1 go to rows 83 and 84, then
                                                                ' children 2 to 5 jump to rows 86 to 89. Row 85 is
                                                                ' not written in this layout and keeps its earlier
                                                                ' value.
                                                                sprBalanceSheet_Sheet1.Cells(84, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(1).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(86, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(2).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(87, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(3).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(88, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(4).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(89, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(5).InnerText)

                                                            Else

                                                                'Provision for employee Related
                                                                'Provision for Expenses
                                                                'Provision for Tax
                                                                'Provision-Others
                                                                'Total

                                                                sprBalanceSheet_Sheet1.Cells(83, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(0).InnerText)
                                                                ' In the earlier-year layout there are seven
                                                                ' children, and children 0 to 6 fill rows 83 to 89
                                                                ' one after another.
                                                                sprBalanceSheet_Sheet1.Cells(84, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(1).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(85, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(2).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(86, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(3).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(87, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(4).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(88, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(5).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(89, BSCol).Value = Val(CurrNode.ChildNodes(o).ChildNodes(6).InnerText)

                                                            End If

                                                        ' Total current liabilities and provisions go to row
                                                        ' 90 exactly as supplied in the file.
                                                        Case "TotCurrLiabilitiesProvision"
                                                            'Total Current Liabilities and Provision 
                                                            sprBalanceSheet_Sheet1.Cells(90, BSCol).Value = Val(CurrNode.ChildNodes(o).InnerText)
                                                    End Select
                                                Next

                                            End If

                                        ' The grand total for the liabilities side goes to row 91,
                                        ' taken from the file and not summed.
                                        Case "TotEquityAndLiabilities"

                                            'Total Equity and Liabilities
                                            sprBalanceSheet_Sheet1.Cells(91, BSCol).Value = Val(CurrNode.InnerText)
                                    End Select
                                Next
                            End If

                        ' The assets side fills rows 96 to 183. Its grand total is a sibling
                        ' element handled at the root level.
                        Case "Assets"
                            'Assets
                            If nodeCurrNode.HasChildNodes Then
                                Dim n As Integer
                                ' Children of the assets group are dispatched by name, so the
                                ' non-current and current groups can come in either order.
                                For n = 0 To nodeCurrNode.ChildNodes.Count - 1
                                    Dim CurrNode As XmlNode
                                    CurrNode = nodeCurrNode.ChildNodes(n)
                                    Select Case CurrNode.Name.Replace(strVar, "")
                                        ' Non-current assets fill rows 96 to 141.
                                        Case "NonCurrAssets"

                                            'Non Current assets
                                            If CurrNode.HasChildNodes Then
                                                Dim m As Integer
                                                For m = 0 To CurrNode.ChildNodes.Count - 1
                                                    Select Case CurrNode.ChildNodes(m).Name.Replace(strVar, "")
                                                        ' Fixed assets are matched child by child by name.
                                                        Case "FixedAsset"

                                                            'Fixed Assets

                                                            If CurrNode.ChildNodes(m).HasChildNodes Then
                                                                Dim o1 As Integer
                                                                For o1 = 0 To CurrNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Dim CurrFixedAsset As XmlNode
                                                                    CurrFixedAsset = CurrNode.ChildNodes(m).ChildNodes(o1)
                                                                    Select Case CurrFixedAsset.Name.Replace(strVar, "")
                                                                        ' Four positional children go to rows 96 to 99.
                                                                        Case "Tangible"
                                                                            'Tangible Assets
                                                                            sprBalanceSheet_Sheet1.Cells(96, BSCol).Value = Val(CurrFixedAsset.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(97, BSCol).Value = Val(CurrFixedAsset.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(98, BSCol).Value = Val(CurrFixedAsset.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(99, BSCol).Value = Val(CurrFixedAsset.ChildNodes(3).InnerText) 'subtraction

                                                                        ' Four positional children go to rows 101 to 104.
                                                                        ' Row 100 is not written.
                                                                        Case "InTangible"

                                                                            'Intangible Assets
                                                                            sprBalanceSheet_Sheet1.Cells(101, BSCol).Value = Val(CurrFixedAsset.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(102, BSCol).Value = Val(CurrFixedAsset.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(103, BSCol).Value = Val(CurrFixedAsset.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(104, BSCol).Value = Val(CurrFixedAsset.ChildNodes(3).InnerText) 'subtraction
                                                                        ' A single amount into row 105.
                                                                        Case "CapWrkProg"

                                                                            'Capital work-in-progress

                                                                            sprBalanceSheet_Sheet1.Cells(105, BSCol).Value = Val(CurrFixedAsset.InnerText)
                                                                        Case "IntangibleAssetUnDev"

                                                                            'Intangible Assets under Development

                                                                            sprBalanceSheet_Sheet1.Cells(106, BSCol).Value = Val(CurrFixedAsset.InnerText)
                                                                        ' The fixed-asset total goes to row 107 exactly as
                                                                        ' supplied in the file.
                                                                        Case "TotFixedAsset"

                                                                            sprBalanceSheet_Sheet1.Cells(107, BSCol).Value = Val(CurrFixedAsset.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Non-current investments fill rows 109 to 120 and
                                                        ' are matched by name. Row 110 is left untouched.
                                                        Case "NonCurrInvstmnts"

                                                            'Non Current Investments 

                                                            If CurrNode.ChildNodes(m).HasChildNodes Then
                                                                Dim o As Integer
                                                                For o = 0 To CurrNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Dim CurrNoncurInvst As XmlNode
                                                                    CurrNoncurInvst = CurrNode.ChildNodes(m).ChildNodes(o)
                                                                    Select Case CurrNoncurInvst.Name.Replace(strVar, "")
                                                                        Case "InvInProperty"

                                                                            'Investment in Property

                                                                            sprBalanceSheet_Sheet1.Cells(109, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        ' Three positional children go to rows 111 to 113.
                                                                        Case "EquityInstruments"

                                                                            'Investments in Equity Instruments
                                                                            'In Govt or Trust securities
                                                                            'Debentures or Bonds
                                                                            'total

                                                                            sprBalanceSheet_Sheet1.Cells(111, BSCol).Value = Val(CurrNoncurInvst.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(112, BSCol).Value = Val(CurrNoncurInvst.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(113, BSCol).Value = Val(CurrNoncurInvst.ChildNodes(2).InnerText)

                                                                        ' The remaining single-amount investment names map
                                                                        ' one to one onto rows 114 to 119.
                                                                        Case "PreferenceShares"

                                                                            'Investments in preference shares 

                                                                            sprBalanceSheet_Sheet1.Cells(114, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        Case "GovtOrTrustSecurities"

                                                                            'Investments in Government or Trust securities

                                                                            sprBalanceSheet_Sheet1.Cells(115, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        Case "DebenturesOrBonds"

                                                                            'Investments in Debentures or Bonds

                                                                            sprBalanceSheet_Sheet1.Cells(116, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        Case "MutualFunds"

                                                                            'Investments in Mutual Funds

                                                                            sprBalanceSheet_Sheet1.Cells(117, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"

                                                                            'Investment in partnership firm

                                                                            sprBalanceSheet_Sheet1.Cells(118, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        Case "OtherInvstmnts"

                                                                            'Other Non current investment

                                                                            sprBalanceSheet_Sheet1.Cells(119, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                        ' The investment total goes to row 120 without being
                                                                        ' recomputed.
                                                                        Case "TotNonCurrInvstmnts"

                                                                            'Total Non Current Investments 

                                                                            sprBalanceSheet_Sheet1.Cells(120, BSCol).Value = Val(CurrNoncurInvst.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' A single amount read directly from the element's
                                                        ' text.
                                                        Case "NetDeferredTaxAssets"
                                                            'Net deferred tax assets  
                                                            sprBalanceSheet_Sheet1.Cells(121, BSCol).Value = Val(CurrNode.ChildNodes(m).InnerText)
                                                        ' Long-term loans and advances fill rows 123 to 131
                                                        ' and are matched by name.
                                                        Case "LongTrmLoanAdv"

                                                            'Long Term Loans and Advances

                                                            If CurrNode.ChildNodes(m).HasChildNodes Then
                                                                Dim o As Integer
                                                                For o = 0 To CurrNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Dim CurrLongTrmLoanAdv As XmlNode
                                                                    CurrLongTrmLoanAdv = CurrNode.ChildNodes(m).ChildNodes(o)
                                                                    Select Case CurrLongTrmLoanAdv.Name.Replace(strVar, "")
                                                                        Case "CapitalAdv"
                                                                            'Capital Advances
                                                                            sprBalanceSheet_Sheet1.Cells(123, BSCol).Value = Val(CurrLongTrmLoanAdv.InnerText)
                                                                        Case "SecurityDeposits"
                                                                            'Security Deposits
                                                                            sprBalanceSheet_Sheet1.Cells(124, BSCol).Value = Val(CurrLongTrmLoanAdv.InnerText)
                                                                        Case "LoanAdvRelatedParties"
                                                                            'Loans and advances to related parties
                                                                            sprBalanceSheet_Sheet1.Cells(125, BSCol).Value = Val(CurrLongTrmLoanAdv.InnerText)
                                                                        Case "OthLoanAdv"
                                                                            'Other loans and advances      
                                                                            sprBalanceSheet_Sheet1.Cells(126, BSCol).Value = Val(CurrLongTrmLoanAdv.InnerText)
                                                                        ' The total goes to row 127 exactly as given in the
                                                                        ' file.
                                                                        Case "TotLTLoanAdv"
                                                                            'Total LongTerm Loans and Advances       
                                                                            sprBalanceSheet_Sheet1.Cells(127, BSCol).Value = Val(CurrLongTrmLoanAdv.InnerText)


                                                                        ' Three positional children go to rows 129 to 131.
                                                                        ' Row 128 is not written.
                                                                        Case "LTLoanAdvDtls"
                                                                            'Breakup of loans and advances given to Related Parties   
                                                                            'Loans and Advances due by directors    

                                                                            sprBalanceSheet_Sheet1.Cells(129, BSCol).Value = Val(CurrLongTrmLoanAdv.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(130, BSCol).Value = Val(CurrLongTrmLoanAdv.ChildNodes(1).InnerText)

                                                                            'Loans and advances due by other officers of the company

                                                                            sprBalanceSheet_Sheet1.Cells(131, BSCol).Value = Val(CurrLongTrmLoanAdv.ChildNodes(2).InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Other non-current assets fill rows 134 to 140 and
                                                        ' are matched by name.
                                                        Case "OthNonCurrAssets"

                                                            'Other non-current assets

                                                            If CurrNode.ChildNodes(m).HasChildNodes Then
                                                                Dim o As Integer
                                                                For o = 0 To CurrNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Dim CurrOthNonCurrASSET As XmlNode
                                                                    CurrOthNonCurrASSET = CurrNode.ChildNodes(m).ChildNodes(o)
                                                                    Select Case CurrOthNonCurrASSET.Name.Replace(strVar, "")
                                                                        ' Four positional children go to rows 134 to 137.
                                                                        Case "LTTradeReceivables"

                                                                            'Long Term Trade Receivables

                                                                            sprBalanceSheet_Sheet1.Cells(134, BSCol).Value = Val(CurrOthNonCurrASSET.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(135, BSCol).Value = Val(CurrOthNonCurrASSET.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(136, BSCol).Value = Val(CurrOthNonCurrASSET.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(137, BSCol).Value = Val(CurrOthNonCurrASSET.ChildNodes(3).InnerText)

                                                                        Case "Others"

                                                                            'Others

                                                                            sprBalanceSheet_Sheet1.Cells(138, BSCol).Value = Val(CurrOthNonCurrASSET.InnerText)
                                                                        ' The label is the bare name Total, so it matches
                                                                        ' only a child of this group with that stripped
                                                                        ' name.
                                                                        Case "Total"

                                                                            'total
                                                                            sprBalanceSheet_Sheet1.Cells(139, BSCol).Value = Val(CurrOthNonCurrASSET.InnerText)

                                                                        ' A single amount into row 140, after the group
                                                                        ' total in row 139.
                                                                        Case "NonCurrAssetUs2_22"
                                                                            sprBalanceSheet_Sheet1.Cells(140, BSCol).Value = Val(CurrOthNonCurrASSET.InnerText)

                                                                    End Select
                                                                Next
                                                            End If

                                                        ' The non-current total goes to row 141 without
                                                        ' being recomputed.
                                                        Case "TotNonCurrAssets"

                                                            'Total Non-Current Assets

                                                            sprBalanceSheet_Sheet1.Cells(141, BSCol).Value = Val(CurrNode.ChildNodes(m).InnerText)
                                                    End Select
                                                Next
                                            End If

                                        ' Current assets fill rows 145 to 183.
                                        Case "CurrentAssets"

                                            'Current assets
                                            If CurrNode.HasChildNodes Then
                                                Dim m As Integer
                                                For m = 0 To CurrNode.ChildNodes.Count - 1
                                                    Select Case CurrNode.ChildNodes(m).Name.Replace(strVar, "")
                                                        ' Current investments are matched by name into rows
                                                        ' 145 to 153. Several labels are the same as in the
                                                        ' non-current investments, but these land in
                                                        ' different rows.
                                                        Case "CurrInvstmnts"

                                                            'Current Investments
                                                            If CurrNode.ChildNodes(m).HasChildNodes Then
                                                                Dim o As Integer
                                                                For o = 0 To CurrNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Dim CurrInvst As XmlNode
                                                                    CurrInvst = CurrNode.ChildNodes(m).ChildNodes(o)
                                                                    Select Case CurrInvst.Name.Replace(strVar, "")
                                                                        ' Three positional children go to rows 145 to 147.
                                                                        Case "EquityInstruments"

                                                                            'Investments in Equity Instruments
                                                                            'In Govt or Trust securities
                                                                            'total
                                                                            sprBalanceSheet_Sheet1.Cells(145, BSCol).Value = Val(CurrInvst.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(146, BSCol).Value = Val(CurrInvst.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(147, BSCol).Value = Val(CurrInvst.ChildNodes(2).InnerText)

                                                                        ' The single-amount names that follow map one to one
                                                                        ' onto rows 148 to 153.
                                                                        Case "PreferenceShares"
                                                                            'Investments in preference shares

                                                                            sprBalanceSheet_Sheet1.Cells(148, BSCol).Value = Val(CurrInvst.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            ' In Govt or trust securities    

                                                                            sprBalanceSheet_Sheet1.Cells(149, BSCol).Value = Val(CurrInvst.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            'In Debentures or Bonds

                                                                            sprBalanceSheet_Sheet1.Cells(150, BSCol).Value = Val(CurrInvst.InnerText)

                                                                        Case "MutualFunds"

                                                                            'Investments in Mutual Funds

                                                                            sprBalanceSheet_Sheet1.Cells(151, BSCol).Value = Val(CurrInvst.InnerText)

                                                                        Case "InvstmntInPrtnrShipFirm"

                                                                            'Investment in partnership firm

                                                                            sprBalanceSheet_Sheet1.Cells(152, BSCol).Value = Val(CurrInvst.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            'Other Current investment

                                                                            sprBalanceSheet_Sheet1.Cells(153, BSCol).Value = Val(CurrInvst.InnerText)

                                                                        Case "TotCurrInvstmnts"
                                                                            'Total Current Investments
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Eight positional children go to rows 156 to 163.
                                                        Case "Inventories"
                                                            'Inventories

                                                            'Raw materials
                                                            'Work-in-Progress
                                                            'Finished Goods
                                                            'Stock-in - trade
                                                            'Sock in transit
                                                            'Stock in stores , spare parts and loose tools
                                                            'Other Inventories

                                                            sprBalanceSheet_Sheet1.Cells(156, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(157, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(158, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(159, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(3).InnerText)

                                                            sprBalanceSheet_Sheet1.Cells(160, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(161, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(162, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(163, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(7).InnerText)
                                                        ' Three positional children go to rows 165 to 167.
                                                        ' Row 164 is not written.
                                                        Case "TradeReceivables"
                                                            'Trade receivables 
                                                            'Unsecured, considered good
                                                            'Doubtful
                                                            'Considered good- Secured

                                                            sprBalanceSheet_Sheet1.Cells(165, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(166, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(167, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                        ' Five positional children go to rows 169 to 173.
                                                        Case "CashNCashEquivalents"
                                                            'Cash and cash equivalents
                                                            'Balances with banks
                                                            'Cheques, drafts on hand
                                                            'Cash on hand
                                                            'Others

                                                            sprBalanceSheet_Sheet1.Cells(169, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(170, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(171, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(172, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(173, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(4).InnerText)

                                                        ' Despite its name, this element is read as a group.
                                                        ' Children 0 to 2 go to rows 175 to 177. Child 3 is
                                                        ' a nested group whose three children go to rows 179
                                                        ' to 181. Row 178 is left untouched.
                                                        Case "TotShortTermLoanAdv"

                                                            'Short-Term Loans and Advances

                                                            'Loans and advances to related parties
                                                            'Other Loans and advances    
                                                            'breakup of loans and advances given to Related Parties
                                                            '2) Loans and Advances due by other officers of the company 

                                                            sprBalanceSheet_Sheet1.Cells(175, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(176, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(177, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(2).InnerText)

                                                            ' The nested group is reached through ChildNodes(3),
                                                            ' so it must be the fourth child for its three
                                                            ' values to land.
                                                            sprBalanceSheet_Sheet1.Cells(179, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(3).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(180, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(3).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(181, BSCol).Value = Val(CurrNode.ChildNodes(m).ChildNodes(3).ChildNodes(2).InnerText)
                                                        ' A single amount into row 182.
                                                        Case "OtherCurrAssets"
                                                            'Other Current Assets     
                                                            sprBalanceSheet_Sheet1.Cells(182, BSCol).Value = Val(CurrNode.ChildNodes(m).InnerText)
                                                        ' The current-asset total goes to row 183 exactly as
                                                        ' given in the file.
                                                        Case "TotCurrAssets"
                                                            'Total Current Assets                                         
                                                            sprBalanceSheet_Sheet1.Cells(183, BSCol).Value = Val(CurrNode.ChildNodes(m).InnerText)
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If

                        ' Matched directly under the root, beside the two side groups. Its text
                        ' goes to the last row, 184, without being checked against the liabilities
                        ' total in row 91.
                        Case "TotalAssets"

                            'Total Asset 
                            sprBalanceSheet_Sheet1.Cells(184, BSCol).Value = Val(nodeCurrNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
