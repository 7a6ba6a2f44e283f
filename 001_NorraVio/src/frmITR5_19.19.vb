' Reads the financial statements of an ITR-5 return from XmlDoc into the form. It does this in
' three fixed stages: the manufacturing account, then the trading account, then the
' profit-and-loss account. Each stage finds its section with one XPath search resolved through
' nsmgr, matches the section's child elements by name, and copies their text into fixed rows of
' column 6 on sprManuAc_Sheet1, sprTrading_Sheet1 or sprPLAccount_Sheet1. Repeating detail
' elements each become a new row in a DataTable stamped with intAssesseeNo, strAY and the type
' ITR-5, and presumptive-business entries are appended to sprBusinessActivity_Sheet1. A missing
' section only skips that section and the next stage still runs. XmlDoc, nsmgr, strVar, the sheets
' and the tables must all be set up before the call.
Imports System.Xml

Partial Public Class frmITR5_19
    Inherits Form

    ''' <summary>
    ''' Overwrites individual cells and appends to dtPL_TR_OOR, dtPL_TR_ODE, dtPL_AOI, dtPL_OthEx,
    ''' dtPL_BadD, dtPL_OthBadD and dtPL_44AE. It also adds rows to the business-activity sheet. It
    ''' clears none of these first, so calling it twice appends the detail rows and
    ''' business-activity rows twice. Values are copied as element text without parsing. The only
    ''' arithmetic is the three running totals built with Val, in trading row 25 and profit-and-loss
    ''' rows 84 and 85.
    ''' </summary>
    Private Sub ImportPartA_PL()
        ' Any runtime error resumes at the very next statement, and nothing is reported to the
        ' caller. Examples are a DataRow column the table lacks, a cell outside the sheet, a
        ' failed CShort, or a null child in the Appropriations case. A bad element therefore
        ' leaves only its own cell or field unchanged while the rest of the import carries on. The
        ' flip side is that a failed import can look complete.
        On Error Resume Next
        ' These two Short counters are shared by every section for the outer loop and the first
        ' inner loop. Assigning a child index above 32,767 to them overflows, so each walk is
        ' bounded by that count. Deeper loops use the separate counters i1c, i1d and i1e, so an
        ' inner loop never disturbs the counter of the loop around it.
        Dim i1a, i1b As Short
        ' nodeList holds the one section element returned by each SelectSingleNode call; it is a
        ' single node, not a list. ocNode holds the current direct child of that section. Both
        ' variables are reused by all three stages.
        Dim nodeList, ocNode As XmlNode
        ' Every value read from the file goes into column 6 of whichever sheet is being filled.
        ' Column 5 of the same rows is only read, through its Tag, to label the detail rows added
        ' to the DataTables. The bad-debt total in row 84 writes column 6 by literal, which is the
        ' same column this holds.
        Dim intColCtr As Int16 = 6

        'Manufacturing Account
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ManufacturingAccount", nsmgr)
        ' When the document has no manufacturing section, control jumps straight to the trading
        ' stage. The trading and profit-and-loss cells still load.
        If nodeList Is Nothing Then GoTo PartA_TRD
        ' A section element present but empty skips the loop and falls through to the trading
        ' stage, exactly as if it were missing.
        If nodeList.HasChildNodes = True Then
            ' Visits the direct children in document order. Each matching Case writes one cell, so
            ' when a name occurs twice, the later element's text replaces the earlier one in the
            ' same cell.
            For i1a = 0 To nodeList.ChildNodes.Count - 1
                ocNode = nodeList.ChildNodes(i1a)
                ' NxtM is placed just before Next, so the jump skips the rest of the body but the
                ' loop counter still advances.
                If ocNode Is Nothing Then GoTo NxtM
                ' Removing strVar from the node's qualified Name lets the Case labels be written
                ' as bare element names. Comment nodes, text nodes and unknown elements match no
                ' Case and are passed over without any effect.
                Select Case ocNode.Name.Replace(strVar, "")
                    ' Every field from OpngStckRawMat to TotalDebtsManfctrngAcc is looked up only
                    ' among the children of OpeningInventory, so an element with one of these
                    ' names placed elsewhere in the section matches nothing. Rows follow the sheet
                    ' layout, not the Case order. For example, DirectExpenses goes to row 10,
                    ' while CarriageInward, PowerAndFuel and OthDirectExpenses go to rows 7 to 9.
                    ' Rows 0, 6, 11 and 20 are not written by this section.
                    Case "OpeningInventory" 'Inventory
                        If ocNode.HasChildNodes = True Then
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "OpngStckRawMat"
                                        ' InnerText of a leaf element is its text, copied
                                        ' unchanged. An element holding 125000 puts the string
                                        ' 125000 into row 1, with no rounding, formatting or check
                                        ' that it is a number.
                                        sprManuAc_Sheet1.Cells(1, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "OpngStckWrkinPrgrs"
                                        sprManuAc_Sheet1.Cells(2, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "OpngInvntryTotal"
                                        sprManuAc_Sheet1.Cells(3, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "Purchases"
                                        sprManuAc_Sheet1.Cells(4, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "DirectWages"
                                        sprManuAc_Sheet1.Cells(5, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "DirectExpenses"
                                        sprManuAc_Sheet1.Cells(10, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "CarriageInward"
                                        sprManuAc_Sheet1.Cells(7, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "PowerAndFuel"
                                        sprManuAc_Sheet1.Cells(8, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "OthDirectExpenses"
                                        sprManuAc_Sheet1.Cells(9, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "IndirectWages"
                                        sprManuAc_Sheet1.Cells(12, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "FactoryRentAndRates"
                                        sprManuAc_Sheet1.Cells(13, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "FactoryInsurance"
                                        sprManuAc_Sheet1.Cells(14, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "FactoryFuelAndPower"
                                        sprManuAc_Sheet1.Cells(15, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "FactoryGeneralExpenses"
                                        sprManuAc_Sheet1.Cells(16, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "DeprctnOfFactoryMachinery"
                                        sprManuAc_Sheet1.Cells(17, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    ' The factory overhead total and the total debits are taken
                                    ' from the file into rows 18 and 19. They are not recomputed
                                    ' from rows 12 to 17.
                                    Case "TotalFactoryOverheads"
                                        sprManuAc_Sheet1.Cells(18, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "TotalDebtsManfctrngAcc"
                                        sprManuAc_Sheet1.Cells(19, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                End Select
                            Next
                        End If
                    ' Closing stock of raw material, work in progress and their total fill rows 21
                    ' to 23. As with opening inventory, these are read only when nested inside
                    ' ClosingStock.
                    Case "ClosingStock"
                        If ocNode.HasChildNodes = True Then
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "ClsngStckRawMaterial"
                                        sprManuAc_Sheet1.Cells(21, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "ClsngStckWrkInPrgrs"
                                        sprManuAc_Sheet1.Cells(22, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "ClsngStckTotal"
                                        sprManuAc_Sheet1.Cells(23, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                End Select
                            Next
                        End If
                    ' CostOfGoodsPrdcd is a leaf directly under ManufacturingAccount, so its own
                    ' InnerText fills row 24 without an inner loop.
                    Case "CostOfGoodsPrdcd"
                        sprManuAc_Sheet1.Cells(24, intColCtr).Text = ocNode.InnerText
                End Select
' Jump target for the Nothing check above. It must stay immediately before Next so that skipped
' children still advance the counter.
NxtM:
            Next
        End If

' Reached either by finishing the manufacturing loop or by the jump taken when that section is
' absent. From here on, all cells go to sprTrading_Sheet1.
PartA_TRD:
        'Trading Account
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "TradingAccount", nsmgr)
        ' Without a trading section, the method moves on to the profit-and-loss account rather
        ' than stopping.
        If nodeList Is Nothing Then GoTo PartA_PL

        If nodeList.HasChildNodes = True Then
            For i1a = 0 To nodeList.ChildNodes.Count - 1
                ocNode = nodeList.ChildNodes(i1a)
                ' NxtTrd is the label just before this loop's Next, so a missing child only skips
                ' one pass.
                If ocNode Is Nothing Then GoTo NxtTrd
                ' The trading account mixes two kinds of element. Leaf elements fill one row each;
                ' grouped elements have their children matched in inner loops. The parent decides
                ' the row when a name repeats. ExciseCustomsVAT directly under TradingAccount
                ' fills rows 8 to 16, while the same element inside DutyTaxPay fills rows 28 to
                ' 39. Purchases here is a direct child going to row 21, unlike the Purchases
                ' inside OpeningInventory.
                Select Case ocNode.Name.Replace(strVar, "")

                    ' Sales of goods and of services fill rows 2 and 3. Trading rows 0, 1, 7, 22
                    ' and 27 are not written anywhere in this stage.
                    Case "SaleOfGoods"
                        sprTrading_Sheet1.Cells(2, intColCtr).Text = ocNode.InnerText
                    Case "SaleOfServices"
                        sprTrading_Sheet1.Cells(3, intColCtr).Text = ocNode.InnerText

                    ' Each OtherOperatingRevenueDtls element is a separate child of
                    ' TradingAccount. The outer loop therefore meets each one in turn, and each
                    ' adds exactly one row to dtPL_TR_OOR. An element without children adds no row
                    ' at all.
                    Case "OtherOperatingRevenueDtls"
                        If ocNode.HasChildNodes = True Then
                            Dim dtRow As DataRow
                            dtRow = dtPL_TR_OOR.NewRow()
                            dtRow.Item("AssesseeNo") = intAssesseeNo
                            dtRow.Item("AY") = strAY
                            ' The Description is the Tag of trading row 4, column 5. That is the
                            ' same row whose column 6 receives OperatingRevenueTotal, which ties
                            ' the detail rows to that line of the sheet.
                            dtRow.Item("Description") = sprTrading_Sheet1.Cells(4, 5).Tag
                            ' The revenue name goes to Col1 and the amount to Col2, both as text.
                            ' A child that is absent leaves its column at the table's default.
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "OperatingRevenueName"
                                        dtRow.Item("Col1") = ocNode.ChildNodes(i1b).InnerText
                                    Case "OperatingRevenueAmt"
                                        dtRow.Item("Col2") = ocNode.ChildNodes(i1b).InnerText
                                End Select
                            Next
                            ' The type is stamped only after all children are read. Rows.Add then
                            ' puts the row into the table; until that call, NewRow only created a
                            ' detached row.
                            dtRow.Item("ITRType") = "ITR-5"
                            dtPL_TR_OOR.Rows.Add(dtRow)
                        End If
                    ' The total for other operating revenue is read from the file into row 4. It
                    ' is not summed from the dtPL_TR_OOR rows just added.
                    Case "OperatingRevenueTotal"
                        sprTrading_Sheet1.Cells(4, intColCtr).Text = ocNode.InnerText
                    ' The sales total and professional gross receipts fill rows 5 and 6, again
                    ' taken from the file as is.
                    Case "SalesGrossReceiptsTotal"
                        sprTrading_Sheet1.Cells(5, intColCtr).Text = ocNode.InnerText
                    Case "GrossRcptFromProfession"
                        sprTrading_Sheet1.Cells(6, intColCtr).Text = ocNode.InnerText

                    ' Duties and taxes charged on revenue fill rows 8 to 16: excise, service tax,
                    ' VAT, the four kinds of goods and services tax, other cesses, and the file's
                    ' own total in row 16.
                    Case "ExciseCustomsVAT"
                        If ocNode.HasChildNodes = True Then
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "UnionExciseDuty"
                                        sprTrading_Sheet1.Cells(8, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "ServiceTax"
                                        sprTrading_Sheet1.Cells(9, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "VATorSaleTax"
                                        sprTrading_Sheet1.Cells(10, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "CentralGoodServiceTax"
                                        sprTrading_Sheet1.Cells(11, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "StateGoodServiceTax"
                                        sprTrading_Sheet1.Cells(12, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "IntegratedGoodServiceTax"
                                        sprTrading_Sheet1.Cells(13, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "UnionTerrGoodServiceTax"
                                        sprTrading_Sheet1.Cells(14, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "OthDutyTaxCess"
                                        sprTrading_Sheet1.Cells(15, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                    Case "TotExciseCustomsVAT"
                                        sprTrading_Sheet1.Cells(16, intColCtr).Text = ocNode.ChildNodes(i1b).InnerText
                                End Select
                            Next
                        End If
                    ' Total revenue from operations goes to row 17. The following Cases put
                    ' closing finished stock, the total credits, opening finished stock and
                    ' purchases into rows 18 to 21.
                    Case "TotRevenueFrmOperations"
                        sprTrading_Sheet1.Cells(17, intColCtr).Text = ocNode.InnerText

                    Case "ClsngStckOfFinishedStcks"
                        sprTrading_Sheet1.Cells(18, intColCtr).Text = ocNode.InnerText
                    Case "TardingAccTotCred"
                        sprTrading_Sheet1.Cells(19, intColCtr).Text = ocNode.InnerText
                    Case "OpngStckOfFinishedStcks"
                        sprTrading_Sheet1.Cells(20, intColCtr).Text = ocNode.InnerText
                    Case "Purchases"
                        sprTrading_Sheet1.Cells(21, intColCtr).Text = ocNode.InnerText

                    ' DirectExpenses goes to row 26, while CarriageInward and PowerAndFuel fill
                    ' rows 23 and 24. Row 25 is kept for the running total of the
                    ' OtherDirectExpenses amounts below.
                    Case "DirectExpenses"
                        sprTrading_Sheet1.Cells(26, intColCtr).Text = ocNode.InnerText
                    Case "CarriageInward"
                        sprTrading_Sheet1.Cells(23, intColCtr).Text = ocNode.InnerText
                    Case "PowerAndFuel"
                        sprTrading_Sheet1.Cells(24, intColCtr).Text = ocNode.InnerText
                    ' Each OtherDirectExpenses element adds one dtPL_TR_ODE row, described by the
                    ' Tag of row 25, column 5. The nature of the expense goes to Col1 and the
                    ' amount to Col2. The same amount is also added into row 25's column 6.
                    Case "OtherDirectExpenses"
                        If ocNode.HasChildNodes = True Then
                            Dim dtRow As DataRow
                            dtRow = dtPL_TR_ODE.NewRow()
                            dtRow.Item("AssesseeNo") = intAssesseeNo
                            dtRow.Item("AY") = strAY
                            dtRow.Item("Description") = sprTrading_Sheet1.Cells(25, 5).Tag
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "NatureOfDirectExpense"
                                        dtRow.Item("Col1") = ocNode.ChildNodes(i1b).InnerText
                                    Case "Amount"
                                        dtRow.Item("Col2") = ocNode.ChildNodes(i1b).InnerText
                                        ' Row 25 is a running sum rather than a copy. Val reads
                                        ' both the cell's current value and the new amount as
                                        ' numbers, so entries of 1000 and 2500 leave 3500, and a
                                        ' blank cell adds 0. The sum starts from whatever the cell
                                        ' held before this import. Val stops at the first
                                        ' character it cannot read, so a value written as 1,000
                                        ' counts as 1.
                                        sprTrading_Sheet1.Cells(25, intColCtr).Text = Val(sprTrading_Sheet1.Cells(25, intColCtr).Value) + Val(ocNode.ChildNodes(i1b).InnerText)
                                End Select
                            Next
                            ' Stamped and added only after the loop, so a row exists even when
                            ' neither NatureOfDirectExpense nor Amount was present among the
                            ' children.
                            dtRow.Item("ITRType") = "ITR-5"
                            dtPL_TR_ODE.Rows.Add(dtRow)
                        End If

                    ' DutyTaxPay has one more level of nesting. Only its ExciseCustomsVAT child is
                    ' examined; any other child of DutyTaxPay matches nothing.
                    Case "DutyTaxPay"
                        If ocNode.HasChildNodes = True Then
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "ExciseCustomsVAT"
                                        If ocNode.ChildNodes(i1b).HasChildNodes = True Then
                                            For i1c = 0 To ocNode.ChildNodes(i1b).ChildNodes.Count - 1
                                                ' Duties paid, from CustomDuty to
                                                ' TotExciseCustomsVAT, fill rows 28 to 39. This
                                                ' includes customs, countervailing and special
                                                ' additional duties, which the revenue-side list in
                                                ' rows 8 to 16 does not have.
                                                Select Case ocNode.ChildNodes(i1b).ChildNodes(i1c).Name.Replace(strVar, "")
                                                    Case "CustomDuty"
                                                        sprTrading_Sheet1.Cells(28, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "CounterVailDuty"
                                                        sprTrading_Sheet1.Cells(29, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "SplAddDuty"
                                                        sprTrading_Sheet1.Cells(30, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "UnionExciseDuty"
                                                        sprTrading_Sheet1.Cells(31, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "ServiceTax"
                                                        sprTrading_Sheet1.Cells(32, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "VATorSaleTax"
                                                        sprTrading_Sheet1.Cells(33, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "CentralGoodServiceTax"
                                                        sprTrading_Sheet1.Cells(34, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "StateGoodServiceTax"
                                                        sprTrading_Sheet1.Cells(35, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "IntegratedGoodServiceTax"
                                                        sprTrading_Sheet1.Cells(36, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "UnionTerrGoodServiceTax"
                                                        sprTrading_Sheet1.Cells(37, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "OthDutyTaxCess"
                                                        sprTrading_Sheet1.Cells(38, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                    Case "TotExciseCustomsVAT"
                                                        sprTrading_Sheet1.Cells(39, intColCtr).Text = ocNode.ChildNodes(i1b).ChildNodes(i1c).InnerText
                                                End Select
                                            Next
                                        End If
                                End Select
                            Next
                        End If

                    ' Cost of goods brought from the manufacturing account and gross profit fill
                    ' rows 40 and 41 as read. Neither is recomputed from the cells above, nor from
                    ' row 24 of the manufacturing sheet.
                    Case "GoodsCostPrdcdFrmMA"
                        sprTrading_Sheet1.Cells(40, intColCtr).Text = ocNode.InnerText
                    Case "GrossProfitFrmBusProf"
                        sprTrading_Sheet1.Cells(41, intColCtr).Text = ocNode.InnerText
                End Select
' Jump target for the Nothing check in the trading loop, placed just before its Next.
NxtTrd:
            Next
        End If

' Reached after the trading loop or by the jump taken when that section is absent. All further
' cells go to sprPLAccount_Sheet1, apart from the business-activity rows and one text box.
PartA_PL:
        'Profit and Loss Account
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_PL", nsmgr)
        ' Without PARTA_PL there is nothing left to import, so the method ends. The manufacturing
        ' and trading cells already written remain in place.
        If nodeList Is Nothing Then Exit Sub
        If nodeList.HasChildNodes = True Then
            ' Direct children of PARTA_PL are of two kinds. Some are nested groups: credits,
            ' debits and appropriations. Others are the presumptive-income, goods-carriage,
            ' no-books and specified-activity entries, which are read here at the first level.
            For i1a = 0 To nodeList.ChildNodes.Count - 1
                ocNode = nodeList.ChildNodes(i1a)
                ' NxtPL is the label just before this loop's Next; it is the last statement
                ' reached before the method ends.
                If ocNode Is Nothing Then GoTo NxtPL
                Select Case ocNode.Name.Replace(strVar, "")
                    ' Credits fill rows 0 to 14. Gross profit carried from the trading account
                    ' goes to row 0, each item of other income to rows 2 to 13, and the credit
                    ' total to row 14. Row 1 is not written.
                    Case "CreditsToPL"
                        If ocNode.HasChildNodes = True Then
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Dim ocNode1 As XmlNode
                                ' ocNode1 is reassigned on every pass, so each Case below reads
                                ' the current child of CreditsToPL.
                                ocNode1 = ocNode.ChildNodes(i1b)
                                Select Case ocNode1.Name.Replace(strVar, "")
                                    Case "GrossProfitTrnsfFrmTrdAcc"
                                        sprPLAccount_Sheet1.Cells(0, intColCtr).Text = ocNode1.InnerText
                                    Case "OthIncome"
                                        ' OthIncome needs a third loop: rent, commissions,
                                        ' dividends, interest and the various profits fill rows 2
                                        ' to 11, one per element.
                                        If ocNode1.HasChildNodes = True Then
                                            For i1c = 0 To ocNode1.ChildNodes.Count - 1
                                                Select Case ocNode1.ChildNodes(i1c).Name.Replace(strVar, "")
                                                    Case "RentInc"
                                                        sprPLAccount_Sheet1.Cells(2, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "Comissions"
                                                        sprPLAccount_Sheet1.Cells(3, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "Dividends"
                                                        sprPLAccount_Sheet1.Cells(4, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "InterestInc"
                                                        sprPLAccount_Sheet1.Cells(5, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "ProfitOnSaleFixedAsset"
                                                        sprPLAccount_Sheet1.Cells(6, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "ProfitOnInvChrSTT"
                                                        sprPLAccount_Sheet1.Cells(7, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "ProfitOnOthInv"
                                                        sprPLAccount_Sheet1.Cells(8, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "ProfitOnCurrFluct"
                                                        sprPLAccount_Sheet1.Cells(9, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "ProfitOnCnvInvntryToCapAsst"
                                                        sprPLAccount_Sheet1.Cells(10, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    Case "ProfitOnAgriIncome"
                                                        sprPLAccount_Sheet1.Cells(11, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    ' Each OtherIncDtls element adds a row to dtPL_AOI,
                                                    ' with NatureOfIncome in Col1 and Amount in Col2. It
                                                    ' is described by the Tag of row 12, column 5, which
                                                    ' is the row that MiscOthIncome fills. No sum of
                                                    ' these amounts is written to the sheet.
                                                    Case "OtherIncDtls"
                                                        If ocNode1.ChildNodes(i1c).HasChildNodes = True Then
                                                            Dim dtRow As DataRow
                                                            dtRow = dtPL_AOI.NewRow()
                                                            dtRow.Item("AssesseeNo") = intAssesseeNo
                                                            dtRow.Item("AY") = strAY
                                                            dtRow.Item("Description") = sprPLAccount_Sheet1.Cells(12, 5).Tag
                                                            For i1d = 0 To ocNode1.ChildNodes(i1c).ChildNodes.Count - 1
                                                                Dim ocNode2 As XmlNode
                                                                ocNode2 = ocNode1.ChildNodes(i1c).ChildNodes(i1d)
                                                                Select Case ocNode2.Name.Replace(strVar, "")
                                                                    Case "NatureOfIncome"
                                                                        dtRow.Item("Col1") = ocNode2.InnerText
                                                                    Case "Amount"
                                                                        dtRow.Item("Col2") = ocNode2.InnerText
                                                                End Select
                                                            Next
                                                            dtRow.Item("ITRType") = "ITR-5"
                                                            ' This is the only detail row in this method that
                                                            ' also sets SaveMode, to the text XML. The other
                                                            ' detail tables receive no value for that column
                                                            ' here.
                                                            dtRow.Item("SaveMode") = "XML"
                                                            dtPL_AOI.Rows.Add(dtRow)
                                                        End If
                                                    Case "MiscOthIncome"
                                                        sprPLAccount_Sheet1.Cells(12, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                    ' The other-income total fills row 13 from the file
                                                    ' and is not checked against rows 2 to 12.
                                                    Case "TotOthIncome"
                                                        sprPLAccount_Sheet1.Cells(13, intColCtr).Text = ocNode1.ChildNodes(i1c).InnerText
                                                End Select
                                            Next
                                        End If
                                    ' TotCreditsToPL fills row 14 as read. Rows 0 to 13 are not
                                    ' added up here.
                                    Case "TotCreditsToPL"
                                        sprPLAccount_Sheet1.Cells(14, intColCtr).Text = ocNode1.InnerText
                                End Select
                            Next
                        End If
                    ' Debits hold two groups. DebitPlAcnt items fill rows 15 to 100, and
                    ' TaxProvAppr items fill rows 101 to 107. Any other child of DebitsToPL is
                    ' ignored.
                    Case "DebitsToPL"
                        If ocNode.HasChildNodes = True Then
                            For i1b = 0 To ocNode.ChildNodes.Count - 1
                                Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                    Case "DebitPlAcnt"
                                        If ocNode.ChildNodes(i1b) IsNot Nothing Then
                                            Dim nodeListInner As XmlNode
                                            ' nodeListInner and ocNode1 are declared again inside
                                            ' this Case. The CreditsToPL variables of the same
                                            ' name belong to a different block and are not visible
                                            ' here.
                                            nodeListInner = ocNode.ChildNodes(i1b)
                                            For i1c = 0 To nodeListInner.ChildNodes.Count - 1
                                                Dim ocNode1 As XmlNode
                                                ocNode1 = nodeListInner.ChildNodes(i1c)
                                                Select Case ocNode1.Name.Replace(strVar, "")
                                                    ' Single-value expenses from Freight to RepairMach
                                                    ' fill rows 15 to 20. Row 21 is not written.
                                                    Case "Freight"
                                                        sprPLAccount_Sheet1.Cells(15, intColCtr).Text = ocNode1.InnerText
                                                    Case "ConsumptionOfStores"
                                                        sprPLAccount_Sheet1.Cells(16, intColCtr).Text = ocNode1.InnerText
                                                    Case "PowerFuel"
                                                        sprPLAccount_Sheet1.Cells(17, intColCtr).Text = ocNode1.InnerText
                                                    Case "RentExpdr"
                                                        sprPLAccount_Sheet1.Cells(18, intColCtr).Text = ocNode1.InnerText
                                                    Case "RepairsBldg"
                                                        sprPLAccount_Sheet1.Cells(19, intColCtr).Text = ocNode1.InnerText
                                                    Case "RepairMach"
                                                        sprPLAccount_Sheet1.Cells(20, intColCtr).Text = ocNode1.InnerText
                                                    Case "EmployeeComp"
                                                        ' Employee compensation items fill rows 22 to 34.
                                                        ' The file's own total goes to row 32, followed by
                                                        ' the non-resident flag and amount in rows 33 and
                                                        ' 34.
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "SalsWages"
                                                                        sprPLAccount_Sheet1.Cells(22, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Bonus"
                                                                        sprPLAccount_Sheet1.Cells(23, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "MedExpReimb"
                                                                        sprPLAccount_Sheet1.Cells(24, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "LeaveEncash"
                                                                        sprPLAccount_Sheet1.Cells(25, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "LeaveTravelBenft"
                                                                        sprPLAccount_Sheet1.Cells(26, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "ContToSuperAnnFund"
                                                                        sprPLAccount_Sheet1.Cells(27, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "ContToPF"
                                                                        sprPLAccount_Sheet1.Cells(28, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "ContToGratFund"
                                                                        sprPLAccount_Sheet1.Cells(29, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "ContToOthFund"
                                                                        sprPLAccount_Sheet1.Cells(30, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "OthEmpBenftExpdr"
                                                                        sprPLAccount_Sheet1.Cells(31, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "TotEmployeeComp"
                                                                        sprPLAccount_Sheet1.Cells(32, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "AnyCompPaidToNonRes"
                                                                        ' This compares against the exact text Y. Y shows
                                                                        ' Yes; any other value, including N, a lower-case y
                                                                        ' or an empty element, shows No.
                                                                        If ocNode1.ChildNodes(i1d).InnerText = "Y" Then
                                                                            sprPLAccount_Sheet1.Cells(33, intColCtr).Text = "Yes"
                                                                        Else
                                                                            sprPLAccount_Sheet1.Cells(33, intColCtr).Text = "No"
                                                                        End If
                                                                    Case "AmtPaidToNonRes"
                                                                        sprPLAccount_Sheet1.Cells(34, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    ' Insurance items fill rows 36 to 40, with the total
                                                    ' in row 40. Row 35 is not written.
                                                    Case "Insurances"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "MedInsur"
                                                                        sprPLAccount_Sheet1.Cells(36, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "LifeInsur"
                                                                        sprPLAccount_Sheet1.Cells(37, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "KeyManInsur"
                                                                        sprPLAccount_Sheet1.Cells(38, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "OthInsur"
                                                                        sprPLAccount_Sheet1.Cells(39, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "TotInsurances"
                                                                        sprPLAccount_Sheet1.Cells(40, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    ' Welfare, entertainment, hospitality, conference,
                                                    ' sales promotion and advertisement fill rows 41 to
                                                    ' 46 one for one.
                                                    Case "StaffWelfareExp"
                                                        sprPLAccount_Sheet1.Cells(41, intColCtr).Text = ocNode1.InnerText
                                                    Case "Entertainment"
                                                        sprPLAccount_Sheet1.Cells(42, intColCtr).Text = ocNode1.InnerText
                                                    Case "Hospitality"
                                                        sprPLAccount_Sheet1.Cells(43, intColCtr).Text = ocNode1.InnerText
                                                    Case "Conference"
                                                        sprPLAccount_Sheet1.Cells(44, intColCtr).Text = ocNode1.InnerText
                                                    Case "SalePromoExp"
                                                        sprPLAccount_Sheet1.Cells(45, intColCtr).Text = ocNode1.InnerText
                                                    Case "Advertisement"
                                                        sprPLAccount_Sheet1.Cells(46, intColCtr).Text = ocNode1.InnerText
                                                    ' CommissionExpdrDtls, RoyalityDtls and
                                                    ' ProfessionalConstDtls share the child names
                                                    ' NonResOtherCompany, Others and Total. Only the
                                                    ' enclosing Case decides the rows: 48 to 50, 52 to
                                                    ' 54 and 56 to 58 respectively. Rows 47, 51 and 55
                                                    ' are not written.
                                                    Case "CommissionExpdrDtls"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "NonResOtherCompany"
                                                                        sprPLAccount_Sheet1.Cells(48, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Others"
                                                                        sprPLAccount_Sheet1.Cells(49, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Total"
                                                                        sprPLAccount_Sheet1.Cells(50, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    Case "RoyalityDtls"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "NonResOtherCompany"
                                                                        sprPLAccount_Sheet1.Cells(52, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Others"
                                                                        sprPLAccount_Sheet1.Cells(53, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Total"
                                                                        sprPLAccount_Sheet1.Cells(54, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    Case "ProfessionalConstDtls"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "NonResOtherCompany"
                                                                        sprPLAccount_Sheet1.Cells(56, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Others"
                                                                        sprPLAccount_Sheet1.Cells(57, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Total"
                                                                        sprPLAccount_Sheet1.Cells(58, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    ' Expenses from HotelBoardLodge to Donation fill
                                                    ' rows 59 to 69, one row per element.
                                                    Case "HotelBoardLodge"
                                                        sprPLAccount_Sheet1.Cells(59, intColCtr).Text = ocNode1.InnerText
                                                    Case "TravelExp"
                                                        sprPLAccount_Sheet1.Cells(60, intColCtr).Text = ocNode1.InnerText
                                                    Case "ForeignTravelExp"
                                                        sprPLAccount_Sheet1.Cells(61, intColCtr).Text = ocNode1.InnerText
                                                    Case "ConveyanceExp"
                                                        sprPLAccount_Sheet1.Cells(62, intColCtr).Text = ocNode1.InnerText
                                                    Case "TelephoneExp"
                                                        sprPLAccount_Sheet1.Cells(63, intColCtr).Text = ocNode1.InnerText
                                                    Case "GuestHouseExp"
                                                        sprPLAccount_Sheet1.Cells(64, intColCtr).Text = ocNode1.InnerText
                                                    Case "ClubExp"
                                                        sprPLAccount_Sheet1.Cells(65, intColCtr).Text = ocNode1.InnerText
                                                    Case "FestivalCelebExp"
                                                        sprPLAccount_Sheet1.Cells(66, intColCtr).Text = ocNode1.InnerText
                                                    Case "Scholarship"
                                                        sprPLAccount_Sheet1.Cells(67, intColCtr).Text = ocNode1.InnerText
                                                    Case "Gift"
                                                        sprPLAccount_Sheet1.Cells(68, intColCtr).Text = ocNode1.InnerText
                                                    Case "Donation"
                                                        sprPLAccount_Sheet1.Cells(69, intColCtr).Text = ocNode1.InnerText
                                                    ' Only the ExciseCustomsVAT child of RatesTaxesPays
                                                    ' is read, and its items fill rows 71 to 80. This
                                                    ' list has Cess at row 74, which neither
                                                    ' trading-account list includes. Row 70 is not
                                                    ' written.
                                                    Case "RatesTaxesPays"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "ExciseCustomsVAT"
                                                                        If ocNode1.ChildNodes(i1d).HasChildNodes = True Then
                                                                            For i1e = 0 To ocNode1.ChildNodes(i1d).ChildNodes.Count - 1
                                                                                Select Case ocNode1.ChildNodes(i1d).ChildNodes(i1e).Name.Replace(strVar, "")
                                                                                    Case "UnionExciseDuty"
                                                                                        sprPLAccount_Sheet1.Cells(71, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "ServiceTax"
                                                                                        sprPLAccount_Sheet1.Cells(72, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "VATorSaleTax"
                                                                                        sprPLAccount_Sheet1.Cells(73, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "Cess"
                                                                                        sprPLAccount_Sheet1.Cells(74, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "CentralGoodServiceTax"
                                                                                        sprPLAccount_Sheet1.Cells(75, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "StateGoodServiceTax"
                                                                                        sprPLAccount_Sheet1.Cells(76, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "IntegratedGoodServiceTax"
                                                                                        sprPLAccount_Sheet1.Cells(77, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "UnionTerrGoodServiceTax"
                                                                                        sprPLAccount_Sheet1.Cells(78, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "OthDutyTaxCess"
                                                                                        sprPLAccount_Sheet1.Cells(79, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "TotExciseCustomsVAT"
                                                                                        sprPLAccount_Sheet1.Cells(80, intColCtr).Text = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                End Select
                                                                            Next
                                                                        End If
                                                                End Select
                                                            Next
                                                        End If
                                                    ' The audit fee and salary remuneration fill rows 81
                                                    ' and 82.
                                                    Case "AuditFee"
                                                        sprPLAccount_Sheet1.Cells(81, intColCtr).Text = ocNode1.InnerText
                                                    Case "SalRemuneration"
                                                        sprPLAccount_Sheet1.Cells(82, intColCtr).Text = ocNode1.InnerText
                                                    ' Each OtherExpensesDtls element adds a row to
                                                    ' dtPL_OthEx, described by the Tag of row 83, column
                                                    ' 5. Row 83's column 6 is set separately from the
                                                    ' OtherExpenses element, not from these amounts.
                                                    Case "OtherExpensesDtls"
                                                        If ocNode1.HasChildNodes = True Then
                                                            Dim dtRow As DataRow
                                                            dtRow = dtPL_OthEx.NewRow()
                                                            dtRow.Item("AssesseeNo") = intAssesseeNo
                                                            dtRow.Item("AY") = strAY
                                                            dtRow.Item("Description") = sprPLAccount_Sheet1.Cells(83, 5).Tag
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "ExpenseNature"
                                                                        dtRow.Item("Col1") = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Amount"
                                                                        dtRow.Item("Col2") = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                            dtRow.Item("ITRType") = "ITR-5"
                                                            dtPL_OthEx.Rows.Add(dtRow)
                                                        End If
                                                    Case "OtherExpenses"
                                                        sprPLAccount_Sheet1.Cells(83, intColCtr).Text = ocNode1.InnerText
                                                    ' BadDebtDtls mixes repeating groups with single
                                                    ' values. Each BadDebtAmtDtls adds a dtPL_BadD row,
                                                    ' and each OthersPANNotAvlblDtl adds a dtPL_OthBadD
                                                    ' row. Their amounts are summed into rows 84 and 85.
                                                    ' OthersAmtLt1Lakh and BadDebt are copied into rows
                                                    ' 86 and 87.
                                                    Case "BadDebtDtls"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "BadDebtAmtDtls"
                                                                        If ocNode1.ChildNodes(i1d).HasChildNodes = True Then
                                                                            Dim dtRow As DataRow
                                                                            dtRow = dtPL_BadD.NewRow()
                                                                            dtRow.Item("AssesseeNo") = intAssesseeNo
                                                                            dtRow.Item("AY") = strAY
                                                                            dtRow.Item("Description") = sprPLAccount_Sheet1.Cells(84, 5).Tag
                                                                            For i1e = 0 To ocNode1.ChildNodes(i1d).ChildNodes.Count - 1
                                                                                Select Case ocNode1.ChildNodes(i1d).ChildNodes(i1e).Name.Replace(strVar, "")
                                                                                    Case "PAN"
                                                                                        dtRow.Item("Col1") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "Amount"
                                                                                        dtRow.Item("Col2") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                        ' Running total for row 84. It is written through
                                                                                        ' Value rather than Text, and to column 6 given
                                                                                        ' directly. Two entries of 40000 and 60000 give
                                                                                        ' 100000, added onto whatever the cell already held.
                                                                                        sprPLAccount_Sheet1.Cells(84, 6).Value = Val(sprPLAccount_Sheet1.Cells(84, 6).Value) + Val(ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText)
                                                                                End Select
                                                                            Next
                                                                            dtRow.Item("ITRType") = "ITR-5"
                                                                            dtPL_BadD.Rows.Add(dtRow)
                                                                        End If
                                                                    ' Entries without a PAN carry a name and address
                                                                    ' instead. Their Description comes from the Tag of
                                                                    ' row 85, column 5.
                                                                    Case "OthersPANNotAvlblDtl"
                                                                        If ocNode1.ChildNodes(i1d).HasChildNodes = True Then
                                                                            Dim dtRow As DataRow
                                                                            dtRow = dtPL_OthBadD.NewRow()
                                                                            dtRow.Item("AssesseeNo") = intAssesseeNo
                                                                            dtRow.Item("AY") = strAY
                                                                            dtRow.Item("Description") = sprPLAccount_Sheet1.Cells(85, 5).Tag
                                                                            For i1e = 0 To ocNode1.ChildNodes(i1d).ChildNodes.Count - 1
                                                                                Select Case ocNode1.ChildNodes(i1d).ChildNodes(i1e).Name.Replace(strVar, "")
                                                                                    ' The name and address parts, down to the state
                                                                                    ' code, fill Col1 to Col7 as plain text.
                                                                                    Case "Name"
                                                                                        dtRow.Item("Col1") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "FlatDoorBlockNumber"
                                                                                        dtRow.Item("Col2") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "PremisesBuildingName"
                                                                                        dtRow.Item("Col3") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "RoadStreetPostOffice"
                                                                                        dtRow.Item("Col4") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "AreaLocality"
                                                                                        dtRow.Item("Col5") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "TownCityDistrict"
                                                                                        dtRow.Item("Col6") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "StateCode"
                                                                                        dtRow.Item("Col7") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "CountryCode"
                                                                                        ' The country code itself is not stored. Col8
                                                                                        ' receives whatever GetCountryName returns for that
                                                                                        ' code.
                                                                                        dtRow.Item("Col8") = GetCountryName(ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText)
                                                                                    ' PinCode and ZipCode both write Col9, so if both
                                                                                    ' are present, whichever appears later in the
                                                                                    ' element wins.
                                                                                    Case "PinCode"
                                                                                        dtRow.Item("Col9") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    Case "ZipCode"
                                                                                        dtRow.Item("Col9") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                    ' The amount goes to Col10 and is also added to the
                                                                                    ' running total in row 85.
                                                                                    Case "Amount"
                                                                                        dtRow.Item("Col10") = ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText
                                                                                        ' Running total for row 85, following the same
                                                                                        ' pattern as row 84. Here it is written through Text
                                                                                        ' and addressed with intColCtr.
                                                                                        sprPLAccount_Sheet1.Cells(85, intColCtr).Text = Val(sprPLAccount_Sheet1.Cells(85, intColCtr).Value) + Val(ocNode1.ChildNodes(i1d).ChildNodes(i1e).InnerText)
                                                                                End Select
                                                                            Next
                                                                            dtRow.Item("ITRType") = "ITR-5"
                                                                            dtPL_OthBadD.Rows.Add(dtRow)
                                                                        End If
                                                                    Case "OthersAmtLt1Lakh"
                                                                        sprPLAccount_Sheet1.Cells(86, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "BadDebt"
                                                                        sprPLAccount_Sheet1.Cells(87, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    ' Provision for bad debts, other provisions and
                                                    ' PBIDTA fill rows 88 to 90.
                                                    Case "ProvForBadDoubtDebt"
                                                        sprPLAccount_Sheet1.Cells(88, intColCtr).Text = ocNode1.InnerText
                                                    Case "OthProvisionsExpdr"
                                                        sprPLAccount_Sheet1.Cells(89, intColCtr).Text = ocNode1.InnerText
                                                    Case "PBIDTA"
                                                        sprPLAccount_Sheet1.Cells(90, intColCtr).Text = ocNode1.InnerText
                                                    ' Interest expenditure children fill rows 93, 94,
                                                    ' 96, 97 and 98, with InterestExpdr as the total in
                                                    ' row 98. Rows 91, 92 and 95 are not written.
                                                    Case "InterestExpdrtDtls"
                                                        If ocNode1.HasChildNodes = True Then
                                                            For i1d = 0 To ocNode1.ChildNodes.Count - 1
                                                                Select Case ocNode1.ChildNodes(i1d).Name.Replace(strVar, "")
                                                                    Case "NonResOtherCompany"
                                                                        sprPLAccount_Sheet1.Cells(93, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "Others"
                                                                        sprPLAccount_Sheet1.Cells(94, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "ResPartners"
                                                                        sprPLAccount_Sheet1.Cells(96, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "ResOthers"
                                                                        sprPLAccount_Sheet1.Cells(97, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                    Case "InterestExpdr"
                                                                        sprPLAccount_Sheet1.Cells(98, intColCtr).Text = ocNode1.ChildNodes(i1d).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                    ' Depreciation and profit before tax close the debit
                                                    ' group at rows 99 and 100. Both are taken as read,
                                                    ' not derived.
                                                    Case "DepreciationAmort"
                                                        sprPLAccount_Sheet1.Cells(99, intColCtr).Text = ocNode1.InnerText
                                                    Case "PBT"
                                                        sprPLAccount_Sheet1.Cells(100, intColCtr).Text = ocNode1.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' Tax provisions, profit after tax, the balance brought
                                    ' forward, the amount available and the partner transfer fill
                                    ' rows 101 to 107.
                                    Case "TaxProvAppr"
                                        If ocNode.ChildNodes(i1b) IsNot Nothing Then
                                            Dim nodeListInner As XmlNode
                                            nodeListInner = ocNode.ChildNodes(i1b)
                                            For i1c = 0 To nodeListInner.ChildNodes.Count - 1
                                                Dim ocNode1 As XmlNode
                                                ocNode1 = nodeListInner.ChildNodes(i1c)
                                                Select Case ocNode1.Name.Replace(strVar, "")
                                                    Case "ProvForCurrTax"
                                                        sprPLAccount_Sheet1.Cells(101, intColCtr).Text = ocNode1.InnerText
                                                    Case "ProvDefTax"
                                                        sprPLAccount_Sheet1.Cells(102, intColCtr).Text = ocNode1.InnerText
                                                    Case "ProfitAfterTax"
                                                        sprPLAccount_Sheet1.Cells(103, intColCtr).Text = ocNode1.InnerText
                                                    Case "BalBFPrevYr"
                                                        sprPLAccount_Sheet1.Cells(104, intColCtr).Text = ocNode1.InnerText
                                                    Case "AmtAvlAppr"
                                                        sprPLAccount_Sheet1.Cells(105, intColCtr).Text = ocNode1.InnerText
                                                    Case "Appropriations"
                                                        ' Only the first child of Appropriations is read.
                                                        ' When Appropriations has no children, ChildNodes(0)
                                                        ' gives Nothing and reading InnerText fails. On
                                                        ' Error Resume Next then skips the statement, and
                                                        ' row 106 keeps its previous text.
                                                        sprPLAccount_Sheet1.Cells(106, intColCtr).Text = ocNode1.ChildNodes(0).InnerText
                                                    Case "PartnerAccBalTrf"
                                                        sprPLAccount_Sheet1.Cells(107, intColCtr).Text = ocNode1.InnerText
                                                End Select
                                            Next
                                        End If
                                End Select
                            Next
                        End If
                    ' Each NatOfBus44AD element appends one row to sprBusinessActivity_Sheet1. The
                    ' code goes to column 0, the name to column 1, the description to column 2 and
                    ' the section label to column 3.
                    Case "NatOfBus44AD"
                        ' The non-empty row count is used as the index of the row to fill, and is
                        ' clamped to 0 if negative. When that index reaches the last row, the
                        ' sheet grows by one. With RowCount 5 and four filled rows, index 4 meets
                        ' 5 minus 1, so RowCount becomes 6 and row 4 is written.
                        Dim intBARow As Short = CShort(sprBusinessActivity_Sheet1.NonEmptyRowCount)
                        If intBARow < 0 Then intBARow = 0
                        If intBARow >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                            sprBusinessActivity_Sheet1.RowCount += 1
                        End If
                        For i1b = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                Case "NameOfBusiness"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 1).Text = ocNode.ChildNodes(i1b).InnerText
                                Case "CodeAD"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 0).Text = ocNode.ChildNodes(i1b).InnerText
                                Case "Description"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 2).Text = ocNode.ChildNodes(i1b).InnerText
                            End Select
                        Next
                        ' The section label is written after the loop, so it is set even when no
                        ' child matched.
                        sprBusinessActivity_Sheet1.Cells(intBARow, 3).Text = "44AD"
                    ' No HasChildNodes test is needed here, because a leaf has a Count of 0 and
                    ' the loop does nothing. Turnover received by bank and by other modes fills
                    ' rows 109 and 110, the combined turnover row 111, the two percentage incomes
                    ' rows 113 and 114, and the total row 115.
                    Case "PersumptiveInc44AD"
                        For i1c = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1c).Name.Replace(strVar, "")
                                Case "GrsTrnOverOrReceipt"
                                    sprPLAccount_Sheet1.Cells(111, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrsTrnOverBank"
                                    sprPLAccount_Sheet1.Cells(109, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrsTrnOverAnyOthMode"
                                    sprPLAccount_Sheet1.Cells(110, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "TotPersumptiveInc44AD"
                                    sprPLAccount_Sheet1.Cells(115, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "PersumptiveInc44AD6Per"
                                    sprPLAccount_Sheet1.Cells(113, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "PersumptiveInc44AD8Per"
                                    sprPLAccount_Sheet1.Cells(114, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                            End Select
                        Next
                    ' Same row-append logic as the 44AD case, taking CodeADA as the code and
                    ' writing 44ADA as the label.
                    Case "NatOfBus44ADA"
                        Dim intBARow As Short = CShort(sprBusinessActivity_Sheet1.NonEmptyRowCount)
                        If intBARow < 0 Then intBARow = 0
                        If intBARow >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                            sprBusinessActivity_Sheet1.RowCount += 1
                        End If
                        For i1b = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                Case "NameOfBusiness"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 1).Text = ocNode.ChildNodes(i1b).InnerText
                                Case "CodeADA"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 0).Text = ocNode.ChildNodes(i1b).InnerText
                                Case "Description"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 2).Text = ocNode.ChildNodes(i1b).InnerText
                            End Select
                        Next
                        sprBusinessActivity_Sheet1.Cells(intBARow, 3).Text = "44ADA"
                    ' Gross receipts and the total presumptive income under this section fill rows
                    ' 117 and 118.
                    Case "PersumptiveInc44ADA"
                        For i1c = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1c).Name.Replace(strVar, "")
                                Case "GrsReceipt"
                                    sprPLAccount_Sheet1.Cells(117, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "TotPersumptiveInc44ADA"
                                    sprPLAccount_Sheet1.Cells(118, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                            End Select
                        Next
                    ' Same row-append logic again, with CodeAE as the code and 44AE as the label.
                    Case "NatOfBus44AE"
                        Dim intBARow As Short = CShort(sprBusinessActivity_Sheet1.NonEmptyRowCount)
                        If intBARow < 0 Then intBARow = 0
                        If intBARow >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                            sprBusinessActivity_Sheet1.RowCount += 1
                        End If
                        For i1b = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                Case "NameOfBusiness"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 1).Text = ocNode.ChildNodes(i1b).InnerText
                                Case "CodeAE"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 0).Text = ocNode.ChildNodes(i1b).InnerText
                                Case "Description"
                                    sprBusinessActivity_Sheet1.Cells(intBARow, 2).Text = ocNode.ChildNodes(i1b).InnerText
                            End Select
                        Next
                        sprBusinessActivity_Sheet1.Cells(intBARow, 3).Text = "44AE"
                    ' Each GoodsDtlsUs44AE element adds a dtPL_44AE row, described by the Tag of
                    ' row 119, column 5. Registration number, ownership flag, tonnage, holding
                    ' period and income go to Col1 to Col5. No child check is made, so an empty
                    ' element still adds a row holding only the fixed columns.
                    Case "GoodsDtlsUs44AE"
                        Dim dtRow As DataRow
                        dtRow = dtPL_44AE.NewRow()
                        dtRow.Item("AssesseeNo") = intAssesseeNo
                        dtRow.Item("AY") = strAY
                        dtRow.Item("Description") = sprPLAccount_Sheet1.Cells(119, 5).Tag
                        For i1b = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1b).Name.Replace(strVar, "")
                                Case "RegNumberGoodsCarriage"
                                    dtRow.Item("Col1") = ocNode.ChildNodes(i1b).InnerText
                                Case "OwnedLeasedHiredFlag"
                                    dtRow.Item("Col2") = ocNode.ChildNodes(i1b).InnerText
                                Case "TonnageCapacity"
                                    dtRow.Item("Col3") = ocNode.ChildNodes(i1b).InnerText
                                Case "HoldingPeriod"
                                    dtRow.Item("Col4") = ocNode.ChildNodes(i1b).InnerText
                                Case "PresumptiveIncome"
                                    dtRow.Item("Col5") = ocNode.ChildNodes(i1b).InnerText
                            End Select
                        Next
                        dtRow.Item("ITRType") = "ITR-5"
                        dtPL_44AE.Rows.Add(dtRow)
                    ' Matched but nothing is stored; the month count is dropped.
                    Case "TotalNumOfMonths"
                    ' The 44AE total fills row 119, the row whose column 5 Tag labels the
                    ' goods-carriage detail rows.
                    Case "TotalPrsumptvIncUs44E"
                        sprPLAccount_Sheet1.Cells(119, intColCtr).Text = ocNode.InnerText
                    ' This value goes to a text box on the form, not to a grid cell.
                    Case "SalRemrtnToPartnerFirm"
                        txtSalRemrtnToPartnerFirm.Text = ocNode.InnerText
                    ' Business figures for the case without books of account fill rows 121 to 126.
                    ' The matching profession figures, whose names end in Prf, fill rows 128 to
                    ' 133, and the combined total fills row 134.
                    Case "NoBooksOfAccPL"
                        For i1c = 0 To ocNode.ChildNodes.Count - 1
                            Select Case ocNode.ChildNodes(i1c).Name.Replace(strVar, "")
                                Case "GrossReceipt"
                                    sprPLAccount_Sheet1.Cells(121, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrsRcptAccPayeeOrBankMode"
                                    sprPLAccount_Sheet1.Cells(122, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrsRcptOtherMode"
                                    sprPLAccount_Sheet1.Cells(123, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrossProfit"
                                    sprPLAccount_Sheet1.Cells(124, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "Expenses"
                                    sprPLAccount_Sheet1.Cells(125, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "NetProfit"
                                    sprPLAccount_Sheet1.Cells(126, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrossReceiptPrf"
                                    sprPLAccount_Sheet1.Cells(128, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrsRcptAccPayeeOrBankModePrf"
                                    sprPLAccount_Sheet1.Cells(129, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrsRcptOtherModePrf"
                                    sprPLAccount_Sheet1.Cells(130, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "GrossProfitPrf"
                                    sprPLAccount_Sheet1.Cells(131, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "ExpensesPrf"
                                    sprPLAccount_Sheet1.Cells(132, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "NetProfitPrf"
                                    sprPLAccount_Sheet1.Cells(133, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                                Case "TotBusinessProfession"
                                    sprPLAccount_Sheet1.Cells(134, intColCtr).Text = ocNode.ChildNodes(i1c).InnerText
                            End Select
                        Next
                    ' Specified-activity turnover, gross profit, expenditure and net income fill
                    ' rows 136 to 139 directly from PARTA_PL's children.
                    Case "TurnverFrmSpecActivity"
                        sprPLAccount_Sheet1.Cells(136, intColCtr).Text = ocNode.InnerText
                    ' This GrossProfit is a direct child of PARTA_PL and goes to row 137. The
                    ' GrossProfit inside NoBooksOfAccPL goes to row 124 instead.
                    Case "GrossProfit"
                        sprPLAccount_Sheet1.Cells(137, intColCtr).Text = ocNode.InnerText
                    Case "Expenditure"
                        sprPLAccount_Sheet1.Cells(138, intColCtr).Text = ocNode.InnerText
                    Case "NetIncomeFrmSpecActivity"
                        sprPLAccount_Sheet1.Cells(139, intColCtr).Text = ocNode.InnerText
                End Select
' Jump target for the Nothing check in the profit-and-loss loop. When the loop finishes, the
' method ends.
NxtPL:
            Next
        End If
    End Sub
End Class
