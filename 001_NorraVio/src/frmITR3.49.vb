' Imports the balance-sheet part of a return from an XML document into the balance-sheet grid on
' the frmITR3 form. ImportPARTA_BS finds one root element by its prefixed name and walks its
' element tree up to five levels deep. Nested Select Case blocks match each element's name with
' the prefix removed and copy the text of each recognised leaf into a fixed row of one column on
' the first sheet of sprBalanceSheet. The grid is the only state it touches, and it shares that
' grid with the rest of the partial class. The caller must pass a namespace manager that already
' resolves the prefix used in the root lookup.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Type
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading.Thread
Imports System.Xml.Serialization
Imports com.ai
Imports Microsoft.Office.Interop
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Windows
Imports System.Security
Imports ElvaTec
Imports System.Xml.XPath.XPathNavigator
Imports com.ai.CAIGlobal
Imports NorraVio.Imports_XMLData
Imports NorraVio.EncryptionHelper
Imports NorraVio.Utility_Functions

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the prefix text placed in front of RootNodeName in the XPath and stripped from
    ''' every element name before matching. For example, with "p:" a child named "p:PropCap" is
    ''' matched as "PropCap". XmlDoc and nsmgr are only read, even though they are passed ByRef.
    ''' Nothing is returned. The only output is text written into sprBalanceSheet.Sheets(0), with
    ''' each XML field tied to one hard-coded row.
    ''' </summary>
    Private Sub ImportPARTA_BS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error moves execution to the next statement, so the caller never sees an
        ' exception and the grid may end up partly filled. For example, if nsmgr cannot resolve
        ' the prefix, SelectSingleNode throws and xmlNode keeps the Nothing it was given when
        ' declared. The check below then exits without writing anything.
        On Error Resume Next
        Dim intCnt As Integer
        Dim xmlNode As XmlNode = Nothing
        Dim xmlChildNode As XmlNode = Nothing
        Dim xmlChildNodeA As XmlNode = Nothing
        Dim xmlChildNodeB As XmlNode = Nothing
        Dim xmlChildNodeC As XmlNode = Nothing
        ' Each nesting depth has its own counter: i walks the root's children, j walks section
        ' groups, k walks subgroups and intCount walks items. The fifth level uses intCount1,
        ' declared inline in each For. Because every For re-initialises its counter, reusing k and
        ' intCount across sibling branches does not carry state between them.
        Dim i, j, k, intCount As Integer
        Dim strNodeNameA, strNodeNameB, strNodeNameC As String
        ' Every write in this method goes to column index 6 of the first sheet, and only the row
        ' index changes from field to field. The row number alone decides which balance-sheet line
        ' a value fills, so moving the output to another column only needs this assignment
        ' changed.
        intCnt = 6
        ' The leading "//" searches the whole document at any depth. With strVar "p:" and
        ' RootNodeName "X" the expression becomes //p:X, and SelectSingleNode returns only the
        ' first match in document order, so any later element with that name is ignored.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root element is absent the grid is left as it was, and cells keep whatever text
        ' an earlier load or the user put there.
        If xmlNode Is Nothing Then Exit Sub

        ' A root with no children skips the walk entirely. Cells are only ever overwritten, never
        ' cleared, so a missing section leaves its rows unchanged.
        If xmlNode.HasChildNodes Then
            For i = 0 To xmlNode.ChildNodes.Count - 1
                xmlChildNode = xmlNode.ChildNodes(i)
                If xmlChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar anywhere in the name, not only a
                    ' leading one. Child elements therefore match whether or not they carry the
                    ' prefix, while the root lookup above still needs it. Nodes whose names match
                    ' no Case fall through with no effect, including text, whitespace and comment
                    ' nodes, whose names begin with "#".
                    Select Case xmlChildNode.Name.Replace(strVar, "")

                        ' Sources of funds fill rows 1 to 23. Groups are matched by name rather
                        ' than position, so their order in the XML does not matter.
                        Case "FundSrc"
                            If xmlChildNode.HasChildNodes Then
                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlChildNodeA = xmlChildNode.ChildNodes(j)
                                    If xmlChildNodeA IsNot Nothing Then
                                        Select Case xmlChildNodeA.Name.Replace(strVar, "")
                                            ' Proprietor's funds: PropCap goes to row 1, the
                                            ' reserve items to rows 3 to 7 and the total to row 8.
                                            ' Row 2 is not written by this method.
                                            Case "PropFund"
                                                For k = 0 To xmlChildNodeA.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeA.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "PropCap"
                                                            ' InnerText is copied as plain text with no numeric
                                                            ' parsing, rounding or validation, so whatever
                                                            ' string the element holds is what the cell shows.
                                                            sprBalanceSheet.Sheets(0).Cells(1, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "ResrNSurp"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            ' Each reserve element maps to exactly one row. If
                                                            ' the same element appears twice under ResrNSurp,
                                                            ' the later one overwrites the earlier value in that
                                                            ' row.
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "RevResr"
                                                                        sprBalanceSheet.Sheets(0).Cells(3, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "CapResr"
                                                                        sprBalanceSheet.Sheets(0).Cells(4, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "StatResr"
                                                                        sprBalanceSheet.Sheets(0).Cells(5, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "OthResr"
                                                                        sprBalanceSheet.Sheets(0).Cells(6, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "TotResrNSurp"
                                                                        sprBalanceSheet.Sheets(0).Cells(7, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText

                                                                End Select
                                                            Next
                                                        ' The total is taken from the document, not added up
                                                        ' from rows 3 to 7, so the grid shows the XML's
                                                        ' figure even when it does not equal the sum of its
                                                        ' parts.
                                                        Case "TotPropFund"
                                                            sprBalanceSheet.Sheets(0).Cells(8, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            ' Loan funds fill rows 11 to 21. Secured loans take
                                            ' rows 11 to 16, unsecured loans rows 18 to 20 and the
                                            ' overall total row 21.
                                            Case "LoanFunds"

                                                For k = 0 To xmlChildNodeA.ChildNodes.Count - 1

                                                    Select Case xmlChildNodeA.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "SecrLoan"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "ForeignCurrLoan"
                                                                        sprBalanceSheet.Sheets(0).Cells(11, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "RupeeLoan"
                                                                        strNodeNameB = xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                        ' RupeeLoan is itself a group. Its bank, others and
                                                                        ' total children are read one level deeper and go to
                                                                        ' rows 13, 14 and 15.
                                                                        xmlChildNodeC = xmlChildNodeB.ChildNodes(intCount)
                                                                        If xmlChildNodeC IsNot Nothing Then
                                                                            ' intCount1 is scoped to this For, so each
                                                                            ' fifth-level loop in the method declares a fresh
                                                                            ' counter that starts at zero.
                                                                            For intCount1 As Integer = 0 To xmlChildNodeC.ChildNodes.Count - 1
                                                                                Select Case xmlChildNodeC.ChildNodes(intCount1).Name.Replace(strVar, "")
                                                                                    Case "FrmBank"
                                                                                        sprBalanceSheet.Sheets(0).Cells(13, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "FrmOthrs"
                                                                                        sprBalanceSheet.Sheets(0).Cells(14, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "TotRupeeLoan"
                                                                                        sprBalanceSheet.Sheets(0).Cells(15, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                End Select
                                                                            Next
                                                                        Else
                                                                            sprBalanceSheet.Sheets(0).Cells(15, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                        End If
                                                                    ' The secured-loan total goes to row 16, after the
                                                                    ' foreign-currency line in row 11 and the rupee
                                                                    ' breakdown in rows 13 to 15.
                                                                    Case "TotSecrLoan"
                                                                        sprBalanceSheet.Sheets(0).Cells(16, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                End Select
                                                            Next
                                                        ' FrmBank and FrmOthrs also appear under RupeeLoan.
                                                        ' Which row a name lands in depends only on the loop
                                                        ' that is running: here they go to rows 18 and 19,
                                                        ' while under RupeeLoan they go to rows 13 and 14.
                                                        Case "UnsecrLoan"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "FrmBank"
                                                                        sprBalanceSheet.Sheets(0).Cells(18, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "FrmOthrs"
                                                                        sprBalanceSheet.Sheets(0).Cells(19, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "TotUnSecrLoan"
                                                                        sprBalanceSheet.Sheets(0).Cells(20, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText

                                                                End Select
                                                            Next

                                                        ' The total of secured and unsecured loans is copied
                                                        ' as given into row 21.
                                                        Case "TotLoanFund"
                                                            sprBalanceSheet.Sheets(0).Cells(21, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                    End Select
                                                Next

                                            Case "DeferredTax"
                                                ' DeferredTax is read at group level as a single
                                                ' value. InnerText joins the text of all
                                                ' descendants, so if the element ever had child
                                                ' elements their texts would arrive concatenated in
                                                ' row 22.
                                                sprBalanceSheet.Sheets(0).Cells(22, intCnt).Text = xmlChildNodeA.InnerText

                                            Case "TotFundSrc"
                                                ' The grand total of sources goes to row 23, the
                                                ' last row written for the FundSrc section.
                                                sprBalanceSheet.Sheets(0).Cells(23, intCnt).Text = xmlChildNodeA.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        ' Application of funds fills rows 25 to 80 and is handled with the same
                        ' group, subgroup and item nesting as the sources section.
                        Case "FundApply"
                            If xmlChildNode.HasChildNodes Then
                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlChildNodeA = xmlChildNode.ChildNodes(j)
                                    If xmlChildNodeA IsNot Nothing Then
                                        Select Case xmlChildNodeA.Name.Replace(strVar, "")
                                            ' Fixed-asset fields are direct leaves of the group
                                            ' and go to rows 25 to 29. Gross block, depreciation,
                                            ' net block, capital work in progress and the total
                                            ' are each copied as given, with no arithmetic between
                                            ' them.
                                            Case "FixedAsset"
                                                For k = 0 To xmlChildNodeA.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeA.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "GrossBlock"
                                                            sprBalanceSheet.Sheets(0).Cells(25, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "Depreciation"
                                                            sprBalanceSheet.Sheets(0).Cells(26, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "NetBlock"
                                                            sprBalanceSheet.Sheets(0).Cells(27, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "CapWrkProg"
                                                            sprBalanceSheet.Sheets(0).Cells(28, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "TotFixedAsset"
                                                            sprBalanceSheet.Sheets(0).Cells(29, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            ' Investments: long-term items go to rows 32 to 34,
                                            ' trade items to rows 36 to 39 and the overall total
                                            ' to row 40.
                                            Case "Investments"
                                                For k = 0 To xmlChildNodeA.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeA.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "LongTermInv"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "GovtOthSecQuoted"
                                                                        sprBalanceSheet.Sheets(0).Cells(32, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "GovOthSecUnQoted"
                                                                        sprBalanceSheet.Sheets(0).Cells(33, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "TotLongTermInv"
                                                                        sprBalanceSheet.Sheets(0).Cells(34, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                End Select
                                                            Next
                                                        Case "TradeInv"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "EquityShares"
                                                                        sprBalanceSheet.Sheets(0).Cells(36, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "PreferShares"
                                                                        sprBalanceSheet.Sheets(0).Cells(37, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "Debenture"
                                                                        sprBalanceSheet.Sheets(0).Cells(38, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "TotTradeInv"
                                                                        sprBalanceSheet.Sheets(0).Cells(39, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText

                                                                End Select
                                                            Next
                                                        Case "TotInvestments"
                                                            sprBalanceSheet.Sheets(0).Cells(40, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            ' This group spans the most rows. Current assets take
                                            ' rows 44 to 55, loans and advances rows 57 to 60,
                                            ' current liabilities and provisions rows 64 to 74,
                                            ' and the net current asset figure row 75.
                                            Case "CurrAssetLoanAdv"
                                                For k = 0 To xmlChildNodeA.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeA.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "CurrAsset"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "Inventories"
                                                                        ' Inventories is a nested group. Its four parts go
                                                                        ' to rows 44 to 47 and its total to row 48.
                                                                        strNodeNameB = xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                        xmlChildNodeC = xmlChildNodeB.ChildNodes(intCount)
                                                                        If xmlChildNodeC IsNot Nothing Then
                                                                            For intCount1 As Integer = 0 To xmlChildNodeC.ChildNodes.Count - 1

                                                                                Select Case xmlChildNodeC.ChildNodes(intCount1).Name.Replace(strVar, "")
                                                                                    Case "StoresConsumables"
                                                                                        sprBalanceSheet.Sheets(0).Cells(44, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "RawMatl"
                                                                                        sprBalanceSheet.Sheets(0).Cells(45, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "StkInProcess"
                                                                                        sprBalanceSheet.Sheets(0).Cells(46, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "FinOrTradGood"
                                                                                        sprBalanceSheet.Sheets(0).Cells(47, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "TotInventries"
                                                                                        sprBalanceSheet.Sheets(0).Cells(48, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                End Select
                                                                            Next
                                                                        Else
                                                                            sprBalanceSheet.Sheets(0).Cells(48, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                        End If
                                                                    ' Sundry debtors is a single leaf and goes to row
                                                                    ' 49, between the inventory and cash breakdowns.
                                                                    Case "SndryDebtors"
                                                                        sprBalanceSheet.Sheets(0).Cells(49, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    ' Cash and bank balance is a nested group: cash in
                                                                    ' hand goes to row 51, bank balance to row 52 and
                                                                    ' their total to row 53.
                                                                    Case "CashOrBankBal"
                                                                        strNodeNameB = xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                        xmlChildNodeC = xmlChildNodeB.ChildNodes(intCount)
                                                                        If xmlChildNodeC IsNot Nothing Then
                                                                            For intCount1 As Integer = 0 To xmlChildNodeC.ChildNodes.Count - 1
                                                                                Select Case xmlChildNodeC.ChildNodes(intCount1).Name.Replace(strVar, "")
                                                                                    Case "CashinHand"
                                                                                        sprBalanceSheet.Sheets(0).Cells(51, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "BankBal"
                                                                                        sprBalanceSheet.Sheets(0).Cells(52, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "TotCashOrBankBal"
                                                                                        sprBalanceSheet.Sheets(0).Cells(53, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                End Select
                                                                            Next
                                                                        Else
                                                                            sprBalanceSheet.Sheets(0).Cells(53, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                        End If

                                                                    Case "OthCurrAsset"
                                                                        sprBalanceSheet.Sheets(0).Cells(54, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "TotCurrAsset"
                                                                        sprBalanceSheet.Sheets(0).Cells(55, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                End Select
                                                            Next
                                                        ' Loans and advances items go to rows 57 to 59, and
                                                        ' the TotLoanAdv element goes to row 60.
                                                        Case "LoanAdv"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "AdvRecoverable"
                                                                        sprBalanceSheet.Sheets(0).Cells(57, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "Deposits"
                                                                        sprBalanceSheet.Sheets(0).Cells(58, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "BalWithRevAuth"
                                                                        sprBalanceSheet.Sheets(0).Cells(59, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                    Case "TotLoanAdv"
                                                                        sprBalanceSheet.Sheets(0).Cells(60, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                End Select
                                                            Next
                                                        Case "TotCurrAssetLoanAdv"
                                                            sprBalanceSheet.Sheets(0).Cells(60, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        ' Liabilities and provisions has two nested groups
                                                        ' and a total. Current liabilities take rows 64 to
                                                        ' 68, provisions rows 70 to 73 and the combined
                                                        ' total row 74.
                                                        Case "CurrLiabilitiesProv"
                                                            xmlChildNodeB = xmlChildNodeA.ChildNodes(k)
                                                            For intCount = 0 To xmlChildNodeB.ChildNodes.Count - 1
                                                                Select Case xmlChildNodeB.ChildNodes(intCount).Name.Replace(strVar, "")
                                                                    Case "CurrLiabilities"
                                                                        ' The five children of CurrLiabilities are matched
                                                                        ' one level deeper, in the same way as the
                                                                        ' Inventories and CashOrBankBal groups.
                                                                        xmlChildNodeC = xmlChildNodeB.ChildNodes(intCount)
                                                                        If xmlChildNodeC IsNot Nothing Then
                                                                            For intCount1 As Integer = 0 To xmlChildNodeC.ChildNodes.Count - 1
                                                                                Select Case xmlChildNodeC.ChildNodes(intCount1).Name.Replace(strVar, "")
                                                                                    Case "SundryCred"
                                                                                        sprBalanceSheet.Sheets(0).Cells(64, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "LiabForLeasedAsset"

                                                                                        sprBalanceSheet.Sheets(0).Cells(65, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "AccrIntonLeasedAsset"
                                                                                        sprBalanceSheet.Sheets(0).Cells(66, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "AccrIntNotDue"
                                                                                        sprBalanceSheet.Sheets(0).Cells(67, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "TotCurrLiabilities"
                                                                                        sprBalanceSheet.Sheets(0).Cells(68, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText

                                                                                End Select
                                                                            Next

                                                                        End If
                                                                    ' The three provision kinds go to rows 70 to 72 and
                                                                    ' their total to row 73.
                                                                    Case "Provisions"
                                                                        xmlChildNodeC = xmlChildNodeB.ChildNodes(intCount)
                                                                        If xmlChildNodeC IsNot Nothing Then
                                                                            For intCount1 As Integer = 0 To xmlChildNodeC.ChildNodes.Count - 1
                                                                                Select Case xmlChildNodeC.ChildNodes(intCount1).Name.Replace(strVar, "")
                                                                                    Case "ITProvision"
                                                                                        sprBalanceSheet.Sheets(0).Cells(70, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "ELSuperAnnGratProvision"
                                                                                        sprBalanceSheet.Sheets(0).Cells(71, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "OthProvision"
                                                                                        sprBalanceSheet.Sheets(0).Cells(72, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText
                                                                                    Case "TotProvisions"
                                                                                        sprBalanceSheet.Sheets(0).Cells(73, intCnt).Text = xmlChildNodeC.ChildNodes(intCount1).InnerText

                                                                                End Select
                                                                            Next
                                                                        End If
                                                                    ' This combined figure sits directly under
                                                                    ' CurrLiabilitiesProv, beside its two subgroups, so
                                                                    ' it is read at the item level rather than inside
                                                                    ' either subgroup.
                                                                    Case "TotCurrLiabilitiesProvision"
                                                                        sprBalanceSheet.Sheets(0).Cells(74, intCnt).Text = xmlChildNodeB.ChildNodes(intCount).InnerText
                                                                End Select
                                                            Next
                                                        ' Net current assets is read from the document into
                                                        ' row 75. It is not worked out from the asset and
                                                        ' liability rows above.
                                                        Case "NetCurrAsset"
                                                            sprBalanceSheet.Sheets(0).Cells(75, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            ' Miscellaneous adjustments follow straight on at rows
                                            ' 76 to 79, with no unused row after row 75.
                                            Case "MiscAdjust"
                                                For k = 0 To xmlChildNodeA.ChildNodes.Count - 1
                                                    Select Case xmlChildNodeA.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "MiscExpndr"
                                                            sprBalanceSheet.Sheets(0).Cells(76, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "DefTaxAsset"
                                                            sprBalanceSheet.Sheets(0).Cells(77, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "AccumaltedLosses"
                                                            sprBalanceSheet.Sheets(0).Cells(78, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText
                                                        Case "TotMiscAdjust"
                                                            sprBalanceSheet.Sheets(0).Cells(79, intCnt).Text = xmlChildNodeA.ChildNodes(k).InnerText

                                                    End Select
                                                Next
                                            ' The application total goes to row 80, the last row
                                            ' of the FundApply section.
                                            Case "TotFundApply"
                                                sprBalanceSheet.Sheets(0).Cells(80, intCnt).Text = xmlChildNodeA.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This section has no subgroups: its four amounts are direct children and
                        ' go to rows 82 to 85. There is no HasChildNodes check here, but with zero
                        ' children the loop simply does not run.
                        Case "NoBooksOfAccBS"
                            For k = 0 To xmlChildNode.ChildNodes.Count - 1

                                ' k walks this section's children directly, and the j and intCount
                                ' levels used by the other sections are not involved.
                                Select Case xmlChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                    Case "TotSundryDbtAmt"
                                        sprBalanceSheet.Sheets(0).Cells(82, intCnt).Text = xmlChildNode.ChildNodes(k).InnerText
                                    Case "TotSundryCrdAmt"
                                        sprBalanceSheet.Sheets(0).Cells(83, intCnt).Text = xmlChildNode.ChildNodes(k).InnerText
                                    Case "TotStkInTradAmt"
                                        sprBalanceSheet.Sheets(0).Cells(84, intCnt).Text = xmlChildNode.ChildNodes(k).InnerText
                                    Case "CashBalAmt"
                                        sprBalanceSheet.Sheets(0).Cells(85, intCnt).Text = xmlChildNode.ChildNodes(k).InnerText

                                End Select
                            Next
                    End Select
                End If
            Next
        End If

    End Sub

End Class
