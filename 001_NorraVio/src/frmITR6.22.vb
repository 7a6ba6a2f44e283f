' Loads a profit-and-loss section of an XML return document into two FarPoint grids on this form.
' One root element is located, and its children are walked in document order through nested Select
' Case blocks. Each element name, with the strVar prefix removed, is matched to a fixed row of
' column 6 in sprIndPL_Sheet1. Repeating detail elements are appended as new rows to
' sprIASDetails_Sheet1 through one running row counter shared by every branch; each row gets a
' description, an amount, the Tag of the related sprIndPL_Sheet1 row and the marker "IASPL".
' Numbers are parsed with Val, and a final check can reset the loaded column to zero.
Imports System.IO
Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Windows.Forms

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method returns nothing and raises nothing, so its only result is the new state of the
    ''' two grids. XmlDoc and nsmgr are passed ByRef but are only read here. The caller must pass a
    ''' loaded document, and nsmgr must know any namespace prefix that appears in strVar or
    ''' RootNodeName, because SelectSingleNode resolves prefixes through it. Scalar cells are
    ''' overwritten on each call, but detail rows are appended. Importing the same document twice
    ''' therefore adds its detail rows a second time while the main sheet looks unchanged.
    ''' </summary>
    Private Sub ImportPartA_IndPL(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String,
                                  ByRef nsmgr As XmlNamespaceManager)
        'ImportPartA_IndPL
        '-----------------
        'This reads the .xml file and loads the profit and loss data into the related controls of this form.
        '
        'Arguments
        '---------
        'XmlDoc - The .xml file handle.
        '
        'strVar - An empty string. Company related xml parameters do not contain a
        '             variable
        '
        'RootNodeName - Variable length node names are suffixed with an index number.
        '             This parameter represents the root node name.

        On Error Resume Next
        ' With On Error Resume Next in force, a failing statement, such as reading a child
        ' position the file does not have, is skipped and the next statement runs. That cell keeps
        ' its earlier value and the rest still loads. CtrlCol is the column that receives every
        ' scalar value. Column 5 of the same rows supplies the Tag copied into detail rows. The
        ' reset near the end writes to the literal column 6, so both places must change together.
        Dim CtrlCol As Integer = 6
        Dim XmlNode As XmlNode
        ' The "//" axis finds a matching element at any depth. SelectSingleNode returns only the
        ' first one in document order, so any later element with the same name is never loaded.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' If the root is absent, the method leaves both grids exactly as they were and also skips
        ' the zeroing check at the end.
        If XmlNode Is Nothing Then Exit Sub

        Dim i As Integer = 0
        Dim j As Integer = 0
        ' RowsVal starts at the detail sheet's NonEmptyRowCount, so imported details are appended
        ' after existing content instead of overwriting it. For example, with 3 non-empty rows,
        ' the first detail lands in row index 3. Every detail branch below writes at RowsVal and
        ' then advances it. Rows from all sections therefore appear in the order their elements
        ' occur in the file.
        Dim RowsVal As Integer = sprIASDetails_Sheet1.NonEmptyRowCount
        'Load Form Data
        '------------------------------
        Dim Nd As XmlNode
        ' Only direct children of the root are examined here; deeper levels are reached by the
        ' nested loops inside each Case.
        If XmlNode.HasChildNodes Then
            For i = 0 To XmlNode.ChildNodes.Count - 1
                Nd = XmlNode.ChildNodes(i)
                If Not Nd Is Nothing Then
                    ' The strVar text is removed from the element name before comparison, so the
                    ' Case labels hold bare names. A name with no matching Case is ignored
                    ' silently, and nothing records that it was skipped.
                    Select Case Nd.Name.Replace(strVar, "")
                        ' CreditsToPL fills rows 2 to 36. Rows 8, 19 and 31 of that range receive
                        ' nothing from this import.
                        Case "CreditsToPL"
                            If Nd.HasChildNodes Then
                                For j = 0 To Nd.ChildNodes.Count - 1
                                    Dim CrditsToPL As XmlNode = Nd.ChildNodes(j)
                                    Select Case CrditsToPL.Name.Replace(strVar, "")
                                        Case "SaleOfGoods"
                                            ' Val returns the leading numeric part of the text.
                                            ' For example, "1250.50" gives 1250.5, "12abc" gives
                                            ' 12, and an empty element gives 0. An empty or
                                            ' non-numeric field therefore lands as zero rather
                                            ' than failing.
                                            sprIndPL_Sheet1.Cells(2, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "SaleOfServices"
                                            sprIndPL_Sheet1.Cells(3, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "OtherOperatingRevenueDtls"
                                            ' The sheet grows by one row whenever the write
                                            ' position reaches the last row, which keeps a spare
                                            ' row below the one being filled. For example, with
                                            ' RowCount 10 and RowsVal 9, the test 9 >= 9 passes,
                                            ' RowCount becomes 11 and the detail goes into row 9.
                                            ' With RowsVal 5, no row is added.
                                            If RowsVal >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                sprIASDetails_Sheet1.RowCount += 1
                                            End If
                                            ' Detail children are read by position, not by name:
                                            ' child 0 is taken as description text and child 1 as
                                            ' the amount. Column 2 copies the Tag held in column 5
                                            ' of row 4, the row that OperatingRevenueTotAmt fills,
                                            ' which ties each detail row to that total. Column 3
                                            ' marks the row as coming from this section.
                                            sprIASDetails_Sheet1.Cells(RowsVal, 0).Text = CrditsToPL.ChildNodes(0).InnerText
                                            sprIASDetails_Sheet1.Cells(RowsVal, 1).Value = Val(CrditsToPL.ChildNodes(1).InnerText)
                                            sprIASDetails_Sheet1.Cells(RowsVal, 2).Text = sprIndPL_Sheet1.Cells(4, 5).Tag
                                            sprIASDetails_Sheet1.Cells(RowsVal, 3).Text = "IASPL"
                                            ' The counter advances only after a detail row is
                                            ' written, so the next detail from any branch goes to
                                            ' the following row.
                                            RowsVal = RowsVal + 1
                                        Case "OperatingRevenueTotAmt"
                                            ' The operating revenue total is taken from the file
                                            ' as given; it is not summed from rows 2 and 3 or from
                                            ' the detail rows.
                                            sprIndPL_Sheet1.Cells(4, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "IntrstIncaseOfFinanceComp"
                                            sprIndPL_Sheet1.Cells(5, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "OtherFinanceServices"
                                            sprIndPL_Sheet1.Cells(6, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "BusinessReceipts"
                                            sprIndPL_Sheet1.Cells(7, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "ExciseCustomsVAT"
                                            ' The tax children are matched by name, so their order
                                            ' in the file does not matter. They fill rows 9 to 17.
                                            If CrditsToPL.HasChildNodes Then
                                                For k As Integer = 0 To CrditsToPL.ChildNodes.Count - 1
                                                    Dim ExciseTax As XmlNode = CrditsToPL.ChildNodes(k)
                                                    Select Case ExciseTax.Name.Replace(strVar, "")
                                                        Case "UnionExciseDuty"
                                                            ' CrditsToPL.ChildNodes(k) is the same node as
                                                            ' ExciseTax, so its own text is the value stored.
                                                            sprIndPL_Sheet1.Cells(9, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ServiceTax"
                                                            sprIndPL_Sheet1.Cells(10, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "VATorSaleTax"
                                                            sprIndPL_Sheet1.Cells(11, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "CentralGoodServiceTax" 'A-28.2
                                                            sprIndPL_Sheet1.Cells(12, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "StateGoodServiceTax" 'A-28.3
                                                            sprIndPL_Sheet1.Cells(13, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "IntegratedGoodServiceTax" 'A=28.4
                                                            sprIndPL_Sheet1.Cells(14, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "UnionTerrGoodServiceTax" 'A=28.5
                                                            sprIndPL_Sheet1.Cells(15, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "OthDutyTaxCess"
                                                            sprIndPL_Sheet1.Cells(16, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "TotExciseCustomsVAT"
                                                            sprIndPL_Sheet1.Cells(17, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                    End Select
                                                Next
                                            End If
                                        ' Row 18 receives the total revenue from operations. The
                                        ' same cell is tested in the check at the end of the
                                        ' method.
                                        Case "TotRevenueFrmOperations"
                                            sprIndPL_Sheet1.Cells(18, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                        Case "OthIncome"
                                            ' The other-income children are matched by name into
                                            ' rows 20 to 30.
                                            If CrditsToPL.HasChildNodes Then
                                                For k As Integer = 0 To CrditsToPL.ChildNodes.Count - 1
                                                    Dim OthIncomeDtls As XmlNode = CrditsToPL.ChildNodes(k)
                                                    Select Case OthIncomeDtls.Name.Replace(strVar, "")
                                                        Case "InterestInc"
                                                            sprIndPL_Sheet1.Cells(20, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "Dividends"
                                                            sprIndPL_Sheet1.Cells(21, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ProfitOnSaleFixedAsset"
                                                            sprIndPL_Sheet1.Cells(22, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ProfitOnInvChrSTT" 'A-5.1
                                                            sprIndPL_Sheet1.Cells(23, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ProfitOnOthInv" 'A-5.2
                                                            sprIndPL_Sheet1.Cells(24, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "RentInc"
                                                            sprIndPL_Sheet1.Cells(25, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "Comissions"
                                                            sprIndPL_Sheet1.Cells(26, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ProfitOnCurrFluct"
                                                            sprIndPL_Sheet1.Cells(27, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ProfitOnAgriIncome"
                                                            sprIndPL_Sheet1.Cells(28, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "OtherIncDtls"
                                                            ' This is the same append-and-grow step used for
                                                            ' operating revenue details, sharing the one RowsVal
                                                            ' counter.
                                                            If RowsVal >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                sprIASDetails_Sheet1.RowCount += 1
                                                            End If
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 0).Text = CrditsToPL.ChildNodes(k).ChildNodes(0).InnerText
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 1).Value = Val(CrditsToPL.ChildNodes(k).ChildNodes(1).InnerText)
                                                            ' These detail rows take the Tag of row 29, the row
                                                            ' that MiscOthIncome fills below, so a breakdown and
                                                            ' its figure share one link.
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 2).Text = sprIndPL_Sheet1.Cells(29, 5).Tag
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 3).Text = "IASPL"
                                                            RowsVal = RowsVal + 1
                                                        Case "MiscOthIncome"
                                                            ' If MiscOthIncome appears more than once, each
                                                            ' occurrence overwrites row 29 and only the last
                                                            ' value stays.
                                                            sprIndPL_Sheet1.Cells(29, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "TotOthIncome"
                                                            sprIndPL_Sheet1.Cells(30, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                    End Select
                                                Next
                                            End If
                                        Case "ClosingStockDtls"
                                            ' The closing stock children are matched by name into
                                            ' rows 32 to 35.
                                            If CrditsToPL.HasChildNodes Then
                                                For k As Integer = 0 To CrditsToPL.ChildNodes.Count - 1
                                                    Dim ClosStock As XmlNode = CrditsToPL.ChildNodes(k)
                                                    Select Case ClosStock.Name.Replace(strVar, "")
                                                        Case "RawMaterial"
                                                            sprIndPL_Sheet1.Cells(32, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "WorkInProgress"
                                                            sprIndPL_Sheet1.Cells(33, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "FinishedGoods"
                                                            sprIndPL_Sheet1.Cells(34, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                        Case "ClosingStock"
                                                            sprIndPL_Sheet1.Cells(35, CtrlCol).Value = Val(CrditsToPL.ChildNodes(k).InnerText())
                                                    End Select
                                                Next
                                            End If
                                        Case "TotCreditsToPL"
                                            ' The credits total is read from the file as given,
                                            ' not computed from the rows above, so the grid shows
                                            ' whatever total the document holds.
                                            sprIndPL_Sheet1.Cells(36, CtrlCol).Value = Val(CrditsToPL.InnerText())
                                    End Select
                                Next
                            End If
                        ' DebitsToPL has two groups handled separately: DebitPlAcnt fills rows 38
                        ' to 136, and its sibling TaxProvAppr fills rows 137 to 149.
                        Case "DebitsToPL"
                            If Nd.HasChildNodes Then
                                For j = 0 To Nd.ChildNodes.Count - 1
                                    Dim XmlNode_Debit As XmlNode = Nd.ChildNodes.Item(j)
                                    Select Case XmlNode_Debit.Name.Replace(strVar, "")
                                        Case "DebitPlAcnt"
                                            If XmlNode_Debit.HasChildNodes Then
                                                For k As Integer = 0 To XmlNode_Debit.ChildNodes.Count - 1
                                                    Dim DebitPlAcnt As XmlNode = XmlNode_Debit.ChildNodes(k)
                                                    Select Case DebitPlAcnt.Name.Replace(strVar, "")
                                                        Case "OpeningStockDtls"
                                                            ' Opening stock reads its first four children by
                                                            ' position into rows 38 to 41. If the file orders
                                                            ' them differently, the values land in the wrong
                                                            ' rows.
                                                            sprIndPL_Sheet1.Cells(38, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(39, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(40, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                            sprIndPL_Sheet1.Cells(41, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(3).InnerText())
                                                        Case "Purchases"
                                                            sprIndPL_Sheet1.Cells(42, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "DutyTaxPay"
                                                            ' The duty and tax values sit one level deeper,
                                                            ' inside the first child of DutyTaxPay. Its twelve
                                                            ' positional children go to rows 44 to 55; for
                                                            ' example, position 5 lands in row 49.
                                                            sprIndPL_Sheet1.Cells(44, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(45, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(46, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(2).InnerText())
                                                            sprIndPL_Sheet1.Cells(47, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(3).InnerText())
                                                            sprIndPL_Sheet1.Cells(48, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(4).InnerText())
                                                            sprIndPL_Sheet1.Cells(49, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(5).InnerText())
                                                            sprIndPL_Sheet1.Cells(50, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(6).InnerText())
                                                            sprIndPL_Sheet1.Cells(51, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(7).InnerText())
                                                            sprIndPL_Sheet1.Cells(52, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(8).InnerText())
                                                            sprIndPL_Sheet1.Cells(53, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(9).InnerText())
                                                            sprIndPL_Sheet1.Cells(54, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(10).InnerText())
                                                            sprIndPL_Sheet1.Cells(55, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(11).InnerText())
                                                        Case "Freight"
                                                            sprIndPL_Sheet1.Cells(56, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "ConsumptionOfStores"
                                                            sprIndPL_Sheet1.Cells(57, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "PowerFuel"
                                                            sprIndPL_Sheet1.Cells(58, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "RentExpdr"
                                                            sprIndPL_Sheet1.Cells(59, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "RepairsBldg"
                                                            sprIndPL_Sheet1.Cells(60, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "RepairMach"
                                                            sprIndPL_Sheet1.Cells(61, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "EmployeeComp"
                                                            ' Employee compensation uses thirteen positional
                                                            ' children. Positions 0 to 10 fill rows 63 to 73,
                                                            ' position 11 is a flag, and position 12 fills row
                                                            ' 75.
                                                            sprIndPL_Sheet1.Cells(63, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(64, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(65, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                            sprIndPL_Sheet1.Cells(66, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(3).InnerText())
                                                            sprIndPL_Sheet1.Cells(67, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(4).InnerText())
                                                            sprIndPL_Sheet1.Cells(68, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(5).InnerText())
                                                            sprIndPL_Sheet1.Cells(69, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(6).InnerText())
                                                            sprIndPL_Sheet1.Cells(70, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(7).InnerText())
                                                            sprIndPL_Sheet1.Cells(71, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(8).InnerText())
                                                            sprIndPL_Sheet1.Cells(72, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(9).InnerText())
                                                            sprIndPL_Sheet1.Cells(73, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(10).InnerText())
                                                            ' The flag is written as display text rather than a
                                                            ' number: "Y" becomes "Yes" and any other value
                                                            ' becomes "No".
                                                            If XmlNode_Debit.ChildNodes(k).ChildNodes(11).InnerText = "Y" Then
                                                                sprIndPL_Sheet1.Cells(74, CtrlCol).Text = "Yes"
                                                            Else
                                                                sprIndPL_Sheet1.Cells(74, CtrlCol).Text = "No"
                                                            End If
                                                            sprIndPL_Sheet1.Cells(75, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(12).InnerText())
                                                        Case "Insurances"
                                                            ' Insurance reads five positional children into rows
                                                            ' 77 to 81.
                                                            sprIndPL_Sheet1.Cells(77, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(78, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(79, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                            sprIndPL_Sheet1.Cells(80, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(3).InnerText())
                                                            sprIndPL_Sheet1.Cells(81, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(4).InnerText())
                                                        Case "StaffWelfareExp"
                                                            sprIndPL_Sheet1.Cells(82, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "Entertainment"
                                                            sprIndPL_Sheet1.Cells(83, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText)
                                                        Case "Hospitality"
                                                            sprIndPL_Sheet1.Cells(84, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText)
                                                        Case "Conference"
                                                            sprIndPL_Sheet1.Cells(85, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText)
                                                        Case "SalePromoExp"
                                                            sprIndPL_Sheet1.Cells(86, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText)
                                                        Case "Advertisement"
                                                            sprIndPL_Sheet1.Cells(87, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText)
                                                        Case "CommissionExpdrDtls"
                                                            ' Commission, royalty and professional fees each
                                                            ' read three positional children into the three rows
                                                            ' that follow their heading row, for example rows 89
                                                            ' to 91 here.
                                                            sprIndPL_Sheet1.Cells(89, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(90, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(91, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                        Case "RoyalityDtls"
                                                            sprIndPL_Sheet1.Cells(93, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(94, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(95, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                        Case "ProfessionalConstDtls"
                                                            sprIndPL_Sheet1.Cells(97, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(98, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(99, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                        Case "HotelBoardLodge"
                                                            sprIndPL_Sheet1.Cells(100, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "TravelExp"
                                                            sprIndPL_Sheet1.Cells(101, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "ForeignTravelExp"
                                                            sprIndPL_Sheet1.Cells(102, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "ConveyanceExp"
                                                            sprIndPL_Sheet1.Cells(103, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "TelephoneExp"
                                                            sprIndPL_Sheet1.Cells(104, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "GuestHouseExp"
                                                            sprIndPL_Sheet1.Cells(105, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "ClubExp"
                                                            sprIndPL_Sheet1.Cells(106, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "FestivalCelebExp"
                                                            sprIndPL_Sheet1.Cells(107, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "Scholarship"
                                                            sprIndPL_Sheet1.Cells(108, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "Gift"
                                                            sprIndPL_Sheet1.Cells(109, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "Donation"
                                                            sprIndPL_Sheet1.Cells(110, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "RatesTaxesPays"
                                                            ' Rates and taxes follow the same nested layout as
                                                            ' DutyTaxPay. Ten positional children of the first
                                                            ' child go to rows 112 to 121.
                                                            sprIndPL_Sheet1.Cells(112, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(113, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(114, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(2).InnerText())
                                                            sprIndPL_Sheet1.Cells(115, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(3).InnerText())
                                                            sprIndPL_Sheet1.Cells(116, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(4).InnerText())
                                                            sprIndPL_Sheet1.Cells(117, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(5).InnerText())
                                                            sprIndPL_Sheet1.Cells(118, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(6).InnerText())
                                                            sprIndPL_Sheet1.Cells(119, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(7).InnerText())
                                                            sprIndPL_Sheet1.Cells(120, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(8).InnerText())
                                                            sprIndPL_Sheet1.Cells(121, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).ChildNodes(9).InnerText())
                                                        Case "AuditFee"
                                                            sprIndPL_Sheet1.Cells(122, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "OtherExpensesDtls"
                                                            ' Other-expense details are tagged with row 123's
                                                            ' Tag, the row that OtherExpenses fills, and are
                                                            ' appended through the shared counter.
                                                            If RowsVal >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                sprIASDetails_Sheet1.RowCount += 1
                                                            End If
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 0).Text = XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 1).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText)
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 2).Text = sprIndPL_Sheet1.Cells(123, 5).Tag
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 3).Text = "IASPL"
                                                            RowsVal = RowsVal + 1
                                                        Case "OtherExpenses"
                                                            sprIndPL_Sheet1.Cells(123, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "BadDebtDtls"
                                                            ' Row 124 is reset to 0 only when the element has
                                                            ' children. It then collects the sum of every
                                                            ' BadDebtAmtDtls amount. A second BadDebtDtls
                                                            ' element resets the row again, so only the last
                                                            ' group's sum remains.
                                                            If XmlNode_Debit.ChildNodes(k).HasChildNodes Then
                                                                sprIndPL_Sheet1.Cells(124, CtrlCol).Value = 0
                                                                For l As Integer = 0 To XmlNode_Debit.ChildNodes(k).ChildNodes.Count - 1
                                                                    Select Case XmlNode_Debit.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "BadDebtAmtDtls"
                                                                            If RowsVal >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                                sprIASDetails_Sheet1.RowCount += 1
                                                                            End If
                                                                            sprIASDetails_Sheet1.Cells(RowsVal, 0).Text = XmlNode_Debit.ChildNodes(k).ChildNodes(l).ChildNodes(0).InnerText
                                                                            sprIASDetails_Sheet1.Cells(RowsVal, 1).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(l).ChildNodes(1).InnerText)
                                                                            ' These detail rows carry row 125's Tag, although
                                                                            ' their amounts are summed into row 124.
                                                                            sprIASDetails_Sheet1.Cells(RowsVal, 2).Text = sprIndPL_Sheet1.Cells(125, 5).Tag
                                                                            sprIASDetails_Sheet1.Cells(RowsVal, 3).Text = "IASPL"
                                                                            ' The running total adds each parsed amount to the
                                                                            ' cell's current value. For example, amounts "1500"
                                                                            ' and "2500" give 0 + 1500 = 1500 and then 1500 +
                                                                            ' 2500 = 4000 in row 124.
                                                                            sprIndPL_Sheet1.Cells(124, CtrlCol).Value = sprIndPL_Sheet1.Cells(124, CtrlCol).Value + Val(XmlNode_Debit.ChildNodes(k).ChildNodes(l).ChildNodes(1).InnerText())
                                                                            RowsVal = RowsVal + 1
                                                                        Case "OthersWherePANNotAvlble"
                                                                            ' The remaining bad-debt children are single values
                                                                            ' placed directly in rows 125 to 127.
                                                                            sprIndPL_Sheet1.Cells(125, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(l).InnerText())
                                                                        Case "OthersAmtLt1Lakh"
                                                                            sprIndPL_Sheet1.Cells(126, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(l).InnerText())
                                                                        Case "BadDebt"
                                                                            sprIndPL_Sheet1.Cells(127, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(l).InnerText())
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "ProvForBadDoubtDebt"
                                                            sprIndPL_Sheet1.Cells(128, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "OthProvisionsExpdr"
                                                            sprIndPL_Sheet1.Cells(129, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())

                                                        ' PBIDTA, interest, depreciation and PBT in rows 130
                                                        ' to 136 are all copied from the file; none is
                                                        ' derived from the expense rows above.
                                                        Case "PBIDTA"
                                                            sprIndPL_Sheet1.Cells(130, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "InterestExpdrtDtls"
                                                            sprIndPL_Sheet1.Cells(132, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(133, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(134, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                        Case "DepreciationAmort"
                                                            sprIndPL_Sheet1.Cells(135, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "PBT"
                                                            sprIndPL_Sheet1.Cells(136, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                    End Select
                                                Next
                                            End If
                                        ' TaxProvAppr is a sibling of DebitPlAcnt, so its loop
                                        ' walks XmlNode_Debit's own children.
                                        Case "TaxProvAppr"
                                            If XmlNode_Debit.HasChildNodes Then
                                                For k As Integer = 0 To XmlNode_Debit.ChildNodes.Count - 1
                                                    Dim TaxProvAppr As XmlNode = XmlNode_Debit.ChildNodes(k)
                                                    Select Case TaxProvAppr.Name.Replace(strVar, "")
                                                        Case "ProvForCurrTax"
                                                            sprIndPL_Sheet1.Cells(137, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "ProvDefTax"
                                                            sprIndPL_Sheet1.Cells(138, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "ProfitAfterTax"
                                                            sprIndPL_Sheet1.Cells(139, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "BalBFPrevYr"
                                                            sprIndPL_Sheet1.Cells(140, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "AmtAvlAppr"
                                                            sprIndPL_Sheet1.Cells(141, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                        Case "Appropriations"
                                                            ' Appropriations reads six positional children into
                                                            ' rows 143 to 148, in the order they appear in the
                                                            ' file.
                                                            sprIndPL_Sheet1.Cells(143, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(0).InnerText())
                                                            sprIndPL_Sheet1.Cells(144, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(1).InnerText())
                                                            sprIndPL_Sheet1.Cells(145, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(2).InnerText())
                                                            sprIndPL_Sheet1.Cells(146, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(3).InnerText())
                                                            sprIndPL_Sheet1.Cells(147, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(4).InnerText())
                                                            sprIndPL_Sheet1.Cells(148, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).ChildNodes(5).InnerText())
                                                        Case "PartnerAccBalTrf"
                                                            sprIndPL_Sheet1.Cells(149, CtrlCol).Value = Val(XmlNode_Debit.ChildNodes(k).InnerText())
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Other comprehensive income has two groups and a total. Items that are
                        ' not reclassified fill rows 152 to 159, reclassified items fill rows 161
                        ' to 167, and TotalComprIncome fills row 168.
                        Case "OtherComprnsvInc"
                            If Nd.HasChildNodes Then
                                For j = 0 To Nd.ChildNodes.Count - 1
                                    Select Case Nd.ChildNodes.Item(j).Name.Replace(strVar, "")
                                        Case "ItemsNotReclsfdPnL"
                                            If Nd.ChildNodes.Item(j).HasChildNodes Then
                                                For k As Integer = 0 To Nd.ChildNodes.Item(j).ChildNodes.Count - 1
                                                    Dim OtherComprCms_Not As XmlNode = Nd.ChildNodes.Item(j).ChildNodes(k)
                                                    Select Case OtherComprCms_Not.Name.Replace(strVar, "")
                                                        Case "ChangesInSurplus"
                                                            sprIndPL_Sheet1.Cells(152, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "ReMesDefinedBenftPlans"
                                                            sprIndPL_Sheet1.Cells(153, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "EquityOCI"
                                                            sprIndPL_Sheet1.Cells(154, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "FairValFVTPl"
                                                            sprIndPL_Sheet1.Cells(155, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "ShareOfOtherComprInc"
                                                            sprIndPL_Sheet1.Cells(156, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "OtherIncDtls"
                                                            If RowsVal >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                sprIASDetails_Sheet1.RowCount += 1
                                                            End If
                                                            ' Unlike the earlier detail branches, the amount
                                                            ' here is assigned through Text, so the number
                                                            ' returned by Val is stored as cell text. The Tag
                                                            ' comes from row 157, which OthersTotal fills.
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 0).Text = OtherComprCms_Not.ChildNodes(0).InnerText()
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 1).Text = Val(OtherComprCms_Not.ChildNodes(1).InnerText())
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 2).Text = sprIndPL_Sheet1.Cells(157, 5).Tag
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 3).Text = "IASPL"
                                                            RowsVal = RowsVal + 1
                                                        Case "OthersTotal"
                                                            sprIndPL_Sheet1.Cells(157, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "IncomeTaxNotPnL"
                                                            sprIndPL_Sheet1.Cells(158, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                        Case "TotalNotPnL"
                                                            sprIndPL_Sheet1.Cells(159, CtrlCol).Value = Val(OtherComprCms_Not.InnerText())
                                                    End Select
                                                Next
                                            End If
                                        Case "ItemsReclsfdPnL"
                                            If Nd.ChildNodes.Item(j).HasChildNodes Then
                                                For k As Integer = 0 To Nd.ChildNodes.Item(j).ChildNodes.Count - 1
                                                    Dim OtherComprCms_lfd As XmlNode = Nd.ChildNodes.Item(j).ChildNodes(k)
                                                    Select Case OtherComprCms_lfd.Name.Replace(strVar, "")
                                                        Case "ExchangeDiff"
                                                            sprIndPL_Sheet1.Cells(161, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                        Case "DebtsOCI"
                                                            sprIndPL_Sheet1.Cells(162, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                        Case "EffecPortionGainnLoss"
                                                            sprIndPL_Sheet1.Cells(163, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                        Case "ShareOCI"
                                                            sprIndPL_Sheet1.Cells(164, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                        Case "OtherIncDtls"
                                                            ' This branch uses the same append step for the
                                                            ' reclassified group, tagged with row 165's Tag, the
                                                            ' row its OthersTotal fills.
                                                            If RowsVal >= sprIASDetails_Sheet1.RowCount - 1 Then
                                                                sprIASDetails_Sheet1.RowCount += 1
                                                            End If
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 0).Text = OtherComprCms_lfd.ChildNodes(0).InnerText()
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 1).Text = Val(OtherComprCms_lfd.ChildNodes(1).InnerText())
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 2).Text = sprIndPL_Sheet1.Cells(165, 5).Tag
                                                            sprIASDetails_Sheet1.Cells(RowsVal, 3).Text = "IASPL"
                                                            RowsVal = RowsVal + 1
                                                        Case "OthersTotal"
                                                            sprIndPL_Sheet1.Cells(165, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                        Case "IncomeTaxReclsPnL"
                                                            sprIndPL_Sheet1.Cells(166, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                        Case "TotalPnL"
                                                            sprIndPL_Sheet1.Cells(167, CtrlCol).Value = Val(OtherComprCms_lfd.InnerText())
                                                    End Select
                                                Next
                                            End If
                                        Case "TotalComprIncome"
                                            ' The comprehensive income total is copied from the
                                            ' file, not added up from rows 159 and 167.
                                            sprIndPL_Sheet1.Cells(168, CtrlCol).Value = Val(Nd.ChildNodes.Item(j).InnerText())
                                    End Select
                                Next
                            End If
                        ' Four positional children go to rows 170 to 173, with no check that they
                        ' exist. A missing child fails that statement, which On Error Resume Next
                        ' skips, leaving the cell as it was.
                        Case "NoBooksOfAccPL"
                            sprIndPL_Sheet1.Cells(170, CtrlCol).Value = Val(Nd.ChildNodes(0).InnerText())
                            sprIndPL_Sheet1.Cells(171, CtrlCol).Value = Val(Nd.ChildNodes(1).InnerText())
                            sprIndPL_Sheet1.Cells(172, CtrlCol).Value = Val(Nd.ChildNodes(2).InnerText())
                            sprIndPL_Sheet1.Cells(173, CtrlCol).Value = Val(Nd.ChildNodes(3).InnerText())

                    End Select
                End If
            Next
        End If
        ' After loading, if row 18 holds the value 1 or row 170 holds the value 53, all of column
        ' 6 is set back to zero. This discards the imported scalars but leaves the appended detail
        ' rows in sprIASDetails_Sheet1 in place. The test runs whenever the root element was
        ' found, even if that element had no children.
        If Val(sprIndPL_Sheet1.Cells(18, CtrlCol).Value) = 1 Or Val(sprIndPL_Sheet1.Cells(170, CtrlCol).Value) = 53 Then
            ' The loop covers rows 0 to NonEmptyRowCount - 1 of sprIndPL_Sheet1, so any row past
            ' the last non-empty one is not touched.
            For i = 0 To Me.sprIndPL_Sheet1.NonEmptyRowCount - 1
                sprIndPL_Sheet1.Cells(i, 6).Value = 0
            Next
        End If

        Exit Sub
     End Sub

End Class
