' Copies balance-sheet figures from an XML return document into one column of the form's
' balance-sheet grid. ImportPARTA_BS finds the first element whose name is a prefix plus a section
' name. It then walks that element's children level by level, removes the prefix from each element
' name and matches the result against fixed names. Each leaf it recognises has its text written to
' a hard-coded row of column 6. Nothing is computed or validated: totals are copied exactly as
' they appear in the XML, and cells for elements that are absent keep whatever text they already
' held.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only reads its inputs: XmlDoc and nsmgr are passed ByRef but are never reassigned here.
    ''' strVar is the prefix text, for example "p:", which both builds the XPath query and is
    ''' removed from every element name before matching. RootNodeName is the unprefixed name of the
    ''' section element. The method writes only to sprBalanceSheet_Sheet1 and returns nothing, so a
    ''' caller cannot tell from the call whether any row was filled.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        '''''''''''''''PART A  BS*****************************************************************
        On Error Resume Next
        ' Every cell this method writes is in this one column. Rows are fixed per element, so
        ' inserting or moving a grid row means renumbering each affected Cells call below.
        Dim intcolumn As Integer = 6
        ' ChildNode holds the current direct child of the section element. Deeper levels use their
        ' own locals, declared inside each Case, so the names at each nesting depth stay separate.
        Dim RootNode As XmlNode
        Dim ChildNode As XmlNode

        ' The leading // searches the whole document, and SelectSingleNode returns the first match
        ' in document order. With strVar "p:" and RootNodeName "Root", the query is //p:Root, and
        ' the prefix p must be declared in nsmgr. If the query throws, the assignment is skipped
        ' under Resume Next and RootNode keeps its initial Nothing.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Reached both when no element matches and when the query failed. In either case a missing
        ' section leaves the grid exactly as it was.
        If RootNode Is Nothing Then
            Exit Sub
        End If
        ' Children are visited in document order. Text, whitespace and comment nodes have names
        ' such as #text or #comment, which match no Case below, so they are skipped without any
        ' special handling.
        If RootNode.HasChildNodes Then
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    ' Replace removes strVar wherever it appears in the name, not only at the
                    ' start; "p:FundSrc" becomes "FundSrc". Matching depends on the element's
                    ' parent as well as its name, so the same name under different parents can go
                    ' to different rows. FrmBank, for example, lands in row 13 or row 18.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' The FundSrc branch fills rows 1 and 3 to 8, 11, 13 to 16, and 18 to 23.
                        ' Only the element names listed in its Cases are read; any other child is
                        ' ignored.
                        Case "FundSrc"
                            If ChildNode.HasChildNodes Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' Writes rows 1 and 3 to 8. Row 2 is not written by
                                            ' this method, so whatever that row holds is left
                                            ' alone.
                                            Case "PropFund"
                                                ' No HasChildNodes check is needed at this level. An
                                                ' element with no children gives Count - 1 = -1, so
                                                ' the loop body does not run and no rows are
                                                ' touched.
                                                For k As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "PropCap"
                                                            ' InnerText is written verbatim. XML text of 1500
                                                            ' shows as 1500 in the cell, with no number parsing,
                                                            ' so blanks, separators or non-numeric text are
                                                            ' carried into the grid unchanged.
                                                            sprBalanceSheet_Sheet1.Cells(1, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "ResrNSurp"
                                                            ' ResrNSurp is a group, so its own children are
                                                            ' walked and written to rows 3 to 7, instead of its
                                                            ' combined text going into a single cell.
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "RevResr"
                                                                        sprBalanceSheet_Sheet1.Cells(3, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "CapResr"
                                                                        sprBalanceSheet_Sheet1.Cells(4, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "StatResr"
                                                                        sprBalanceSheet_Sheet1.Cells(5, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "OthResr"
                                                                        sprBalanceSheet_Sheet1.Cells(6, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "TotResrNSurp"
                                                                        ' Row 7 takes the reserves total from the XML as
                                                                        ' given. Nothing here checks it against rows 3 to 6.
                                                                        sprBalanceSheet_Sheet1.Cells(7, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        Case "TotPropFund"
                                                            ' Row 8 is also copied rather than summed from row 1
                                                            ' and row 7.
                                                            sprBalanceSheet_Sheet1.Cells(8, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            ' Writes rows 11 to 21. Rows 12 and 17 are not written
                                            ' here.
                                            Case "LoanFunds"
                                                For k As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "SecrLoan"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "ForeignCurrLoan"
                                                                        sprBalanceSheet_Sheet1.Cells(11, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "RupeeLoan"
                                                                        ' This is the third nesting level. RupeeLoan's
                                                                        ' children FrmBank, FrmOthrs and TotRupeeLoan fill
                                                                        ' rows 13, 14 and 15.
                                                                        Dim ChildNode1_1_1 As XmlNode = ChildNode1_1.ChildNodes(l)
                                                                        For m As Integer = 0 To ChildNode1_1_1.ChildNodes.Count - 1
                                                                            Select Case ChildNode1_1_1.ChildNodes(m).Name.Replace(strVar, "")
                                                                                Case "FrmBank"
                                                                                    sprBalanceSheet_Sheet1.Cells(13, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "FrmOthrs"
                                                                                    sprBalanceSheet_Sheet1.Cells(14, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "TotRupeeLoan"
                                                                                    sprBalanceSheet_Sheet1.Cells(15, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                            End Select
                                                                        Next
                                                                    Case "TotSecrLoan"
                                                                        sprBalanceSheet_Sheet1.Cells(16, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        ' Uses the same element names as RupeeLoan, FrmBank
                                                        ' and FrmOthrs, but one level shallower and with its
                                                        ' own rows, 18 to 20. Because matching happens
                                                        ' inside this Case, the two sets never overwrite
                                                        ' each other.
                                                        Case "UnsecrLoan"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "FrmBank"
                                                                        sprBalanceSheet_Sheet1.Cells(18, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "FrmOthrs"
                                                                        sprBalanceSheet_Sheet1.Cells(19, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "TotUnSecrLoan"
                                                                        sprBalanceSheet_Sheet1.Cells(20, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        Case "TotLoanFund"
                                                            sprBalanceSheet_Sheet1.Cells(21, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            Case "DeferredTax"
                                                ' DeferredTax and TotFundSrc sit directly under
                                                ' FundSrc and are read as whole elements. InnerText
                                                ' joins the text of all descendants, so for a plain
                                                ' leaf it is just the value itself.
                                                sprBalanceSheet_Sheet1.Cells(22, intcolumn).Text = ChildNode1.InnerText
                                            Case "TotFundSrc"
                                                sprBalanceSheet_Sheet1.Cells(23, intcolumn).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The FundApply branch fills rows 25 to 80, using the same nested pattern
                        ' as FundSrc: one For loop and one Select Case per XML level.
                        Case "FundApply"
                            If ChildNode.HasChildNodes Then
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim ChildNode1 As XmlNode = ChildNode.ChildNodes(j)
                                    If Not ChildNode1 Is Nothing Then
                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                            ' FixedAsset's five leaves map to the consecutive rows
                                            ' 25 to 29. Row 29 holds the total as it appears in
                                            ' the XML.
                                            Case "FixedAsset"
                                                For k As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "GrossBlock"
                                                            sprBalanceSheet_Sheet1.Cells(25, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "Depreciation"
                                                            sprBalanceSheet_Sheet1.Cells(26, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "NetBlock"
                                                            sprBalanceSheet_Sheet1.Cells(27, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "CapWrkProg"
                                                            sprBalanceSheet_Sheet1.Cells(28, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "TotFixedAsset"
                                                            sprBalanceSheet_Sheet1.Cells(29, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            ' Writes rows 32 to 34 and 36 to 40. Rows 30, 31 and
                                            ' 35 are not written here.
                                            Case "Investments"
                                                For k As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "LongTermInv"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "GovtOthSecQuoted"
                                                                        sprBalanceSheet_Sheet1.Cells(32, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    ' Case labels are compared with the stripped names
                                                                    ' exactly as written. Changing the spelling of a
                                                                    ' label, or of the element in the XML, stops this
                                                                    ' row from being filled, and no error is raised.
                                                                    Case "GovOthSecUnQoted"
                                                                        sprBalanceSheet_Sheet1.Cells(33, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "TotLongTermInv"
                                                                        sprBalanceSheet_Sheet1.Cells(34, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        Case "TradeInv"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "EquityShares"
                                                                        sprBalanceSheet_Sheet1.Cells(36, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "PreferShares"
                                                                        sprBalanceSheet_Sheet1.Cells(37, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "Debenture"
                                                                        sprBalanceSheet_Sheet1.Cells(38, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "TotTradeInv"
                                                                        sprBalanceSheet_Sheet1.Cells(39, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        Case "TotInvestments"
                                                            sprBalanceSheet_Sheet1.Cells(40, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            ' The largest group, filling rows 44 to 75. Two of its
                                            ' sub-groups, CurrAsset and CurrLiabilitiesProv, nest
                                            ' a further level, so some values sit four elements
                                            ' below the section element.
                                            Case "CurrAssetLoanAdv"
                                                For k As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "CurrAsset"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    ' Inventories goes to the deepest level and fills
                                                                    ' rows 44 to 48. Rows 41 to 43 are not written by
                                                                    ' this method.
                                                                    Case "Inventories"
                                                                        Dim ChildNode1_1_1 As XmlNode = ChildNode1_1.ChildNodes(l)
                                                                        For m As Integer = 0 To ChildNode1_1_1.ChildNodes.Count - 1
                                                                            Select Case ChildNode1_1_1.ChildNodes(m).Name.Replace(strVar, "")
                                                                                Case "StoresConsumables"
                                                                                    sprBalanceSheet_Sheet1.Cells(44, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "RawMatl"
                                                                                    sprBalanceSheet_Sheet1.Cells(45, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "StkInProcess"
                                                                                    sprBalanceSheet_Sheet1.Cells(46, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "FinOrTradGood"
                                                                                    sprBalanceSheet_Sheet1.Cells(47, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "TotInventries"
                                                                                    sprBalanceSheet_Sheet1.Cells(48, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                            End Select
                                                                        Next
                                                                    ' A leaf placed between two groups. The written
                                                                    ' rows, 48, 49, 51 to 53, 54 and 55, follow the
                                                                    ' grid's layout rather than the order the elements
                                                                    ' appear in the XML, because each Case writes its
                                                                    ' own fixed row.
                                                                    Case "SndryDebtors"
                                                                        sprBalanceSheet_Sheet1.Cells(49, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "CashOrBankBal"
                                                                        ' CashinHand, BankBal and TotCashOrBankBal fill rows
                                                                        ' 51 to 53. Row 50 is not written here.
                                                                        Dim ChildNode1_1_1 As XmlNode = ChildNode1_1.ChildNodes(l)
                                                                        For m As Integer = 0 To ChildNode1_1_1.ChildNodes.Count - 1
                                                                            Select Case ChildNode1_1_1.ChildNodes(m).Name.Replace(strVar, "")
                                                                                Case "CashinHand"
                                                                                    sprBalanceSheet_Sheet1.Cells(51, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "BankBal"
                                                                                    sprBalanceSheet_Sheet1.Cells(52, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "TotCashOrBankBal"
                                                                                    sprBalanceSheet_Sheet1.Cells(53, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                            End Select
                                                                        Next
                                                                    Case "OthCurrAsset"
                                                                        sprBalanceSheet_Sheet1.Cells(54, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "TotCurrAsset"
                                                                        sprBalanceSheet_Sheet1.Cells(55, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        ' LoanAdv's leaves fill rows 57 to 60. Row 56 is not
                                                        ' written here.
                                                        Case "LoanAdv"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "AdvRecoverable"
                                                                        sprBalanceSheet_Sheet1.Cells(57, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "Deposits"
                                                                        sprBalanceSheet_Sheet1.Cells(58, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "BalWithRevAuth"
                                                                        sprBalanceSheet_Sheet1.Cells(59, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                    Case "TotLoanAdv"
                                                                        sprBalanceSheet_Sheet1.Cells(60, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        ' Row 61 is a sibling of CurrAsset and LoanAdv under
                                                        ' CurrAssetLoanAdv. It is copied, not summed from
                                                        ' rows 55 and 60.
                                                        Case "TotCurrAssetLoanAdv"
                                                            sprBalanceSheet_Sheet1.Cells(61, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        ' Current liabilities and provisions fill rows 64 to
                                                        ' 74. Their two sub-groups have their own totals in
                                                        ' rows 68 and 73, and a combined total goes to row
                                                        ' 74. Rows 62, 63 and 69 are not written here.
                                                        Case "CurrLiabilitiesProv"
                                                            Dim ChildNode1_1 As XmlNode = ChildNode1.ChildNodes(k)
                                                            For l As Integer = 0 To ChildNode1_1.ChildNodes.Count - 1
                                                                Select Case ChildNode1_1.ChildNodes(l).Name.Replace(strVar, "")
                                                                    Case "CurrLiabilities"
                                                                        Dim ChildNode1_1_1 As XmlNode = ChildNode1_1.ChildNodes(l)
                                                                        For m As Integer = 0 To ChildNode1_1_1.ChildNodes.Count - 1
                                                                            Select Case ChildNode1_1_1.ChildNodes(m).Name.Replace(strVar, "")
                                                                                Case "SundryCred"
                                                                                    sprBalanceSheet_Sheet1.Cells(64, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "LiabForLeasedAsset"
                                                                                    sprBalanceSheet_Sheet1.Cells(65, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "AccrIntonLeasedAsset"
                                                                                    sprBalanceSheet_Sheet1.Cells(66, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "AccrIntNotDue"
                                                                                    sprBalanceSheet_Sheet1.Cells(67, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "TotCurrLiabilities"
                                                                                    sprBalanceSheet_Sheet1.Cells(68, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                            End Select
                                                                        Next
                                                                    Case "Provisions"
                                                                        Dim ChildNode1_1_1 As XmlNode = ChildNode1_1.ChildNodes(l)
                                                                        For m As Integer = 0 To ChildNode1_1_1.ChildNodes.Count - 1
                                                                            Select Case ChildNode1_1_1.ChildNodes(m).Name.Replace(strVar, "")
                                                                                Case "ITProvision"
                                                                                    sprBalanceSheet_Sheet1.Cells(70, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "ELSuperAnnGratProvision"
                                                                                    sprBalanceSheet_Sheet1.Cells(71, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "OthProvision"
                                                                                    sprBalanceSheet_Sheet1.Cells(72, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                                Case "TotProvisions"
                                                                                    sprBalanceSheet_Sheet1.Cells(73, intcolumn).Text = ChildNode1_1_1.ChildNodes(m).InnerText
                                                                            End Select
                                                                        Next
                                                                    Case "TotCurrLiabilitiesProvision"
                                                                        sprBalanceSheet_Sheet1.Cells(74, intcolumn).Text = ChildNode1_1.ChildNodes(l).InnerText
                                                                End Select
                                                            Next
                                                        ' NetCurrAsset goes to row 75 as given. Nothing
                                                        ' derives it from rows 61 and 74.
                                                        Case "NetCurrAsset"
                                                            sprBalanceSheet_Sheet1.Cells(75, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            ' MiscAdjust's leaves fill rows 76 to 79, directly
                                            ' after row 75.
                                            Case "MiscAdjust"
                                                For k As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                                    Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "MiscExpndr"
                                                            sprBalanceSheet_Sheet1.Cells(76, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "DefTaxAsset"
                                                            sprBalanceSheet_Sheet1.Cells(77, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "AccumaltedLosses"
                                                            sprBalanceSheet_Sheet1.Cells(78, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText
                                                        Case "TotMiscAdjust"
                                                            sprBalanceSheet_Sheet1.Cells(79, intcolumn).Text = ChildNode1.ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            ' Row 80 is the last row written by the FundApply
                                            ' branch and holds that branch's total as it appears
                                            ' in the XML.
                                            Case "TotFundApply"
                                                sprBalanceSheet_Sheet1.Cells(80, intcolumn).Text = ChildNode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This branch has no HasChildNodes guard, but an empty element still gives
                        ' a loop that runs zero times. Its leaves fill rows 82 to 85, and row 81
                        ' is not written here.
                        Case "NoBooksOfAccBS"
                            For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Select Case ChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "TotSundryDbtAmt"
                                        ' If an element occurs more than once at the same level,
                                        ' each occurrence is written in turn, so the cell keeps
                                        ' the text of the last one in document order. The same
                                        ' holds for every Case above.
                                        sprBalanceSheet_Sheet1.Cells(82, intcolumn).Text = ChildNode.ChildNodes(j).InnerText
                                    Case "TotSundryCrdAmt"
                                        sprBalanceSheet_Sheet1.Cells(83, intcolumn).Text = ChildNode.ChildNodes(j).InnerText
                                    Case "TotStkInTradAmt"
                                        sprBalanceSheet_Sheet1.Cells(84, intcolumn).Text = ChildNode.ChildNodes(j).InnerText
                                    Case "CashBalAmt"
                                        sprBalanceSheet_Sheet1.Cells(85, intcolumn).Text = ChildNode.ChildNodes(j).InnerText
                                End Select
                            Next
                    End Select
                End If
            Next
        End If

        ''''''Part A  Balance SHeet END''''''''''''''''
    End Sub

End Class
