' Copies figures from three sections of an XML return document (the manufacturing account, the
' trading account and the profit-and-loss part, each found by element name) into three spreadsheet
' sheets on the form. Repeating detail entries are appended as new rows of several DataTables. One
' method walks each section's child elements, strips a caller-supplied prefix from every element
' name, and uses Select Case on the bare name to pick a fixed row on the right sheet. Detail rows
' are stamped with intAssesseeNo, strAY, a description taken from the Tag of a label cell, and the
' type text "ITR-6". The three sections are read one after another and do not depend on each
' other. Nothing is cleared first, so the sheets and tables must be prepared before the call.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports one document in a single pass. strVar is used twice: it is put in front of each
    ''' section name to build the XPath query, and it is removed from every element name before
    ''' matching, so the Case labels compare bare names. nsmgr must be able to resolve whatever
    ''' prefix strVar brings into the XPath text. Scalar figures become cell text or cell values,
    ''' while repeating structures become DataTable rows. Calling the method twice on the same form
    ''' adds the detail rows a second time, because no table is emptied here.
    ''' </summary>
    Private Sub ImportPartA_IndPL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' From here on, any runtime error abandons only the statement that raised it, and
        ' execution resumes at the next statement. For example, a DataRow column that the table
        ' lacks, a positional child that is absent, or a cell index the sheet does not have will
        ' leave that one cell or field unchanged. The import carries on, and no exception reaches
        ' the caller. As a result, a partly malformed document produces a partly filled form
        ' rather than a failure.
        On Error Resume Next
        ' i walks the children of a section node and j walks one level below it. Both are reused
        ' by every section, and each For statement resets them to zero, so no value carries over
        ' between loops.
        Dim i As Int16 = 0, j As Int16 = 0
        ' Every scalar figure written to the three account sheets goes to this one column index.
        ' Changing it moves the whole import to a different column, but the label Tags read for
        ' detail rows are taken from their own fixed columns and do not follow it.
        Dim intCol As Int16 = 5

        ' Used only as the loop counter over the children of DebitPlAcnt and TaxProvAppr. Each of
        ' those loops starts it again at zero.
        Dim ip As Integer = 0
        ' Reassigned three times, once per section: first the manufacturing account, then the
        ' trading account, then the profit-and-loss part.
        Dim Mainnode As XmlNode

        ' The leading "//" searches the whole document at any depth and keeps only the first
        ' matching element. If the section occurs more than once, only the first occurrence is
        ' imported.
        Mainnode = XmlDoc.SelectSingleNode("//" & strVar & "ManufacturingAccountIndAS", nsmgr)
        ' A missing manufacturing section is not an error. The whole block is skipped and the
        ' import continues with the trading account.
        If Mainnode Is Nothing Then

        Else
            If Mainnode.HasChildNodes Then
                ' Only direct children are visited. Text, whitespace or comment nodes have names
                ' starting with "#", which match no Case and are passed over. Any element whose
                ' name is not listed is also ignored, so unknown content never stops the loop.
                For i = 0 To Mainnode.ChildNodes.Count - 1
                    Dim xNode As XmlNode = Mainnode.ChildNodes(i)
                    If Not xNode Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not just a
                        ' leading one. The remaining text must then match a Case label exactly, so
                        ' a difference in spelling or letter case sends the value nowhere.
                        Select Case xNode.Name.Replace(strVar, "")
                            Case "OpeningInventory"
                                ' Despite its name, this group carries purchases, wages, direct
                                ' expenses, factory overheads and their totals as well as opening
                                ' stock. Each child maps to its own fixed row: opening figures to
                                ' rows 1 to 3, purchases and wages to 4 and 5, direct costs to 7
                                ' to 10, and overheads and totals to 12 to 19.
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Dim yNode As XmlNode = xNode.ChildNodes(j)
                                        Select Case yNode.Name.Replace(strVar, "")
                                            Case "OpngStckRawMat"
                                                ' Assigning Text copies the element's string exactly
                                                ' as it appears, with no numeric conversion. An
                                                ' empty element therefore leaves a blank cell, not a
                                                ' zero.
                                                sprManu_Ac_Ind_Sheet1.Cells(1, intCol).Text = yNode.InnerText
                                            Case "OpngStckWrkinPrgrs"
                                                sprManu_Ac_Ind_Sheet1.Cells(2, intCol).Text = yNode.InnerText
                                            Case "OpngInvntryTotal"
                                                sprManu_Ac_Ind_Sheet1.Cells(3, intCol).Text = yNode.InnerText
                                            Case "Purchases"
                                                sprManu_Ac_Ind_Sheet1.Cells(4, intCol).Text = yNode.InnerText
                                            Case "DirectWages"
                                                sprManu_Ac_Ind_Sheet1.Cells(5, intCol).Text = yNode.InnerText
                                            Case "DirectExpenses"
                                                ' DirectExpenses is written to row 10 while the
                                                ' items after it go to rows 7 to 9. The row numbers
                                                ' come from the Case labels, not from the order in
                                                ' which the elements appear.
                                                sprManu_Ac_Ind_Sheet1.Cells(10, intCol).Text = yNode.InnerText
                                            Case "CarriageInward"
                                                sprManu_Ac_Ind_Sheet1.Cells(7, intCol).Text = yNode.InnerText
                                            Case "PowerAndFuel"
                                                sprManu_Ac_Ind_Sheet1.Cells(8, intCol).Text = yNode.InnerText
                                            Case "OthDirectExpenses"
                                                sprManu_Ac_Ind_Sheet1.Cells(9, intCol).Text = yNode.InnerText
                                            Case "IndirectWages"
                                                sprManu_Ac_Ind_Sheet1.Cells(12, intCol).Text = yNode.InnerText
                                            Case "FactoryRentAndRates"
                                                sprManu_Ac_Ind_Sheet1.Cells(13, intCol).Text = yNode.InnerText
                                            Case "FactoryInsurance"
                                                sprManu_Ac_Ind_Sheet1.Cells(14, intCol).Text = yNode.InnerText
                                            Case "FactoryFuelAndPower"
                                                sprManu_Ac_Ind_Sheet1.Cells(15, intCol).Text = yNode.InnerText
                                            Case "FactoryGeneralExpenses"
                                                sprManu_Ac_Ind_Sheet1.Cells(16, intCol).Text = yNode.InnerText
                                            Case "DeprctnOfFactoryMachinery"
                                                sprManu_Ac_Ind_Sheet1.Cells(17, intCol).Text = yNode.InnerText
                                            Case "TotalFactoryOverheads"
                                                sprManu_Ac_Ind_Sheet1.Cells(18, intCol).Text = yNode.InnerText
                                            Case "TotalDebtsManfctrngAcc"
                                                sprManu_Ac_Ind_Sheet1.Cells(19, intCol).Text = yNode.InnerText
                                        End Select
                                    Next
                                End If
                            ' Closing stock figures go to rows 21 to 23, just below the overhead
                            ' totals written in the branch above.
                            Case "ClosingStock"
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Dim yNode As XmlNode = xNode.ChildNodes(j)
                                        Select Case yNode.Name.Replace(strVar, "")
                                            Case "ClsngStckRawMaterial"
                                                sprManu_Ac_Ind_Sheet1.Cells(21, intCol).Text = yNode.InnerText
                                            Case "ClsngStckWrkInPrgrs"
                                                sprManu_Ac_Ind_Sheet1.Cells(22, intCol).Text = yNode.InnerText
                                            Case "ClsngStckTotal"
                                                sprManu_Ac_Ind_Sheet1.Cells(23, intCol).Text = yNode.InnerText
                                        End Select
                                    Next
                                End If


                            ' A direct child of the section rather than a group, so its own
                            ' InnerText is the figure. It is written to row 24 of the
                            ' manufacturing sheet.
                            Case "CostOfGoodsPrdcd"
                                sprManu_Ac_Ind_Sheet1.Cells(24, intCol).Text = xNode.InnerText

                        End Select
                    End If
                Next
            End If
        End If

        ' Searched whether or not the manufacturing section was found. A missing trading section
        ' skips only this block.
        Mainnode = XmlDoc.SelectSingleNode("//" & strVar & "TradingAccountIndAS", nsmgr)
        If Mainnode Is Nothing Then
        Else
            If Mainnode.HasChildNodes Then
                For i = 0 To Mainnode.ChildNodes.Count - 1
                    Dim xNode As XmlNode = Mainnode.ChildNodes(i)
                    If Not xNode Is Nothing Then
                        Select Case xNode.Name.Replace(strVar, "")
                            ' Top-level trading figures go to rows 2 to 6 in the order revenue,
                            ' services, other operating revenue total, sales total and
                            ' professional receipts.
                            Case "SaleOfGoods"
                                spr_Trading_Ind_Sheet1.Cells(2, intCol).Text = xNode.InnerText

                            Case "SaleOfServices"
                                spr_Trading_Ind_Sheet1.Cells(3, intCol).Text = xNode.InnerText

                            ' Each OtherOperatingRevenueDtls element becomes its own row in
                            ' dtPLIAS_TR_OOR, so repeated elements give one table row apiece. The
                            ' revenue name goes to Col1 and the amount to Col2.
                            Case "OtherOperatingRevenueDtls"
                                If xNode.HasChildNodes Then
                                    ' NewRow builds a row with the table's columns, but the row
                                    ' belongs to the table only once Rows.Add runs below. If none
                                    ' of the children match a Case, the row is still added with
                                    ' only the stamp columns filled.
                                    Dim tmpRow As DataRow = dtPLIAS_TR_OOR.NewRow
                                    tmpRow("AssesseeNo") = intAssesseeNo
                                    tmpRow("AY") = strAY
                                    ' The description comes from the Tag of row 4, column 3 of the
                                    ' trading sheet. Row 4 is also the row that receives
                                    ' OperatingRevenueTotal, so the detail rows carry the same
                                    ' label as that total line.
                                    tmpRow("Description") = spr_Trading_Ind_Sheet1.Cells(4, 3).Tag

                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "OperatingRevenueName"
                                                tmpRow("Col1") = xNode.ChildNodes(j).InnerText
                                            Case "OperatingRevenueAmt"
                                                tmpRow("Col2") = xNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                    ' A fixed text that marks every row this method adds as coming
                                    ' from this return type.
                                    tmpRow("ITRType") = "ITR-6"
                                    dtPLIAS_TR_OOR.Rows.Add(tmpRow)
                                End If

                            ' The total of the detail entries is taken as given from the document.
                            ' It is not computed from the rows just added.
                            Case "OperatingRevenueTotal"
                                spr_Trading_Ind_Sheet1.Cells(4, intCol).Text = xNode.InnerText

                            Case "SalesGrossReceiptsTotal"
                                spr_Trading_Ind_Sheet1.Cells(5, intCol).Text = xNode.InnerText

                            Case "GrossRcptFromProfession"
                                spr_Trading_Ind_Sheet1.Cells(6, intCol).Text = xNode.InnerText

                            ' Duty and tax figures directly under the trading section go to rows 8
                            ' to 16. Elements with the same names nested under DutyTaxPay are sent
                            ' to rows 28 to 39 instead, so the element's position in the tree
                            ' decides the row.
                            Case "ExciseCustomsVAT"
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "UnionExciseDuty"
                                                spr_Trading_Ind_Sheet1.Cells(8, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "ServiceTax"
                                                spr_Trading_Ind_Sheet1.Cells(9, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "VATorSaleTax"
                                                spr_Trading_Ind_Sheet1.Cells(10, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "CentralGoodServiceTax"
                                                spr_Trading_Ind_Sheet1.Cells(11, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "StateGoodServiceTax"
                                                spr_Trading_Ind_Sheet1.Cells(12, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "IntegratedGoodServiceTax"
                                                spr_Trading_Ind_Sheet1.Cells(13, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "UnionTerrGoodServiceTax"
                                                spr_Trading_Ind_Sheet1.Cells(14, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "OthDutyTaxCess"
                                                spr_Trading_Ind_Sheet1.Cells(15, intCol).Text = xNode.ChildNodes(j).InnerText

                                            Case "TotExciseCustomsVAT"
                                                spr_Trading_Ind_Sheet1.Cells(16, intCol).Text = xNode.ChildNodes(j).InnerText

                                        End Select
                                    Next
                                End If

                            ' Totals and stock figures follow on rows 17 to 21.
                            Case "TotRevenueFrmOperations"
                                spr_Trading_Ind_Sheet1.Cells(17, intCol).Text = xNode.InnerText

                            Case "ClsngStckOfFinishedStcks"
                                spr_Trading_Ind_Sheet1.Cells(18, intCol).Text = xNode.InnerText

                            Case "TardingAccTotCred"
                                spr_Trading_Ind_Sheet1.Cells(19, intCol).Text = xNode.InnerText

                            Case "OpngStckOfFinishedStcks"
                                spr_Trading_Ind_Sheet1.Cells(20, intCol).Text = xNode.InnerText

                            Case "Purchases"
                                spr_Trading_Ind_Sheet1.Cells(21, intCol).Text = xNode.InnerText

                            ' Written to row 26, after the total of other direct expenses on row
                            ' 25. The row numbers come from the Case labels, not from the order of
                            ' the elements.
                            Case "DirectExpenses"
                                spr_Trading_Ind_Sheet1.Cells(26, intCol).Text = xNode.InnerText

                            Case "CarriageInward"
                                spr_Trading_Ind_Sheet1.Cells(23, intCol).Text = xNode.InnerText

                            Case "PowerAndFuel"
                                spr_Trading_Ind_Sheet1.Cells(24, intCol).Text = xNode.InnerText

                            Case "TotOthDirectExpenses"
                                spr_Trading_Ind_Sheet1.Cells(25, intCol).Text = xNode.InnerText

                            ' Each OtherDirectExpenses element with children adds one row to
                            ' dtPLIAS_TR_ODE, holding the nature of the expense in Col1 and the
                            ' amount in Col2. The description comes from the Tag of row 25, column
                            ' 3, which is the row holding TotOthDirectExpenses.
                            Case "OtherDirectExpenses"
                                If xNode.HasChildNodes Then
                                    Dim tmpRow As DataRow = dtPLIAS_TR_ODE.NewRow
                                    tmpRow("AssesseeNo") = intAssesseeNo
                                    tmpRow("AY") = strAY
                                    tmpRow("Description") = spr_Trading_Ind_Sheet1.Cells(25, 3).Tag
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NatureOfDirectExpense"
                                                tmpRow("Col1") = xNode.ChildNodes(j).InnerText
                                            Case "Amount"
                                                tmpRow("Col2") = xNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                    tmpRow("ITRType") = "ITR-6"
                                    dtPLIAS_TR_ODE.Rows.Add(tmpRow)
                                End If

                            ' Only the ExciseCustomsVAT child of DutyTaxPay is read. Its children
                            ' are three levels below the section, hence the third loop over k.
                            Case "DutyTaxPay"
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                If xNode.ChildNodes(j).HasChildNodes Then
                                                    ' The k loop walks the duty items inside DutyTaxPay,
                                                    ' ExciseCustomsVAT. Each item goes to a row from 28
                                                    ' to 39, which keeps these values apart from the
                                                    ' same-named items on rows 8 to 16.
                                                    For k = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                        Select Case xNode.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "CustomDuty"
                                                                spr_Trading_Ind_Sheet1.Cells(28, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "CounterVailDuty"
                                                                spr_Trading_Ind_Sheet1.Cells(29, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "SplAddDuty"
                                                                spr_Trading_Ind_Sheet1.Cells(30, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "UnionExciseDuty"
                                                                spr_Trading_Ind_Sheet1.Cells(31, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "ServiceTax"
                                                                spr_Trading_Ind_Sheet1.Cells(32, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "VATorSaleTax"
                                                                spr_Trading_Ind_Sheet1.Cells(33, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "CentralGoodServiceTax"
                                                                spr_Trading_Ind_Sheet1.Cells(34, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "StateGoodServiceTax"
                                                                spr_Trading_Ind_Sheet1.Cells(35, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "IntegratedGoodServiceTax"
                                                                spr_Trading_Ind_Sheet1.Cells(36, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "UnionTerrGoodServiceTax"
                                                                spr_Trading_Ind_Sheet1.Cells(37, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "OthDutyTaxCess"
                                                                spr_Trading_Ind_Sheet1.Cells(38, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                            Case "TotExciseCustomsVAT"
                                                                spr_Trading_Ind_Sheet1.Cells(39, intCol).Text = xNode.ChildNodes(j).ChildNodes(k).InnerText

                                                        End Select
                                                    Next
                                                End If

                                        End Select
                                    Next
                                End If

                            ' The final trading figures fill rows 40 to 43: cost of goods from the
                            ' manufacturing account, gross profit, and intraday turnover and
                            ' income.
                            Case "GoodsCostPrdcdFrmMA"
                                spr_Trading_Ind_Sheet1.Cells(40, intCol).Text = xNode.InnerText


                            Case "GrossProfitFrmBusProf"
                                spr_Trading_Ind_Sheet1.Cells(41, intCol).Text = xNode.InnerText

                            Case "IntradayTradingTurnOver"
                                spr_Trading_Ind_Sheet1.Cells(42, intCol).Text = xNode.InnerText

                            Case "IntradayTradingIncome"
                                spr_Trading_Ind_Sheet1.Cells(43, intCol).Text = xNode.InnerText

                        End Select
                    End If
                Next
            End If
        End If

        ' Unlike the two sections above, a missing profit-and-loss section leaves the method at
        ' once. Because this is the last section, nothing else is skipped by doing so.
        Mainnode = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_PLIndAS", nsmgr)
        If Mainnode Is Nothing Then
            Exit Sub
        Else
            If Mainnode.HasChildNodes Then
                For i = 0 To Mainnode.ChildNodes.Count - 1
                    Dim xNode As XmlNode = Mainnode.ChildNodes(i)
                    If Not xNode Is Nothing Then
                        Select Case xNode.Name.Replace(strVar, "")
                            ' The credit side: gross profit carried from the trading account goes
                            ' to row 0, the other income items to rows 2 to 13, and the total
                            ' credits to row 14.
                            Case "CreditsToPL"
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Dim yNode As XmlNode = xNode.ChildNodes(j)
                                        Select Case yNode.Name.Replace(strVar, "")
                                            Case "GrossProfitTrnsfFrmTrdAcc"
                                                sprIndPL_Sheet1.Cells(0, intCol).Text = yNode.InnerText
                                            Case "OthIncome"
                                                If yNode.HasChildNodes Then
                                                    ' The k loop walks the OthIncome items. Each named
                                                    ' income figure has its own row from 2 to 11,
                                                    ' followed by miscellaneous income on 12 and the
                                                    ' total on 13.
                                                    For k = 0 To yNode.ChildNodes.Count - 1
                                                        Select Case yNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "RentInc"
                                                                sprIndPL_Sheet1.Cells(2, intCol).Text = yNode.ChildNodes(k).InnerText
                                                            Case "Comissions"
                                                                sprIndPL_Sheet1.Cells(3, intCol).Text = yNode.ChildNodes(k).InnerText
                                                            Case "Dividends"
                                                                sprIndPL_Sheet1.Cells(4, intCol).Text = yNode.ChildNodes(k).InnerText
                                                            Case "InterestInc"
                                                                sprIndPL_Sheet1.Cells(5, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "ProfitOnSaleFixedAsset"
                                                                sprIndPL_Sheet1.Cells(6, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "ProfitOnInvChrSTT"
                                                                sprIndPL_Sheet1.Cells(7, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "ProfitOnOthInv"
                                                                sprIndPL_Sheet1.Cells(8, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "ProfitOnCurrFluct"
                                                                sprIndPL_Sheet1.Cells(9, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "ProfitOnCnvInvntryToCapAsst"
                                                                sprIndPL_Sheet1.Cells(10, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "ProfitOnAgriIncome"
                                                                sprIndPL_Sheet1.Cells(11, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            ' Each OtherIncDtls element adds one row to
                                                            ' dtPLIAS_AOI. Two spellings are accepted for each
                                                            ' field, NatureOfIncome or OthersDesc for the
                                                            ' description and Amount or OthersAmount for the
                                                            ' amount. If both spellings appear, the later one in
                                                            ' document order overwrites the earlier.
                                                            Case "OtherIncDtls"
                                                                If yNode.ChildNodes(k).HasChildNodes Then
                                                                    Dim tmpRow As DataRow = dtPLIAS_AOI.NewRow
                                                                    tmpRow("AssesseeNo") = intAssesseeNo
                                                                    tmpRow("AY") = strAY
                                                                    ' The label comes from row 12, column 2 of the
                                                                    ' profit-and-loss sheet. Row 12 is where
                                                                    ' MiscOthIncome is written.
                                                                    tmpRow("Description") = sprIndPL_Sheet1.Cells(12, 2).Tag
                                                                    For l = 0 To yNode.ChildNodes(k).ChildNodes.Count - 1
                                                                        Dim zNode As XmlNode = yNode.ChildNodes(k).ChildNodes(l)
                                                                        Select Case zNode.Name.Replace(strVar, "")
                                                                            Case "NatureOfIncome", "OthersDesc"
                                                                                tmpRow("Col1") = zNode.InnerText
                                                                            Case "Amount", "OthersAmount"
                                                                                tmpRow("Col2") = zNode.InnerText
                                                                        End Select
                                                                    Next

                                                                    tmpRow("ITRType") = "ITR-6"
                                                                    ' Of the tables filled here, only dtPLIAS_AOI gets a
                                                                    ' SaveMode value. The other tables' rows leave that
                                                                    ' column, if they have one, untouched.
                                                                    tmpRow("SaveMode") = "XML"
                                                                    dtPLIAS_AOI.Rows.Add(tmpRow)
                                                                End If

                                                            Case "MiscOthIncome"
                                                                sprIndPL_Sheet1.Cells(12, intCol).Text = yNode.ChildNodes(k).InnerText

                                                            Case "TotOthIncome"
                                                                sprIndPL_Sheet1.Cells(13, intCol).Text = yNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            Case "TotCreditsToPL"
                                                sprIndPL_Sheet1.Cells(14, intCol).Text = yNode.InnerText

                                        End Select

                                    Next
                                End If


                            ' The debit side has two groups, handled separately. DebitPlAcnt
                            ' carries the expense lines down to profit before tax, and TaxProvAppr
                            ' carries the tax provisions and appropriations.
                            Case "DebitsToPL"
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Dim yNode As XmlNode = xNode.ChildNodes(j)
                                        Select Case yNode.Name.Replace(strVar, "")
                                            Case "DebitPlAcnt"
                                                If Not yNode Is Nothing Then
                                                    ' Expense lines are read directly from the children
                                                    ' of DebitPlAcnt, and several of them open further
                                                    ' groups handled with the q loop.
                                                    For ip = 0 To yNode.ChildNodes.Count - 1
                                                        Dim zNode As XmlNode = yNode.ChildNodes(ip)
                                                        Select Case zNode.Name.Replace(strVar, "")
                                                            Case "Freight"
                                                                sprIndPL_Sheet1.Cells(15, intCol).Text = zNode.InnerText
                                                            Case "ConsumptionOfStores"
                                                                sprIndPL_Sheet1.Cells(16, intCol).Text = zNode.InnerText
                                                            Case "PowerFuel"
                                                                sprIndPL_Sheet1.Cells(17, intCol).Text = zNode.InnerText
                                                            Case "RentExpdr"
                                                                sprIndPL_Sheet1.Cells(18, intCol).Text = zNode.InnerText
                                                            Case "RepairsBldg"
                                                                sprIndPL_Sheet1.Cells(19, intCol).Text = zNode.InnerText
                                                            Case "RepairMach"
                                                                sprIndPL_Sheet1.Cells(20, intCol).Text = zNode.InnerText
                                                            ' Employee costs fill rows 22 to 34: individual pay
                                                            ' items, the total on 32, the non-resident flag on
                                                            ' 33 and the amount paid to non-residents on 34.
                                                            Case "EmployeeComp"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "SalsWages"
                                                                                sprIndPL_Sheet1.Cells(22, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Bonus"
                                                                                sprIndPL_Sheet1.Cells(23, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "MedExpReimb"
                                                                                sprIndPL_Sheet1.Cells(24, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "LeaveEncash"
                                                                                sprIndPL_Sheet1.Cells(25, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "LeaveTravelBenft"
                                                                                sprIndPL_Sheet1.Cells(26, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "ContToSuperAnnFund"
                                                                                sprIndPL_Sheet1.Cells(27, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "ContToPF"
                                                                                sprIndPL_Sheet1.Cells(28, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "ContToGratFund"
                                                                                sprIndPL_Sheet1.Cells(29, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "ContToOthFund"
                                                                                sprIndPL_Sheet1.Cells(30, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "OthEmpBenftExpdr"
                                                                                sprIndPL_Sheet1.Cells(31, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "TotEmployeeComp"
                                                                                sprIndPL_Sheet1.Cells(32, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "AnyCompPaidToNonRes"
                                                                                ' Only the exact text "Y" shows as "Yes". Any other
                                                                                ' content, including an empty element, shows as
                                                                                ' "No", so the cell is never left blank once this
                                                                                ' element is present.
                                                                                If zNode.ChildNodes(q).InnerText = "Y" Then
                                                                                    sprIndPL_Sheet1.Cells(33, intCol).Text = "Yes"
                                                                                Else
                                                                                    sprIndPL_Sheet1.Cells(33, intCol).Text = "No"
                                                                                End If

                                                                            Case "AmtPaidToNonRes"
                                                                                sprIndPL_Sheet1.Cells(34, intCol).Text = zNode.ChildNodes(q).InnerText

                                                                        End Select
                                                                    Next
                                                                End If

                                                            ' Insurance items go to rows 36 to 39, with their
                                                            ' total on row 40.
                                                            Case "Insurances"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "MedInsur"
                                                                                sprIndPL_Sheet1.Cells(36, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "LifeInsur"
                                                                                sprIndPL_Sheet1.Cells(37, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "KeyManInsur"
                                                                                sprIndPL_Sheet1.Cells(38, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "OthInsur"
                                                                                sprIndPL_Sheet1.Cells(39, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "TotInsurances"
                                                                                sprIndPL_Sheet1.Cells(40, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                        End Select
                                                                    Next
                                                                End If

                                                            ' Single-value expense lines go to rows 41 to 46,
                                                            ' each read from the element's own text.
                                                            Case "StaffWelfareExp"
                                                                sprIndPL_Sheet1.Cells(41, intCol).Text = zNode.InnerText

                                                            Case "Entertainment"
                                                                sprIndPL_Sheet1.Cells(42, intCol).Text = zNode.InnerText

                                                            Case "Hospitality"
                                                                sprIndPL_Sheet1.Cells(43, intCol).Text = zNode.InnerText

                                                            Case "Conference"
                                                                sprIndPL_Sheet1.Cells(44, intCol).Text = zNode.InnerText

                                                            Case "SalePromoExp"
                                                                sprIndPL_Sheet1.Cells(45, intCol).Text = zNode.InnerText

                                                            Case "Advertisement"
                                                                sprIndPL_Sheet1.Cells(46, intCol).Text = zNode.InnerText

                                                            ' Commission, royalty and professional fees use the
                                                            ' same three child names: NonResOtherCompany, Others
                                                            ' and Total. Each group is matched inside its own
                                                            ' branch, which keeps them on separate rows: 48 to
                                                            ' 50 here, 52 to 54 for royalty and 56 to 58 for
                                                            ' professional fees.
                                                            Case "CommissionExpdrDtls"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany"
                                                                                sprIndPL_Sheet1.Cells(48, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Others"
                                                                                sprIndPL_Sheet1.Cells(49, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Total"
                                                                                sprIndPL_Sheet1.Cells(50, intCol).Text = zNode.ChildNodes(q).InnerText

                                                                        End Select
                                                                    Next
                                                                End If


                                                            Case "RoyalityDtls"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany"
                                                                                sprIndPL_Sheet1.Cells(52, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Others"
                                                                                sprIndPL_Sheet1.Cells(53, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Total"
                                                                                sprIndPL_Sheet1.Cells(54, intCol).Text = zNode.ChildNodes(q).InnerText

                                                                        End Select
                                                                    Next
                                                                End If


                                                            Case "ProfessionalConstDtls"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany"
                                                                                sprIndPL_Sheet1.Cells(56, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Others"
                                                                                sprIndPL_Sheet1.Cells(57, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Total"
                                                                                sprIndPL_Sheet1.Cells(58, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                        End Select
                                                                    Next
                                                                End If

                                                            ' The following single-value expenses run on
                                                            ' consecutive rows from 59 to 69, one Case per row.
                                                            Case "HotelBoardLodge"
                                                                sprIndPL_Sheet1.Cells(59, intCol).Text = zNode.InnerText
                                                            Case "TravelExp"
                                                                sprIndPL_Sheet1.Cells(60, intCol).Text = zNode.InnerText
                                                            Case "ForeignTravelExp"
                                                                sprIndPL_Sheet1.Cells(61, intCol).Text = zNode.InnerText
                                                            Case "ConveyanceExp"
                                                                sprIndPL_Sheet1.Cells(62, intCol).Text = zNode.InnerText
                                                            Case "TelephoneExp"
                                                                sprIndPL_Sheet1.Cells(63, intCol).Text = zNode.InnerText
                                                            Case "GuestHouseExp"
                                                                sprIndPL_Sheet1.Cells(64, intCol).Text = zNode.InnerText
                                                            Case "ClubExp"
                                                                sprIndPL_Sheet1.Cells(65, intCol).Text = zNode.InnerText
                                                            Case "FestivalCelebExp"
                                                                sprIndPL_Sheet1.Cells(66, intCol).Text = zNode.InnerText
                                                            Case "Scholarship"
                                                                sprIndPL_Sheet1.Cells(67, intCol).Text = zNode.InnerText
                                                            Case "Gift"
                                                                sprIndPL_Sheet1.Cells(68, intCol).Text = zNode.InnerText
                                                            Case "Donation"
                                                                sprIndPL_Sheet1.Cells(69, intCol).Text = zNode.InnerText
                                                            ' Taxes paid as an expense are nested one level
                                                            ' deeper, under ExciseCustomsVAT, and go to rows 71
                                                            ' to 80. This group has a Cess item that the
                                                            ' trading-account duty groups do not have.
                                                            Case "RatesTaxesPays"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "ExciseCustomsVAT"
                                                                                If zNode.ChildNodes(q).HasChildNodes Then
                                                                                    ' The r loop reads the duty items. Each one has a
                                                                                    ' fixed row from 71 to 80, ending with the total on
                                                                                    ' 80.
                                                                                    For r = 0 To zNode.ChildNodes(q).ChildNodes.Count - 1
                                                                                        Select Case zNode.ChildNodes(q).ChildNodes(r).Name.Replace(strVar, "")
                                                                                            Case "UnionExciseDuty"
                                                                                                sprIndPL_Sheet1.Cells(71, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "ServiceTax"
                                                                                                sprIndPL_Sheet1.Cells(72, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "VATorSaleTax"
                                                                                                sprIndPL_Sheet1.Cells(73, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "Cess"
                                                                                                sprIndPL_Sheet1.Cells(74, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "CentralGoodServiceTax"
                                                                                                sprIndPL_Sheet1.Cells(75, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "StateGoodServiceTax"
                                                                                                sprIndPL_Sheet1.Cells(76, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "IntegratedGoodServiceTax"
                                                                                                sprIndPL_Sheet1.Cells(77, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "UnionTerrGoodServiceTax"
                                                                                                sprIndPL_Sheet1.Cells(78, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "OthDutyTaxCess"
                                                                                                sprIndPL_Sheet1.Cells(79, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                            Case "TotExciseCustomsVAT"
                                                                                                sprIndPL_Sheet1.Cells(80, intCol).Text = zNode.ChildNodes(q).ChildNodes(r).InnerText

                                                                                        End Select
                                                                                    Next
                                                                                End If

                                                                        End Select
                                                                    Next
                                                                End If

                                                            Case "AuditFee"
                                                                sprIndPL_Sheet1.Cells(81, intCol).Text = zNode.InnerText
                                                            ' Each OtherExpensesDtls element adds one row to
                                                            ' dtPLIAS_OthEx, with the nature of the expense in
                                                            ' Col1 and the amount in Col2. The label is the Tag
                                                            ' of row 82, column 1, the same row that receives
                                                            ' the OtherExpenses total.
                                                            Case "OtherExpensesDtls"
                                                                If zNode.HasChildNodes Then
                                                                    Dim tmpRow As DataRow = dtPLIAS_OthEx.NewRow
                                                                    tmpRow("AssesseeNo") = intAssesseeNo
                                                                    tmpRow("AY") = strAY
                                                                    tmpRow("Description") = sprIndPL_Sheet1.Cells(82, 1).Tag
                                                                    For l = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "ExpenseNature"
                                                                                tmpRow("Col1") = zNode.ChildNodes(l).InnerText
                                                                            Case "Amount"
                                                                                tmpRow("Col2") = zNode.ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                    tmpRow("ITRType") = "ITR-6"
                                                                    dtPLIAS_OthEx.Rows.Add(tmpRow)
                                                                End If


                                                            ' The document's own total for other expenses. It is
                                                            ' not recomputed from the detail rows.
                                                            Case "OtherExpenses"
                                                                sprIndPL_Sheet1.Cells(82, intCol).Text = zNode.InnerText

                                                            ' Bad debts come in four forms: entries with a PAN,
                                                            ' entries without one, a figure for small amounts
                                                            ' and an overall figure. The two detail forms
                                                            ' produce table rows and also add up their amounts
                                                            ' into a sheet cell.
                                                            Case "BadDebtDtls"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            ' Each BadDebtAmtDtls element becomes one row of
                                                                            ' dtPLIAS_BadD, with the PAN in Col1 and the amount
                                                                            ' in Col2. The amount is also added to the running
                                                                            ' total on row 83.
                                                                            Case "BadDebtAmtDtls"
                                                                                If zNode.ChildNodes(q).HasChildNodes Then
                                                                                    Dim tmpRow As DataRow = dtPLIAS_BadD.NewRow
                                                                                    tmpRow("AssesseeNo") = intAssesseeNo
                                                                                    tmpRow("AY") = strAY
                                                                                    tmpRow("Description") = sprIndPL_Sheet1.Cells(83, 2).Tag
                                                                                    For r = 0 To zNode.ChildNodes(q).ChildNodes.Count - 1
                                                                                        Select Case zNode.ChildNodes(q).ChildNodes(r).Name.Replace(strVar, "")
                                                                                            Case "PAN"
                                                                                                tmpRow("Col1") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "Amount"
                                                                                                tmpRow("Col2") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                                ' Val reads the leading number from the text and
                                                                                                ' gives 0 for empty or non-numeric text. Starting
                                                                                                ' from an empty cell, two entries of "1000" and
                                                                                                ' "2500" leave 3500 on row 83. The sum builds on
                                                                                                ' whatever value the cell already holds.
                                                                                                sprIndPL_Sheet1.Cells(83, intCol).Value = Val(sprIndPL_Sheet1.Cells(83, intCol).Value) + Val(zNode.ChildNodes(q).ChildNodes(r).InnerText)
                                                                                        End Select
                                                                                    Next
                                                                                    tmpRow("ITRType") = "ITR-6"
                                                                                    dtPLIAS_BadD.Rows.Add(tmpRow)
                                                                                End If
                                                                            ' Entries without a PAN carry a name and an address.
                                                                            ' Each element becomes one row of dtPLIAS_OthBadD,
                                                                            ' using Col1 to Col10.
                                                                            Case "OthersPANNotAvlblDtl"
                                                                                If zNode.ChildNodes(q).HasChildNodes Then
                                                                                    Dim tmpRow As DataRow = dtPLIAS_OthBadD.NewRow
                                                                                    tmpRow("AssesseeNo") = intAssesseeNo
                                                                                    tmpRow("AY") = strAY
                                                                                    tmpRow("Description") = sprIndPL_Sheet1.Cells(84, 2).Tag
                                                                                    For r = 0 To zNode.ChildNodes(q).ChildNodes.Count - 1
                                                                                        Select Case zNode.ChildNodes(q).ChildNodes(r).Name.Replace(strVar, "")
                                                                                            Case "Name"
                                                                                                tmpRow("Col1") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "FlatDoorBlockNumber"
                                                                                                tmpRow("Col2") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "PremisesBuildingName"
                                                                                                tmpRow("Col3") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "RoadStreetPostOffice"
                                                                                                tmpRow("Col4") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "AreaLocality"
                                                                                                tmpRow("Col5") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "TownCityDistrict"
                                                                                                tmpRow("Col6") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "StateCode"
                                                                                                tmpRow("Col7") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "CountryCode"
                                                                                                ' The country code is passed through GetCountryName
                                                                                                ' before it is stored, so Col8 holds whatever that
                                                                                                ' function returns rather than the raw code.
                                                                                                tmpRow("Col8") = GetCountryName(zNode.ChildNodes(q).ChildNodes(r).InnerText)
                                                                                            Case "PinCode"
                                                                                                tmpRow("Col9") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            ' PinCode and ZipCode share Col9. If an entry holds
                                                                                            ' both, the one that comes later in the document is
                                                                                            ' kept.
                                                                                            Case "ZipCode"
                                                                                                tmpRow("Col9") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                            Case "Amount"
                                                                                                tmpRow("Col10") = zNode.ChildNodes(q).ChildNodes(r).InnerText
                                                                                                ' The same accumulation as for row 83, but the sum
                                                                                                ' is stored as Text. The numeric result is therefore
                                                                                                ' turned into a string in the cell on row 84.
                                                                                                sprIndPL_Sheet1.Cells(84, intCol).Text = Val(sprIndPL_Sheet1.Cells(84, intCol).Value) + Val(zNode.ChildNodes(q).ChildNodes(r).InnerText)
                                                                                        End Select
                                                                                    Next
                                                                                    tmpRow("ITRType") = "ITR-6"
                                                                                    dtPLIAS_OthBadD.Rows.Add(tmpRow)
                                                                                End If
                                                                            ' The small-amount bad-debt figure goes to row 85
                                                                            ' and the overall bad-debt figure to row 86.
                                                                            Case "OthersAmtLt1Lakh"
                                                                                sprIndPL_Sheet1.Cells(85, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "BadDebt"
                                                                                sprIndPL_Sheet1.Cells(86, intCol).Text = zNode.ChildNodes(q).InnerText

                                                                        End Select
                                                                    Next
                                                                End If

                                                            ' Provisions go to rows 87 and 88, and PBIDTA to row
                                                            ' 89.
                                                            Case "ProvForBadDoubtDebt"
                                                                sprIndPL_Sheet1.Cells(87, intCol).Text = zNode.InnerText

                                                            Case "OthProvisionsExpdr"
                                                                sprIndPL_Sheet1.Cells(88, intCol).Text = zNode.InnerText

                                                            Case "PBIDTA"
                                                                sprIndPL_Sheet1.Cells(89, intCol).Text = zNode.InnerText

                                                            ' Interest expense uses the same split as
                                                            ' commission, with non-resident on 91 and others on
                                                            ' 92. Its total element is named InterestExpdr
                                                            ' rather than Total and goes to row 93.
                                                            Case "InterestExpdrtDtls"
                                                                If zNode.HasChildNodes Then
                                                                    For q = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(q).Name.Replace(strVar, "")
                                                                            Case "NonResOtherCompany"
                                                                                sprIndPL_Sheet1.Cells(91, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                            Case "Others"
                                                                                sprIndPL_Sheet1.Cells(92, intCol).Text = zNode.ChildNodes(q).InnerText

                                                                            Case "InterestExpdr"
                                                                                sprIndPL_Sheet1.Cells(93, intCol).Text = zNode.ChildNodes(q).InnerText
                                                                        End Select
                                                                    Next
                                                                End If


                                                            ' Depreciation goes to row 94 and profit before tax
                                                            ' to row 95, which ends the DebitPlAcnt lines.
                                                            Case "DepreciationAmort"
                                                                sprIndPL_Sheet1.Cells(94, intCol).Text = zNode.InnerText

                                                            Case "PBT"
                                                                sprIndPL_Sheet1.Cells(95, intCol).Text = zNode.InnerText

                                                        End Select
                                                    Next
                                                End If

                                            ' Tax provisions and profit after tax fill rows 96 to
                                            ' 100, the appropriations fill rows 102 onward, and
                                            ' the partner account transfer goes to row 108.
                                            Case "TaxProvAppr"
                                                If Not yNode Is Nothing Then
                                                    For ip = 0 To yNode.ChildNodes.Count - 1
                                                        Dim zNode As XmlNode = yNode.ChildNodes(ip)
                                                        Select Case zNode.Name.Replace(strVar, "")
                                                            Case "ProvForCurrTax"
                                                                sprIndPL_Sheet1.Cells(96, intCol).Text = zNode.InnerText
                                                            Case "ProvDefTax"
                                                                sprIndPL_Sheet1.Cells(97, intCol).Text = zNode.InnerText
                                                            Case "ProfitAfterTax"
                                                                sprIndPL_Sheet1.Cells(98, intCol).Text = zNode.InnerText
                                                            Case "BalBFPrevYr"
                                                                sprIndPL_Sheet1.Cells(99, intCol).Text = zNode.InnerText
                                                            Case "AmtAvlAppr"
                                                                sprIndPL_Sheet1.Cells(100, intCol).Text = zNode.InnerText
                                                            Case "Appropriations"
                                                                ' Appropriations are read by child position rather
                                                                ' than by name, so the order of elements under
                                                                ' Appropriations decides which cell gets which
                                                                ' figure. Each figure is stored as a number through
                                                                ' Val. If a child is missing, the resulting error is
                                                                ' skipped and that cell keeps its earlier content.
                                                                sprIndPL_Sheet1.Cells(102, intCol).Value = Val(zNode.ChildNodes(0).InnerText)
                                                                sprIndPL_Sheet1.Cells(103, intCol).Value = Val(zNode.ChildNodes(1).InnerText)
                                                                sprIndPL_Sheet1.Cells(104, intCol).Value = Val(zNode.ChildNodes(2).InnerText)
                                                                sprIndPL_Sheet1.Cells(105, intCol).Value = Val(zNode.ChildNodes(3).InnerText)
                                                                sprIndPL_Sheet1.Cells(106, intCol).Value = Val(zNode.ChildNodes(4).InnerText)
                                                                sprIndPL_Sheet1.Cells(107, intCol).Value = Val(zNode.ChildNodes(4).InnerText)
                                                            Case "PartnerAccBalTrf"
                                                                sprIndPL_Sheet1.Cells(108, intCol).Text = zNode.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If

                            ' Other comprehensive income is stored with Value and Val instead of
                            ' Text, so these cells hold numbers. An empty element becomes 0 rather
                            ' than a blank. Items that are not reclassified go to rows 110 to 117,
                            ' reclassified items to rows 119 to 125, and the overall total to row
                            ' 168.
                            Case "OtherComprnsvInc"
                                If xNode.HasChildNodes Then
                                    For j = 0 To xNode.ChildNodes.Count - 1
                                        Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "ItemsNotReclsfdPnL"
                                                If xNode.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                        Dim zNode As XmlNode = xNode.ChildNodes(j).ChildNodes(k)
                                                        Select Case zNode.Name.Replace(strVar, "")
                                                            Case "ChangesInSurplus"
                                                                ' For example, Val("1234.50") gives 1234.5, Val("")
                                                                ' gives 0 and Val("12abc") gives 12. The cell
                                                                ' therefore never receives non-numeric text from
                                                                ' this branch.
                                                                sprIndPL_Sheet1.Cells(110, intCol).Value = Val(zNode.InnerText)
                                                            Case "ReMesDefinedBenftPlans"
                                                                sprIndPL_Sheet1.Cells(111, intCol).Value = Val(zNode.InnerText)
                                                            Case "EquityOCI"
                                                                sprIndPL_Sheet1.Cells(112, intCol).Value = Val(zNode.InnerText)
                                                            Case "FairValFVTPl"
                                                                sprIndPL_Sheet1.Cells(113, intCol).Value = Val(zNode.InnerText)
                                                            Case "ShareOfOtherComprInc"
                                                                sprIndPL_Sheet1.Cells(114, intCol).Value = Val(zNode.InnerText)
                                                            ' Here only OthersDesc and OthersAmount are
                                                            ' accepted. Each element adds one row to
                                                            ' dtPLIAS_ItemsNotRecls, labelled by the Tag of row
                                                            ' 115, column 2, the same row that receives
                                                            ' OthersTotal.
                                                            Case "OtherIncDtls"
                                                                If zNode.HasChildNodes Then
                                                                    Dim tmpRow As DataRow = dtPLIAS_ItemsNotRecls.NewRow
                                                                    tmpRow("AssesseeNo") = intAssesseeNo
                                                                    tmpRow("AY") = strAY
                                                                    tmpRow("Description") = sprIndPL_Sheet1.Cells(115, 2).Tag
                                                                    For l As Int16 = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "OthersDesc"
                                                                                tmpRow("Col1") = zNode.ChildNodes(l).InnerText
                                                                            Case "OthersAmount"
                                                                                tmpRow("Col2") = zNode.ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                    tmpRow("ITRType") = "ITR-6"
                                                                    dtPLIAS_ItemsNotRecls.Rows.Add(tmpRow)
                                                                End If

                                                            ' The document's total for the "other" items,
                                                            ' written as a number. The table rows above are not
                                                            ' summed to produce it.
                                                            Case "OthersTotal"
                                                                sprIndPL_Sheet1.Cells(115, intCol).Value = Val(zNode.InnerText)


                                                            Case "IncomeTaxNotPnL"
                                                                sprIndPL_Sheet1.Cells(116, intCol).Value = Val(zNode.InnerText)

                                                            Case "TotalNotPnL"
                                                                sprIndPL_Sheet1.Cells(117, intCol).Value = Val(zNode.InnerText)

                                                        End Select

                                                    Next
                                                End If

                                            ' The reclassified group follows the same pattern on
                                            ' rows 119 to 125. Its own detail rows go to
                                            ' dtPLIAS_ItemsRecls and are labelled by the Tag of
                                            ' row 123, column 2.
                                            Case "ItemsReclsfdPnL"
                                                If xNode.ChildNodes(j).HasChildNodes Then
                                                    For k = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                        Dim zNode As XmlNode = xNode.ChildNodes(j).ChildNodes(k)
                                                        Select Case zNode.Name.Replace(strVar, "")
                                                            Case "ExchangeDiff"
                                                                sprIndPL_Sheet1.Cells(119, intCol).Value = Val(zNode.InnerText)
                                                            Case "DebtsOCI"
                                                                sprIndPL_Sheet1.Cells(120, intCol).Value = Val(zNode.InnerText)
                                                            Case "EffecPortionGainnLoss"
                                                                sprIndPL_Sheet1.Cells(121, intCol).Value = Val(zNode.InnerText)
                                                            Case "ShareOCI"
                                                                sprIndPL_Sheet1.Cells(122, intCol).Value = Val(zNode.InnerText)
                                                            Case "OtherIncDtls"
                                                                If zNode.HasChildNodes Then
                                                                    Dim tmpRow As DataRow = dtPLIAS_ItemsRecls.NewRow
                                                                    tmpRow("AssesseeNo") = intAssesseeNo
                                                                    tmpRow("AY") = strAY
                                                                    tmpRow("Description") = sprIndPL_Sheet1.Cells(123, 2).Tag
                                                                    For l As Int16 = 0 To zNode.ChildNodes.Count - 1
                                                                        Select Case zNode.ChildNodes(l).Name.Replace(strVar, "")
                                                                            Case "OthersDesc"
                                                                                tmpRow("Col1") = zNode.ChildNodes(l).InnerText
                                                                            Case "OthersAmount"
                                                                                tmpRow("Col2") = zNode.ChildNodes(l).InnerText
                                                                        End Select
                                                                    Next
                                                                    tmpRow("ITRType") = "ITR-6"
                                                                    dtPLIAS_ItemsRecls.Rows.Add(tmpRow)
                                                                End If


                                                            Case "OthersTotal"
                                                                sprIndPL_Sheet1.Cells(123, intCol).Value = Val(zNode.InnerText)
                                                            Case "IncomeTaxReclsPnL"
                                                                sprIndPL_Sheet1.Cells(124, intCol).Value = Val(zNode.InnerText)
                                                            Case "TotalPnL"
                                                                sprIndPL_Sheet1.Cells(125, intCol).Value = Val(zNode.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' The overall comprehensive income figure sits
                                            ' directly under OtherComprnsvInc and is written well
                                            ' below the other income rows, on row 168.
                                            Case "TotalComprIncome"
                                                sprIndPL_Sheet1.Cells(168, intCol).Value = Val(xNode.ChildNodes(j).InnerText)
                                        End Select

                                    Next
                                End If

                            Case "NatOfBus44AE"
                                ' The number of non-empty rows the sheet reports is used as the
                                ' index of the next row to fill, counted from 0. It is clamped so
                                ' it is never negative.
                                Dim m As Int16 = sprBusinessActivity_Sheet1.NonEmptyRowCount
                                If m < 0 Then m = 0
                                ' The sheet grows by one row only when m has reached the
                                ' second-to-last row. With 5 rows and 2 non-empty, m is 2 and row
                                ' 2 is filled with no growth. With 5 rows and 4 non-empty, m is 4,
                                ' so the sheet becomes 6 rows and row 4 is filled.
                                If m < sprBusinessActivity_Sheet1.RowCount - 1 Then

                                Else
                                    sprBusinessActivity_Sheet1.RowCount = sprBusinessActivity_Sheet1.RowCount + 1
                                End If
                                ' The children fill columns 0 to 2 in the order code, name,
                                ' description. Each NatOfBus44AE element recomputes m, so several
                                ' elements land on successive rows as each one makes another row
                                ' non-empty.
                                For j = 0 To xNode.ChildNodes.Count - 1
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "NameOfBusiness"
                                            sprBusinessActivity_Sheet1.Cells(m, 1).Text = xNode.ChildNodes(j).InnerText
                                        Case "CodeAE"
                                            sprBusinessActivity_Sheet1.Cells(m, 0).Text = xNode.ChildNodes(j).InnerText
                                        Case "Description"
                                            sprBusinessActivity_Sheet1.Cells(m, 2).Text = xNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                                ' Column 3 marks the row as coming from this section, which keeps
                                ' it apart from rows the sheet may already hold.
                                sprBusinessActivity_Sheet1.Cells(m, 3).Text = "44AE"

                            ' A row is added to dtPLIAS_44AE for every GoodsDtlsUs44AE element,
                            ' even an empty one. This branch has no HasChildNodes check, so an
                            ' empty element gives a row with only the stamp columns set.
                            Case "GoodsDtlsUs44AE"
                                Dim tmpRow As DataRow = dtPLIAS_44AE.NewRow
                                tmpRow("AssesseeNo") = intAssesseeNo
                                tmpRow("AY") = strAY
                                ' The label comes from row 127, column 1, the row that also
                                ' receives TotalPrsumptvIncUs44E.
                                tmpRow("Description") = sprIndPL_Sheet1.Cells(127, 1).Tag

                                For j = 0 To xNode.ChildNodes.Count - 1
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "RegNumberGoodsCarriage"
                                            tmpRow("Col1") = xNode.ChildNodes(j).InnerText
                                        Case "OwnedLeasedHiredFlag"
                                            tmpRow("Col2") = xNode.ChildNodes(j).InnerText
                                        Case "TonnageCapacity"
                                            tmpRow("Col3") = xNode.ChildNodes(j).InnerText
                                        Case "HoldingPeriod"
                                            tmpRow("Col4") = xNode.ChildNodes(j).InnerText
                                        Case "PresumptiveIncome"
                                            tmpRow("Col5") = xNode.ChildNodes(j).InnerText
                                    End Select

                                Next
                                ' The five vehicle fields go to Col1 to Col5 in the order
                                ' registration, ownership flag, tonnage, holding period and
                                ' presumptive income.
                                tmpRow("ITRType") = "ITR-6"
                                dtPLIAS_44AE.Rows.Add(tmpRow)

                            Case "TotalNumOfMonths"

                            Case "TotalPrsumptvIncUs44E"
                                ' The document's total presumptive income, written as text to row
                                ' 127.
                                sprIndPL_Sheet1.Cells(127, intCol).Text = xNode.InnerText

                            ' Figures for a business without books of account go to rows 129 to
                            ' 134. The matching profession figures, named with a "Prf" suffix, go
                            ' to rows 136 to 141, and the combined total goes to row 142. With no
                            ' children the loop simply does not run.
                            Case "NoBooksOfAccPL"
                                For j = 0 To xNode.ChildNodes.Count - 1
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "GrossReceipt"
                                            sprIndPL_Sheet1.Cells(129, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrsRcptAccPayeeOrBankMode"
                                            sprIndPL_Sheet1.Cells(130, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrsRcptOtherMode"
                                            sprIndPL_Sheet1.Cells(131, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrossProfit"
                                            sprIndPL_Sheet1.Cells(132, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "Expenses"
                                            sprIndPL_Sheet1.Cells(133, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "NetProfit"
                                            sprIndPL_Sheet1.Cells(134, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrossReceiptPrf"
                                            sprIndPL_Sheet1.Cells(136, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrsRcptAccPayeeOrBankModePrf"
                                            sprIndPL_Sheet1.Cells(137, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrsRcptOtherModePrf"
                                            sprIndPL_Sheet1.Cells(138, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "GrossProfitPrf"
                                            sprIndPL_Sheet1.Cells(139, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "ExpensesPrf"
                                            sprIndPL_Sheet1.Cells(140, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "NetProfitPrf"
                                            sprIndPL_Sheet1.Cells(141, intCol).Text = xNode.ChildNodes(j).InnerText
                                        Case "TotBusinessProfession"
                                            sprIndPL_Sheet1.Cells(142, intCol).Text = xNode.ChildNodes(j).InnerText

                                    End Select

                                Next
                        End Select
                    End If
                Next
            End If
        End If

    End Sub

End Class
