' Copies one return's manufacturing account, trading account and profit and loss figures from an
' XML document into the form's spreadsheet grids, and appends each repeating detail entry as a row
' in one of the form's DataTables. ImportPartA_PL finds each of three sections by XPath through
' the namespace manager, walks its child elements, and matches each element's name (with strVar
' removed) to a fixed row in column 6 of the matching sheet. The method shares form state: four
' sheets, seven DataTables, and intAssesseeNo and strAY, which are stamped on every table row it
' adds. The sections are read in a fixed order: manufacturing, trading, then PARTA_PL. A missing
' manufacturing or trading section is skipped, while a missing PARTA_PL ends the import. Errors
' are resumed, so a failing assignment loses only that one value.
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits Form

    ''' <summary>
    ''' Fills the sheets and tables from XmlDoc. strVar is joined in front of each section name in
    ''' the XPath and removed, wherever it occurs, from every node Name before matching, so the Case
    ''' labels hold bare element names. Sections are found with "//", so the first matching element
    ''' at any depth is used. The method only sets cells and appends rows and never clears the
    ''' sheets or DataTables, so the caller must reset them first if a second import should not add
    ''' to the first one.
    ''' </summary>
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Error resumption means any exception, such as a missing DataTable column, an
        ' out-of-range cell, or a failure inside DecodeState or GetCountryName, skips only the
        ' failing statement and the import carries on. Bad or unexpected data therefore produces
        ' blank cells or partly filled rows instead of an error reaching the caller.
        On Error Resume Next
        ' Every figure goes to column 6 of its sheet row. Column 5 of the same rows is read only
        ' for its Tag, which becomes the Description of the detail rows tied to that line.
        Dim lngCol As Short = 6

        ' Despite its name, this holds a single element: the section node returned by
        ' SelectSingleNode. It is reused for each of the three sections in turn.
        Dim oNodeList As XmlNode
        ' Holds the current direct child of the section being walked. It is reassigned on every
        ' pass of the outer loops.
        Dim oNode As XmlNode
        ' Short index used by the manufacturing and trading loops. The PARTA_PL loop declares its
        ' own Integer n.
        Dim i As Short

        '-----PARTA_MANUF -------------------

        oNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ManufacturingAccount", nsmgr)
        ' A missing manufacturing account leaves that sheet untouched, and control falls through
        ' to the trading account.
        If Not oNodeList Is Nothing Then
            If oNodeList.HasChildNodes Then
                ' Children are read in document order. Because each name maps to a fixed row, the
                ' XML order never changes where a value lands. It only decides which value wins
                ' when a name repeats: the later one overwrites the earlier one.
                For i = 0 To oNodeList.ChildNodes.Count - 1
                    oNode = oNodeList.ChildNodes(i)
                    ' Guards the access to oNode.Name below. A node retrieved by a valid index is
                    ' not expected to be Nothing.
                    If Not oNode Is Nothing Then
                        ' The bare name decides the branch, and any child whose name is not listed
                        ' is ignored without notice.
                        Select Case oNode.Name.Replace(strVar, "")
                            ' Under OpeningInventory this mapping places the opening stock,
                            ' purchases, wages, direct expense and factory overhead figures,
                            ' filling rows 1 through 19 of the manufacturing sheet.
                            Case "OpeningInventory"
                                Dim j As Integer
                                ' A leaf OpeningInventory element with no children writes nothing.
                                ' Its own text is not read.
                                If oNode.HasChildNodes Then
                                    For j = 0 To oNode.ChildNodes.Count - 1
                                        Dim oChildNode As XmlNode

                                        oChildNode = oNode.ChildNodes(j)
                                        Select Case oChildNode.Name.Replace(strVar, "")
                                            ' Opening stock for raw material and work in progress
                                            ' takes rows 1 and 2, their total row 3, then
                                            ' purchases row 4 and direct wages row 5. Rows 0, 6,
                                            ' 11 and 20 of this sheet are never written here.
                                            Case "OpngStckRawMat"
                                                sprManuAc_Sheet1.Cells(1, lngCol).Text = oChildNode.InnerText
                                            Case "OpngStckWrkinPrgrs"
                                                sprManuAc_Sheet1.Cells(2, lngCol).Text = oChildNode.InnerText
                                            Case "OpngInvntryTotal"
                                                sprManuAc_Sheet1.Cells(3, lngCol).Text = oChildNode.InnerText
                                            Case "Purchases"
                                                sprManuAc_Sheet1.Cells(4, lngCol).Text = oChildNode.InnerText
                                            Case "DirectWages"
                                                sprManuAc_Sheet1.Cells(5, lngCol).Text = oChildNode.InnerText
                                            Case "DirectExpenses"
                                                ' DirectExpenses is written to row 10, after
                                                ' CarriageInward (7), PowerAndFuel (8) and
                                                ' OthDirectExpenses (9). Changing any of these
                                                ' numbers moves that value relative to the other
                                                ' three on the sheet.
                                                sprManuAc_Sheet1.Cells(10, lngCol).Text = oChildNode.InnerText
                                            Case "CarriageInward"
                                                sprManuAc_Sheet1.Cells(7, lngCol).Text = oChildNode.InnerText
                                            Case "PowerAndFuel"
                                                sprManuAc_Sheet1.Cells(8, lngCol).Text = oChildNode.InnerText
                                            Case "OthDirectExpenses"
                                                sprManuAc_Sheet1.Cells(9, lngCol).Text = oChildNode.InnerText

                                            ' Factory overhead items fill rows 12 to 17 in the
                                            ' listed order. TotalFactoryOverheads goes to row 18
                                            ' and TotalDebtsManfctrngAcc to row 19. All of them
                                            ' are copied as given and not summed here.
                                            Case "IndirectWages"
                                                sprManuAc_Sheet1.Cells(12, lngCol).Text = oChildNode.InnerText
                                            Case "FactoryRentAndRates"
                                                sprManuAc_Sheet1.Cells(13, lngCol).Text = oChildNode.InnerText
                                            Case "FactoryInsurance"
                                                sprManuAc_Sheet1.Cells(14, lngCol).Text = oChildNode.InnerText
                                            Case "FactoryFuelAndPower"
                                                sprManuAc_Sheet1.Cells(15, lngCol).Text = oChildNode.InnerText
                                            Case "FactoryGeneralExpenses"
                                                sprManuAc_Sheet1.Cells(16, lngCol).Text = oChildNode.InnerText
                                            Case "DeprctnOfFactoryMachinery"
                                                sprManuAc_Sheet1.Cells(17, lngCol).Text = oChildNode.InnerText
                                            Case "TotalFactoryOverheads"
                                                sprManuAc_Sheet1.Cells(18, lngCol).Text = oChildNode.InnerText
                                            Case "TotalDebtsManfctrngAcc"
                                                sprManuAc_Sheet1.Cells(19, lngCol).Text = oChildNode.InnerText
                                        End Select
                                    Next
                                End If

                            ' Closing stock children fill rows 21 to 23, so row 20 separates this
                            ' group from the opening-side figures and stays unset.
                            Case "ClosingStock"
                                If oNode.HasChildNodes Then
                                    ' Int16 index, declared separately because the Integer j above
                                    ' is scoped to the OpeningInventory case only.
                                    For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                        Dim oChildNode As XmlNode

                                        oChildNode = oNode.ChildNodes(j)
                                        Select Case oChildNode.Name.Replace(strVar, "")
                                            Case "ClsngStckRawMaterial"
                                                sprManuAc_Sheet1.Cells(21, lngCol).Text = oChildNode.InnerText
                                            Case "ClsngStckWrkInPrgrs"
                                                sprManuAc_Sheet1.Cells(22, lngCol).Text = oChildNode.InnerText
                                            Case "ClsngStckTotal"
                                                sprManuAc_Sheet1.Cells(23, lngCol).Text = oChildNode.InnerText
                                        End Select
                                    Next
                                End If
                            ' CostOfGoodsPrdcd is a direct child of the section, so its text is
                            ' read from the node itself. If the node had child elements, InnerText
                            ' would join all of their text into one string.
                            Case "CostOfGoodsPrdcd"
                                sprManuAc_Sheet1.Cells(24, lngCol).Text = oNode.InnerText


                        End Select
                    End If
                Next
            End If
        End If

        '-----PARTA_TRAD -------------------

        oNodeList = XmlDoc.SelectSingleNode("//" & strVar & "TradingAccount", nsmgr)
        ' Same pattern as the manufacturing section: a missing trading account is skipped, and
        ' PARTA_PL is still attempted.
        If Not oNodeList Is Nothing Then
            If oNodeList.HasChildNodes Then
                For i = 0 To oNodeList.ChildNodes.Count - 1
                    oNode = oNodeList.ChildNodes(i)
                    If Not oNode Is Nothing Then
                        Select Case oNode.Name.Replace(strVar, "")
                            ' Trading sheet rows: 2 to 6 for sales and receipts, 8 to 16 for the
                            ' first duty block, 17 to 19 for totals and closing stock, 20 to 26
                            ' for the opening and purchase side, 28 to 39 for the duty block under
                            ' DutyTaxPay, and 40 to 41 for cost of goods and gross profit. Rows 0,
                            ' 1, 7, 22 and 27 are not set.
                            Case "SaleOfGoods"
                                sprTrading_Sheet1.Cells(2, lngCol).Text = oNode.InnerText
                            Case "SaleOfServices"
                                sprTrading_Sheet1.Cells(3, lngCol).Text = oNode.InnerText
                            ' Each OtherOperatingRevenueDtls element produces one row in
                            ' dtPL_TR_OOR, so a return listing three revenues adds three rows. An
                            ' element without children adds nothing. The sheet is not summed from
                            ' these rows; row 4 comes only from OperatingRevenueTotal.
                            Case "OtherOperatingRevenueDtls"
                                If oNode.HasChildNodes Then
                                    Dim drNew As DataRow

                                    ' NewRow only builds a row with the table's columns. The row
                                    ' joins dtPL_TR_OOR at Rows.Add below, so if an assignment in
                                    ' between fails, the row is still added with that column left
                                    ' at its default.
                                    drNew = dtPL_TR_OOR.NewRow
                                    drNew("AssesseeNo") = intAssesseeNo
                                    drNew("AY") = strAY
                                    ' Description copies the Tag of column 5 on row 4, the same
                                    ' row that OperatingRevenueTotal fills, which links the detail
                                    ' rows to that sheet line.
                                    drNew("Description") = sprTrading_Sheet1.Cells(4, 5).Tag

                                    For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                        ' Fields are matched by name, not by position. If
                                        ' OperatingRevenueAmt is missing, Col2 stays at the column
                                        ' default. If a name repeats, the later value replaces the
                                        ' earlier one.
                                        Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "OperatingRevenueName"
                                                drNew("Col1") = oNode.ChildNodes(j).InnerText
                                            Case "OperatingRevenueAmt"
                                                drNew("Col2") = oNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                    ' ITRType is set last and fixed to "ITR-3" on every row this
                                    ' method adds to any of its tables, whatever the input holds.
                                    drNew("ITRType") = "ITR-3"
                                    dtPL_TR_OOR.Rows.Add(drNew)
                                End If
                            ' The total is copied from the XML as given. It is not checked against
                            ' the dtPL_TR_OOR rows just added.
                            Case "OperatingRevenueTotal"
                                sprTrading_Sheet1.Cells(4, lngCol).Text = oNode.InnerText
                            Case "SalesGrossReceiptsTotal"
                                sprTrading_Sheet1.Cells(5, lngCol).Text = oNode.InnerText
                            Case "GrossRcptFromProfession"
                                sprTrading_Sheet1.Cells(6, lngCol).Text = oNode.InnerText
                            ' This ExciseCustomsVAT is a direct child of the trading account and
                            ' fills rows 8 to 16. The element of the same name nested inside
                            ' DutyTaxPay fills rows 28 to 39, so the parent element, not the name,
                            ' decides the row.
                            Case "ExciseCustomsVAT"
                                If oNode.HasChildNodes Then
                                    For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")

                                            ' UnionExciseDuty, ServiceTax and VATorSaleTax take
                                            ' rows 8 to 10. The four goods and services tax
                                            ' elements take 11 to 14, OthDutyTaxCess takes 15 and
                                            ' the block total takes 16.
                                            Case "UnionExciseDuty"
                                                sprTrading_Sheet1.Cells(8, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "ServiceTax"
                                                sprTrading_Sheet1.Cells(9, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "VATorSaleTax"
                                                sprTrading_Sheet1.Cells(10, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "CentralGoodServiceTax"
                                                sprTrading_Sheet1.Cells(11, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "StateGoodServiceTax"
                                                sprTrading_Sheet1.Cells(12, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "IntegratedGoodServiceTax"
                                                sprTrading_Sheet1.Cells(13, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "UnionTerrGoodServiceTax"
                                                sprTrading_Sheet1.Cells(14, lngCol).Text = oNode.ChildNodes(j).InnerText

                                            Case "OthDutyTaxCess"
                                                sprTrading_Sheet1.Cells(15, lngCol).Text = oNode.ChildNodes(j).InnerText
                                            Case "TotExciseCustomsVAT"
                                                sprTrading_Sheet1.Cells(16, lngCol).Text = oNode.ChildNodes(j).InnerText
                                        End Select
                                    Next
                                End If
                            ' These three figures (rows 17 to 19) are the totals and closing stock
                            ' on the credit side. All are copied from the XML, not calculated.
                            Case "TotRevenueFrmOperations"
                                sprTrading_Sheet1.Cells(17, lngCol).Text = oNode.InnerText
                            Case "ClsngStckOfFinishedStcks"
                                sprTrading_Sheet1.Cells(18, lngCol).Text = oNode.InnerText
                            Case "TardingAccTotCred"
                                sprTrading_Sheet1.Cells(19, lngCol).Text = oNode.InnerText

                            Case "OpngStckOfFinishedStcks"
                                sprTrading_Sheet1.Cells(20, lngCol).Text = oNode.InnerText
                            ' Purchases fills row 21 and DirectExpenses fills row 26.
                            ' CarriageInward, PowerAndFuel and the summed other income take rows
                            ' 23 to 25 between them, and row 22 is not set.
                            Case "Purchases"
                                sprTrading_Sheet1.Cells(21, lngCol).Text = oNode.InnerText
                            Case "DirectExpenses"
                                sprTrading_Sheet1.Cells(26, lngCol).Text = oNode.InnerText
                            Case "CarriageInward"
                                sprTrading_Sheet1.Cells(23, lngCol).Text = oNode.InnerText
                            Case "PowerAndFuel"
                                sprTrading_Sheet1.Cells(24, lngCol).Text = oNode.InnerText

                            ' Each OtherIncDtls entry here does two things: it adds a dtPL_TR_ODE
                            ' row, and it adds its Amount into row 25 of the sheet. Row 25
                            ' therefore ends as a running total of the entries.
                            Case "OtherIncDtls"
                                If oNode.HasChildNodes Then
                                    Dim drNew As DataRow

                                    drNew = dtPL_TR_ODE.NewRow
                                    drNew("AssesseeNo") = intAssesseeNo
                                    drNew("AY") = strAY
                                    ' The Description is the Tag of column 5 on row 25, the row
                                    ' that receives the running total below.
                                    drNew("Description") = sprTrading_Sheet1.Cells(25, 5).Tag

                                    For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "NatureOfIncome"
                                                drNew("Col1") = oNode.ChildNodes(j).InnerText
                                            Case "Amount"
                                                drNew("Col2") = oNode.ChildNodes(j).InnerText
                                                ' Val reads the leading number of the cell's current
                                                ' value and of the XML text, giving 0 for empty or
                                                ' non-numeric text. With amounts 1500 and 2500, the
                                                ' cell goes 0 → 1500 → 4000. The sum starts from
                                                ' whatever the cell held before the import, not from
                                                ' zero.
                                                sprTrading_Sheet1.Cells(25, lngCol).Text = Val(sprTrading_Sheet1.Cells(25, lngCol).Value) + Val(oNode.ChildNodes(j).InnerText)
                                        End Select
                                    Next
                                    ' The row is added even if the entry lacked NatureOfIncome or
                                    ' Amount. Only an element with no children at all is skipped.
                                    drNew("ITRType") = "ITR-3"
                                    dtPL_TR_ODE.Rows.Add(drNew)
                                End If
                            ' DutyTaxPay nests one level deeper than the first duty block. Only
                            ' its ExciseCustomsVAT child is read, and any other child of
                            ' DutyTaxPay is ignored.
                            Case "DutyTaxPay"
                                If oNode.HasChildNodes Then
                                    For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                        Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "ExciseCustomsVAT"
                                                If oNode.ChildNodes(j).HasChildNodes Then
                                                    For k As Integer = 0 To oNode.ChildNodes(j).ChildNodes.Count - 1
                                                        ' CustomDuty, CounterVailDuty and SplAddDuty take
                                                        ' rows 28 to 30. The remaining names repeat the
                                                        ' first duty block's list in the same order, shifted
                                                        ' by 23 rows to 31 to 39; for example, ServiceTax
                                                        ' moves from row 9 to row 32.
                                                        Select Case oNode.ChildNodes(j).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "CustomDuty"
                                                                sprTrading_Sheet1.Cells(28, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "CounterVailDuty"
                                                                sprTrading_Sheet1.Cells(29, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "SplAddDuty"
                                                                sprTrading_Sheet1.Cells(30, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "UnionExciseDuty"
                                                                sprTrading_Sheet1.Cells(31, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "ServiceTax"
                                                                sprTrading_Sheet1.Cells(32, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "VATorSaleTax"
                                                                sprTrading_Sheet1.Cells(33, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "CentralGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(34, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "StateGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(35, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "IntegratedGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(36, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "UnionTerrGoodServiceTax"
                                                                sprTrading_Sheet1.Cells(37, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "OthDutyTaxCess"
                                                                sprTrading_Sheet1.Cells(38, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                            Case "TotExciseCustomsVAT"
                                                                sprTrading_Sheet1.Cells(39, lngCol).Text = oNode.ChildNodes(j).ChildNodes(k).InnerText
                                                        End Select

                                                    Next
                                                End If
                                        End Select

                                    Next
                                End If
                            ' These two rows close the trading sheet. Neither is calculated here,
                            ' and GoodsCostPrdcdFrmMA is not compared with row 24 of the
                            ' manufacturing sheet.
                            Case "GoodsCostPrdcdFrmMA"
                                sprTrading_Sheet1.Cells(40, lngCol).Text = oNode.InnerText
                            Case "GrossProfitFrmBusProf"
                                sprTrading_Sheet1.Cells(41, lngCol).Text = oNode.InnerText
                        End Select

                    End If
                Next
            End If
        End If


        '-----PARTA_PL -------------------

        oNodeList = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_PL", nsmgr)

        ' Unlike the other two sections, a missing PARTA_PL leaves the method at once. It is the
        ' last section, so nothing else is skipped, but code placed after this block would not run
        ' when the element is absent.
        If oNodeList Is Nothing Then Exit Sub
        If oNodeList.HasChildNodes Then
            ' The cases below cover both the full profit and loss account (credits, debits, tax
            ' and appropriation) and the presumptive-income and no-books blocks. All of these are
            ' direct children of PARTA_PL.
            For n As Integer = 0 To oNodeList.ChildNodes.Count - 1
                oNode = oNodeList.ChildNodes(n)
                If Not oNode Is Nothing Then
                    Select Case oNode.Name.Replace(strVar, "")
                        ' Credits fill rows 0 to 14 of the profit and loss sheet: row 0 for the
                        ' gross profit carried over, rows 2 to 13 for other income, and row 14 for
                        ' the credit total. Row 1 is not set.
                        Case "CreditsToPL"

                            If oNode.HasChildNodes Then
                                For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                    Dim oChildNode As XmlNode

                                    oChildNode = oNode.ChildNodes(j)
                                    Select Case oChildNode.Name.Replace(strVar, "")
                                        ' Row 0 is written from the XML independently of row 41 of
                                        ' the trading sheet. No link between the two values is
                                        ' enforced here.
                                        Case "GrossProfitTrnsfFrmTrdAcc"
                                            sprPLAccount_Sheet1.Cells(0, lngCol).Text = oChildNode.InnerText
                                        Case "OthIncome"
                                            ' OthIncome children map to rows 2 to 11 in the listed
                                            ' order. OtherIncDtls adds detail rows and does not
                                            ' touch the sheet. MiscOthIncome writes row 12, and
                                            ' the Tag of that row's column 5 becomes the
                                            ' Description of those detail rows.
                                            If oChildNode.HasChildNodes Then
                                                For k As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                    ' Holds one field of an OtherIncDtls entry while its
                                                    ' table row is filled. No other branch of this loop
                                                    ' assigns it.
                                                    Dim oSChildNode As XmlNode

                                                    Select Case oChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "RentInc"
                                                            sprPLAccount_Sheet1.Cells(2, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "Comissions"
                                                            sprPLAccount_Sheet1.Cells(3, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "Dividends"
                                                            sprPLAccount_Sheet1.Cells(4, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "InterestInc"
                                                            sprPLAccount_Sheet1.Cells(5, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnSaleFixedAsset"
                                                            sprPLAccount_Sheet1.Cells(6, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnInvChrSTT"
                                                            sprPLAccount_Sheet1.Cells(7, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnOthInv"
                                                            sprPLAccount_Sheet1.Cells(8, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnCurrFluct"
                                                            sprPLAccount_Sheet1.Cells(9, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnCnvInvntryToCapAsst"
                                                            sprPLAccount_Sheet1.Cells(10, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        Case "ProfitOnAgriIncome"
                                                            sprPLAccount_Sheet1.Cells(11, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                        ' One dtPL_AOI row is added per OtherIncDtls entry
                                                        ' that has children. Entries with the same nature
                                                        ' are not merged.
                                                        Case "OtherIncDtls"
                                                            If oChildNode.ChildNodes(k).HasChildNodes Then
                                                                Dim drNew As DataRow

                                                                drNew = dtPL_AOI.NewRow
                                                                drNew("AssesseeNo") = intAssesseeNo
                                                                drNew("AY") = strAY
                                                                drNew("Description") = sprPLAccount_Sheet1.Cells(12, 5).Tag

                                                                ' m walks the fields of the entry. NatureOfIncome
                                                                ' goes to Col1 and Amount to Col2, and other field
                                                                ' names are dropped.
                                                                For m As Integer = 0 To oChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                    oSChildNode = oChildNode.ChildNodes(k).ChildNodes(m)
                                                                    Select Case oSChildNode.Name.Replace(strVar, "")
                                                                        Case "NatureOfIncome"
                                                                            drNew("Col1") = oSChildNode.InnerText
                                                                        Case "Amount"
                                                                            drNew("Col2") = oSChildNode.InnerText
                                                                    End Select
                                                                Next
                                                                drNew("ITRType") = "ITR-3"
                                                                ' SaveMode is set to "XML" only on dtPL_AOI rows.
                                                                ' The rows added to the other six tables in this
                                                                ' method are not given a SaveMode value.
                                                                drNew("SaveMode") = "XML"
                                                                dtPL_AOI.Rows.Add(drNew)
                                                            End If
                                                        Case "MiscOthIncome"
                                                            sprPLAccount_Sheet1.Cells(12, lngCol).Text = oChildNode.ChildNodes(k).InnerText

                                                        ' TotOthIncome (row 13) and TotCreditsToPL (row 14)
                                                        ' are copied as given. They are not summed from the
                                                        ' rows above them.
                                                        Case "TotOthIncome"
                                                            sprPLAccount_Sheet1.Cells(13, lngCol).Text = oChildNode.ChildNodes(k).InnerText
                                                    End Select
                                                Next
                                            End If
                                        Case "TotCreditsToPL"
                                            sprPLAccount_Sheet1.Cells(14, lngCol).Text = oChildNode.InnerText
                                    End Select
                                Next
                            End If
                        ' Debits fill rows 15 to 95. Each child is checked for Nothing and matched
                        ' by name. Grouped elements descend one or two levels: employee
                        ' compensation, insurances, commission, royalty and professional fees,
                        ' rates and taxes, bad debts and interest.
                        Case "DebitsToPL"
                            If oNode.HasChildNodes Then
                                For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                    Dim oChildNode As XmlNode

                                    oChildNode = oNode.ChildNodes(j)
                                    If Not oChildNode Is Nothing Then
                                        Select Case oChildNode.Name.Replace(strVar, "")
                                            ' Single-value debit items fill rows 15 to 20 in the
                                            ' listed order, and row 21 is left for the employee
                                            ' compensation group that follows.
                                            Case "Freight"
                                                sprPLAccount_Sheet1.Cells(15, lngCol).Text = oChildNode.InnerText
                                            Case "ConsumptionOfStores"
                                                sprPLAccount_Sheet1.Cells(16, lngCol).Text = oChildNode.InnerText
                                            Case "PowerFuel"
                                                sprPLAccount_Sheet1.Cells(17, lngCol).Text = oChildNode.InnerText
                                            Case "RentExpdr"
                                                sprPLAccount_Sheet1.Cells(18, lngCol).Text = oChildNode.InnerText
                                            Case "RepairsBldg"
                                                sprPLAccount_Sheet1.Cells(19, lngCol).Text = oChildNode.InnerText
                                            Case "RepairMach"
                                                sprPLAccount_Sheet1.Cells(20, lngCol).Text = oChildNode.InnerText
                                            ' EmployeeComp children fill rows 22 to 34: the wage
                                            ' and benefit items at 22 to 31, their total at 32,
                                            ' the non-resident flag at 33 and the amount at 34.
                                            ' Row 21 is not set.
                                            Case "EmployeeComp"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")

                                                            Case "SalsWages"
                                                                sprPLAccount_Sheet1.Cells(22, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Bonus"
                                                                sprPLAccount_Sheet1.Cells(23, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "MedExpReimb"
                                                                sprPLAccount_Sheet1.Cells(24, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "LeaveEncash"
                                                                sprPLAccount_Sheet1.Cells(25, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "LeaveTravelBenft"
                                                                sprPLAccount_Sheet1.Cells(26, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "ContToSuperAnnFund"
                                                                sprPLAccount_Sheet1.Cells(27, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "ContToPF"
                                                                sprPLAccount_Sheet1.Cells(28, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "ContToGratFund"
                                                                sprPLAccount_Sheet1.Cells(29, lngCol).Text = oChildNode.ChildNodes(jC).InnerText

                                                            Case "ContToOthFund"
                                                                sprPLAccount_Sheet1.Cells(30, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "OthEmpBenftExpdr"
                                                                sprPLAccount_Sheet1.Cells(31, lngCol).Text = oChildNode.ChildNodes(jC).InnerText

                                                            Case "TotEmployeeComp"
                                                                sprPLAccount_Sheet1.Cells(32, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            ' Only the exact text "Y" becomes "Yes". Any other
                                                            ' text, including "N", an empty element or a
                                                            ' lowercase "y", shows "No". The cell is therefore
                                                            ' filled whenever the element is present, and stays
                                                            ' untouched when it is absent.
                                                            Case "AnyCompPaidToNonRes"
                                                                If oChildNode.ChildNodes(jC).InnerText = "Y" Then
                                                                    sprPLAccount_Sheet1.Cells(33, lngCol).Text = "Yes"
                                                                Else
                                                                    sprPLAccount_Sheet1.Cells(33, lngCol).Text = "No"
                                                                End If
                                                            Case "AmtPaidToNonRes"
                                                                sprPLAccount_Sheet1.Cells(34, lngCol).Text = oChildNode.ChildNodes(jC).InnerText

                                                        End Select
                                                    Next
                                                End If
                                            ' Insurance items fill rows 36 to 39 with their total
                                            ' at 40. Row 35 is not set, and the total is copied
                                            ' rather than summed.
                                            Case "Insurances"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")

                                                            Case "MedInsur"
                                                                sprPLAccount_Sheet1.Cells(36, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "LifeInsur"
                                                                sprPLAccount_Sheet1.Cells(37, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "KeyManInsur"
                                                                sprPLAccount_Sheet1.Cells(38, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "OthInsur"
                                                                sprPLAccount_Sheet1.Cells(39, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "TotInsurances"
                                                                sprPLAccount_Sheet1.Cells(40, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Single-value expense items continue at rows 41 to
                                            ' 46, each read directly from the element's own text.
                                            Case "StaffWelfareExp"
                                                sprPLAccount_Sheet1.Cells(41, lngCol).Text = oChildNode.InnerText

                                            Case "Entertainment"
                                                sprPLAccount_Sheet1.Cells(42, lngCol).Text = oChildNode.InnerText
                                            Case "Hospitality"
                                                sprPLAccount_Sheet1.Cells(43, lngCol).Text = oChildNode.InnerText
                                            Case "Conference"
                                                sprPLAccount_Sheet1.Cells(44, lngCol).Text = oChildNode.InnerText
                                            Case "SalePromoExp"
                                                sprPLAccount_Sheet1.Cells(45, lngCol).Text = oChildNode.InnerText
                                            Case "Advertisement"
                                                sprPLAccount_Sheet1.Cells(46, lngCol).Text = oChildNode.InnerText
                                            ' CommissionExpdrDtls, RoyalityDtls and
                                            ' ProfessionalConstDtls use the same child names:
                                            ' NonResOtherCompany, Others and Total. The parent
                                            ' picks the row block (48 to 50, 52 to 54, 56 to 58),
                                            ' and rows 47, 51 and 55 stay unset.
                                            Case "CommissionExpdrDtls"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")

                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(48, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(49, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Total"
                                                                sprPLAccount_Sheet1.Cells(50, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' Royalty figures use the same three child names as
                                            ' commission, placed four rows lower at 52 to 54.
                                            Case "RoyalityDtls"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")

                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(52, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(53, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Total"
                                                                sprPLAccount_Sheet1.Cells(54, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Professional fee figures use the same three child
                                            ' names, placed at rows 56 to 58.
                                            Case "ProfessionalConstDtls"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")

                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(56, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(57, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Total"
                                                                sprPLAccount_Sheet1.Cells(58, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                        End Select
                                                    Next
                                                End If

                                            ' The remaining single-value expense items fill rows
                                            ' 59 to 69 in the listed order, each taken from the
                                            ' element's own text.
                                            Case "HotelBoardLodge"
                                                sprPLAccount_Sheet1.Cells(59, lngCol).Text = oChildNode.InnerText
                                            Case "TravelExp"
                                                sprPLAccount_Sheet1.Cells(60, lngCol).Text = oChildNode.InnerText
                                            Case "ForeignTravelExp"
                                                sprPLAccount_Sheet1.Cells(61, lngCol).Text = oChildNode.InnerText
                                            Case "ConveyanceExp"
                                                sprPLAccount_Sheet1.Cells(62, lngCol).Text = oChildNode.InnerText
                                            Case "TelephoneExp"
                                                sprPLAccount_Sheet1.Cells(63, lngCol).Text = oChildNode.InnerText

                                            Case "GuestHouseExp"
                                                sprPLAccount_Sheet1.Cells(64, lngCol).Text = oChildNode.InnerText

                                            Case "ClubExp"
                                                sprPLAccount_Sheet1.Cells(65, lngCol).Text = oChildNode.InnerText
                                            Case "FestivalCelebExp"
                                                sprPLAccount_Sheet1.Cells(66, lngCol).Text = oChildNode.InnerText
                                            Case "Scholarship"
                                                sprPLAccount_Sheet1.Cells(67, lngCol).Text = oChildNode.InnerText

                                            Case "Gift"
                                                sprPLAccount_Sheet1.Cells(68, lngCol).Text = oChildNode.InnerText
                                            Case "Donation"
                                                sprPLAccount_Sheet1.Cells(69, lngCol).Text = oChildNode.InnerText
                                            ' RatesTaxesPays keeps its figures one level down,
                                            ' inside ExciseCustomsVAT, and they fill rows 71 to
                                            ' 80. Compared with the trading blocks, this list adds
                                            ' Cess at row 74, so the later names sit one row
                                            ' further on. Other children of RatesTaxesPays are
                                            ' ignored.
                                            Case "RatesTaxesPays"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1

                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")
                                                            Case "ExciseCustomsVAT"
                                                                If oChildNode.ChildNodes(jC).HasChildNodes Then

                                                                    For k As Integer = 0 To oChildNode.ChildNodes(jC).ChildNodes.Count - 1

                                                                        Select Case oChildNode.ChildNodes(jC).ChildNodes(k).Name.Replace(strVar, "")
                                                                            Case "UnionExciseDuty"
                                                                                sprPLAccount_Sheet1.Cells(71, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "ServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(72, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "VATorSaleTax"
                                                                                sprPLAccount_Sheet1.Cells(73, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "Cess"
                                                                                sprPLAccount_Sheet1.Cells(74, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "CentralGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(75, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "StateGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(76, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "IntegratedGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(77, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "UnionTerrGoodServiceTax"
                                                                                sprPLAccount_Sheet1.Cells(78, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "OthDutyTaxCess"
                                                                                sprPLAccount_Sheet1.Cells(79, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "TotExciseCustomsVAT"
                                                                                sprPLAccount_Sheet1.Cells(80, lngCol).Text = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                        End Select
                                                                    Next

                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' AuditFee takes row 81, directly after the
                                            ' rates-and-taxes total at row 80.
                                            Case "AuditFee"
                                                sprPLAccount_Sheet1.Cells(81, lngCol).Text = oChildNode.InnerText

                                            ' Each OtherExpensesDtls entry becomes a dtPL_OthEx
                                            ' row described by the Tag of row 82. Unlike
                                            ' OtherIncDtls in the trading account, its Amount is
                                            ' not added to the sheet. Row 82 is set only from the
                                            ' separate OtherExpenses element.
                                            Case "OtherExpensesDtls"
                                                If oChildNode.HasChildNodes Then
                                                    Dim drNew As DataRow

                                                    drNew = dtPL_OthEx.NewRow
                                                    drNew("AssesseeNo") = intAssesseeNo
                                                    drNew("AY") = strAY
                                                    drNew("Description") = sprPLAccount_Sheet1.Cells(82, 5).Tag

                                                    For m As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(m).Name.Replace(strVar, "")
                                                            Case "ExpenseNature"
                                                                drNew("Col1") = oChildNode.ChildNodes(m).InnerText
                                                            Case "Amount"
                                                                drNew("Col2") = oChildNode.ChildNodes(m).InnerText
                                                        End Select
                                                    Next
                                                    drNew("ITRType") = "ITR-3"
                                                    dtPL_OthEx.Rows.Add(drNew)
                                                End If
                                            ' OtherExpenses overwrites row 82 as given. If several
                                            ' detail entries exist, their amounts are not checked
                                            ' against it.
                                            Case "OtherExpenses"
                                                sprPLAccount_Sheet1.Cells(82, lngCol).Text = oChildNode.InnerText


                                            ' BadDebtDtls mixes entries and plain figures.
                                            ' BadDebtAmtDtls and OthersPANNotAvlblDtl each add a
                                            ' table row and add their amount into rows 83 and 84.
                                            ' OthersAmtLt1Lakh and BadDebt overwrite rows 85 and
                                            ' 86.
                                            Case "BadDebtDtls"
                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")
                                                            Case "BadDebtAmtDtls"

                                                                If oChildNode.ChildNodes(jC).HasChildNodes Then

                                                                    Dim drNew As DataRow

                                                                    ' One dtPL_BadD row per BadDebtAmtDtls entry. The
                                                                    ' PAN goes to Col1 and the amount to Col2.
                                                                    drNew = dtPL_BadD.NewRow
                                                                    drNew("AssesseeNo") = intAssesseeNo
                                                                    drNew("AY") = strAY
                                                                    drNew("Description") = sprPLAccount_Sheet1.Cells(83, 5).Tag

                                                                    For k As Integer = 0 To oChildNode.ChildNodes(jC).ChildNodes.Count - 1
                                                                        Select Case oChildNode.ChildNodes(jC).ChildNodes(k).Name.Replace(strVar, "")
                                                                            Case "PAN"
                                                                                drNew("Col1") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "Amount"
                                                                                drNew("Col2") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                                ' This line writes column 6 by literal number,
                                                                                ' through Value rather than Text, so the cell holds
                                                                                ' a number. Val of the earlier Value produces the
                                                                                ' running sum; for example, amounts 20000 and 30000
                                                                                ' leave 50000. Because lngCol is 6, this is the same
                                                                                ' column as every other figure.
                                                                                sprPLAccount_Sheet1.Cells(83, 6).Value = Val(sprPLAccount_Sheet1.Cells(83, 6).Value) + Val(oChildNode.ChildNodes(jC).ChildNodes(k).InnerText)
                                                                        End Select
                                                                    Next
                                                                    drNew("ITRType") = "ITR-3"
                                                                    dtPL_BadD.Rows.Add(drNew)
                                                                End If

                                                            ' An entry without a PAN carries a name and address
                                                            ' in Col1 to Col9 and its amount in Col10.
                                                            Case "OthersPANNotAvlblDtl"
                                                                If oChildNode.ChildNodes(jC).HasChildNodes Then

                                                                    Dim drNew As DataRow

                                                                    ' The Description comes from the Tag of row 84, the
                                                                    ' row that receives this group's running total.
                                                                    drNew = dtPL_OthBadD.NewRow
                                                                    drNew("AssesseeNo") = intAssesseeNo
                                                                    drNew("AY") = strAY
                                                                    drNew("Description") = sprPLAccount_Sheet1.Cells(84, 5).Tag

                                                                    For k As Integer = 0 To oChildNode.ChildNodes(jC).ChildNodes.Count - 1
                                                                        Select Case oChildNode.ChildNodes(jC).ChildNodes(k).Name.Replace(strVar, "")
                                                                            Case "Name"
                                                                                drNew("Col1") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "FlatDoorBlockNumber"
                                                                                drNew("Col2") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "PremisesBuildingName"
                                                                                drNew("Col3") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "RoadStreetPostOffice"
                                                                                drNew("Col4") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "AreaLocality"
                                                                                drNew("Col5") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "TownCityDistrict"
                                                                                drNew("Col6") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText

                                                                            Case "StateCode"
                                                                                ' The raw StateCode is passed through DecodeState
                                                                                ' and the result is stored. If that call fails,
                                                                                ' error resumption leaves Col7 unset and the row is
                                                                                ' still completed.
                                                                                drNew("Col7") = DecodeState(oChildNode.ChildNodes(jC).ChildNodes(k).InnerText)

                                                                            Case "CountryCode"
                                                                                ' CountryCode is passed through GetCountryName in
                                                                                ' the same way before it is stored in Col8.
                                                                                drNew("Col8") = GetCountryName(oChildNode.ChildNodes(jC).ChildNodes(k).InnerText)

                                                                            ' PinCode and ZipCode both write Col9, so if an
                                                                            ' entry holds both, the one appearing later in the
                                                                            ' entry wins.
                                                                            Case "PinCode"
                                                                                drNew("Col9") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText
                                                                            Case "ZipCode"
                                                                                drNew("Col9") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText

                                                                            Case "Amount"
                                                                                drNew("Col10") = oChildNode.ChildNodes(jC).ChildNodes(k).InnerText

                                                                                ' Same running total as row 83, but written through
                                                                                ' Text at lngCol. For example, amounts 5000 and 7000
                                                                                ' leave 12000.
                                                                                sprPLAccount_Sheet1.Cells(84, lngCol).Text = Val(sprPLAccount_Sheet1.Cells(84, lngCol).Value) + Val(oChildNode.ChildNodes(jC).ChildNodes(k).InnerText)
                                                                        End Select
                                                                    Next
                                                                    drNew("ITRType") = "ITR-3"
                                                                    dtPL_OthBadD.Rows.Add(drNew)
                                                                End If


                                                            ' These two figures are copied as given. The
                                                            ' bad-debt total at row 86 is not recomputed from
                                                            ' rows 83 to 85.
                                                            Case "OthersAmtLt1Lakh"
                                                                sprPLAccount_Sheet1.Cells(85, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "BadDebt"
                                                                sprPLAccount_Sheet1.Cells(86, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Provisions take rows 87 and 88, and PBIDTA takes row
                                            ' 89. Row 90 is left before the interest group.
                                            Case "ProvForBadDoubtDebt"
                                                sprPLAccount_Sheet1.Cells(87, lngCol).Text = oChildNode.InnerText
                                            Case "OthProvisionsExpdr"
                                                sprPLAccount_Sheet1.Cells(88, lngCol).Text = oChildNode.InnerText
                                            Case "PBIDTA"
                                                sprPLAccount_Sheet1.Cells(89, lngCol).Text = oChildNode.InnerText
                                            ' Interest figures use the NonResOtherCompany and
                                            ' Others layout at rows 91 and 92, with the
                                            ' InterestExpdr total at 93.
                                            Case "InterestExpdrtDtls"

                                                If oChildNode.HasChildNodes Then
                                                    For jC As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                                        Select Case oChildNode.ChildNodes(jC).Name.Replace(strVar, "")

                                                            Case "NonResOtherCompany"
                                                                sprPLAccount_Sheet1.Cells(91, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "Others"
                                                                sprPLAccount_Sheet1.Cells(92, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                            Case "InterestExpdr"
                                                                sprPLAccount_Sheet1.Cells(93, lngCol).Text = oChildNode.ChildNodes(jC).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            ' Depreciation (row 94) and PBT (row 95) end the
                                            ' debits. Both are copied, not derived from the rows
                                            ' above them.
                                            Case "DepreciationAmort"
                                                sprPLAccount_Sheet1.Cells(94, lngCol).Text = oChildNode.InnerText
                                            Case "PBT"
                                                sprPLAccount_Sheet1.Cells(95, lngCol).Text = oChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' There is no HasChildNodes check here. With no children, Count is 0 and
                        ' the loop from 0 to -1 runs zero times, so an empty element simply writes
                        ' nothing. The children fill rows 96 to 102.
                        Case "TaxProvAppr"
                            For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "ProvForCurrTax"
                                        sprPLAccount_Sheet1.Cells(96, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "ProvDefTax"
                                        sprPLAccount_Sheet1.Cells(97, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "ProfitAfterTax"
                                        sprPLAccount_Sheet1.Cells(98, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "BalBFPrevYr"
                                        sprPLAccount_Sheet1.Cells(99, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "AmtAvlAppr"
                                        sprPLAccount_Sheet1.Cells(100, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "TrfToReserves"
                                        sprPLAccount_Sheet1.Cells(101, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "ProprietorAccBalTrf"
                                        sprPLAccount_Sheet1.Cells(102, lngCol).Text = oNode.ChildNodes(j).InnerText

                                End Select
                            Next

                        ' Each NatOfBus44AD element adds one row to the business-activity sheet.
                        ' Column 0 holds the code, 1 the name, 2 the description and 3 the section
                        ' label.
                        Case "NatOfBus44AD"
                            Dim lngRowCount As Short

                            ' NonEmptyRowCount is used as the index of the next free row. This
                            ' assumes the filled rows run contiguously from row 0, and the guard
                            ' below turns a negative count into row 0.
                            lngRowCount = sprBusinessActivity_Sheet1.NonEmptyRowCount
                            If lngRowCount < 0 Then lngRowCount = 0

                            ' Keeps a spare empty row below the one being written. With RowCount 5
                            ' and 4 filled rows, 4 >= 4 grows RowCount to 6 and row 4 is written.
                            ' With 3 filled rows, row 3 is written and row 4 stays spare.
                            If lngRowCount >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                            ' After this loop, column 3 is stamped even when the element had no
                            ' children. The row then holds data, so the next NatOfBus element of
                            ' any kind lands on the following row.
                            For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                '-----44AD Natuire of Business -------------------
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "NameOfBusiness"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 1).Text = oNode.ChildNodes(j).InnerText
                                    Case "CodeAD"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 0).Text = oNode.ChildNodes(j).InnerText
                                    Case "Description"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 2).Text = oNode.ChildNodes(j).InnerText
                                End Select
                            Next
                            ' 44AD
                            sprBusinessActivity_Sheet1.Cells(lngRowCount, 3).Text = "44AD"

                        ' Presumptive turnover figures fill rows 104 to 110, though not in XML
                        ' order. GrsTrnOverBank goes to 104, GrsTrnOverAnyOthMode to 105,
                        ' GrsTrnOverOrReceipt to 106, the two rate-split incomes to 108 and 109,
                        ' and the total to 110. Rows 103 and 107 are not set.
                        Case "PersumptiveInc44AD"
                            '-----44AD Presuptive Income -------------------
                            For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "GrsTrnOverOrReceipt"
                                        sprPLAccount_Sheet1.Cells(106, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrsTrnOverBank"
                                        sprPLAccount_Sheet1.Cells(104, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrsTrnOverAnyOthMode"
                                        sprPLAccount_Sheet1.Cells(105, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "TotPersumptiveInc44AD"
                                        sprPLAccount_Sheet1.Cells(110, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "PersumptiveInc44AD6Per"
                                        sprPLAccount_Sheet1.Cells(108, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "PersumptiveInc44AD8Per"
                                        sprPLAccount_Sheet1.Cells(109, lngCol).Text = oNode.ChildNodes(j).InnerText

                                End Select
                            Next
                        ' Same row-allocation pattern as the 44AD case. The code element is
                        ' CodeADA, and column 3 is stamped "44ADA" after the loop.
                        Case "NatOfBus44ADA"
                            Dim lngRowCount As Short

                            lngRowCount = sprBusinessActivity_Sheet1.NonEmptyRowCount
                            If lngRowCount < 0 Then lngRowCount = 0

                            ' The same spare-row rule as above. A return with both 44AD and 44ADA
                            ' entries fills consecutive rows.
                            If lngRowCount >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1

                            For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                '-----44ADA Natuire of Business -------------------
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "NameOfBusiness"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 1).Text = oNode.ChildNodes(j).InnerText
                                    Case "CodeADA"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 0).Text = oNode.ChildNodes(j).InnerText
                                    Case "Description"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 2).Text = oNode.ChildNodes(j).InnerText
                                End Select
                            Next
                            ' 44ADA
                            sprBusinessActivity_Sheet1.Cells(lngRowCount, 3).Text = "44ADA"

                        ' The gross receipt and total for this block fill rows 112 and 113, copied
                        ' as given.
                        Case "PersumptiveInc44ADA"
                            For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "GrsReceipt"
                                        sprPLAccount_Sheet1.Cells(112, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "TotPersumptiveInc44ADA"
                                        sprPLAccount_Sheet1.Cells(113, lngCol).Text = oNode.ChildNodes(j).InnerText

                                End Select
                            Next

                        ' Same row-allocation pattern again, with CodeAE in column 0 and "44AE"
                        ' stamped in column 3.
                        Case "NatOfBus44AE"
                            Dim lngRowCount As Short

                            lngRowCount = sprBusinessActivity_Sheet1.NonEmptyRowCount
                            If lngRowCount < 0 Then lngRowCount = 0

                            If lngRowCount >= sprBusinessActivity_Sheet1.RowCount - 1 Then sprBusinessActivity_Sheet1.RowCount += 1
                            For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                '-----44AE Natuire of Business -------------------
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "NameOfBusiness"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 1).Text = oNode.ChildNodes(j).InnerText
                                    Case "CodeAE"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 0).Text = oNode.ChildNodes(j).InnerText
                                    Case "Description"
                                        sprBusinessActivity_Sheet1.Cells(lngRowCount, 2).Text = oNode.ChildNodes(j).InnerText

                                End Select
                            Next
                            ' 44AE
                            sprBusinessActivity_Sheet1.Cells(lngRowCount, 3).Text = "44AE"

                        ' There is no HasChildNodes check, so every GoodsDtlsUs44AE element adds a
                        ' dtPL_44AE row. An empty element adds a row carrying only AssesseeNo, AY,
                        ' Description and ITRType.
                        Case "GoodsDtlsUs44AE"
                            Dim drNew As DataRow

                            drNew = dtPL_44AE.NewRow
                            drNew("AssesseeNo") = intAssesseeNo
                            drNew("AY") = strAY
                            ' The Description is the Tag of row 114, the row that
                            ' TotalPrsumptvIncUs44EGoods fills. Each vehicle's PresumptiveIncome
                            ' goes only to Col5 and is not summed into the sheet.
                            drNew("Description") = sprPLAccount_Sheet1.Cells(114, 5).Tag
                            For j As Int16 = 0 To oNode.ChildNodes.Count - 1
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "RegNumberGoodsCarriage"
                                        drNew("Col1") = oNode.ChildNodes(j).InnerText
                                    Case "OwnedLeasedHiredFlag"
                                        drNew("Col2") = oNode.ChildNodes(j).InnerText
                                    Case "TonnageCapacity"
                                        drNew("Col3") = oNode.ChildNodes(j).InnerText
                                    Case "HoldingPeriod"
                                        drNew("Col4") = oNode.ChildNodes(j).InnerText

                                    Case "PresumptiveIncome"
                                        drNew("Col5") = oNode.ChildNodes(j).InnerText

                                End Select
                            Next
                            drNew("ITRType") = "ITR-3"
                            dtPL_44AE.Rows.Add(drNew)
                        ' Continue For moves on to the next PARTA_PL child without writing
                        ' anything, which is the same outcome an unlisted name would have.
                        Case "TotalNumOfMonths"
                            Continue For
                        Case "TotalPrsumptvIncUs44EGoods"
                            ' Row 114 is set from this total as given. It is not summed from the
                            ' dtPL_44AE rows.
                            sprPLAccount_Sheet1.Cells(114, lngCol).Text = oNode.InnerText

                        Case "TotalPrsumptvIncUs44E"
                            Continue For

                        ' NoBooksOfAccPL fills two blocks. The unsuffixed figures go to rows 116
                        ' to 121, the Prf-suffixed figures to 123 to 128, and
                        ' TotBusinessProfession to 129. Row 122 is not set.
                        Case "NoBooksOfAccPL"
                            For j As Integer = 0 To oNode.ChildNodes.Count - 1
                                Select Case oNode.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "GrossReceipt"
                                        sprPLAccount_Sheet1.Cells(116, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrsRcptAccPayeeOrBankMode"
                                        sprPLAccount_Sheet1.Cells(117, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrsRcptOtherMode"
                                        sprPLAccount_Sheet1.Cells(118, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrossProfit"
                                        sprPLAccount_Sheet1.Cells(119, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "Expenses"
                                        sprPLAccount_Sheet1.Cells(120, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "NetProfit"
                                        sprPLAccount_Sheet1.Cells(121, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrossReceiptPrf"
                                        sprPLAccount_Sheet1.Cells(123, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrsRcptAccPayeeOrBankModePrf"
                                        sprPLAccount_Sheet1.Cells(124, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrsRcptOtherModePrf"
                                        sprPLAccount_Sheet1.Cells(125, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "GrossProfitPrf"
                                        sprPLAccount_Sheet1.Cells(126, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "ExpensesPrf"
                                        sprPLAccount_Sheet1.Cells(127, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "NetProfitPrf"
                                        sprPLAccount_Sheet1.Cells(128, lngCol).Text = oNode.ChildNodes(j).InnerText
                                    Case "TotBusinessProfession"
                                        sprPLAccount_Sheet1.Cells(129, lngCol).Text = oNode.ChildNodes(j).InnerText
                                End Select
                            Next
                        ' These four figures are direct children of PARTA_PL and fill rows 131 to
                        ' 134. This GrossProfit is a top-level element, separate from the
                        ' GrossProfit inside NoBooksOfAccPL, which goes to row 119.
                        Case "TurnverFrmSpecActivity"
                            sprPLAccount_Sheet1.Cells(131, lngCol).Text = oNode.InnerText
                        Case "GrossProfit"
                            sprPLAccount_Sheet1.Cells(132, lngCol).Text = oNode.InnerText
                        Case "Expenditure"
                            sprPLAccount_Sheet1.Cells(133, lngCol).Text = oNode.InnerText
                        Case "NetIncomeFrmSpecActivity"
                            sprPLAccount_Sheet1.Cells(134, lngCol).Text = oNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

End Class
