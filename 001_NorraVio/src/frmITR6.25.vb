' Copies balance-sheet figures from an XML document into two spreadsheet sheets on the form. Named
' amounts go into fixed rows of column 5 of sprBalanceSheet_Sheet1, and repeated other-reserve
' entries go one per row into sprBSDetails_Sheet1. The single method finds a root element by
' XPath, then walks its descendants up to four levels deep. At each level it removes the string
' strVar from the element name and picks a target row with Select Case. Some groups are matched by
' element name, but leaf groups are read by child position, so element order inside those groups
' decides which row gets each value. The form field strAY is read in one branch and switches that
' group between two row layouts.
Imports System.Data.OleDb
Imports OpenQA.Selenium.PhantomJS
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports ElvaTec


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the element named strVar + RootNodeName and writes every recognised amount into the
    ''' grids. Cells are only ever assigned and never cleared first, so a row whose element is
    ''' absent keeps whatever value it held before the call. XmlDoc and nsmgr are only read here.
    ''' strVar serves both as the prefix placed in the XPath and as the text removed from each child
    ''' name before matching.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        Dim p As Integer
        Dim q As Integer
        Dim strTempNode As String
        Dim ChildNode As Xml.XmlNode
        Dim ChildNode1, ChildNode2 As Xml.XmlNode
        Dim Child1NodeName, Child2NodeName, strtempnode1 As String
        Dim c As Integer
        ' Any runtime error skips only the statement that raised it, and the walk carries on. If a
        ' positional read such as ChildNodes(3) points past the last child, the node list returns
        ' Nothing and reading InnerText throws. That one cell assignment is then dropped and the
        ' cell keeps its old value, while the next Case or loop step still runs.
        On Error Resume Next
        ' Every balance-sheet amount goes into this one column. Changing it moves all writes to
        ' sprBalanceSheet_Sheet1 at once, but the detail rows written to sprBSDetails_Sheet1 do
        ' not use it.
        c = 5
        Dim rootNode As Xml.XmlNode
        ' The leading "//" makes the search cover the whole document, and the first matching
        ' element in document order is used. nsmgr must resolve any prefix that appears in the
        ' path. If resolution fails, the exception is swallowed by the handler above and rootNode
        ' stays Nothing.
        rootNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        ' When no matching element exists, or the lookup itself failed, the routine returns
        ' without touching either grid.
        If rootNode Is Nothing Then
            Exit Sub
        End If
        ' p counts rows written to sprBSDetails_Sheet1. It is set to zero again each time a
        ' reserves group is entered, so only the last such group's entries start at row 0 of that
        ' sheet.
        n = 0
        p = 0
        q = 0
        m = 0
        If rootNode.HasChildNodes Then
            ' Top-level children are visited in document order. Only the equity-and-liabilities
            ' group, the assets group and the total-assets element are recognised, and any other
            ' child name falls through the Select without effect.
            For i = 0 To rootNode.ChildNodes.Count - 1
                ChildNode = rootNode.ChildNodes(i)
                If ChildNode Is Nothing = False Then
                    ' Replace removes every occurrence of strVar anywhere in the qualified name,
                    ' not only at its start, and the result is then compared with the literal Case
                    ' labels. The same stripping is repeated at every nesting level below.
                    strTempNode = ChildNode.Name.Replace(strVar, "")
                    ' Case labels compare whole strings, so an element matches only when its
                    ' stripped name is exactly the label text. The labels are spelled exactly as
                    ' the element names must appear.
                    Select Case strTempNode
                        ' This group covers rows 3 through 91 of the balance-sheet sheet. Its
                        ' children are again dispatched by name, so their order within the group
                        ' does not matter.
                        Case "EquityAndLiablities"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    Child1NodeName = ChildNode1.Name.Replace(strVar, "")
                                    Select Case Child1NodeName
                                        ' Inside the shareholder-fund group each child is matched
                                        ' by name. Some children are then read by position and
                                        ' others by their own text.
                                        Case "ShareHolderFund"
                                            If ChildNode1.HasChildNodes Then
                                                For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Child2NodeName = ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Select Case Child2NodeName
                                                        Case "ShareCapital"
                                                            ' The four children of the share-capital element
                                                            ' fill rows 3 to 6 in order. Val turns each
                                                            ' InnerText into a Double: "1500" gives 1500, "12.5"
                                                            ' gives 12.5, an empty string gives 0, and "1,200"
                                                            ' gives 1 because parsing stops at the comma.
                                                            sprBalanceSheet_Sheet1.Cells(3, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(4, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(5, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(6, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).InnerText)

                                                        ' Reserves children are matched by name, so their
                                                        ' order is free. Row 7 is never written by this
                                                        ' routine.
                                                        Case "ResrNSurp"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                ' Restarting at zero means that a second reserves
                                                                ' element, if one is present, overwrites detail rows
                                                                ' from the top instead of appending below the first.
                                                                p = 0
                                                                For l = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(l)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        Case "CapResr"
                                                                            sprBalanceSheet_Sheet1.Cells(8, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "CapRedempResr"
                                                                            sprBalanceSheet_Sheet1.Cells(9, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "SecurPremResr"
                                                                            sprBalanceSheet_Sheet1.Cells(10, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "DebunRedResr"
                                                                            sprBalanceSheet_Sheet1.Cells(11, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "RevResr"
                                                                            sprBalanceSheet_Sheet1.Cells(12, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "ShareOptOSAmount"
                                                                            sprBalanceSheet_Sheet1.Cells(13, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OtherResrvDtls"
                                                                            ' The detail sheet is grown whenever p reaches the
                                                                            ' last existing row, which keeps at least one spare
                                                                            ' row below each written entry. For example, with
                                                                            ' RowCount 3: p=0 and p=1 write without growing, p=2
                                                                            ' fails 2 < 2 and raises RowCount to 4 before
                                                                            ' writing row 2, and p=3 then fails 3 < 3 and raises
                                                                            ' RowCount to 5.
                                                                            If Not (p < sprBSDetails_Sheet1.RowCount - 1) Then
                                                                                sprBSDetails_Sheet1.RowCount += 1
                                                                            End If
                                                                            ' Each other-reserve entry supplies a description as
                                                                            ' its first child and an amount as its second.
                                                                            ' Column 0 takes the text unchanged.
                                                                            sprBSDetails_Sheet1.Cells(p, 0).Text = ChildNode2.ChildNodes(0).InnerText
                                                                            ' The Double returned by Val is put into the Text
                                                                            ' property, so the cell shows the number converted
                                                                            ' back to a string. For example, "00250" is shown as
                                                                            ' 250.
                                                                            sprBSDetails_Sheet1.Cells(p, 1).Text = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            p += 1
                                                                        Case "OtherResrvTotal"
                                                                            sprBalanceSheet_Sheet1.Cells(14, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "PLAccount"
                                                                            sprBalanceSheet_Sheet1.Cells(15, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotResrNSurp"
                                                                            sprBalanceSheet_Sheet1.Cells(16, c).Value = Val(ChildNode2.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Unlike share capital, this amount and the fund
                                                        ' total below come straight from the element's own
                                                        ' text, not from children.
                                                        Case "MoneyRecvdAgainstShares"
                                                            sprBalanceSheet_Sheet1.Cells(17, c).Value = Val(ChildNode1.ChildNodes(k).InnerText) 'Money received against share warrants
                                                        Case "TotShareHolderFund"
                                                            sprBalanceSheet_Sheet1.Cells(18, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        ' This element's three children fill rows 20 to 22 by
                                        ' position. Row 19 is not written.
                                        Case "ShareAppMoneyAllot"
                                            sprBalanceSheet_Sheet1.Cells(20, c).Value = Val(ChildNode1.ChildNodes(0).InnerText)
                                            sprBalanceSheet_Sheet1.Cells(21, c).Value = Val(ChildNode1.ChildNodes(1).InnerText)
                                            sprBalanceSheet_Sheet1.Cells(22, c).Value = Val(ChildNode1.ChildNodes(2).InnerText)
                                        ' Non-current liabilities fill rows 26 to 52. Their
                                        ' children are dispatched by name, and the gaps at rows
                                        ' 25, 29, 31, 44 and 48 are left unwritten.
                                        Case "NonCurrLiabilities"
                                            If ChildNode1.HasChildNodes Then
                                                For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                    strtempnode1 = ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Select Case strtempnode1
                                                        ' The borrowing children are matched by name inside
                                                        ' this loop. The l = 0 assignment has no effect on
                                                        ' the values written in this branch.
                                                        Case "LongTermBorrowings"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        ' Three children map by position to rows 26 to 28.
                                                                        Case "BondsDebentures"
                                                                            sprBalanceSheet_Sheet1.Cells(26, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(27, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(28, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                        ' Term loans are read by position at two depths:
                                                                        ' child 0 goes to row 30, the three children of
                                                                        ' child 1 go to rows 32 to 34, and child 2 goes to
                                                                        ' row 35. Row 31 stays untouched.
                                                                        Case "TermLoans"
                                                                            sprBalanceSheet_Sheet1.Cells(30, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(32, c).Value = Val(ChildNode2.ChildNodes(1).ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(33, c).Value = Val(ChildNode2.ChildNodes(1).ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(34, c).Value = Val(ChildNode2.ChildNodes(1).ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(35, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                        Case "DeferredPymtLiabilities"
                                                                            sprBalanceSheet_Sheet1.Cells(36, c).Value = Val(ChildNode2.InnerText)
                                                                        ' This label and LoansAndAdv also appear under
                                                                        ' short-term borrowings. Which row is written (37
                                                                        ' here, 61 there) depends only on which parent loop
                                                                        ' matched. The "other" labels are spelled
                                                                        ' differently in the two groups, and each Select
                                                                        ' knows only its own spellings.
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(37, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OtherDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(38, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(39, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OthersLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(40, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "LongTermMaturities"
                                                                            sprBalanceSheet_Sheet1.Cells(41, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotalLTBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(42, c).Value = Val(ChildNode2.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' The net deferred tax liability is a single value
                                                        ' taken from the element's own text.
                                                        Case "NetDefferedTaxLiability"
                                                            sprBalanceSheet_Sheet1.Cells(43, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)
                                                        ' Each of these two provision and liability groups
                                                        ' has three positional children, filling rows 45 to
                                                        ' 47 and 49 to 51 respectively.
                                                        Case "OthLongTermLiablities"
                                                            sprBalanceSheet_Sheet1.Cells(45, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(46, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(47, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                        Case "LongTermProvisions"
                                                            sprBalanceSheet_Sheet1.Cells(49, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(50, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(51, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                        Case "TotalNonCurrLiabilites"
                                                            sprBalanceSheet_Sheet1.Cells(52, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)

                                                    End Select
                                                Next
                                            End If
                                        ' Current liabilities fill rows 56 to 90. As above, the
                                        ' children are dispatched by name and the leaf values are
                                        ' read by position.
                                        Case "CurrentLiabilities"
                                            If ChildNode1.HasChildNodes Then
                                                For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                    strtempnode1 = ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Select Case strtempnode1
                                                        Case "ShortTrmBorrowings"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        ' The five children go in order to rows 56 to 60. A
                                                                        ' shorter element leaves the remaining rows with
                                                                        ' their previous values, because the failing reads
                                                                        ' are skipped.
                                                                        Case "LoansRepaybleOnDemand"
                                                                            sprBalanceSheet_Sheet1.Cells(56, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(57, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)

                                                                            sprBalanceSheet_Sheet1.Cells(58, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(59, c).Value = Val(ChildNode2.ChildNodes(3).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(60, c).Value = Val(ChildNode2.ChildNodes(4).InnerText)
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(61, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(62, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OthLoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(63, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OthDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(64, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotShortTrmBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(65, c).Value = Val(ChildNode2.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Three positional children fill rows 67 to 69.
                                                        Case "TradePayables"
                                                            sprBalanceSheet_Sheet1.Cells(67, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(68, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(69, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                        ' The eleven children map to rows 71 to 81 in order,
                                                        ' except that child 3 goes to row 73 and child 2
                                                        ' goes to row 74. Reordering these lines changes
                                                        ' which amount lands in which row.
                                                        Case "OthCurrLiabilities"
                                                            sprBalanceSheet_Sheet1.Cells(71, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(72, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(73, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(74, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(75, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(76, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(77, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(78, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(7).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(79, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(8).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(80, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(9).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(81, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(10).InnerText)

                                                        ' The layout of this group depends on strAY, so its
                                                        ' rows cannot be filled without that field being
                                                        ' set.
                                                        Case "ShortTermProv"
                                                            ' strAY is compared as a string, character by
                                                            ' character. For "2018-19" against "2017-18" the
                                                            ' first difference is '8' > '7', so the comparison
                                                            ' is not less and this six-child layout is used. In
                                                            ' that layout row 85 is skipped and children 2 to 5
                                                            ' land on rows 86 to 89.
                                                            If Not (strAY < "2017-18") Then
                                                                sprBalanceSheet_Sheet1.Cells(83, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(84, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(86, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(87, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(88, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(4).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(89, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(5).InnerText)
                                                            Else
                                                                sprBalanceSheet_Sheet1.Cells(83, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(84, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(85, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(86, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(87, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(4).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(88, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(5).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(89, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(6).InnerText)
                                                            End If
                                                        ' The total for this group is the element's own
                                                        ' text, placed in row 90, just below the provision
                                                        ' rows.
                                                        Case "TotCurrLiabilitiesProvision"
                                                            sprBalanceSheet_Sheet1.Cells(90, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)

                                                    End Select
                                                Next
                                            End If
                                        ' The grand total of the liabilities side is read from the
                                        ' element's own text into row 91.
                                        Case "TotEquityAndLiabilities"
                                            sprBalanceSheet_Sheet1.Cells(91, c).Value = Val(ChildNode1.InnerText)
                                    End Select
                                Next
                            End If
                        ' The assets group fills rows 96 to 183. Only two child groups are
                        ' recognised here. The total-assets figure is matched one level up,
                        ' directly under the root element.
                        Case "Assets"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    Child1NodeName = ChildNode1.Name.Replace(strVar, "")
                                    Select Case Child1NodeName
                                        ' Non-current asset children are dispatched by name and
                                        ' fill rows 96 to 141.
                                        Case "NonCurrAssets"
                                            If ChildNode1.HasChildNodes Then
                                                For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                    strtempnode1 = ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Select Case strtempnode1
                                                        ' The fixed-asset children are matched by name,
                                                        ' while the tangible and intangible children are
                                                        ' each read by position.
                                                        Case "FixedAsset"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        ' Four positional children fill rows 96 to 99. The
                                                                        ' intangible block below follows the same pattern in
                                                                        ' rows 101 to 104, leaving row 100 unwritten.
                                                                        Case "Tangible"
                                                                            sprBalanceSheet_Sheet1.Cells(96, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(97, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(98, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(99, c).Value = Val(ChildNode2.ChildNodes(3).InnerText)
                                                                        Case "InTangible"
                                                                            sprBalanceSheet_Sheet1.Cells(101, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(102, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(103, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(104, c).Value = Val(ChildNode2.ChildNodes(3).InnerText)
                                                                        Case "CapWrkProg"
                                                                            sprBalanceSheet_Sheet1.Cells(105, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "IntangibleAssetUnDev"
                                                                            sprBalanceSheet_Sheet1.Cells(106, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotFixedAsset"
                                                                            sprBalanceSheet_Sheet1.Cells(107, c).Value = Val(ChildNode2.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' The investment rows here run from 109 to 120. Most
                                                        ' of the same labels reappear under current
                                                        ' investments at rows exactly 34 higher, so equity
                                                        ' instruments land in rows 111 to 113 here and in
                                                        ' rows 145 to 147 there.
                                                        Case "NonCurrInvstmnts"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        Case "InvInProperty"
                                                                            sprBalanceSheet_Sheet1.Cells(109, c).Value = Val(ChildNode2.InnerText)
                                                                        ' Three positional children fill rows 111 to 113.
                                                                        ' Row 110 is not written.
                                                                        Case "EquityInstruments"
                                                                            sprBalanceSheet_Sheet1.Cells(111, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(112, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(113, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                        Case "PreferenceShares"
                                                                            sprBalanceSheet_Sheet1.Cells(114, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            sprBalanceSheet_Sheet1.Cells(115, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            sprBalanceSheet_Sheet1.Cells(116, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "MutualFunds"
                                                                            sprBalanceSheet_Sheet1.Cells(117, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"
                                                                            sprBalanceSheet_Sheet1.Cells(118, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(119, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotNonCurrInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(120, c).Value = Val(ChildNode2.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' The net deferred tax asset is a single value from
                                                        ' the element's own text, placed in row 121.
                                                        Case "NetDeferredTaxAssets"
                                                            sprBalanceSheet_Sheet1.Cells(121, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)
                                                        ' Long-term loans and advances are matched by name.
                                                        ' Only the detail child (LTLoanAdvDtls) is read by
                                                        ' position.
                                                        Case "LongTrmLoanAdv"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        Case "CapitalAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(123, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "SecurityDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(124, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "LoanAdvRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(125, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OthLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(126, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotLTLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(127, c).Value = Val(ChildNode2.InnerText)
                                                                        ' This element's three children map in order to rows
                                                                        ' 129 to 131, leaving row 128 unwritten.
                                                                        Case "LTLoanAdvDtls"
                                                                            sprBalanceSheet_Sheet1.Cells(129, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(130, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(131, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Children of this group are matched by name and
                                                        ' fill rows 134 to 140.
                                                        Case "OthNonCurrAssets"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        ' Four positional children fill rows 134 to 137.
                                                                        Case "LTTradeReceivables"
                                                                            sprBalanceSheet_Sheet1.Cells(134, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(135, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(136, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(137, c).Value = Val(ChildNode2.ChildNodes(3).InnerText)
                                                                        Case "Others"
                                                                            sprBalanceSheet_Sheet1.Cells(138, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "Total"
                                                                            sprBalanceSheet_Sheet1.Cells(139, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "NonCurrAssetUs2_22"
                                                                            sprBalanceSheet_Sheet1.Cells(140, c).Value = Val(ChildNode2.InnerText)
                                                                    End Select
                                                                Next
                                                            End If

                                                        ' The non-current asset total comes from the
                                                        ' element's own text and goes to row 141.
                                                        Case "TotNonCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(141, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)

                                                    End Select
                                                Next
                                            End If
                                        ' Current assets fill rows 145 to 183, using the same
                                        ' name-then-position scheme as the groups above.
                                        Case "CurrentAssets"
                                            If ChildNode1.HasChildNodes Then
                                                For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                    strtempnode1 = ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Select Case strtempnode1
                                                        ' Current investments use the same child labels as
                                                        ' non-current investments. Because this loop only
                                                        ' runs under the current-assets group, the values
                                                        ' land 34 rows lower, for example mutual funds in
                                                        ' row 151 instead of row 117.
                                                        Case "CurrInvstmnts"
                                                            If ChildNode1.ChildNodes(k).HasChildNodes Then
                                                                l = 0
                                                                For m = 0 To ChildNode1.ChildNodes(k).ChildNodes.Count - 1
                                                                    ChildNode2 = ChildNode1.ChildNodes(k).ChildNodes(m)
                                                                    Child2NodeName = ChildNode2.Name.Replace(strVar, "")
                                                                    Select Case Child2NodeName
                                                                        Case "EquityInstruments"
                                                                            sprBalanceSheet_Sheet1.Cells(145, c).Value = Val(ChildNode2.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(146, c).Value = Val(ChildNode2.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(147, c).Value = Val(ChildNode2.ChildNodes(2).InnerText)
                                                                        Case "PreferenceShares"
                                                                            sprBalanceSheet_Sheet1.Cells(148, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            sprBalanceSheet_Sheet1.Cells(149, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            sprBalanceSheet_Sheet1.Cells(150, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "MutualFunds"
                                                                            sprBalanceSheet_Sheet1.Cells(151, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"
                                                                            sprBalanceSheet_Sheet1.Cells(152, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(153, c).Value = Val(ChildNode2.InnerText)
                                                                        Case "TotCurrInvstmnts"

                                                                    End Select
                                                                Next
                                                            End If

                                                        ' Eight positional children fill rows 156 to 163, so
                                                        ' every child must be present in the expected order
                                                        ' for each amount to reach its row.
                                                        Case "Inventories"
                                                            sprBalanceSheet_Sheet1.Cells(156, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(157, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(158, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(159, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(160, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(161, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(162, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(163, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(7).InnerText)
                                                        ' Three positional children fill rows 165 to 167.
                                                        ' Row 164 is not written.
                                                        Case "TradeReceivables"
                                                            sprBalanceSheet_Sheet1.Cells(165, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(166, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(167, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                        ' Five positional children fill rows 169 to 173.
                                                        Case "CashNCashEquivalents"
                                                            sprBalanceSheet_Sheet1.Cells(169, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(170, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(171, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(172, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(173, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(4).InnerText)
                                                        ' Children 0 to 2 fill rows 175 to 177. Child 3 is
                                                        ' itself a group whose three children fill rows 179
                                                        ' to 181, so row 178 is skipped.
                                                        Case "TotShortTermLoanAdv"
                                                            sprBalanceSheet_Sheet1.Cells(175, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(176, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(177, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(179, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(180, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(181, c).Value = Val(ChildNode1.ChildNodes(k).ChildNodes(3).ChildNodes(2).InnerText)
                                                        ' Other current assets and the current-asset total
                                                        ' are single values from the elements' own text,
                                                        ' placed in rows 182 and 183.
                                                        Case "OtherCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(182, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)
                                                        Case "TotCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(183, c).Value = Val(ChildNode1.ChildNodes(k).InnerText)
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' This total sits directly under the root element, beside the two major
                        ' groups, so it is matched at the top level rather than inside the assets
                        ' loop.
                        Case "TotalAssets"
                            ' Row 184 is the last row this routine writes. Its value comes from
                            ' the element's own text, converted by Val.
                            sprBalanceSheet_Sheet1.Cells(184, c).Value = Val(ChildNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
End Class
