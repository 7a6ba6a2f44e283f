' Copies the figures of an XML return into this form's grids and detail tables. Three XPath
' lookups find the first ManufacturingAccount, TradingAccount and PARTA_PL elements in that order.
' Each element's descendants are matched by name, with the strVar prefix removed, and their text
' is written to fixed rows of column 6 in sprManuAc_Sheet1, sprTrading_Sheet1 and
' sprPLAccount_Sheet1. Repeating detail elements each become a new row in a form-level DataTable,
' stamped with intAssesseeNo, strAY and "ITR-6". Nature-of-business entries add a row to
' sprBusinessActivity_Sheet1. Runtime errors are suppressed, so a failing statement is skipped and
' the import goes on.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits Form

    ''' <summary>
    ''' strVar is the element prefix used both in the XPath queries and when element names are
    ''' compared, so nsmgr must map it for SelectSingleNode to resolve. The method never reassigns
    ''' XmlDoc or nsmgr, so passing them ByRef changes nothing for the caller. It adds to the grids
    ''' and the DataTables and clears none of them, so a second call on the same form appends a
    ''' second set of detail rows.
    ''' </summary>
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, any runtime error inside this Sub moves execution to the following
        ' statement. That covers a missing child, a bad cast or a failed XPath query. The value
        ' that statement would have written is then simply absent, and no error reaches the
        ' caller.
        On Error Resume Next
        Dim columnIndex As Short
        ' Every grid value this method writes goes into column 6. Description text for the
        ' DataTable rows is read from the Tag of column 5 in the matching row. Changing this
        ' number moves all imported figures together.
        columnIndex = 6
        Dim XMLNodeList As XmlNode
        ' The "//" axis searches the whole document, so the element is found at any depth, but
        ' only the first match in document order is read. If strVar is "p:", the query becomes
        ' //p:ManufacturingAccount.
        XMLNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ManufacturingAccount", nsmgr)
        Dim ChildNode As XmlNode
        ' When the document has no manufacturing element, the empty branch skips this whole block
        ' and control moves on to the trading lookup.
        If XMLNodeList Is Nothing Then

        Else
            If XMLNodeList.HasChildNodes Then
                ' Only direct children are walked here. Deeper levels are handled by the nested
                ' loops of each Case. Whitespace or comment nodes carry names such as "#text" that
                ' match no Case and are passed over.
                For I As Short = 0 To XMLNodeList.ChildNodes.Count - 1
                    ChildNode = XMLNodeList.ChildNodes(I)
                    If Not ChildNode Is Nothing Then
                        ' Removing strVar from the qualified name leaves the local name for the
                        ' Select. With strVar "p:", "p:OpeningInventory" becomes
                        ' "OpeningInventory". Replace removes every occurrence of the prefix text,
                        ' not only a leading one.
                        Select Case ChildNode.Name.Replace(strVar, "")

                            ' Everything under OpeningInventory is spread over rows 1 to 19 of the
                            ' manufacturing grid. That includes purchases, wages, direct expenses
                            ' and factory overheads, so all of them must sit inside this element
                            ' in the XML to be found.
                            Case "OpeningInventory"
                                If ChildNode.HasChildNodes Then
                                    For J As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim grandChild As XmlNode = ChildNode.ChildNodes(J)
                                        Select Case grandChild.Name.Replace(strVar, "")
                                            Case "OpngStckRawMat"
                                                sprManuAc_Sheet1.Cells(1, columnIndex).Text = grandChild.InnerText
                                            Case "OpngStckWrkinPrgrs"
                                                sprManuAc_Sheet1.Cells(2, columnIndex).Text = grandChild.InnerText
                                            Case "OpngInvntryTotal"
                                                sprManuAc_Sheet1.Cells(3, columnIndex).Text = grandChild.InnerText
                                            Case "Purchases"
                                                sprManuAc_Sheet1.Cells(4, columnIndex).Text = grandChild.InnerText
                                            Case "DirectWages"
                                                sprManuAc_Sheet1.Cells(5, columnIndex).Text = grandChild.InnerText
                                            Case "DirectExpenses"
                                                sprManuAc_Sheet1.Cells(10, columnIndex).Text = grandChild.InnerText
                                            Case "CarriageInward"
                                                sprManuAc_Sheet1.Cells(7, columnIndex).Text = grandChild.InnerText
                                            Case "PowerAndFuel"
                                                sprManuAc_Sheet1.Cells(8, columnIndex).Text = grandChild.InnerText
                                            Case "OthDirectExpenses"
                                                sprManuAc_Sheet1.Cells(9, columnIndex).Text = grandChild.InnerText
                                            Case "IndirectWages"
                                                sprManuAc_Sheet1.Cells(12, columnIndex).Text = grandChild.InnerText
                                            Case "FactoryRentAndRates"
                                                sprManuAc_Sheet1.Cells(13, columnIndex).Text = grandChild.InnerText
                                            Case "FactoryInsurance"
                                                sprManuAc_Sheet1.Cells(14, columnIndex).Text = grandChild.InnerText
                                            Case "FactoryFuelAndPower"
                                                sprManuAc_Sheet1.Cells(15, columnIndex).Text = grandChild.InnerText
                                            Case "FactoryGeneralExpenses"
                                                sprManuAc_Sheet1.Cells(16, columnIndex).Text = grandChild.InnerText
                                            Case "DeprctnOfFactoryMachinery"
                                                sprManuAc_Sheet1.Cells(17, columnIndex).Text = grandChild.InnerText
                                            Case "TotalFactoryOverheads"
                                                sprManuAc_Sheet1.Cells(18, columnIndex).Text = grandChild.InnerText
                                            Case "TotalDebtsManfctrngAcc"
                                                sprManuAc_Sheet1.Cells(19, columnIndex).Text = grandChild.InnerText
                                        End Select
                                    Next
                                End If
                            ' Closing stock figures come from the grandchildren of ClosingStock
                            ' and fill rows 21 to 23.
                            Case "ClosingStock"
                                If ChildNode.HasChildNodes Then
                                    For J As Short = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim grandChild As XmlNode = ChildNode.ChildNodes(J)
                                        Select Case grandChild.Name.Replace(strVar, "")
                                            Case "ClsngStckRawMaterial"
                                                sprManuAc_Sheet1.Cells(21, columnIndex).Text = grandChild.InnerText
                                            Case "ClsngStckWrkInPrgrs"
                                                sprManuAc_Sheet1.Cells(22, columnIndex).Text = grandChild.InnerText
                                            Case "ClsngStckTotal"
                                                sprManuAc_Sheet1.Cells(23, columnIndex).Text = grandChild.InnerText
                                        End Select
                                    Next
                                End If
                            ' CostOfGoodsPrdcd is a direct child, so its own InnerText is used for
                            ' row 24. If it had child elements, InnerText would be their texts
                            ' joined together.
                            Case "CostOfGoodsPrdcd"
                                sprManuAc_Sheet1.Cells(24, columnIndex).Text = ChildNode.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        ' The same node variable is reused for the trading lookup. If no TradingAccount element
        ' exists, the trading grid is left untouched and the PARTA_PL lookup still runs.
        XMLNodeList = XmlDoc.SelectSingleNode("//" & strVar & "TradingAccount", nsmgr)
        Dim ChildNode1 As XmlNode
        If XMLNodeList Is Nothing Then

        Else
            If XMLNodeList.HasChildNodes Then
                For I As Short = 0 To XMLNodeList.ChildNodes.Count - 1
                    ChildNode1 = XMLNodeList.ChildNodes(I)
                    If Not ChildNode1 Is Nothing Then
                        ' Trading values mostly sit directly under TradingAccount and go straight
                        ' from the child's InnerText into a fixed row. The Dtls, ExciseCustomsVAT
                        ' and DutyTaxPay branches descend one or two levels further.
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            Case "SaleOfGoods"
                                sprTrading_Sheet1.Cells(2, columnIndex).Text = ChildNode1.InnerText
                            Case "SaleOfServices"
                                sprTrading_Sheet1.Cells(3, columnIndex).Text = ChildNode1.InnerText
                            ' Each OtherOperatingRevenueDtls element is a separate sibling, so the
                            ' outer loop meets it once per entry and one DataRow is built per
                            ' entry. Three such elements produce three rows in dtPL_TR_OOR. An
                            ' element without children adds nothing.
                            Case "OtherOperatingRevenueDtls"
                                If ChildNode1.HasChildNodes Then
                                    Dim dRowPLTROOR As DataRow
                                    dRowPLTROOR = dtPL_TR_OOR.NewRow
                                    dRowPLTROOR("AssesseeNo") = intAssesseeNo
                                    dRowPLTROOR("AY") = strAY
                                    ' The description is the Tag of row 4, column 5, the same grid
                                    ' row that receives OperatingRevenueTotal. That links each
                                    ' detail row to the total line it breaks down.
                                    dRowPLTROOR("Description") = sprTrading_Sheet1.Cells(4, 5).Tag
                                    ' Col1 holds the revenue name and Col2 the amount, both as raw
                                    ' text. A child that is missing leaves its column at the
                                    ' DataTable's default for that column.
                                    For K As Short = 0 To ChildNode1.ChildNodes.Count - 1
                                        Select Case ChildNode1.ChildNodes(K).Name.Replace(strVar, "")
                                            Case "OperatingRevenueName" : dRowPLTROOR("Col1") = ChildNode1.ChildNodes(K).InnerText
                                            Case "OperatingRevenueAmt" : dRowPLTROOR("Col2") = ChildNode1.ChildNodes(K).InnerText
                                        End Select
                                    Next
                                    ' The row is added to the table only after all of its columns
                                    ' are filled, so a row is never visible half-built.
                                    dRowPLTROOR("ITRType") = "ITR-6"
                                    dtPL_TR_OOR.Rows.Add(dRowPLTROOR)
                                End If
                            Case "OperatingRevenueTotal"
                                sprTrading_Sheet1.Cells(4, columnIndex).Text = ChildNode1.InnerText
                            Case "SalesGrossReceiptsTotal"
                                sprTrading_Sheet1.Cells(5, columnIndex).Text = ChildNode1.InnerText
                            Case "GrossRcptFromProfession"
                                sprTrading_Sheet1.Cells(6, columnIndex).Text = ChildNode1.InnerText
                            ' This ExciseCustomsVAT is a direct child of TradingAccount and fills
                            ' rows 8 to 16. The element of the same name nested inside DutyTaxPay
                            ' is handled separately and fills rows 28 to 39. The parent, not the
                            ' element name, decides the rows.
                            Case "ExciseCustomsVAT"
                                If ChildNode1.HasChildNodes Then
                                    For J As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        Select Case ChildNode1.ChildNodes(J).Name.Replace(strVar, "")
                                            Case "UnionExciseDuty"
                                                sprTrading_Sheet1.Cells(8, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "ServiceTax"
                                                sprTrading_Sheet1.Cells(9, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "VATorSaleTax"
                                                sprTrading_Sheet1.Cells(10, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "CentralGoodServiceTax"
                                                sprTrading_Sheet1.Cells(11, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "StateGoodServiceTax"
                                                sprTrading_Sheet1.Cells(12, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "IntegratedGoodServiceTax"
                                                sprTrading_Sheet1.Cells(13, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "UnionTerrGoodServiceTax"
                                                sprTrading_Sheet1.Cells(14, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "OthDutyTaxCess"
                                                sprTrading_Sheet1.Cells(15, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                            Case "TotExciseCustomsVAT"
                                                sprTrading_Sheet1.Cells(16, columnIndex).Text = ChildNode1.ChildNodes(J).InnerText
                                        End Select
                                    Next

                                End If
                            Case "TotRevenueFrmOperations"
                                sprTrading_Sheet1.Cells(17, columnIndex).Text = ChildNode1.InnerText
                            Case "ClsngStckOfFinishedStcks"
                                sprTrading_Sheet1.Cells(18, columnIndex).Text = ChildNode1.InnerText
                            Case "TardingAccTotCred"
                                sprTrading_Sheet1.Cells(19, columnIndex).Text = ChildNode1.InnerText
                            Case "OpngStckOfFinishedStcks"
                                sprTrading_Sheet1.Cells(20, columnIndex).Text = ChildNode1.InnerText
                            Case "Purchases"
                                sprTrading_Sheet1.Cells(21, columnIndex).Text = ChildNode1.InnerText
                            Case "DirectExpenses"
                                sprTrading_Sheet1.Cells(26, columnIndex).Text = ChildNode1.InnerText
                            Case "CarriageInward"
                                sprTrading_Sheet1.Cells(23, columnIndex).Text = ChildNode1.InnerText
                            Case "PowerAndFuel"
                                sprTrading_Sheet1.Cells(24, columnIndex).Text = ChildNode1.InnerText
                            Case "TotOthDirectExpenses"
                                sprTrading_Sheet1.Cells(25, columnIndex).Text = ChildNode1.InnerText
                            ' Each OtherDirectExpenses entry becomes a row in dtPL_TR_ODE with the
                            ' expense nature in Col1 and the amount in Col2. Its description comes
                            ' from the Tag of row 25, column 5, the row that TotOthDirectExpenses
                            ' fills.
                            Case "OtherDirectExpenses"
                                If ChildNode1.HasChildNodes Then
                                    Dim dRowPLTRODE As DataRow
                                    dRowPLTRODE = dtPL_TR_ODE.NewRow
                                    dRowPLTRODE("AssesseeNo") = intAssesseeNo
                                    dRowPLTRODE("AY") = strAY
                                    dRowPLTRODE("Description") = sprTrading_Sheet1.Cells(25, 5).Tag
                                    For K As Short = 0 To ChildNode1.ChildNodes.Count - 1
                                        Select Case ChildNode1.ChildNodes(K).Name.Replace(strVar, "")
                                            Case "NatureOfDirectExpense" : dRowPLTRODE("Col1") = ChildNode1.ChildNodes(K).InnerText
                                            Case "Amount" : dRowPLTRODE("Col2") = ChildNode1.ChildNodes(K).InnerText
                                        End Select
                                    Next
                                    dRowPLTRODE("ITRType") = "ITR-6"
                                    dtPL_TR_ODE.Rows.Add(dRowPLTRODE)
                                End If
                            ' DutyTaxPay is read two levels down. Only its ExciseCustomsVAT child
                            ' is looked at, and that child's elements fill rows 28 to 39. Any
                            ' other child of DutyTaxPay matches no Case and is ignored.
                            Case "DutyTaxPay"
                                If ChildNode1.HasChildNodes Then
                                    For Search As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        Select Case ChildNode1.ChildNodes(Search).Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                If ChildNode1.ChildNodes(Search).HasChildNodes Then
                                                    For J As Integer = 0 To ChildNode1.ChildNodes(Search).ChildNodes.Count - 1
                                                        ' The names here repeat those of the top-level
                                                        ' ExciseCustomsVAT block, plus CustomDuty,
                                                        ' CounterVailDuty and SplAddDuty. Only their
                                                        ' position under DutyTaxPay sends them to the later
                                                        ' rows.
                                                        Select Case ChildNode1.ChildNodes(Search).ChildNodes(J).Name.Replace(strVar, "")
                                                            Case "CustomDuty"
                                                                sprTrading_Sheet1.Cells(28, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "CounterVailDuty"
                                                                sprTrading_Sheet1.Cells(29, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "SplAddDuty"
                                                                sprTrading_Sheet1.Cells(30, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "UnionExciseDuty"
                                                                sprTrading_Sheet1.Cells(31, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "ServiceTax"
                                                                sprTrading_Sheet1.Cells(32, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "VATorSaleTax"
                                                                sprTrading_Sheet1.Cells(33, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "CentralGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(34, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "StateGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(35, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "IntegratedGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(36, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "UnionTerrGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(37, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "OthDutyTaxCess"
                                                                sprTrading_Sheet1.Cells(38, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                            Case "TotExciseCustomsVAT"
                                                                sprTrading_Sheet1.Cells(39, columnIndex).Text = ChildNode1.ChildNodes(Search).ChildNodes(J).InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                            ' The remaining trading values are direct children and fill rows 40 to
                            ' 43. That covers goods cost carried over from the manufacturing
                            ' account, gross profit and the two intraday trading figures.
                            Case "GoodsCostPrdcdFrmMA"
                                sprTrading_Sheet1.Cells(40, columnIndex).Text = ChildNode1.InnerText
                            Case "GrossProfitFrmBusProf"
                                sprTrading_Sheet1.Cells(41, columnIndex).Text = ChildNode1.InnerText
                            Case "IntradayTradingTurnOver"
                                sprTrading_Sheet1.Cells(42, columnIndex).Text = ChildNode1.InnerText
                            Case "IntradayTradingIncome"
                                sprTrading_Sheet1.Cells(43, columnIndex).Text = ChildNode1.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        ' PARTA_PL is the last section. When it is missing, Exit Sub leaves at once, which skips
        ' nothing else because no work follows this block.
        XMLNodeList = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_PL", nsmgr)
        If XMLNodeList Is Nothing Then
            Exit Sub
        Else
            If XMLNodeList.HasChildNodes Then
                For I As Integer = 0 To XMLNodeList.ChildNodes.Count - 1
                    ' ChildNode from the manufacturing section is reused as the loop variable. It
                    ' is reassigned on each pass, so the earlier value has no effect here.
                    ChildNode = XMLNodeList.ChildNodes(I)
                    If Not ChildNode Is Nothing Then
                        Select Case ChildNode.Name.Replace(strVar, "")
                            ' CreditsToPL holds gross profit (row 0), the OthIncome group (rows 2
                            ' to 13) and the credit total (row 14) of the P&L grid.
                            Case "CreditsToPL"
                                If ChildNode.HasChildNodes Then
                                    For J As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim grandChild As XmlNode = ChildNode.ChildNodes(J)
                                        Select Case grandChild.Name.Replace(strVar, "")
                                            Case "GrossProfitTrnsfFrmTrdAcc"
                                                sprPLAccount_Sheet1.Cells(0, columnIndex).Text = grandChild.InnerText
                                            Case "OthIncome"
                                                ' OthIncome children are read one level down. Each
                                                ' named income type maps to one row between 2 and
                                                ' 11, with the miscellaneous and total figures in
                                                ' rows 12 and 13.
                                                If grandChild.HasChildNodes Then
                                                    For m As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                        Select Case grandChild.ChildNodes(m).Name.Replace(strVar, "")
                                                            Case "RentInc" : sprPLAccount_Sheet1.Cells(2, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "Comissions" : sprPLAccount_Sheet1.Cells(3, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "Dividends" : sprPLAccount_Sheet1.Cells(4, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "InterestInc" : sprPLAccount_Sheet1.Cells(5, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "ProfitOnSaleFixedAsset" : sprPLAccount_Sheet1.Cells(6, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "ProfitOnInvChrSTT" : sprPLAccount_Sheet1.Cells(7, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "ProfitOnOthInv" : sprPLAccount_Sheet1.Cells(8, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "ProfitOnCurrFluct" : sprPLAccount_Sheet1.Cells(9, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "ProfitOnCnvInvntryToCapAsst" : sprPLAccount_Sheet1.Cells(10, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "ProfitOnAgriIncome" : sprPLAccount_Sheet1.Cells(11, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            ' Each OtherIncDtls entry becomes a row in dtPL_AOI
                                                            ' holding the nature of income and the amount. Its
                                                            ' description is the Tag of row 12, column 5, the
                                                            ' row that MiscOthIncome fills.
                                                            Case "OtherIncDtls"
                                                                If grandChild.ChildNodes(m).HasChildNodes Then

                                                                    Dim dRowPLAOI As DataRow
                                                                    dRowPLAOI = dtPL_AOI.NewRow
                                                                    dRowPLAOI("AssesseeNo") = intAssesseeNo
                                                                    dRowPLAOI("AY") = strAY
                                                                    dRowPLAOI("Description") = sprPLAccount_Sheet1.Cells(12, 5).Tag
                                                                    For K As Integer = 0 To grandChild.ChildNodes(m).ChildNodes.Count - 1
                                                                        Dim oNode As XmlNode = grandChild.ChildNodes(m).ChildNodes(K)
                                                                        Select Case oNode.Name.Replace(strVar, "")
                                                                            Case "NatureOfIncome" : dRowPLAOI("Col1") = oNode.InnerText
                                                                            Case "Amount" : dRowPLAOI("Col2") = oNode.InnerText
                                                                        End Select
                                                                    Next
                                                                    dRowPLAOI("ITRType") = "ITR-6"
                                                                    ' Only dtPL_AOI rows receive a SaveMode column in
                                                                    ' this method, set to "XML". The other detail tables
                                                                    ' filled here are not given one.
                                                                    dRowPLAOI("SaveMode") = "XML"
                                                                    dtPL_AOI.Rows.Add(dRowPLAOI)


                                                                End If
                                                            Case "MiscOthIncome" : sprPLAccount_Sheet1.Cells(12, columnIndex).Text = grandChild.ChildNodes(m).InnerText
                                                            Case "TotOthIncome" : sprPLAccount_Sheet1.Cells(13, columnIndex).Text = grandChild.ChildNodes(m).InnerText

                                                        End Select
                                                    Next
                                                End If
                                            Case "TotCreditsToPL"
                                                sprPLAccount_Sheet1.Cells(14, columnIndex).Text = grandChild.InnerText
                                        End Select
                                    Next
                                End If
                            ' DebitsToPL has two groups: DebitPlAcnt, which fills rows 15 to 95,
                            ' and TaxProvAppr, which fills rows 96 to 108. Any other child is
                            ' ignored.
                            Case "DebitsToPL"
                                If ChildNode.HasChildNodes Then
                                    For J As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim subNode As XmlNode = ChildNode.ChildNodes(J)
                                        Select Case subNode.Name.Replace(strVar, "")
                                            Case "DebitPlAcnt"
                                                If subNode IsNot Nothing Then
                                                    For M As Short = 0 To subNode.ChildNodes.Count - 1
                                                        Dim grandChild As XmlNode = subNode.ChildNodes(M)
                                                        ' Most debit items are leaves written straight to
                                                        ' one row. Grouped items such as EmployeeComp,
                                                        ' Insurances, commission, royalty, professional
                                                        ' fees, rates and taxes, bad debts and interest are
                                                        ' expanded by their own inner loops.
                                                        Select Case grandChild.Name.Replace(strVar, "")
                                                            Case "Freight"
                                                                sprPLAccount_Sheet1.Cells(15, columnIndex).Text = grandChild.InnerText
                                                            Case "ConsumptionOfStores"
                                                                sprPLAccount_Sheet1.Cells(16, columnIndex).Text = grandChild.InnerText
                                                            Case "PowerFuel"
                                                                sprPLAccount_Sheet1.Cells(17, columnIndex).Text = grandChild.InnerText
                                                            Case "RentExpdr"
                                                                sprPLAccount_Sheet1.Cells(18, columnIndex).Text = grandChild.InnerText
                                                            Case "RepairsBldg"
                                                                sprPLAccount_Sheet1.Cells(19, columnIndex).Text = grandChild.InnerText
                                                            Case "RepairMach"
                                                                sprPLAccount_Sheet1.Cells(20, columnIndex).Text = grandChild.InnerText
                                                            Case "EmployeeComp"
                                                                ' Employee compensation items fill rows 22 to 34.
                                                                ' The total goes to row 32 and the non-resident flag
                                                                ' and amount to rows 33 and 34.
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "SalsWages" : sprPLAccount_Sheet1.Cells(22, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Bonus" : sprPLAccount_Sheet1.Cells(23, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "MedExpReimb" : sprPLAccount_Sheet1.Cells(24, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "LeaveEncash" : sprPLAccount_Sheet1.Cells(25, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "LeaveTravelBenft" : sprPLAccount_Sheet1.Cells(26, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "ContToSuperAnnFund" : sprPLAccount_Sheet1.Cells(27, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "ContToPF" : sprPLAccount_Sheet1.Cells(28, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "ContToGratFund" : sprPLAccount_Sheet1.Cells(29, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "ContToOthFund" : sprPLAccount_Sheet1.Cells(30, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "OthEmpBenftExpdr" : sprPLAccount_Sheet1.Cells(31, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "TotEmployeeComp" : sprPLAccount_Sheet1.Cells(32, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            ' Only the exact text "Y" shows as "Yes". Any other
                                                                            ' value, "N" included, shows as "No", so the cell
                                                                            ' always gets one of the two words once the element
                                                                            ' is present.
                                                                            Case "AnyCompPaidToNonRes" : If grandChild.ChildNodes(K).InnerText = "Y" Then sprPLAccount_Sheet1.Cells(33, columnIndex).Text = "Yes" Else sprPLAccount_Sheet1.Cells(33, columnIndex).Text = "No"
                                                                            Case "AmtPaidToNonRes" : sprPLAccount_Sheet1.Cells(34, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "Insurances"
                                                                ' The insurance breakdown fills rows 36 to 39 and
                                                                ' its total row 40.
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "MedInsur" : sprPLAccount_Sheet1.Cells(36, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "LifeInsur" : sprPLAccount_Sheet1.Cells(37, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "KeyManInsur" : sprPLAccount_Sheet1.Cells(38, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "OthInsur" : sprPLAccount_Sheet1.Cells(39, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "TotInsurances" : sprPLAccount_Sheet1.Cells(40, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "StaffWelfareExp"
                                                                sprPLAccount_Sheet1.Cells(41, columnIndex).Text = grandChild.InnerText
                                                            Case "Entertainment"
                                                                sprPLAccount_Sheet1.Cells(42, columnIndex).Text = grandChild.InnerText
                                                            Case "Hospitality"
                                                                sprPLAccount_Sheet1.Cells(43, columnIndex).Text = grandChild.InnerText
                                                            Case "Conference"
                                                                sprPLAccount_Sheet1.Cells(44, columnIndex).Text = grandChild.InnerText
                                                            Case "SalePromoExp"
                                                                sprPLAccount_Sheet1.Cells(45, columnIndex).Text = grandChild.InnerText
                                                            Case "Advertisement"
                                                                sprPLAccount_Sheet1.Cells(46, columnIndex).Text = grandChild.InnerText
                                                            Case "CommissionExpdrDtls"
                                                                ' Commission, royalty and professional-fee details
                                                                ' use the same child names NonResOtherCompany,
                                                                ' Others and Total. The parent chooses the block of
                                                                ' three rows: 48 to 50 for commission, 52 to 54 for
                                                                ' royalty and 56 to 58 for professional fees.
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany" : sprPLAccount_Sheet1.Cells(48, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Others" : sprPLAccount_Sheet1.Cells(49, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Total" : sprPLAccount_Sheet1.Cells(50, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "RoyalityDtls"
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany" : sprPLAccount_Sheet1.Cells(52, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Others" : sprPLAccount_Sheet1.Cells(53, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Total" : sprPLAccount_Sheet1.Cells(54, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "ProfessionalConstDtls"
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany" : sprPLAccount_Sheet1.Cells(56, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Others" : sprPLAccount_Sheet1.Cells(57, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Total" : sprPLAccount_Sheet1.Cells(58, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "HotelBoardLodge"
                                                                sprPLAccount_Sheet1.Cells(59, columnIndex).Text = grandChild.InnerText
                                                            Case "TravelExp"
                                                                sprPLAccount_Sheet1.Cells(60, columnIndex).Text = grandChild.InnerText
                                                            Case "ForeignTravelExp"
                                                                sprPLAccount_Sheet1.Cells(61, columnIndex).Text = grandChild.InnerText
                                                            Case "ConveyanceExp"
                                                                sprPLAccount_Sheet1.Cells(62, columnIndex).Text = grandChild.InnerText
                                                            Case "TelephoneExp"
                                                                sprPLAccount_Sheet1.Cells(63, columnIndex).Text = grandChild.InnerText
                                                            Case "GuestHouseExp"
                                                                sprPLAccount_Sheet1.Cells(64, columnIndex).Text = grandChild.InnerText
                                                            Case "ClubExp"
                                                                sprPLAccount_Sheet1.Cells(65, columnIndex).Text = grandChild.InnerText
                                                            Case "FestivalCelebExp"
                                                                sprPLAccount_Sheet1.Cells(66, columnIndex).Text = grandChild.InnerText
                                                            Case "Scholarship"
                                                                sprPLAccount_Sheet1.Cells(67, columnIndex).Text = grandChild.InnerText
                                                            Case "Gift"
                                                                sprPLAccount_Sheet1.Cells(68, columnIndex).Text = grandChild.InnerText
                                                            Case "Donation"
                                                                sprPLAccount_Sheet1.Cells(69, columnIndex).Text = grandChild.InnerText
                                                            Case "RatesTaxesPays"
                                                                ' Under RatesTaxesPays only the ExciseCustomsVAT
                                                                ' child is read. Its items fill rows 71 to 80, a
                                                                ' third set of rows for the same tax names after the
                                                                ' two trading blocks.
                                                                If grandChild.HasChildNodes Then
                                                                    For Search As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(Search).Name.Replace(strVar, "")
                                                                            Case "ExciseCustomsVAT"
                                                                                If grandChild.ChildNodes(Search).HasChildNodes Then

                                                                                    For K As Integer = 0 To grandChild.ChildNodes(Search).ChildNodes.Count - 1
                                                                                        Select Case grandChild.ChildNodes(Search).ChildNodes(K).Name.Replace(strVar, "")
                                                                                            Case "UnionExciseDuty" : sprPLAccount_Sheet1.Cells(71, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "ServiceTax" : sprPLAccount_Sheet1.Cells(72, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "VATorSaleTax" : sprPLAccount_Sheet1.Cells(73, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "Cess" : sprPLAccount_Sheet1.Cells(74, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "CentralGoodServiceTax" : sprPLAccount_Sheet1.Cells(75, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "StateGoodServiceTax" : sprPLAccount_Sheet1.Cells(76, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "IntegratedGoodServiceTax" : sprPLAccount_Sheet1.Cells(77, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "UnionTerrGoodServiceTax" : sprPLAccount_Sheet1.Cells(78, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "OthDutyTaxCess" : sprPLAccount_Sheet1.Cells(79, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                            Case "TotExciseCustomsVAT" : sprPLAccount_Sheet1.Cells(80, columnIndex).Text = grandChild.ChildNodes(Search).ChildNodes(K).InnerText
                                                                                        End Select
                                                                                    Next
                                                                                End If
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "AuditFee"
                                                                sprPLAccount_Sheet1.Cells(81, columnIndex).Text = grandChild.InnerText

                                                            Case "OtherExpensesDtls"

                                                                ' Each OtherExpensesDtls entry becomes a row in
                                                                ' dtPL_OthEx with the expense nature and amount. Its
                                                                ' description comes from the Tag of row 83, column
                                                                ' 5.
                                                                If grandChild.HasChildNodes Then
                                                                    Dim dRowPLOtherExpp As DataRow
                                                                    dRowPLOtherExpp = dtPL_OthEx.NewRow
                                                                    dRowPLOtherExpp("AssesseeNo") = intAssesseeNo
                                                                    dRowPLOtherExpp("AY") = strAY
                                                                    dRowPLOtherExpp("Description") = sprPLAccount_Sheet1.Cells(83, 5).Tag
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "ExpenseNature" : dRowPLOtherExpp("Col1") = grandChild.ChildNodes(K).InnerText
                                                                            Case "Amount" : dRowPLOtherExpp("Col2") = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                    dRowPLOtherExpp("ITRType") = "ITR-6"
                                                                    dtPL_OthEx.Rows.Add(dRowPLOtherExpp)
                                                                End If
                                                            ' OtherExpenses is the single summary figure for row
                                                            ' 82. It is written independently of any
                                                            ' OtherExpensesDtls rows, and nothing here checks
                                                            ' that the two agree.
                                                            Case "OtherExpenses"
                                                                sprPLAccount_Sheet1.Cells(82, columnIndex).Text = grandChild.InnerText
                                                            ' BadDebtDtls mixes repeating detail groups, which
                                                            ' go to DataTables and also add to grid totals, with
                                                            ' plain figures for rows 85 and 86.
                                                            Case "BadDebtDtls"
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "BadDebtAmtDtls"
                                                                                ' A bad debt with a PAN gives one dtPL_BadD row
                                                                                ' holding the PAN in Col1 and the amount in Col2.
                                                                                ' Its description is the Tag of row 83, column 5.
                                                                                If grandChild.ChildNodes(K).HasChildNodes Then
                                                                                    Dim dRowPLTEXP As DataRow
                                                                                    dRowPLTEXP = dtPL_BadD.NewRow
                                                                                    dRowPLTEXP("AssesseeNo") = intAssesseeNo
                                                                                    dRowPLTEXP("AY") = strAY
                                                                                    dRowPLTEXP("Description") = sprPLAccount_Sheet1.Cells(83, 5).Tag
                                                                                    For L As Integer = 0 To grandChild.ChildNodes(K).ChildNodes.Count - 1

                                                                                        Select Case grandChild.ChildNodes(K).ChildNodes(L).Name.Replace(strVar, "")
                                                                                            Case "PAN" : dRowPLTEXP("Col1") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "Amount" : dRowPLTEXP("Col2") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                                ' Each amount is added to row 83, column 6 instead
                                                                                                ' of replacing it, so several entries build a
                                                                                                ' running sum. If the cell holds 1000 and amounts
                                                                                                ' "1500" and "2500" arrive, it ends at 5000. Val
                                                                                                ' reads the leading number of the text, so a
                                                                                                ' non-numeric amount adds 0. Nothing here resets the
                                                                                                ' cell first, so whatever it held before the import
                                                                                                ' is part of the sum.
                                                                                                sprPLAccount_Sheet1.Cells(83, 6).Value = Val(sprPLAccount_Sheet1.Cells(83, 6).Value) + Val(grandChild.ChildNodes(K).ChildNodes(L).InnerText)
                                                                                        End Select
                                                                                    Next
                                                                                    dRowPLTEXP("ITRType") = "ITR-6"
                                                                                    dtPL_BadD.Rows.Add(dRowPLTEXP)
                                                                                End If
                                                                            Case "OthersPANNotAvlblDtl"
                                                                                ' A bad debt without a PAN gives one dtPL_OthBadD
                                                                                ' row. The name and address parts go to Col1 to Col9
                                                                                ' and the amount to Col10. Its description is the
                                                                                ' Tag of row 84, column 5.
                                                                                If grandChild.ChildNodes(K).HasChildNodes Then
                                                                                    Dim dRowPLTEXP1 As DataRow
                                                                                    dRowPLTEXP1 = dtPL_OthBadD.NewRow
                                                                                    dRowPLTEXP1("AssesseeNo") = intAssesseeNo
                                                                                    dRowPLTEXP1("AY") = strAY
                                                                                    dRowPLTEXP1("Description") = sprPLAccount_Sheet1.Cells(84, 5).Tag
                                                                                    For L As Integer = 0 To grandChild.ChildNodes(K).ChildNodes.Count - 1

                                                                                        Select Case grandChild.ChildNodes(K).ChildNodes(L).Name.Replace(strVar, "")
                                                                                            Case "Name" : dRowPLTEXP1("Col1") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "FlatDoorBlockNumber" : dRowPLTEXP1("Col2") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "PremisesBuildingName" : dRowPLTEXP1("Col3") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "RoadStreetPostOffice" : dRowPLTEXP1("Col4") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "AreaLocality" : dRowPLTEXP1("Col5") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "TownCityDistrict" : dRowPLTEXP1("Col6") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "StateCode" : dRowPLTEXP1("Col7") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            ' The country code is not stored as given. Col8
                                                                                            ' receives whatever GetCountryName returns for that
                                                                                            ' text.
                                                                                            Case "CountryCode" : dRowPLTEXP1("Col8") = GetCountryName(grandChild.ChildNodes(K).ChildNodes(L).InnerText)
                                                                                            Case "PinCode" : dRowPLTEXP1("Col9") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            ' PinCode and ZipCode both write Col9. If an entry
                                                                                            ' carries both, the one later in the XML decides the
                                                                                            ' stored value.
                                                                                            Case "ZipCode" : dRowPLTEXP1("Col9") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                            Case "Amount"
                                                                                                dRowPLTEXP1("Col10") = grandChild.ChildNodes(K).ChildNodes(L).InnerText
                                                                                                ' These amounts are summed into row 84 of the value
                                                                                                ' column as well. Unlike row 83, the sum is
                                                                                                ' converted with CStr and stored as Text. With a
                                                                                                ' prior 200 and amounts "300" and "500", the cell
                                                                                                ' ends as "1000".
                                                                                                sprPLAccount_Sheet1.Cells(84, columnIndex).Text = CStr(Val(sprPLAccount_Sheet1.Cells(84, columnIndex).Value) + Val(grandChild.ChildNodes(K).ChildNodes(L).InnerText))

                                                                                        End Select
                                                                                    Next
                                                                                    dRowPLTEXP1("ITRType") = "ITR-6"
                                                                                    dtPL_OthBadD.Rows.Add(dRowPLTEXP1)


                                                                                End If
                                                                            ' OthersAmtLt1Lakh and BadDebt are plain figures,
                                                                            ' written to rows 85 and 86 as given. Rows 83 and 84
                                                                            ' are built only from the summed detail amounts.
                                                                            Case "OthersAmtLt1Lakh" : sprPLAccount_Sheet1.Cells(85, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "BadDebt" : sprPLAccount_Sheet1.Cells(86, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If
                                                            ' Provisions and PBIDTA fill rows 87 to 89 straight
                                                            ' from their elements.
                                                            Case "ProvForBadDoubtDebt"
                                                                sprPLAccount_Sheet1.Cells(87, columnIndex).Text = grandChild.InnerText
                                                            Case "OthProvisionsExpdr"
                                                                sprPLAccount_Sheet1.Cells(88, columnIndex).Text = grandChild.InnerText
                                                            Case "PBIDTA"
                                                                sprPLAccount_Sheet1.Cells(89, columnIndex).Text = grandChild.InnerText
                                                            Case "InterestExpdrtDtls"
                                                                ' Interest expenditure uses the same
                                                                ' NonResOtherCompany/Others split as commission and
                                                                ' royalty, but into rows 91 to 93. Its total element
                                                                ' is named InterestExpdr, not Total.
                                                                If grandChild.HasChildNodes Then
                                                                    For K As Integer = 0 To grandChild.ChildNodes.Count - 1
                                                                        Select Case grandChild.ChildNodes(K).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany" : sprPLAccount_Sheet1.Cells(91, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "Others" : sprPLAccount_Sheet1.Cells(92, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                            Case "InterestExpdr" : sprPLAccount_Sheet1.Cells(93, columnIndex).Text = grandChild.ChildNodes(K).InnerText
                                                                        End Select
                                                                    Next
                                                                End If

                                                            ' Depreciation and PBT close the DebitPlAcnt group
                                                            ' in rows 94 and 95.
                                                            Case "DepreciationAmort"
                                                                sprPLAccount_Sheet1.Cells(94, columnIndex).Text = grandChild.InnerText
                                                            Case "PBT"
                                                                sprPLAccount_Sheet1.Cells(95, columnIndex).Text = grandChild.InnerText
                                                        End Select

                                                    Next
                                                End If
                                            Case "TaxProvAppr"
                                                ' Tax provisions and the amount available for
                                                ' appropriation fill rows 96 to 100.
                                                ' PartnerAccBalTrf fills row 108.
                                                If subNode IsNot Nothing Then
                                                    For M As Short = 0 To subNode.ChildNodes.Count - 1
                                                        Dim grandChild As XmlNode = subNode.ChildNodes(M)
                                                        Select Case grandChild.Name.Replace(strVar, "")
                                                            Case "ProvForCurrTax"
                                                                sprPLAccount_Sheet1.Cells(96, columnIndex).Text = grandChild.InnerText
                                                            Case "ProvDefTax"
                                                                sprPLAccount_Sheet1.Cells(97, columnIndex).Text = grandChild.InnerText
                                                            Case "ProfitAfterTax"
                                                                sprPLAccount_Sheet1.Cells(98, columnIndex).Text = grandChild.InnerText
                                                            Case "BalBFPrevYr"
                                                                sprPLAccount_Sheet1.Cells(99, columnIndex).Text = grandChild.InnerText
                                                            Case "AmtAvlAppr"
                                                                sprPLAccount_Sheet1.Cells(100, columnIndex).Text = grandChild.InnerText
                                                            Case "Appropriations"
                                                                ' Appropriations is read by position, not by name.
                                                                ' Its first six children go in order to rows 102 to
                                                                ' 107, whatever they are called. Val turns the text
                                                                ' into a number, so "2500.50" stores 2500.5. If
                                                                ' fewer than six children exist, the statements for
                                                                ' the missing positions fail, are skipped under
                                                                ' Resume Next, and leave those cells unchanged.
                                                                sprPLAccount_Sheet1.Cells(102, columnIndex).Value = Val(grandChild.ChildNodes(0).InnerText)
                                                                sprPLAccount_Sheet1.Cells(103, columnIndex).Value = Val(grandChild.ChildNodes(1).InnerText)
                                                                sprPLAccount_Sheet1.Cells(104, columnIndex).Value = Val(grandChild.ChildNodes(2).InnerText)
                                                                sprPLAccount_Sheet1.Cells(105, columnIndex).Value = Val(grandChild.ChildNodes(3).InnerText)
                                                                sprPLAccount_Sheet1.Cells(106, columnIndex).Value = Val(grandChild.ChildNodes(4).InnerText)
                                                                sprPLAccount_Sheet1.Cells(107, columnIndex).Value = Val(grandChild.ChildNodes(5).InnerText)
                                                            Case "PartnerAccBalTrf"
                                                                sprPLAccount_Sheet1.Cells(108, columnIndex).Text = grandChild.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                            ' Each NatOfBus44AE element writes one row of the business-activity
                            ' grid. The row index is recomputed from that grid's non-empty row
                            ' count every time such an element is met.
                            Case "NatOfBus44AE"
                                Dim l As Short
                                ' The grid gets one extra row when l reaches RowCount - 1. For
                                ' example, RowCount 5 and a count of 4 give 4 >= 4, so RowCount
                                ' becomes 6 and the entry goes to row 4. A negative count is
                                ' clamped to row 0.
                                l = sprBusinessActivity_Sheet1.NonEmptyRowCount
                                If l < 0 Then l = 0
                                If l >= sprBusinessActivity_Sheet1.RowCount - 1 Then
                                    sprBusinessActivity_Sheet1.RowCount += 1
                                End If
                                For K As Short = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(K).Name.Replace(strVar, "")
                                        ' The code goes to column 0, the business name to column 1
                                        ' and the description to column 2. Column 4 is then marked
                                        ' "44AE" whichever children were present.
                                        Case "NameOfBusiness" : sprBusinessActivity_Sheet1.Cells(l, 1).Text = ChildNode.ChildNodes(K).InnerText
                                        Case "CodeAE" : sprBusinessActivity_Sheet1.Cells(l, 0).Text = ChildNode.ChildNodes(K).InnerText
                                        Case "Description" : sprBusinessActivity_Sheet1.Cells(l, 2).Text = ChildNode.ChildNodes(K).InnerText
                                    End Select
                                Next
                                sprBusinessActivity_Sheet1.Cells(l, 4).Text = "44AE"
                            ' Each GoodsDtlsUs44AE element becomes one row in dtPL_44AE. It holds
                            ' registration number, ownership flag, tonnage, holding period and
                            ' presumptive income in Col1 to Col5. Its description comes from the
                            ' Tag of row 119, column 5.
                            Case "GoodsDtlsUs44AE"
                                Dim dRozNOB44AE As DataRow
                                dRozNOB44AE = dtPL_44AE.NewRow
                                dRozNOB44AE("AssesseeNo") = intAssesseeNo
                                dRozNOB44AE("AY") = strAY
                                dRozNOB44AE("Description") = sprPLAccount_Sheet1.Cells(119, 5).Tag
                                For K As Short = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(K).Name.Replace(strVar, "")
                                        Case "RegNumberGoodsCarriage" : dRozNOB44AE("Col1") = ChildNode.ChildNodes(K).InnerText
                                        Case "OwnedLeasedHiredFlag" : dRozNOB44AE("Col2") = ChildNode.ChildNodes(K).InnerText
                                        Case "TonnageCapacity" : dRozNOB44AE("Col3") = ChildNode.ChildNodes(K).InnerText
                                        Case "HoldingPeriod" : dRozNOB44AE("Col4") = ChildNode.ChildNodes(K).InnerText
                                        Case "PresumptiveIncome" : dRozNOB44AE("Col5") = ChildNode.ChildNodes(K).InnerText
                                    End Select
                                Next
                                dRozNOB44AE("ITRType") = "ITR-6"
                                dtPL_44AE.Rows.Add(dRozNOB44AE)

                            ' TotalNumOfMonths matches a Case with no statements, so its value is
                            ' not shown anywhere.
                            Case "TotalNumOfMonths"

                            ' The presumptive income total goes to row 109 of the P&L grid.
                            Case "TotalPrsumptvIncUs44E"
                                sprPLAccount_Sheet1.Cells(109, columnIndex).Text = ChildNode.InnerText
                            ' NoBooksOfAccPL holds gross receipt and net profit, written to rows
                            ' 111 and 112. Other children of it are ignored.
                            Case "NoBooksOfAccPL"
                                For K As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(K).Name.Replace(strVar, "")
                                        Case "GrossReceipt" : sprPLAccount_Sheet1.Cells(111, columnIndex).Text = ChildNode.ChildNodes(K).InnerText
                                        Case "NetProfit" : sprPLAccount_Sheet1.Cells(112, columnIndex).Text = ChildNode.ChildNodes(K).InnerText

                                    End Select
                                Next

                        End Select
                    End If
                Next
            End If

        End If

    End Sub


End Class
