' Loads two sections of an imported XML document into the form's spreadsheet grids. The first pass
' finds the element named by RootNodeName and copies each quantity-detail record into a sheet row:
' trading concerns go to the goods-traded sheet, and manufacturing concerns go to the raw-material
' and finished-product sheets. The second pass finds PARTA_OL and writes opening balances,
' receipts, payments and closing balances into fixed cells of the OL sheet, while repeated "other"
' entries go to three two-column side sheets. Element names are compared only after strVar is
' removed from them. Runtime errors are skipped one statement at a time, so a bad value leaves its
' cell as it was and loading goes on.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports Microsoft.Office.Interop


Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' strVar is used twice: it is added in front of element names in the XPath queries, where
    ''' nsmgr must be able to resolve it, and it is removed from each node's Name before the Select
    ''' Case matching. Rows and cells are written in place on the sheets, and nothing is returned.
    ''' </summary>
    Private Sub ImportPARTA_QD(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' With Resume Next, any failing statement is skipped and execution moves to the next one.
        ' A failed conversion, an odd cell index or a missing node therefore drops only that one
        ' value instead of stopping the import.
        On Error Resume Next
        Dim NodeList As XmlNode
        ' The "//" axis returns the first element with this name anywhere in the document. If
        ' there is none, the whole first section is skipped, but the PARTA_OL section further down
        ' still runs.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim iCnt As Integer = 0
        If NodeList IsNot Nothing Then
            ' iRow is declared outside the child loop, so when there are several TradingConcern
            ' elements, their records are added one after another and do not overwrite each other.
            Dim iRow As Integer = 0
            If NodeList.HasChildNodes() = True Then
                Dim ParentNode As XmlNode
                For iLoop = 0 To NodeList.ChildNodes.Count - 1
                    ParentNode = NodeList.ChildNodes(iLoop)
                    If ParentNode IsNot Nothing Then
                        ' Replace removes every occurrence of strVar in the name, not only a
                        ' leading one. The comparison after that is exact and case-sensitive.
                        Select Case ParentNode.Name.Replace(strVar, "")
                            Case "TradingConcern"
                                If ParentNode.HasChildNodes() = True Then
                                    For iLoop1 = 0 To ParentNode.ChildNodes.Count - 1
                                        Select Case ParentNode.ChildNodes(iLoop1).Name.Replace(strVar, "")
                                            ' A row is used only by a QuantitDet element that has
                                            ' children. Empty records do not advance iRow, so they
                                            ' leave no blank rows.
                                            Case "QuantitDet"
                                                If (ParentNode.ChildNodes(iLoop1).HasChildNodes() = True) Then
                                                    ' The sheet grows once iRow reaches RowCount - 1,
                                                    ' which always keeps one spare row after the current
                                                    ' one. For example, with RowCount 1 and iRow 0, the
                                                    ' test 0 < 0 is false, so RowCount becomes 2. At
                                                    ' iRow 1 the test 1 < 1 is false, so RowCount
                                                    ' becomes 3.
                                                    If Not iRow < sprGoodsTraded_Sheet1.RowCount - 1 Then
                                                        sprGoodsTraded_Sheet1.RowCount += 1
                                                    End If
                                                    For iLoop2 = 0 To ParentNode.ChildNodes(iLoop1).ChildNodes.Count - 1
                                                        ' Fields are matched by name, so their order inside
                                                        ' QuantitDet does not matter. Unknown names are
                                                        ' ignored. A field that is missing leaves its column
                                                        ' with whatever text the cell already held.
                                                        Select Case ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).Name.Replace(strVar, "")
                                                            Case "ItemName"
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 0).Text = ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText
                                                            Case "UnitOfMeasure"
                                                                ' The unit text is stored as whatever GetSetCode
                                                                ' returns for it. Every other column in this row
                                                                ' receives the raw InnerText.
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 1).Text = GetSetCode(ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText)
                                                            Case "OpeningStock"
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 2).Text = ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText
                                                            Case "PurchaseQty"
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 3).Text = ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText
                                                            Case "SaleQty"
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 4).Text = ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText
                                                            Case "ClgStock"
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 5).Text = ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText
                                                            Case "AnyShortExces"
                                                                sprGoodsTraded_Sheet1.Cells(iRow, 6).Text = ParentNode.ChildNodes(iLoop1).ChildNodes(iLoop2).InnerText
                                                        End Select
                                                    Next
                                                    ' The row advances once per record, after all of its
                                                    ' fields have been written, so one QuantitDet always
                                                    ' maps to one row.
                                                    iRow = iRow + 1
                                                End If
                                        End Select
                                    Next
                                End If
                            Case "ManfactrConcern"
                                ' These counters have initializers inside the Case block, so both
                                ' reset to 0 for every ManfactrConcern element. A second such
                                ' element writes again from row 0 of both sheets.
                                Dim iRawMaterial As Integer = 0
                                Dim iFinishedProd As Integer = 0
                                If ParentNode.HasChildNodes() = True Then

                                    For iLoop1 = 0 To ParentNode.ChildNodes.Count - 1
                                        Select Case ParentNode.ChildNodes(iLoop1).Name.Replace(strVar, "")
                                            ' Raw-material records sit one level deeper than
                                            ' trading ones, at ManfactrConcern, then RawMaterial,
                                            ' then QuantitDet. The outer loop therefore only
                                            ' chooses the target sheet.
                                            Case "RawMaterial"
                                                If ParentNode.ChildNodes(iLoop1).HasChildNodes() = True Then
                                                    For Each ChildANode As XmlNode In ParentNode.ChildNodes(iLoop1).ChildNodes
                                                        Select Case ChildANode.Name.Replace(strVar, "")
                                                            Case "QuantitDet"
                                                                If ChildANode.HasChildNodes() = True Then
                                                                    ' This uses the same growth rule as the goods-traded
                                                                    ' sheet: a spare row is kept beyond iRawMaterial.
                                                                    If Not iRawMaterial < sprRawmaterial_Sheet1.RowCount - 1 Then
                                                                        sprRawmaterial_Sheet1.RowCount += 1
                                                                    End If
                                                                    For iLoop2 = 0 To ChildANode.ChildNodes.Count - 1
                                                                        Select Case ChildANode.ChildNodes(iLoop2).Name.Replace(strVar, "")
                                                                            Case "ItemName"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 0).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "UnitOfMeasure"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 1).Text = GetSetCode(ChildANode.ChildNodes(iLoop2).InnerText)
                                                                            Case "OpeningStock"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 2).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "PurchaseQty"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 3).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            ' The raw-material sheet has ten columns. The
                                                                            ' previous-year consumption value takes column 4,
                                                                            ' which shifts sale, closing, yield and shortage
                                                                            ' into columns 5 to 9.
                                                                            Case "PrevYrConsum"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 4).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "SaleQty"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 5).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "ClgStock"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 6).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "yldFinisProd"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 7).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "PercentYld"
                                                                                ' For the division, the InnerText is converted to a
                                                                                ' number, so "25" becomes 0.25, and that fraction is
                                                                                ' stored as cell text. Text that cannot be converted
                                                                                ' raises an error, which Resume Next skips, so the
                                                                                ' cell keeps its earlier content.
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 8).Text = ChildANode.ChildNodes(iLoop2).InnerText / 100.0
                                                                            Case "AnyShortExces"
                                                                                sprRawmaterial_Sheet1.Cells(iRawMaterial, 9).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                        End Select
                                                                    Next
                                                                    iRawMaterial = iRawMaterial + 1
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' Finished-product records mirror the raw-material
                                            ' branch but use their own counter and sheet. Column 4
                                            ' here holds PrevyrManfact, there are no yield
                                            ' columns, and the shortage value ends in column 7.
                                            Case "FinishrByProd"
                                                If ParentNode.ChildNodes(iLoop1).HasChildNodes() = True Then
                                                    For Each ChildANode As XmlNode In ParentNode.ChildNodes(iLoop1).ChildNodes
                                                        Select Case ChildANode.Name.Replace(strVar, "")
                                                            Case "QuantitDet"
                                                                If ChildANode.HasChildNodes() = True Then
                                                                    ' Growth follows the same spare-row rule, measured
                                                                    ' against the finished-product sheet's own RowCount.
                                                                    If Not iFinishedProd < sprFinishedProduct_Sheet1.RowCount - 1 Then
                                                                        sprFinishedProduct_Sheet1.RowCount += 1
                                                                    End If
                                                                    For iLoop2 = 0 To ChildANode.ChildNodes.Count - 1
                                                                        Select Case ChildANode.ChildNodes(iLoop2).Name.Replace(strVar, "")
                                                                            Case "ItemName"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 0).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "UnitOfMeasure"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 1).Text = GetSetCode(ChildANode.ChildNodes(iLoop2).InnerText)
                                                                            Case "OpeningStock"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 2).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "PurchaseQty"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 3).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "PrevyrManfact"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 4).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "SaleQty"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 5).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "ClgStock"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 6).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                            Case "AnyShortExces"
                                                                                sprFinishedProduct_Sheet1.Cells(iFinishedProd, 7).Text = ChildANode.ChildNodes(iLoop2).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The counter advances per record with children,
                                                                    ' independently of iRawMaterial, so the two lists
                                                                    ' under one ManfactrConcern fill their sheets
                                                                    ' separately.
                                                                    iFinishedProd = iFinishedProd + 1
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        ' This lookup runs whether or not the first root was found. If there is no PARTA_OL
        ' element, the method ends here without touching the OL sheets.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_OL", nsmgr)
        If NodeList Is Nothing Then
            Exit Sub
        End If
        If NodeList.HasChildNodes() = True Then
            Dim ParentNode As XmlNode

            For iLoop As Short = 0 To NodeList.ChildNodes.Count - 1
                ParentNode = NodeList.ChildNodes(iLoop)
                If ParentNode IsNot Nothing Then
                    Select Case ParentNode.Name.Replace(strVar, "")
                        ' Opening balances fill column 2 of rows 1 to 3. Val reads only the
                        ' leading numeric part of the text: "1500.50" gives 1500.5, and text with
                        ' no leading digits gives 0. These cells therefore get numbers even when
                        ' the input is bad.
                        Case "OpeningBal"
                            If ParentNode.HasChildNodes() = True Then
                                For Each ChildANode As XmlNode In ParentNode.ChildNodes
                                    Select Case ChildANode.Name.Replace(strVar, "")
                                        Case "CashInHand"
                                            sprOL_Sheet1.Cells(1, 2).Value = Val(ChildANode.InnerText)
                                        Case "CashInBank"
                                            sprOL_Sheet1.Cells(2, 2).Value = Val(ChildANode.InnerText)
                                        Case "TotalOpenBal"
                                            sprOL_Sheet1.Cells(3, 2).Value = Val(ChildANode.InnerText)
                                    End Select
                                Next
                            End If
                        ' Receipts put single values into rows 5 to 10 of column 2, and send two
                        ' repeated lists to the sale and other-receipts side sheets.
                        Case "Receipts"
                            If ParentNode.HasChildNodes() = True Then
                                ' pos is shared by both receipt lists but is set to 0 at the start
                                ' of each, so each list fills its own sheet from row 0.
                                Dim pos As Short
                                For Each ChildANode As XmlNode In ParentNode.ChildNodes
                                    Select Case ChildANode.Name.Replace(strVar, "")
                                        Case "Interest"
                                            sprOL_Sheet1.Cells(5, 2).Value = Val(ChildANode.InnerText)
                                        Case "Dividend"
                                            sprOL_Sheet1.Cells(6, 2).Value = Val(ChildANode.InnerText)
                                        Case "OthersInc"
                                            pos = 0
                                            ' Each child of OthersInc is one entry, and the
                                            ' grandchildren are its name/amount pair. Entries
                                            ' without children are passed over.
                                            For Each ChildOANode As XmlNode In ChildANode.ChildNodes
                                                If ChildOANode.HasChildNodes() = True Then
                                                    Dim iLoop1 As Integer
                                                    For iLoop1 = 0 To ChildOANode.ChildNodes.Count - 1
                                                        ' The check runs before every child and grows the
                                                        ' sheet only when pos equals RowCount, so no spare
                                                        ' row is kept. For example, with RowCount 1 the
                                                        ' first pair fills row 0 and pos becomes 1. At the
                                                        ' next entry's first child, 1 > 0 is true, so
                                                        ' RowCount becomes 2.
                                                        If pos > sprOlSale_Sheet1.RowCount - 1 Then
                                                            sprOlSale_Sheet1.RowCount += 1
                                                        End If
                                                        Select Case ChildOANode.ChildNodes(iLoop1).Name.Replace(strVar, "")
                                                            Case "OthNatOfInc"
                                                                sprOlSale_Sheet1.Cells(pos, 0).Text = ChildOANode.ChildNodes(iLoop1).InnerText
                                                            Case "OthAmount"
                                                                sprOlSale_Sheet1.Cells(pos, 1).Text = ChildOANode.ChildNodes(iLoop1).InnerText
                                                                ' pos advances only after OthAmount, so a name and
                                                                ' its amount share a row only when OthNatOfInc comes
                                                                ' first within the entry. Side-sheet amounts are
                                                                ' stored as raw text, not passed through Val.
                                                                pos = pos + 1
                                                        End Select
                                                    Next
                                                End If
                                            Next
                                        ' The asset-sale total is read at this level, separately
                                        ' from the itemised list above, and goes to row 7.
                                        Case "TotalSaleofAssets"
                                            sprOL_Sheet1.Cells(7, 2).Value = Val(ChildANode.InnerText)
                                        Case "RlznDuesDebtors"
                                            sprOL_Sheet1.Cells(8, 2).Value = Val(ChildANode.InnerText)
                                        Case "OthersIncRec"
                                            ' The other-receipts list restarts pos at 0 and writes
                                            ' to its own sheet using the same pair and growth
                                            ' rules.
                                            pos = 0
                                            For Each ChildOANode As XmlNode In ChildANode.ChildNodes
                                                If ChildOANode.HasChildNodes() = True Then
                                                    Dim iLoop1 As Integer
                                                    For iLoop1 = 0 To ChildOANode.ChildNodes.Count - 1
                                                        If pos > sprOLRecOth_Sheet1.RowCount - 1 Then
                                                            sprOLRecOth_Sheet1.RowCount += 1
                                                        End If
                                                        Select Case ChildOANode.ChildNodes(iLoop1).Name.Replace(strVar, "")
                                                            Case "OthNatOfInc"
                                                                sprOLRecOth_Sheet1.Cells(pos, 0).Text = ChildOANode.ChildNodes(iLoop1).InnerText
                                                            Case "OthAmount"
                                                                sprOLRecOth_Sheet1.Cells(pos, 1).Text = ChildOANode.ChildNodes(iLoop1).InnerText
                                                                pos = pos + 1
                                                        End Select
                                                    Next
                                                End If
                                            Next
                                        ' Rows 9 and 10 take the other-receipts total and the
                                        ' receipts total exactly as given. Nothing here adds up
                                        ' the itemised rows.
                                        Case "TotOthersReceiptsOnly"
                                            sprOL_Sheet1.Cells(9, 2).Value = Val(ChildANode.InnerText)
                                        Case "TotalOfReceipts"
                                            sprOL_Sheet1.Cells(10, 2).Value = Val(ChildANode.InnerText)
                                    End Select
                                Next
                            End If
                        ' TotalOpenReceipts is a direct child of PARTA_OL. Its whole InnerText is
                        ' read into row 11.
                        Case "TotalOpenReceipts"
                            sprOL_Sheet1.Cells(11, 2).Value = Val(ParentNode.InnerText)
                        ' Payments put single values into rows 13 to 18 of column 2, and the
                        ' repeated OthersInc entries go to the payment side sheet.
                        Case "Payments"
                            If ParentNode.HasChildNodes() = True Then
                                For Each ChildANode As XmlNode In ParentNode.ChildNodes
                                    Select Case ChildANode.Name.Replace(strVar, "")
                                        Case "RepaymentSecuredloan"
                                            sprOL_Sheet1.Cells(13, 2).Value = Val(ChildANode.InnerText)
                                        Case "RepaymentUnsecuredloan"
                                            sprOL_Sheet1.Cells(14, 2).Value = Val(ChildANode.InnerText)
                                        Case "RepaymentCreditors"
                                            sprOL_Sheet1.Cells(15, 2).Value = Val(ChildANode.InnerText)
                                        Case "Commission"
                                            sprOL_Sheet1.Cells(16, 2).Value = Val(ChildANode.InnerText)
                                        Case "OthersInc"
                                            ' iPayRow has no initializer, so it begins at the
                                            ' Short default of 0. Unlike pos, it is not set back
                                            ' to 0 in this branch.
                                            Dim iPayRow As Short
                                            For Each ChildOANode As XmlNode In ChildANode.ChildNodes
                                                If ChildOANode.HasChildNodes() = True Then
                                                    Dim iLoop1 As Integer
                                                    For iLoop1 = 0 To ChildOANode.ChildNodes.Count - 1
                                                        ' This uses the same no-spare-row growth test as the
                                                        ' receipt side sheets, applied to the payment sheet.
                                                        If iPayRow > sprOLPayment_Sheet1.RowCount - 1 Then
                                                            sprOLPayment_Sheet1.RowCount += 1
                                                        End If
                                                        Select Case ChildOANode.ChildNodes(iLoop1).Name.Replace(strVar, "")
                                                            Case "OthNatOfInc"
                                                                sprOLPayment_Sheet1.Cells(iPayRow, 0).Text = ChildOANode.ChildNodes(iLoop1).InnerText
                                                            Case "OthAmount"
                                                                sprOLPayment_Sheet1.Cells(iPayRow, 1).Text = ChildOANode.ChildNodes(iLoop1).InnerText
                                                                ' The payment row also advances only on OthAmount,
                                                                ' so the name-before-amount ordering rule applies
                                                                ' here too.
                                                                iPayRow = iPayRow + 1
                                                        End Select
                                                    Next
                                                End If
                                            Next
                                        Case "TotalOthersPayments"

                                            sprOL_Sheet1.Cells(17, 2).Value = Val(ChildANode.InnerText)
                                        Case "TotalPayments"
                                            sprOL_Sheet1.Cells(18, 2).Value = Val(ChildANode.InnerText)
                                    End Select
                                Next
                            End If
                        ' ClosingStock carries cash closing balances, not stock quantities. Its
                        ' three values fill rows 20 to 22 of column 2.
                        Case "ClosingStock"
                            If ParentNode.HasChildNodes() = True Then
                                For Each ChildANode As XmlNode In ParentNode.ChildNodes
                                    Select Case ChildANode.Name.Replace(strVar, "")
                                        Case "CashInHand"
                                            sprOL_Sheet1.Cells(20, 2).Value = Val(ChildANode.InnerText)
                                        Case "CashInBank"
                                            sprOL_Sheet1.Cells(21, 2).Value = Val(ChildANode.InnerText)
                                        Case "TotalClBal"
                                            sprOL_Sheet1.Cells(22, 2).Value = Val(ChildANode.InnerText)
                                    End Select
                                Next
                            End If
                        ' The closing total is another direct child of PARTA_OL. It is read whole
                        ' into row 23, the last fixed cell this method writes.
                        Case "TotalClPaymnts"
                            sprOL_Sheet1.Cells(23, 2).Value = Val(ParentNode.InnerText)
                    End Select
                End If
            Next
        End If

    End Sub
End Class
