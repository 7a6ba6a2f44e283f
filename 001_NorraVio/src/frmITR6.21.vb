' Copies the values of one XML section into a form's spreadsheet grids: a main sheet of fixed rows
' and four detail sheets that take repeating entries. One XPath query finds the section's root
' element. The code then walks its children, branching on each element name after the prefix in
' strVar is removed. Each single value lands in a fixed row of column 5 of the main sheet. Each
' repeating entry appends a description and amount row to a detail sheet through its own row
' counter. Text becomes numbers through Val, and On Error Resume Next lets a missing or malformed
' node skip only its own assignment.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    'Income and Expenditure Account
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, an exception skips only the failing statement and execution carries on
        ' with the next one. For example, reading InnerText from a child index the element does
        ' not have fails on Nothing, so that one cell keeps whatever it already held. Option
        ' Strict Off at the top of the file allows the late-bound arithmetic on cell values
        ' further down. XmlDoc and nsmgr are passed ByRef but are only read here.
        On Error Resume Next
        ' Every single value on the main sheet goes into this column. The detail sheets instead
        ' use column 0 for the description text and column 1 for the amount.
        Dim lCol As Integer = 5

        Dim objNode As XmlNode
        Dim childNode As XmlNode
        Dim strNodeName As String

        Dim greatgrandchildNode As XmlNode

        ' Each counter holds the next free row in one detail sheet. They are declared at method
        ' level, so entries from every matching element in one call keep appending in document
        ' order. They restart at 0 on each call, so writing always begins at the top row of each
        ' detail sheet.
        Dim IncomeROW As Integer = 0
        Dim ExpenseROW As Integer = 0
        Dim DeprROW As Integer = 0
        Dim BadDebtROW As Integer = 0

        ' The "//" axis matches the first element in document order anywhere in the document whose
        ' qualified name is strVar followed by RootNodeName. Only that one element is read, even
        ' if later ones exist. nsmgr has to resolve the prefix in strVar for the query to run.
        objNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' objNode starts as Nothing. It stays Nothing both when no element matches and when the
        ' query itself throws, because Resume Next skips the failed assignment. In either case the
        ' method returns without touching any sheet.
        If objNode Is Nothing Then Exit Sub

        If objNode.HasChildNodes() Then
            ' The XML is never modified here, so the child count stays fixed while this index loop
            ' runs. Non-element children such as text or comment nodes have names like "#text",
            ' which match no Case below and are passed over.
            For i As Integer = 0 To objNode.ChildNodes.Count - 1
                childNode = objNode.ChildNodes(i)
                If childNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not only a leading
                    ' one. So strVar must hold the whole prefix text, separator included, for the
                    ' Case labels to match. For example, with strVar "p:" the name "p:CreditsToPL"
                    ' becomes "CreditsToPL". The Select below evaluates this value once, so the
                    ' inner loops can safely reuse strNodeName for their own names.
                    strNodeName = childNode.Name.Replace(strVar, "")
                    ' Only three top-level elements are handled: CreditsToPL, DebitsToPL and
                    ' NoBooksOfAccPL. Any other child of the root is ignored.
                    Select Case strNodeName
                        Case "CreditsToPL"
                            If childNode.HasChildNodes Then
                                For CreditNodeCount As Integer = 0 To childNode.ChildNodes.Count - 1


                                    ' Children of CreditsToPL are matched by name, so their order
                                    ' in the XML does not matter. Any name not listed leaves the
                                    ' sheet unchanged.
                                    greatgrandchildNode = childNode.ChildNodes(CreditNodeCount)
                                    Select Case greatgrandchildNode.Name.Replace(strVar, "")
                                        Case "SaleOfGoods"
                                            ' Val reads the leading number and stops at the first
                                            ' character it cannot parse. Val("12500.75") gives
                                            ' 12500.75, Val("1,500") gives 1, and empty text gives
                                            ' 0. The main sheet is never cleared here, so an
                                            ' element that is absent from the XML leaves its row
                                            ' holding any earlier value.
                                            sprPLAccount_Sheet1.Cells(2, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "SaleOfServices"
                                            sprPLAccount_Sheet1.Cells(3, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "OtherOperatingRevenueDtls"
                                            ' The sheet gains one row whenever the counter reaches
                                            ' the next-to-last row, so one spare row always stays
                                            ' after the newest entry. Take a sheet with RowCount
                                            ' 3: entries at rows 0 and 1 are written without
                                            ' growth (0 and 1 are below 2). The entry at row 2
                                            ' first raises RowCount to 4, and the next entry at
                                            ' row 3 raises it to 5.
                                            If IncomeROW >= sprPLDetails1_Sheet1.RowCount - 1 Then
                                                sprPLDetails1_Sheet1.RowCount += 1
                                            End If
                                            ' This is read by position: child 0 is taken as the
                                            ' description and child 1 as the amount. An extra or
                                            ' reordered child, comment nodes included, moves the
                                            ' values into the wrong columns.
                                            sprPLDetails1_Sheet1.Cells(IncomeROW, 0).Text = greatgrandchildNode.ChildNodes(0).InnerText
                                            sprPLDetails1_Sheet1.Cells(IncomeROW, 1).Value = Val(greatgrandchildNode.ChildNodes(1).InnerText)
                                            IncomeROW += 1

                                        Case "OperatingRevenueTotAmt"
                                            ' Totals such as this one are copied as supplied in
                                            ' the XML. They are not recomputed from the rows above
                                            ' or from the detail sheet, so a mismatch in the XML
                                            ' is carried over unchanged.
                                            sprPLAccount_Sheet1.Cells(4, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "IntrstIncaseOfForeignComp"
                                            sprPLAccount_Sheet1.Cells(5, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "OtherFinanceServices"
                                            sprPLAccount_Sheet1.Cells(6, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "BusinessReceipts"
                                            sprPLAccount_Sheet1.Cells(7, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "ExciseCustomsVAT"
                                            ' The duties and taxes are nested one level deeper and
                                            ' matched by name into rows 9 through 17. Row 8 is
                                            ' never written by this method.
                                            If greatgrandchildNode.HasChildNodes Then

                                                For cnt As Integer = 0 To greatgrandchildNode.ChildNodes.Count - 1

                                                    ' This reuses strNodeName for the inner name. That
                                                    ' is safe because the enclosing Select has already
                                                    ' chosen its branch.
                                                    strNodeName = greatgrandchildNode.ChildNodes(cnt).Name.Replace(strVar, "")
                                                    Select Case strNodeName
                                                        Case "UnionExciseDuty"
                                                            sprPLAccount_Sheet1.Cells(9, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ServiceTax"
                                                            sprPLAccount_Sheet1.Cells(10, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "VATorSaleTax"
                                                            sprPLAccount_Sheet1.Cells(11, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "CentralGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(12, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "StateGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(13, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "IntegratedGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(14, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "UnionTerrGoodServiceTax"
                                                            sprPLAccount_Sheet1.Cells(15, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "OthDutyTaxCess"
                                                            sprPLAccount_Sheet1.Cells(16, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "TotExciseCustomsVAT"
                                                            sprPLAccount_Sheet1.Cells(17, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)

                                                    End Select
                                                Next
                                            End If
                                        Case "TotRevenueFrmOperations"
                                            ' The operating total goes to row 18. Row 19 is not
                                            ' written here, and the other-income group starts at
                                            ' row 20.
                                            sprPLAccount_Sheet1.Cells(18, lCol).Value = Val(greatgrandchildNode.InnerText)
                                        Case "OthIncome"
                                            ' Other-income items are matched by name into rows 20
                                            ' through 30. The repeating OtherIncDtls entries
                                            ' inside the group go to the second detail sheet
                                            ' instead.
                                            If greatgrandchildNode.HasChildNodes Then

                                                For cnt As Integer = 0 To greatgrandchildNode.ChildNodes.Count - 1

                                                    strNodeName = greatgrandchildNode.ChildNodes(cnt).Name.Replace(strVar, "")
                                                    Select Case strNodeName
                                                        Case "InterestInc"
                                                            sprPLAccount_Sheet1.Cells(20, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "Dividends"
                                                            sprPLAccount_Sheet1.Cells(21, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ProfitOnSaleFixedAsset"
                                                            sprPLAccount_Sheet1.Cells(22, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ProfitOnInvChrSTT"
                                                            sprPLAccount_Sheet1.Cells(23, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ProfitOnOthInv"
                                                            sprPLAccount_Sheet1.Cells(24, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "RentInc"
                                                            sprPLAccount_Sheet1.Cells(25, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "Comissions"
                                                            sprPLAccount_Sheet1.Cells(26, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ProfitOnCurrFluct"
                                                            sprPLAccount_Sheet1.Cells(27, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ProfitOnAgriIncome"
                                                            sprPLAccount_Sheet1.Cells(28, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "OtherIncDtls"
                                                            ' This uses the same growth rule as the first detail
                                                            ' sheet, with its own counter. Entries from several
                                                            ' OthIncome groups across the credit section
                                                            ' therefore continue one after another instead of
                                                            ' restarting at row 0.
                                                            If ExpenseROW >= sprPLDetails2_Sheet1.RowCount - 1 Then
                                                                sprPLDetails2_Sheet1.RowCount += 1
                                                            End If
                                                            ' Description and amount are taken by position from
                                                            ' the entry's first two children, the same layout as
                                                            ' the operating-revenue details.
                                                            sprPLDetails2_Sheet1.Cells(ExpenseROW, 0).Text = greatgrandchildNode.ChildNodes(cnt).ChildNodes(0).InnerText
                                                            sprPLDetails2_Sheet1.Cells(ExpenseROW, 1).Value = Val(greatgrandchildNode.ChildNodes(cnt).ChildNodes(1).InnerText)
                                                            ExpenseROW += 1
                                                        Case "MiscOthIncome"
                                                            sprPLAccount_Sheet1.Cells(29, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "TotOthIncome"
                                                            sprPLAccount_Sheet1.Cells(30, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        Case "ClosingStockDtls"
                                            ' Closing stock is matched by name into rows 32
                                            ' through 35. Opening stock in the debit section is
                                            ' instead read by position, so the two groups react
                                            ' differently to reordered XML.
                                            If greatgrandchildNode.HasChildNodes Then

                                                For cnt As Integer = 0 To greatgrandchildNode.ChildNodes.Count - 1

                                                    strNodeName = greatgrandchildNode.ChildNodes(cnt).Name.Replace(strVar, "")
                                                    Select Case strNodeName
                                                        Case "RawMaterial"
                                                            sprPLAccount_Sheet1.Cells(32, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "WorkInProgress"
                                                            sprPLAccount_Sheet1.Cells(33, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "FinishedGoods"
                                                            sprPLAccount_Sheet1.Cells(34, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)
                                                        Case "ClosingStock"
                                                            sprPLAccount_Sheet1.Cells(35, lCol).Value = Val(greatgrandchildNode.ChildNodes(cnt).InnerText)

                                                    End Select
                                                Next
                                            End If
                                        Case "TotCreditsToPL"
                                            ' The credit total fills row 36, the last credit row.
                                            ' Row 37 is not written, and the debit rows start at
                                            ' 38.
                                            sprPLAccount_Sheet1.Cells(36, lCol).Value = Val(greatgrandchildNode.InnerText)
                                    End Select
                                Next
                            End If

                        Case "DebitsToPL"
                            ' DebitsToPL holds two kinds of child that the code handles:
                            ' DebitPlAcnt with the expense lines and TaxProvAppr with the tax and
                            ' appropriation lines. Both are matched by name at this level.
                            If childNode.HasChildNodes Then
                                For k As Integer = 0 To childNode.ChildNodes.Count - 1
                                    greatgrandchildNode = childNode.ChildNodes(k)
                                    Select Case greatgrandchildNode.Name.Replace(strVar, "")
                                        Case "DebitPlAcnt"
                                            If greatgrandchildNode.HasChildNodes Then
                                                ' The expense entries are matched by name. Several
                                                ' of them, though, read their own children by index,
                                                ' which ties those rows to a fixed child order.
                                                For m As Integer = 0 To greatgrandchildNode.ChildNodes.Count - 1


                                                    strNodeName = greatgrandchildNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Select Case strNodeName
                                                        Case "OpeningStockDtls"
                                                            ' These are four positional children for rows 38 to
                                                            ' 41. If one is missing, only that row's assignment
                                                            ' fails and is skipped; the other rows are still
                                                            ' filled from their indexes.
                                                            sprPLAccount_Sheet1.Cells(38, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(39, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(40, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(41, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(3).InnerText)
                                                        Case "Purchases"
                                                            sprPLAccount_Sheet1.Cells(42, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "DutyTaxPay"
                                                            ' The values sit two levels down, under the first
                                                            ' child of DutyTaxPay. Its twelve children fill rows
                                                            ' 44 to 55 in order, and row 43 is not written.
                                                            sprPLAccount_Sheet1.Cells(44, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(45, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(46, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(47, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(48, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(49, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(5).InnerText)
                                                            sprPLAccount_Sheet1.Cells(50, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(6).InnerText)
                                                            sprPLAccount_Sheet1.Cells(51, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(7).InnerText)
                                                            sprPLAccount_Sheet1.Cells(52, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(8).InnerText)
                                                            sprPLAccount_Sheet1.Cells(53, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(9).InnerText)
                                                            sprPLAccount_Sheet1.Cells(54, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(10).InnerText)
                                                            sprPLAccount_Sheet1.Cells(55, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(11).InnerText)
                                                        Case "Freight"
                                                            sprPLAccount_Sheet1.Cells(56, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "ConsumptionOfStores"
                                                            sprPLAccount_Sheet1.Cells(57, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "PowerFuel"
                                                            sprPLAccount_Sheet1.Cells(58, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "RentExpdr"
                                                            sprPLAccount_Sheet1.Cells(59, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "RepairsBldg"
                                                            sprPLAccount_Sheet1.Cells(60, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "RepairMach"
                                                            sprPLAccount_Sheet1.Cells(61, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "EmployeeComp"
                                                            ' Children 0 to 10 fill rows 63 to 73 by position.
                                                            ' Child 11 is a flag shown as text in row 74, and
                                                            ' child 12 fills row 75, so the element must keep
                                                            ' exactly this child order.
                                                            sprPLAccount_Sheet1.Cells(63, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(64, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(65, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(66, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(67, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(68, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(5).InnerText)
                                                            sprPLAccount_Sheet1.Cells(69, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(6).InnerText)
                                                            sprPLAccount_Sheet1.Cells(70, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(7).InnerText)
                                                            sprPLAccount_Sheet1.Cells(71, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(8).InnerText)
                                                            sprPLAccount_Sheet1.Cells(72, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(9).InnerText)
                                                            sprPLAccount_Sheet1.Cells(73, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(10).InnerText)
                                                            ' The comparison is case-sensitive and exact, so
                                                            ' only "Y" becomes "Yes". Text such as "y", "Yes" or
                                                            ' an empty value all show "No". The cell gets Text
                                                            ' rather than a numeric Value.
                                                            If greatgrandchildNode.ChildNodes(m).ChildNodes(11).InnerText = "Y" Then
                                                                sprPLAccount_Sheet1.Cells(74, lCol).Text = "Yes"
                                                            Else
                                                                sprPLAccount_Sheet1.Cells(74, lCol).Text = "No"
                                                            End If
                                                            sprPLAccount_Sheet1.Cells(75, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(12).InnerText)
                                                        Case "Insurances"
                                                            ' Five positional children fill rows 77 to 81. The
                                                            ' single-value items that follow are matched by name
                                                            ' into rows 82 to 87.
                                                            sprPLAccount_Sheet1.Cells(77, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(78, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(79, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(80, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(81, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(4).InnerText)
                                                        Case "StaffWelfareExp"
                                                            sprPLAccount_Sheet1.Cells(82, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Entertainment"
                                                            sprPLAccount_Sheet1.Cells(83, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Hospitality"
                                                            sprPLAccount_Sheet1.Cells(84, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Conference"
                                                            sprPLAccount_Sheet1.Cells(85, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "SalePromoExp"
                                                            sprPLAccount_Sheet1.Cells(86, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Advertisement"
                                                            sprPLAccount_Sheet1.Cells(87, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "CommissionExpdrDtls"
                                                            ' This group and the two that follow each read three
                                                            ' positional children. They fill rows 89–91, 93–95
                                                            ' and 97–99, and the rows between the groups are not
                                                            ' written.
                                                            sprPLAccount_Sheet1.Cells(89, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(90, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(91, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                        Case "RoyalityDtls"
                                                            sprPLAccount_Sheet1.Cells(93, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(94, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(95, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                        Case "ProfessionalConstDtls"
                                                            sprPLAccount_Sheet1.Cells(97, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(98, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(99, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                        Case "HotelBoardLodge"
                                                            sprPLAccount_Sheet1.Cells(100, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "TravelExp"
                                                            sprPLAccount_Sheet1.Cells(101, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "ForeignTravelExp"
                                                            sprPLAccount_Sheet1.Cells(102, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "ConveyanceExp"
                                                            sprPLAccount_Sheet1.Cells(103, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "TelephoneExp"
                                                            sprPLAccount_Sheet1.Cells(104, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "GuestHouseExp"
                                                            sprPLAccount_Sheet1.Cells(105, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "ClubExp"
                                                            sprPLAccount_Sheet1.Cells(106, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "FestivalCelebExp"
                                                            sprPLAccount_Sheet1.Cells(107, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Scholarship"
                                                            sprPLAccount_Sheet1.Cells(108, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Gift"
                                                            sprPLAccount_Sheet1.Cells(109, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Donation"
                                                            sprPLAccount_Sheet1.Cells(110, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "RatesTaxesPays"
                                                            ' This follows the same two-level layout as
                                                            ' DutyTaxPay: ten grandchildren under the first
                                                            ' child fill rows 112 to 121.
                                                            sprPLAccount_Sheet1.Cells(112, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(113, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(114, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(115, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(116, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(117, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(5).InnerText)
                                                            sprPLAccount_Sheet1.Cells(118, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(6).InnerText)
                                                            sprPLAccount_Sheet1.Cells(119, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(7).InnerText)
                                                            sprPLAccount_Sheet1.Cells(120, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(8).InnerText)
                                                            sprPLAccount_Sheet1.Cells(121, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).ChildNodes(9).InnerText)
                                                        Case "AuditFee"
                                                            sprPLAccount_Sheet1.Cells(122, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "OtherExpensesDtls"
                                                            ' Repeating other-expense entries go to the third
                                                            ' detail sheet. They use the shared counter and the
                                                            ' same growth rule, with description in column 0 and
                                                            ' amount in column 1 by position.
                                                            If DeprROW >= sprPLDetails3_Sheet1.RowCount - 1 Then
                                                                sprPLDetails3_Sheet1.RowCount += 1
                                                            End If
                                                            sprPLDetails3_Sheet1.Cells(DeprROW, 0).Text = greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText
                                                            sprPLDetails3_Sheet1.Cells(DeprROW, 1).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            DeprROW += 1
                                                        Case "OtherExpenses"
                                                            sprPLAccount_Sheet1.Cells(123, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "BadDebtDtls"
                                                            ' A Dim with an initializer runs again each time
                                                            ' execution reaches it. So every BadDebtDtls element
                                                            ' starts filling the fourth detail sheet from row 0.
                                                            Dim BadDebtDtlROW As Integer = 0

                                                            ' The fourth detail sheet is cleared before each
                                                            ' BadDebtDtls element is processed. If the XML holds
                                                            ' several such elements, the sheet ends up showing
                                                            ' only the entries of the last one.
                                                            sprPLDetails4_Sheet1.ClearRange(0, 0, sprPLDetails4_Sheet1.RowCount - 1, sprPLDetails4_Sheet1.ColumnCount - 1, True)
                                                            If greatgrandchildNode.ChildNodes(m).HasChildNodes Then
                                                                ' Row 124 is reset to 0 only when the element has
                                                                ' children, so it can hold a running sum. An empty
                                                                ' BadDebtDtls element leaves the old value in place,
                                                                ' although the detail sheet above was still cleared.
                                                                sprPLAccount_Sheet1.Cells(124, lCol).Value = 0

                                                                ' The children are a mix: repeating BadDebtAmtDtls
                                                                ' entries plus three single values, all matched by
                                                                ' name. Their order therefore does not matter.
                                                                For p As Integer = 0 To greatgrandchildNode.ChildNodes(m).ChildNodes.Count - 1
                                                                    Select Case greatgrandchildNode.ChildNodes(m).ChildNodes(p).Name.Replace(strVar, "")

                                                                        Case "BadDebtAmtDtls"

                                                                            ' This uses the same growth rule as the other detail
                                                                            ' sheets, with a spare row kept after the newest
                                                                            ' entry.
                                                                            If BadDebtDtlROW >= sprPLDetails4_Sheet1.RowCount - 1 Then
                                                                                sprPLDetails4_Sheet1.RowCount += 1
                                                                            End If
                                                                            sprPLDetails4_Sheet1.Cells(BadDebtDtlROW, 0).Text = greatgrandchildNode.ChildNodes(m).ChildNodes(p).ChildNodes(0).InnerText
                                                                            sprPLDetails4_Sheet1.Cells(BadDebtDtlROW, 1).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(p).ChildNodes(1).InnerText)
                                                                            ' Row 124 is worked out here rather than read from
                                                                            ' the XML: it is the sum of every entry amount.
                                                                            ' Because the cell value is an Object, Option Strict
                                                                            ' Off lets this addition bind at run time. For
                                                                            ' example, entry amounts "40000" and "2500.50" give
                                                                            ' 0 + 40000 + 2500.5 = 42500.5. An amount Val cannot
                                                                            ' parse adds 0.
                                                                            sprPLAccount_Sheet1.Cells(124, lCol).Value = sprPLAccount_Sheet1.Cells(124, lCol).Value + Val(greatgrandchildNode.ChildNodes(m).ChildNodes(p).ChildNodes(1).InnerText)
                                                                            BadDebtDtlROW += 1

                                                                        Case "OthersWherePANNotAvlble"
                                                                            ' These three single values fill rows 125 to 127 and
                                                                            ' do not add into the sum in row 124.
                                                                            sprPLAccount_Sheet1.Cells(125, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(p).InnerText)
                                                                        Case "OthersAmtLt1Lakh"
                                                                            sprPLAccount_Sheet1.Cells(126, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(p).InnerText)
                                                                        Case "BadDebt"
                                                                            sprPLAccount_Sheet1.Cells(127, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(p).InnerText)
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "ProvForBadDoubtDebt"
                                                            ' Provisions and the first subtotal fill rows 128 to
                                                            ' 130 by name. Row 131 is not written.
                                                            sprPLAccount_Sheet1.Cells(128, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "OthProvisionsExpdr"
                                                            sprPLAccount_Sheet1.Cells(129, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "PBIDTA"
                                                            sprPLAccount_Sheet1.Cells(130, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "InterestExpdrtDtls"
                                                            ' Three positional children fill rows 132 to 134.
                                                            ' The depreciation amount and PBT that follow go to
                                                            ' rows 135 and 136.
                                                            sprPLAccount_Sheet1.Cells(132, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(133, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(134, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                        Case "DepreciationAmort"
                                                            sprPLAccount_Sheet1.Cells(135, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "PBT"
                                                            sprPLAccount_Sheet1.Cells(136, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                    End Select
                                                Next
                                            End If
                                        Case "TaxProvAppr"
                                            ' TaxProvAppr is a sibling of DebitPlAcnt inside
                                            ' DebitsToPL. It holds the tax and appropriation lines
                                            ' for rows 137 to 149.
                                            If greatgrandchildNode.HasChildNodes Then
                                                For m As Integer = 0 To greatgrandchildNode.ChildNodes.Count - 1
                                                    strNodeName = greatgrandchildNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Select Case strNodeName
                                                        Case "ProvForCurrTax"
                                                            ' Like the other totals, profit after tax and the
                                                            ' amount available are taken from the XML as
                                                            ' supplied, not derived from the rows above them.
                                                            sprPLAccount_Sheet1.Cells(137, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "ProvDefTax"
                                                            sprPLAccount_Sheet1.Cells(138, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "ProfitAfterTax"
                                                            sprPLAccount_Sheet1.Cells(139, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "BalBFPrevYr"
                                                            sprPLAccount_Sheet1.Cells(140, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "AmtAvlAppr"
                                                            sprPLAccount_Sheet1.Cells(141, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                        Case "Appropriations"
                                                            ' Appropriations are read by position from the
                                                            ' element's children into the rows starting at 143,
                                                            ' so they depend on a fixed child order.
                                                            sprPLAccount_Sheet1.Cells(143, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(144, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(145, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(146, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(147, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(148, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).ChildNodes(4).InnerText)
                                                        Case "PartnerAccBalTrf"
                                                            ' The partner account transfer fills row 149, the
                                                            ' last row written from the debit section.
                                                            sprPLAccount_Sheet1.Cells(149, lCol).Value = Val(greatgrandchildNode.ChildNodes(m).InnerText)
                                                    End Select
                                                Next
                                            End If
                                    End Select

                                Next
                            End If

                        Case "NoBooksOfAccPL"
                            ' NoBooksOfAccPL is a direct child of the root, not part of the credit
                            ' or debit sections. Its first four children fill rows 151 to 154 by
                            ' position, and row 150 is not written.
                            sprPLAccount_Sheet1.Cells(151, lCol).Value = Val(childNode.ChildNodes(0).InnerText)
                            sprPLAccount_Sheet1.Cells(152, lCol).Value = Val(childNode.ChildNodes(1).InnerText)
                            sprPLAccount_Sheet1.Cells(153, lCol).Value = Val(childNode.ChildNodes(2).InnerText)
                            sprPLAccount_Sheet1.Cells(154, lCol).Value = Val(childNode.ChildNodes(3).InnerText)

                    End Select
                End If
            Next
        End If

    End Sub
End Class
