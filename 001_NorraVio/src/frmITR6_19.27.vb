' Reads the balance-sheet section of a loaded XML return into fixed rows of column 5 of
' sprBalanceSheet_Sheet1, and adds one row to dtBS_OthReserve for each reserve-detail element it
' meets. ImportPARTA_BS finds the section root with an XPath query. It then walks the root's
' children in nested loops, compares each element's name with strVar removed, and writes Val of
' the element's text to a hard-coded sheet row. Some groups are matched child by child by element
' name. Others are read by child position, so for those the XML's element order decides which row
' a value lands in. The method relies on form state set elsewhere: intAssesseeNo, strAY, the Tag
' of cell (14, 3) and the dtBS_OthReserve table must be ready before the call. Run-time errors are
' swallowed statement by statement, so incomplete or oddly shaped XML gives a partly filled sheet
' rather than an exception.
Imports System.Data.OleDb
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is joined directly in front of RootNodeName to build the XPath. The same text is then
    ''' removed from every element name before matching, so the case labels below hold names without
    ''' it. nsmgr must resolve whatever prefix the joined XPath contains. XmlDoc and nsmgr are only
    ''' read here, never reassigned. Nothing is cleared before writing, so rows that have no
    ''' matching element keep the value they already had, including values from an earlier import.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every run-time error skips only the failing statement and carries on with the next one.
        ' For example, ChildNodes(3) on an element with three children returns Nothing from the
        ' node list, and reading .InnerText from it raises. Only that one cell assignment is
        ' dropped; the loops go on. Without this line, each missing or short element would abort
        ' the import midway and leave the sheet half written.
        On Error Resume Next
        Dim XmlNod As XmlNode
        ' i, j and c index the three levels of the walk: children of the section root, children of
        ' EquityAndLiablities or Assets, and children of each sub-group. c is shared by every
        ' sub-group loop, and each For resets it, so the loops never see one another's values.
        Dim i, j, k, c As Integer
        Dim intCol As Integer

        ' Every value goes to column 5, and no other column is touched. The row numbers below are
        ' tied to the sheet's row layout. If a row is inserted into the sheet, every later row
        ' number in this method must shift with it.
        intCol = 5

        ' The "//" form searches at any depth. SelectSingleNode returns only the first match in
        ' document order, so a second element with the same name is ignored. If the query throws,
        ' for instance because its prefix is not defined in nsmgr, the assignment is skipped and
        ' XmlNod stays Nothing from its declaration.
        XmlNod = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no section found, nothing is written, and both the sheet and dtBS_OthReserve stay
        ' exactly as they were.
        If XmlNod Is Nothing Then Exit Sub

        i = 0
        j = 0
        k = 0
        c = 0

        ' A section root without children writes nothing either; only its child elements carry
        ' values.
        If XmlNod.HasChildNodes = True Then
            Dim objXmlInnerNodes As XmlNode

            For i = 0 To XmlNod.ChildNodes.Count - 1
                objXmlInnerNodes = XmlNod.ChildNodes(i)
                ' A node taken by an index below Count is never Nothing. This check is therefore
                ' only a guard and never skips a real child.
                If objXmlInnerNodes IsNot Nothing Then
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start. The comparison is an exact string match, case-sensitive unless the
                    ' project sets Option Compare Text. The labels must match the XML's spelling
                    ' exactly, including "EquityAndLiablities". Names that match no label are
                    ' passed over silently, so elements at this level may come in any order.
                    Select Case objXmlInnerNodes.Name.Replace(strVar, "")
                        Case "EquityAndLiablities"
                            If objXmlInnerNodes.HasChildNodes = True Then
                                For j = 0 To objXmlInnerNodes.ChildNodes.Count - 1
                                    ' The liabilities side is matched by name at this level, but
                                    ' several of its groups are read by position further down. A
                                    ' group is skipped entirely when its name differs from the
                                    ' label by even one character.
                                    Select Case objXmlInnerNodes.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "ShareHolderFund"
                                            If objXmlInnerNodes.ChildNodes(j).HasChildNodes = True Then
                                                For c = 0 To objXmlInnerNodes.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case objXmlInnerNodes.ChildNodes(j).ChildNodes(c).Name.Replace(strVar, "")
                                                        Case "ShareCapital"
                                                            ' ShareCapital is read by position, not by name:
                                                            ' children 0 to 3 fill rows 3 to 6 in that order. If
                                                            ' the children are reordered, the values move to
                                                            ' other rows; if one is missing, the later rows are
                                                            ' not written. Val takes the leading numeric part of
                                                            ' the text: "250000" gives 250000, "12.5x" gives
                                                            ' 12.5, and "" or plain words give 0.
                                                            sprBalanceSheet_Sheet1.Cells(3, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(4, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(5, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(6, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(3).InnerText)
                                                        Case "ResrNSurp"
                                                            ' The reserves group is matched child by child by
                                                            ' name, so the order of its children does not
                                                            ' matter. Each known name goes to one of rows 8 to
                                                            ' 16. Row 14 receives OtherResrvTotal, while the
                                                            ' itemised entries go to dtBS_OthReserve instead of
                                                            ' the sheet.
                                                            If objXmlInnerNodes.ChildNodes(j).ChildNodes(c).HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                For intOT = 0 To objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes.Count - 1
                                                                    objOthResInner = objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "CapResr"
                                                                            sprBalanceSheet_Sheet1.Cells(8, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "CapRedempResr"
                                                                            sprBalanceSheet_Sheet1.Cells(9, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "SecurPremResr"
                                                                            sprBalanceSheet_Sheet1.Cells(10, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "DebunRedResr"
                                                                            sprBalanceSheet_Sheet1.Cells(11, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "RevResr"
                                                                            sprBalanceSheet_Sheet1.Cells(12, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "ShareOptOSAmount"
                                                                            sprBalanceSheet_Sheet1.Cells(13, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OtherResrvDtls"
                                                                            If objOthResInner.HasChildNodes Then
                                                                                ' Each OtherResrvDtls element adds one new row to
                                                                                ' the table. Two such elements add two rows. Nothing
                                                                                ' here removes earlier rows, so running the import
                                                                                ' twice on the same data doubles them. Description
                                                                                ' is copied from the Tag of cell (14, 3), which is
                                                                                ' in the same sheet row that receives
                                                                                ' OtherResrvTotal in column 5.
                                                                                Dim DRRes As DataRow = dtBS_OthReserve.NewRow
                                                                                DRRes("AssesseeNo") = intAssesseeNo
                                                                                DRRes("AY") = strAY
                                                                                DRRes("Description") = sprBalanceSheet_Sheet1.Cells(14, 3).Tag

                                                                                ' Nature and Amount are matched by name, so their
                                                                                ' order inside OtherResrvDtls does not matter.
                                                                                ' Amount is stored as raw text without Val, which
                                                                                ' leaves the conversion to the DataColumn's type. If
                                                                                ' that conversion fails, the assignment is skipped
                                                                                ' and the column keeps its default. An absent child
                                                                                ' also leaves its column at the default.
                                                                                For intOTE As Int16 = 0 To objOthResInner.ChildNodes.Count - 1
                                                                                    Select Case objOthResInner.ChildNodes(intOTE).Name.Replace(strVar, "")

                                                                                        Case "Nature"
                                                                                            DRRes("Col1") = objOthResInner.ChildNodes(intOTE).InnerText
                                                                                        Case "Amount"
                                                                                            DRRes("Col2") = objOthResInner.ChildNodes(intOTE).InnerText
                                                                                    End Select
                                                                                Next
                                                                                ' The row is added only after every column has been
                                                                                ' set, so the table never holds a half-filled row
                                                                                ' from this loop. If Rows.Add raises, for example on
                                                                                ' a constraint, the row is simply not added.
                                                                                DRRes("ITRType") = "ITR-6"
                                                                                dtBS_OthReserve.Rows.Add(DRRes)
                                                                            End If
                                                                        Case "OtherResrvTotal"
                                                                            sprBalanceSheet_Sheet1.Cells(14, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "PLAccount"
                                                                            sprBalanceSheet_Sheet1.Cells(15, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotResrNSurp"
                                                                            sprBalanceSheet_Sheet1.Cells(16, intCol).Value = Val(objOthResInner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "MoneyRecvdAgainstShares"
                                                            ' This is read as a leaf element. If the element had
                                                            ' child elements, InnerText would join their texts
                                                            ' without a separator: children holding "100" and
                                                            ' "200" give "100200", and Val returns 100200. The
                                                            ' same holds for every single-value read below.
                                                            sprBalanceSheet_Sheet1.Cells(17, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).InnerText)
                                                        Case "TotShareHolderFund"
                                                            sprBalanceSheet_Sheet1.Cells(18, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).InnerText)
                                                    End Select
                                                Next
                                            End If

                                        Case "ShareAppMoneyAllot"
                                            ' ShareAppMoneyAllot has no HasChildNodes check; its
                                            ' three children go to rows 20 to 22 by position. If
                                            ' the element were a plain leaf with text,
                                            ' ChildNodes(0) would be its text node: that value
                                            ' would land in row 20, and the reads for rows 21 and
                                            ' 22 would raise and be skipped.
                                            sprBalanceSheet_Sheet1.Cells(20, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(0).InnerText)
                                            sprBalanceSheet_Sheet1.Cells(21, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(1).InnerText)
                                            sprBalanceSheet_Sheet1.Cells(22, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(2).InnerText)
                                        Case "NonCurrLiabilities"
                                            ' Non-current liabilities mix name-matched groups with
                                            ' positional ones. Rows 25, 29, 31, 44 and 48 are
                                            ' never written by this branch, so those sheet rows
                                            ' keep whatever they held.
                                            If objXmlInnerNodes.ChildNodes(j).HasChildNodes = True Then
                                                For c = 0 To objXmlInnerNodes.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case objXmlInnerNodes.ChildNodes(j).ChildNodes(c).Name.Replace(strVar, "")
                                                        Case "LongTermBorrowings"
                                                            If objXmlInnerNodes.ChildNodes(j).ChildNodes(c).HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' Borrowings are matched by name into rows 26 to 42.
                                                                ' The names DepositsFrmRelatedParties and
                                                                ' LoansAndAdv also occur under ShortTrmBorrowings.
                                                                ' They are told apart only by the enclosing loop:
                                                                ' here they map to rows 37 and 39, and there to rows
                                                                ' 61 and 62.
                                                                For intOT = 0 To objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes.Count - 1
                                                                    objOthResInner = objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "BondsDebentures"
                                                                            ' BondsDebentures is positional: children 0 to 2 go
                                                                            ' to rows 26 to 28.
                                                                            sprBalanceSheet_Sheet1.Cells(26, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(27, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(28, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                        Case "TermLoans"
                                                                            sprBalanceSheet_Sheet1.Cells(30, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            ' TermLoans sends child 0 to row 30, the first three
                                                                            ' children of child 1 to rows 32 to 34, and child 2
                                                                            ' to row 35. Child 1 is expected to be a group. If
                                                                            ' it were a text leaf, its text node would be
                                                                            ' ChildNodes(0), so its value would land in row 32
                                                                            ' and rows 33 and 34 would be skipped.
                                                                            sprBalanceSheet_Sheet1.Cells(32, intCol).Value = Val(objOthResInner.ChildNodes(1).ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(33, intCol).Value = Val(objOthResInner.ChildNodes(1).ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(34, intCol).Value = Val(objOthResInner.ChildNodes(1).ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(35, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                        Case "DeferredPymtLiabilities"
                                                                            sprBalanceSheet_Sheet1.Cells(36, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(37, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OtherDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(38, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(39, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OthersLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(40, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "LongTermMaturities"
                                                                            sprBalanceSheet_Sheet1.Cells(41, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotalLTBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(42, intCol).Value = Val(objOthResInner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "NetDefferedTaxLiability"
                                                            ' This is a single-value element, written straight
                                                            ' to row 43.
                                                            sprBalanceSheet_Sheet1.Cells(43, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).InnerText)
                                                        Case "OthLongTermLiablities"
                                                            ' OthLongTermLiablities fills rows 45 to 47 by
                                                            ' position. LongTermProvisions below fills rows 49
                                                            ' to 51 the same way.
                                                            sprBalanceSheet_Sheet1.Cells(45, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(46, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(47, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                        Case "LongTermProvisions"
                                                            sprBalanceSheet_Sheet1.Cells(49, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(50, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(51, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                        Case "TotalNonCurrLiabilites"
                                                            ' This total is copied from the XML as given and is
                                                            ' not recomputed from the rows above.
                                                            sprBalanceSheet_Sheet1.Cells(52, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        Case "CurrentLiabilities"
                                            If objXmlInnerNodes.ChildNodes(j).HasChildNodes = True Then
                                                For c = 0 To objXmlInnerNodes.ChildNodes(j).ChildNodes.Count - 1
                                                    Select Case objXmlInnerNodes.ChildNodes(j).ChildNodes(c).Name.Replace(strVar, "")
                                                        Case "ShortTrmBorrowings"
                                                            If objXmlInnerNodes.ChildNodes(j).ChildNodes(c).HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' Short-term borrowings are matched by name, so
                                                                ' their children's order is free; only
                                                                ' LoansRepaybleOnDemand is read by position inside.
                                                                For intOT = 0 To objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes.Count - 1
                                                                    objOthResInner = objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "LoansRepaybleOnDemand"
                                                                            ' LoansRepaybleOnDemand sends its five children to
                                                                            ' rows 56 to 60 in order. With fewer children, the
                                                                            ' tail rows are left unwritten.
                                                                            sprBalanceSheet_Sheet1.Cells(56, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(57, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(58, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(59, intCol).Value = Val(objOthResInner.ChildNodes(3).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(60, intCol).Value = Val(objOthResInner.ChildNodes(4).InnerText)
                                                                        Case "DepositsFrmRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(61, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "LoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(62, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OthLoansAndAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(63, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OthDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(64, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotShortTrmBorrowings"
                                                                            sprBalanceSheet_Sheet1.Cells(65, intCol).Value = Val(objOthResInner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "TradePayables"
                                                            ' TradePayables fills rows 67 to 69 by position; row
                                                            ' 66 is not touched here.
                                                            sprBalanceSheet_Sheet1.Cells(67, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(68, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(69, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                        Case "OthCurrLiabilities"
                                                            ' OthCurrLiabilities fills rows 71 to 81 by
                                                            ' position, but children 2 and 3 are crossed: child
                                                            ' 3 goes to row 73 and child 2 to row 74. Every
                                                            ' other child i goes to row 71 + i, so child 10
                                                            ' lands in row 81. Keep this crossing when editing
                                                            ' unless the two sheet rows are swapped as well.
                                                            sprBalanceSheet_Sheet1.Cells(71, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(72, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(73, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(74, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(75, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(76, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(77, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(78, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(7).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(79, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(8).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(80, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(9).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(81, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(10).InnerText)
                                                        Case "ShortTermProv"
                                                            ' strAY is compared as text, not as a number. For
                                                            ' the "yyyy-yy" form the year digits decide:
                                                            ' "2016-17" against "2017-18" differs at the fourth
                                                            ' character, '6' < '7', so the Else branch runs,
                                                            ' while "2018-19" takes this branch. A value that is
                                                            ' a prefix, such as "2017", sorts below "2017-18"
                                                            ' and also takes Else.
                                                            If strAY >= "2017-18" Then
                                                                ' The later layout has six children going to rows
                                                                ' 83, 84 and 86 to 89. Row 85 is not written in this
                                                                ' branch, so a value left there by an earlier import
                                                                ' stays on the sheet.
                                                                sprBalanceSheet_Sheet1.Cells(83, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(84, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(86, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(87, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(3).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(88, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(4).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(89, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(5).InnerText)
                                                            Else
                                                                ' The earlier layout has seven children going to
                                                                ' rows 83 to 89 in order. In either layout, children
                                                                ' beyond the expected count are ignored.
                                                                sprBalanceSheet_Sheet1.Cells(83, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(0).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(84, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(1).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(85, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(2).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(86, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(3).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(87, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(4).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(88, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(5).InnerText)
                                                                sprBalanceSheet_Sheet1.Cells(89, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).ChildNodes(6).InnerText)
                                                            End If

                                                        Case "TotCurrLiabilitiesProvision"
                                                            ' This total is copied as given into row 90, and the
                                                            ' total for the whole liabilities side into row 91.
                                                            sprBalanceSheet_Sheet1.Cells(90, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).ChildNodes(c).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        Case "TotEquityAndLiabilities"
                                            sprBalanceSheet_Sheet1.Cells(91, intCol).Value = Val(objXmlInnerNodes.ChildNodes(j).InnerText)
                                    End Select
                                Next
                            End If
                        Case "Assets"
                            If objXmlInnerNodes.HasChildNodes = True Then
                                For j = 0 To objXmlInnerNodes.ChildNodes.Count - 1
                                    ' On the assets side the current child is held in a local
                                    ' variable, so later lines need not repeat the indexed lookup.
                                    ' j and c are reused from the liabilities walk, and each For
                                    ' resets them.
                                    Dim objXmlAssetsInner As XmlNode = objXmlInnerNodes.ChildNodes(j)
                                    Select Case objXmlAssetsInner.Name.Replace(strVar, "")
                                        Case "NonCurrAssets"
                                            If objXmlAssetsInner.HasChildNodes = True Then
                                                For c = 0 To objXmlAssetsInner.ChildNodes.Count - 1
                                                    Dim objXMLNonCurrAssetInnerText As XmlNode = objXmlAssetsInner.ChildNodes(c)
                                                    Select Case objXMLNonCurrAssetInnerText.Name.Replace(strVar, "")
                                                        Case "FixedAsset"
                                                            If objXMLNonCurrAssetInnerText.HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' FixedAsset is matched by name. Tangible and
                                                                ' InTangible each read four children by position,
                                                                ' into rows 96 to 99 and 101 to 104. Rows 95 and 100
                                                                ' are not written.
                                                                For intOT = 0 To objXMLNonCurrAssetInnerText.ChildNodes.Count - 1
                                                                    objOthResInner = objXMLNonCurrAssetInnerText.ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "Tangible"
                                                                            sprBalanceSheet_Sheet1.Cells(96, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(97, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(98, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(99, intCol).Value = Val(objOthResInner.ChildNodes(3).InnerText)
                                                                        Case "InTangible"
                                                                            sprBalanceSheet_Sheet1.Cells(101, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(102, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(103, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(104, intCol).Value = Val(objOthResInner.ChildNodes(3).InnerText)
                                                                        Case "CapWrkProg"
                                                                            sprBalanceSheet_Sheet1.Cells(105, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "IntangibleAssetUnDev"
                                                                            sprBalanceSheet_Sheet1.Cells(106, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotFixedAsset"
                                                                            sprBalanceSheet_Sheet1.Cells(107, intCol).Value = Val(objOthResInner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "NonCurrInvstmnts"
                                                            If objXMLNonCurrAssetInnerText.HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' Non-current investments are matched by name into
                                                                ' rows 109 to 120. Only EquityInstruments is
                                                                ' positional, with three children into rows 111 to
                                                                ' 113. The same names under CurrInvstmnts map to
                                                                ' rows 145 to 153 instead.
                                                                For intOT = 0 To objXMLNonCurrAssetInnerText.ChildNodes.Count - 1
                                                                    objOthResInner = objXMLNonCurrAssetInnerText.ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "InvInProperty"
                                                                            sprBalanceSheet_Sheet1.Cells(109, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "EquityInstruments"
                                                                            sprBalanceSheet_Sheet1.Cells(111, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(112, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(113, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                        Case "PreferenceShares"
                                                                            sprBalanceSheet_Sheet1.Cells(114, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            sprBalanceSheet_Sheet1.Cells(115, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            sprBalanceSheet_Sheet1.Cells(116, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "MutualFunds"
                                                                            sprBalanceSheet_Sheet1.Cells(117, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"
                                                                            sprBalanceSheet_Sheet1.Cells(118, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(119, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotNonCurrInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(120, intCol).Value = Val(objOthResInner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "NetDeferredTaxAssets"
                                                            ' objXmlAssetsInner.ChildNodes(c) is the same node
                                                            ' as objXMLNonCurrAssetInnerText; either one reads
                                                            ' the current child.
                                                            sprBalanceSheet_Sheet1.Cells(121, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).InnerText)
                                                        Case "LongTrmLoanAdv"
                                                            If objXMLNonCurrAssetInnerText.HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' Long-term loans and advances go to rows 123 to 127
                                                                ' by name. LTLoanAdvDtls reads three children by
                                                                ' position into rows 129 to 131; row 128 is not
                                                                ' written.
                                                                For intOT = 0 To objXMLNonCurrAssetInnerText.ChildNodes.Count - 1
                                                                    objOthResInner = objXMLNonCurrAssetInnerText.ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "CapitalAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(123, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "SecurityDeposits"
                                                                            sprBalanceSheet_Sheet1.Cells(124, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "LoanAdvRelatedParties"
                                                                            sprBalanceSheet_Sheet1.Cells(125, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OthLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(126, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotLTLoanAdv"
                                                                            sprBalanceSheet_Sheet1.Cells(127, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "LTLoanAdvDtls"
                                                                            sprBalanceSheet_Sheet1.Cells(129, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(130, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(131, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "OthNonCurrAssets"
                                                            If objXMLNonCurrAssetInnerText.HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' LTTradeReceivables reads four children by position
                                                                ' into rows 134 to 137. Others, Total and
                                                                ' NonCurrAssetUs2_22 are single values for rows 138
                                                                ' to 140.
                                                                For intOT = 0 To objXMLNonCurrAssetInnerText.ChildNodes.Count - 1
                                                                    objOthResInner = objXMLNonCurrAssetInnerText.ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "LTTradeReceivables"
                                                                            sprBalanceSheet_Sheet1.Cells(134, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(135, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(136, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(137, intCol).Value = Val(objOthResInner.ChildNodes(3).InnerText)
                                                                        Case "Others"
                                                                            sprBalanceSheet_Sheet1.Cells(138, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "Total"
                                                                            sprBalanceSheet_Sheet1.Cells(139, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "NonCurrAssetUs2_22"
                                                                            sprBalanceSheet_Sheet1.Cells(140, intCol).Value = Val(objOthResInner.InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "TotNonCurrAssets"
                                                            ' This total of non-current assets is taken as given
                                                            ' into row 141.
                                                            sprBalanceSheet_Sheet1.Cells(141, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        Case "CurrentAssets"
                                            If objXmlAssetsInner.HasChildNodes = True Then
                                                For c = 0 To objXmlAssetsInner.ChildNodes.Count - 1
                                                    ' Here each child is read through
                                                    ' objXmlAssetsInner.ChildNodes(c) rather than a
                                                    ' local variable; it is the same node either way.
                                                    Select Case objXmlAssetsInner.ChildNodes(c).Name.Replace(strVar, "")
                                                        Case "CurrInvstmnts"
                                                            If objXmlAssetsInner.ChildNodes(c).HasChildNodes = True Then
                                                                Dim intOT As Integer = 0
                                                                Dim objOthResInner As XmlNode
                                                                ' Current investments are matched by name.
                                                                ' EquityInstruments is read by position into rows
                                                                ' 145 to 147, and the single values go to rows 148
                                                                ' to 153.
                                                                For intOT = 0 To objXmlAssetsInner.ChildNodes(c).ChildNodes.Count - 1
                                                                    objOthResInner = objXmlAssetsInner.ChildNodes(c).ChildNodes(intOT)
                                                                    Select Case objOthResInner.Name.Replace(strVar, "")
                                                                        Case "EquityInstruments"
                                                                            sprBalanceSheet_Sheet1.Cells(145, intCol).Value = Val(objOthResInner.ChildNodes(0).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(146, intCol).Value = Val(objOthResInner.ChildNodes(1).InnerText)
                                                                            sprBalanceSheet_Sheet1.Cells(147, intCol).Value = Val(objOthResInner.ChildNodes(2).InnerText)
                                                                        Case "PreferenceShares"
                                                                            sprBalanceSheet_Sheet1.Cells(148, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "GovtOrTrustSecurities"
                                                                            sprBalanceSheet_Sheet1.Cells(149, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "DebenturesOrBonds"
                                                                            sprBalanceSheet_Sheet1.Cells(150, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "MutualFunds"
                                                                            sprBalanceSheet_Sheet1.Cells(151, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "InvstmntInPrtnrShipFirm"
                                                                            sprBalanceSheet_Sheet1.Cells(152, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "OtherInvstmnts"
                                                                            sprBalanceSheet_Sheet1.Cells(153, intCol).Value = Val(objOthResInner.InnerText)
                                                                        Case "TotCurrInvstmnts"
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "Inventories"
                                                            ' Inventories sends eight children by position to
                                                            ' rows 156 to 163. An element with fewer children
                                                            ' leaves the later rows unwritten.
                                                            sprBalanceSheet_Sheet1.Cells(156, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(157, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(158, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(159, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(160, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(4).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(161, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(5).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(162, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(6).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(163, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(7).InnerText)
                                                        Case "TradeReceivables"
                                                            ' TradeReceivables fills rows 165 to 167 by
                                                            ' position. CashNCashEquivalents below fills rows
                                                            ' 169 to 173 the same way.
                                                            sprBalanceSheet_Sheet1.Cells(165, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(166, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(167, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(2).InnerText)
                                                        Case "CashNCashEquivalents"
                                                            sprBalanceSheet_Sheet1.Cells(169, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(170, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(171, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(172, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(3).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(173, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(4).InnerText)
                                                        Case "TotShortTermLoanAdv"
                                                            ' Children 0 to 2 go to rows 175 to 177. Child 3
                                                            ' must be a group, and its first three children fill
                                                            ' rows 179 to 181. Row 178 is not written.
                                                            sprBalanceSheet_Sheet1.Cells(175, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(176, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(177, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(2).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(179, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(3).ChildNodes(0).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(180, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(3).ChildNodes(1).InnerText)
                                                            sprBalanceSheet_Sheet1.Cells(181, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).ChildNodes(3).ChildNodes(2).InnerText)
                                                        Case "OtherCurrAssets"
                                                            ' Both of these are single values, for rows 182 and
                                                            ' 183.
                                                            sprBalanceSheet_Sheet1.Cells(182, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).InnerText)
                                                        Case "TotCurrAssets"
                                                            sprBalanceSheet_Sheet1.Cells(183, intCol).Value = Val(objXmlAssetsInner.ChildNodes(c).InnerText)
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "TotalAssets"
                            ' TotalAssets is picked up only as a direct child of the section root,
                            ' not from inside Assets. Its text is written to row 184 as given,
                            ' without any check against the asset rows.
                            sprBalanceSheet_Sheet1.Cells(184, intCol).Value = Val(objXmlInnerNodes.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
End Class
