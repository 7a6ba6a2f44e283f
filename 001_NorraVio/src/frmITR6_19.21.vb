' Copies two sections of an XML return, already loaded into an XmlDocument, into the form's
' spreadsheet grids and data tables. The first part finds the section named by RootNodeName.
' TradingConcern item details go to sprGoodsTraded_Sheet1, and ManfactrConcern raw-material and
' finished-product details go to sprRawmaterial_Sheet1 and sprFinishedProduct_Sheet1, one grid row
' per QuantitDet element. The second part finds PARTA_OL. Its totals go to fixed cells in column 2
' of sprOL_Sheet1, and each itemised entry under the sale, other-receipt and other-payment
' headings is appended as a new row to dtOL_Sale, dtOL_RecOth or dtOL_Payment. Elements are
' matched by name after strVar is removed, and any element with an unlisted name is passed over.
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc must already hold the parsed return. nsmgr must resolve the prefix carried in strVar,
    ''' because strVar is put directly in front of element names in the XPath queries. The same
    ''' string is also removed from every element name before comparing it with the Case labels.
    ''' </summary>
    Private Sub ImportPARTA_QD_OL(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a statement that throws is skipped and the import carries on. For
        ' example, a non-numeric PercentYld leaves that one cell untouched instead of ending the
        ' whole import.
        On Error Resume Next

        Dim SelectedNode As XmlNode
        ' SelectSingleNode returns the first element with this name anywhere in the document, so
        ' only one such section is read even if the document holds several.
        SelectedNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim intCounter As Integer = 0

        ' When the first section is missing, nothing is written to the item grids. The PARTA_OL
        ' import below still runs, because the method only exits after that second query.
        If SelectedNode Is Nothing Then

        Else
            ' intRow is declared outside the child loop, so rows from several TradingConcern
            ' elements go one after another in the goods grid rather than overwriting each other.
            Dim intRow As Integer = 0
            Dim intLOOP As Integer = 0
            If SelectedNode.HasChildNodes Then
                Dim ChildNode As XmlNode
                ' Children are visited in document order, so grid rows follow the order of the
                ' QuantitDet elements in the XML.
                For i As Integer = 0 To SelectedNode.ChildNodes.Count - 1
                    ChildNode = SelectedNode.ChildNodes(i)
                    If ChildNode Is Nothing Then

                    Else
                        ' Replace removes every occurrence of strVar from the name. For example,
                        ' with strVar "x:", the name "x:TradingConcern" becomes "TradingConcern"
                        ' and matches the Case below.
                        Select Case ChildNode.Name.Replace(strVar, "")
                            ' Only QuantitDet children that have their own child elements produce
                            ' a row. An empty QuantitDet does not advance intRow.
                            Case "TradingConcern"
                                If ChildNode.HasChildNodes Then
                                    For ch As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                        Select Case ChildNode.ChildNodes(ch).Name.Replace(strVar, "")
                                            Case "QuantitDet"
                                                If ChildNode.ChildNodes(ch).HasChildNodes Then
                                                    ' The grid is grown before a row is written, so
                                                    ' there is always a row at intRow to fill. For
                                                    ' example, with RowCount 3 and intRow 2, the test 2
                                                    ' >= 2 holds and RowCount becomes 4, leaving one
                                                    ' empty row below the one being filled.
                                                    If intRow >= sprGoodsTraded_Sheet1.RowCount - 1 Then
                                                        sprGoodsTraded_Sheet1.RowCount += 1
                                                    End If
                                                    ' Fields are matched by name, not position, so they
                                                    ' may appear in any order. A field missing from the
                                                    ' XML leaves its cell with whatever text it already
                                                    ' had.
                                                    For k As Integer = 0 To ChildNode.ChildNodes(ch).ChildNodes.Count - 1
                                                        Select Case ChildNode.ChildNodes(ch).ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "ItemName"
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 0).Text = ChildNode.ChildNodes(ch).ChildNodes(k).InnerText
                                                            Case "UnitOfMeasure"
                                                                ' The unit text is passed through GetSetCode before
                                                                ' it is stored, while every other field is copied as
                                                                ' raw InnerText.
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 1).Text = GetSetCode(ChildNode.ChildNodes(ch).ChildNodes(k).InnerText)
                                                            Case "OpeningStock"
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 2).Text = ChildNode.ChildNodes(ch).ChildNodes(k).InnerText
                                                            Case "PurchaseQty"
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 3).Text = ChildNode.ChildNodes(ch).ChildNodes(k).InnerText
                                                            Case "SaleQty"
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 4).Text = ChildNode.ChildNodes(ch).ChildNodes(k).InnerText
                                                            Case "ClgStock"
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 5).Text = ChildNode.ChildNodes(ch).ChildNodes(k).InnerText
                                                            Case "AnyShortExces"
                                                                sprGoodsTraded_Sheet1.Cells(intRow, 6).Text = ChildNode.ChildNodes(ch).ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                    ' The row index moves on once per QuantitDet with
                                                    ' children, whether or not any of its fields matched
                                                    ' a Case.
                                                    intRow += 1
                                                End If
                                        End Select
                                    Next
                                End If
                            ' Raw materials and finished products are counted separately, so each
                            ' fills its own grid starting from row 0.
                            Case "ManfactrConcern"
                                ' These counters are declared inside this Case, so they restart at
                                ' 0 for each ManfactrConcern element. A second such element writes
                                ' its rows over the first one's rows, from the top of both grids.
                                Dim intRawRowNo As Integer = 0
                                Dim intFinishRowNo As Integer = 0
                                If ChildNode.HasChildNodes Then
                                    For c As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim node As XmlNode
                                        Select Case ChildNode.ChildNodes(c).Name.Replace(strVar, "")
                                            Case "RawMaterial"
                                                If ChildNode.ChildNodes(c).HasChildNodes Then
                                                    For j As Integer = 0 To ChildNode.ChildNodes(c).ChildNodes.Count - 1
                                                        node = ChildNode.ChildNodes(c).ChildNodes(j)
                                                        Select Case node.Name.Replace(strVar, "")
                                                            Case "QuantitDet"
                                                                If node.HasChildNodes Then
                                                                    ' The growth rule matches the goods grid, keeping
                                                                    ' one spare row below the row about to be filled in
                                                                    ' the raw-material grid.
                                                                    If intRawRowNo >= sprRawmaterial_Sheet1.RowCount - 1 Then
                                                                        sprRawmaterial_Sheet1.RowCount += 1
                                                                    End If
                                                                    For k As Integer = 0 To node.ChildNodes.Count - 1
                                                                        Select Case node.ChildNodes(k).Name.Replace(strVar, "")
                                                                            Case "ItemName"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 0).Text = node.ChildNodes(k).InnerText
                                                                            Case "UnitOfMeasure"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 1).Text = GetSetCode(node.ChildNodes(k).InnerText)
                                                                            Case "OpeningStock"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 2).Text = node.ChildNodes(k).InnerText
                                                                            Case "PurchaseQty"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 3).Text = node.ChildNodes(k).InnerText
                                                                            Case "PrevYrConsum"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 4).Text = node.ChildNodes(k).InnerText
                                                                            Case "SaleQty"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 5).Text = node.ChildNodes(k).InnerText
                                                                            Case "ClgStock"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 6).Text = node.ChildNodes(k).InnerText
                                                                            Case "yldFinisProd"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 7).Text = node.ChildNodes(k).InnerText
                                                                            Case "PercentYld"
                                                                                ' PercentYld is converted with CDbl and divided by
                                                                                ' 100 before being stored. For example, "75" is
                                                                                ' stored as 0.75. If the text is not numeric, CDbl
                                                                                ' throws and Resume Next skips this assignment.
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 8).Text = CDbl(node.ChildNodes(k).InnerText) / 100
                                                                            Case "AnyShortExces"
                                                                                sprRawmaterial_Sheet1.Cells(intRawRowNo, 9).Text = node.ChildNodes(k).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The raw-material counter advances only here, once
                                                                    ' per QuantitDet with children found under
                                                                    ' RawMaterial.
                                                                    intRawRowNo += 1
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' FinishrByProd has the same shape as RawMaterial, but
                                            ' it writes PrevyrManfact into column 4 and has no
                                            ' yield fields, so AnyShortExces lands in column 7
                                            ' instead of 9.
                                            Case "FinishrByProd"
                                                If ChildNode.ChildNodes(c).HasChildNodes Then
                                                    For j As Integer = 0 To ChildNode.ChildNodes(c).ChildNodes.Count - 1
                                                        node = ChildNode.ChildNodes(c).ChildNodes(j)
                                                        Select Case node.Name.Replace(strVar, "")
                                                            Case "QuantitDet"
                                                                If node.HasChildNodes Then
                                                                    ' The finished-product grid grows on the same rule,
                                                                    ' using its own counter intFinishRowNo.
                                                                    If intFinishRowNo >= sprFinishedProduct_Sheet1.RowCount - 1 Then
                                                                        sprFinishedProduct_Sheet1.RowCount += 1
                                                                    End If
                                                                    For k As Integer = 0 To node.ChildNodes.Count - 1
                                                                        Select Case node.ChildNodes(k).Name.Replace(strVar, "")
                                                                            Case "ItemName"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 0).Text = node.ChildNodes(k).InnerText
                                                                            Case "UnitOfMeasure"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 1).Text = GetSetCode(node.ChildNodes(k).InnerText)
                                                                            Case "OpeningStock"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 2).Text = node.ChildNodes(k).InnerText
                                                                            Case "PurchaseQty"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 3).Text = node.ChildNodes(k).InnerText
                                                                            Case "PrevyrManfact"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 4).Text = node.ChildNodes(k).InnerText
                                                                            Case "SaleQty"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 5).Text = node.ChildNodes(k).InnerText
                                                                            Case "ClgStock"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 6).Text = node.ChildNodes(k).InnerText
                                                                            Case "AnyShortExces"
                                                                                sprFinishedProduct_Sheet1.Cells(intFinishRowNo, 7).Text = node.ChildNodes(k).InnerText
                                                                        End Select
                                                                    Next
                                                                    ' The finished-product counter advances once per
                                                                    ' QuantitDet with children found under
                                                                    ' FinishrByProd.
                                                                    intFinishRowNo += 1
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                            Case Else
                        End Select
                    End If
                Next
            End If
        End If

        ' The second section is looked up independently of the first. This query runs even when
        ' RootNodeName was not found, and its prefix is resolved through the same nsmgr.
        SelectedNode = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_OL", nsmgr)

        ' A missing PARTA_OL ends the method here, leaving sprOL_Sheet1 and the three data tables
        ' unchanged.
        If SelectedNode Is Nothing Then Exit Sub
        Dim ChildNodeBS As XmlNode
        If SelectedNode.HasChildNodes Then
            ' Each direct child of PARTA_OL is a heading: opening balance, receipts, payments,
            ' closing balance, or one of the two single totals. Each heading maps to a fixed block
            ' of rows in sprOL_Sheet1.
            For i As Int16 = 0 To SelectedNode.ChildNodes.Count - 1
                ChildNodeBS = SelectedNode.ChildNodes(i)
                If ChildNodeBS Is Nothing Then
                Else
                    Select Case ChildNodeBS.Name.Replace(strVar, "")
                        ' The opening-balance values go to rows 1 to 3 of column 2. Row 0 and
                        ' column 1 are not written by this method.
                        Case "OpeningBal"
                            If ChildNodeBS.HasChildNodes Then
                                For p As Integer = 0 To ChildNodeBS.ChildNodes.Count - 1
                                    Dim CNode As XmlNode = ChildNodeBS.ChildNodes(p)
                                    Select Case CNode.Name.Replace(strVar, "")
                                        Case "CashInHand"
                                            ' Val reads the leading number in the text and gives 0
                                            ' when there is none. For example, "1500" gives 1500
                                            ' and an empty element gives 0, so a missing amount
                                            ' shows as zero rather than blank.
                                            sprOL_Sheet1.Cells(1, 2).Value = Val(CNode.InnerText)
                                        Case "CashInBank"
                                            sprOL_Sheet1.Cells(2, 2).Value = Val(CNode.InnerText)
                                        Case "TotalOpenBal"
                                            sprOL_Sheet1.Cells(3, 2).Value = Val(CNode.InnerText)
                                    End Select
                                Next
                            End If
                        Case "Receipts"
                            If ChildNodeBS.HasChildNodes Then
                                For p As Integer = 0 To ChildNodeBS.ChildNodes.Count - 1
                                    Dim CNode As XmlNode = ChildNodeBS.ChildNodes(p)
                                    Select Case CNode.Name.Replace(strVar, "")
                                        Case "Interest"
                                            sprOL_Sheet1.Cells(5, 2).Value = Val(CNode.InnerText)
                                        Case "Dividend"
                                            sprOL_Sheet1.Cells(6, 2).Value = Val(CNode.InnerText)
                                        ' Both element names are handled the same way. Each of
                                        ' their children becomes one itemised row in dtOL_Sale,
                                        ' and the total for the line comes separately from
                                        ' TotalSaleofAssets into row 7.
                                        Case "OthersInc", "SaleOfAssets"
                                            If CNode.HasChildNodes Then
                                                For n As Int16 = 0 To CNode.ChildNodes.Count - 1
                                                    ' Every detail child gets a new row, even one
                                                    ' without OthNatOfInc or OthAmount, in which case
                                                    ' Col1 and Col2 stay unset. New rows are appended,
                                                    ' so the table keeps any rows it held before the
                                                    ' import.
                                                    Dim drNew As DataRow = dtOL_Sale.NewRow
                                                    drNew("AssesseeNo") = intAssesseeNo
                                                    drNew("AY") = strAY
                                                    ' The description is taken from the Tag of the label
                                                    ' cell in the sheet row that holds this total. This
                                                    ' links the detail rows to row 7, just as rows 9 and
                                                    ' 17 are used for the other two tables.
                                                    drNew("Description") = sprOL_Sheet1.Cells(7, 1).Tag
                                                    Dim CNode1 As XmlNode = CNode.ChildNodes(n)
                                                    If CNode1.HasChildNodes Then
                                                        For ch As Int32 = 0 To CNode1.ChildNodes.Count - 1
                                                            Select Case CNode1.ChildNodes(ch).Name.Replace(strVar, "")
                                                                Case "OthNatOfInc"
                                                                    ' Col1 and Col2 receive the raw InnerText strings,
                                                                    ' unlike the grid totals, which go through Val.
                                                                    drNew("Col1") = CNode1.ChildNodes(ch).InnerText
                                                                Case "OthAmount"
                                                                    drNew("Col2") = CNode1.ChildNodes(ch).InnerText
                                                            End Select
                                                        Next
                                                    End If
                                                    ' Every row imported here is marked "ITR-6", along
                                                    ' with the form-level intAssesseeNo and strAY set
                                                    ' above.
                                                    drNew("ITRType") = "ITR-6"
                                                    ' The row is added only after all its columns are
                                                    ' filled, so a failed assignment above still leaves
                                                    ' a row added, with that column unset.
                                                    dtOL_Sale.Rows.Add(drNew)
                                                Next
                                            End If

                                        ' Row 7 holds the total for sale of assets. Its itemised
                                        ' parts are in dtOL_Sale rather than in the grid.
                                        Case "TotalSaleofAssets"
                                            sprOL_Sheet1.Cells(7, 2).Value = Val(CNode.InnerText)
                                        Case "RlznDuesDebtors"
                                            sprOL_Sheet1.Cells(8, 2).Value = Val(CNode.InnerText)
                                        ' Other receipts are handled the same way as the sale
                                        ' details, but rows go to dtOL_RecOth and are linked to
                                        ' sheet row 9.
                                        Case "OthersIncRec"
                                            If CNode.HasChildNodes Then
                                                For n As Int16 = 0 To CNode.ChildNodes.Count - 1
                                                    Dim drNew As DataRow = dtOL_RecOth.NewRow
                                                    drNew("AssesseeNo") = intAssesseeNo
                                                    drNew("AY") = strAY
                                                    ' Row 9's label Tag is copied as the description,
                                                    ' matching the total written to row 9 from
                                                    ' TotOthersReceiptsOnly.
                                                    drNew("Description") = sprOL_Sheet1.Cells(9, 1).Tag
                                                    Dim CNode1 As XmlNode = CNode.ChildNodes(n)
                                                    If CNode1.HasChildNodes Then
                                                        For ch As Int32 = 0 To CNode1.ChildNodes.Count - 1
                                                            Select Case CNode1.ChildNodes(ch).Name.Replace(strVar, "")
                                                                Case "OthNatOfInc"
                                                                    drNew("Col1") = CNode1.ChildNodes(ch).InnerText
                                                                Case "OthAmount"
                                                                    drNew("Col2") = CNode1.ChildNodes(ch).InnerText
                                                            End Select
                                                        Next
                                                    End If
                                                    drNew("ITRType") = "ITR-6"
                                                    dtOL_RecOth.Rows.Add(drNew)
                                                Next
                                            End If

                                        Case "TotOthersReceiptsOnly"
                                            sprOL_Sheet1.Cells(9, 2).Value = Val(CNode.InnerText)
                                        Case "TotalOfReceipts"
                                            sprOL_Sheet1.Cells(10, 2).Value = Val(CNode.InnerText)
                                    End Select
                                Next
                            End If
                        ' These single-value headings are direct children of PARTA_OL, so Val is
                        ' applied to the heading's own InnerText rather than to a sub-element.
                        Case "TotalOpenReceipts"
                            sprOL_Sheet1.Cells(11, 2).Value = Val(ChildNodeBS.InnerText)
                        Case "Payments"
                            If ChildNodeBS.HasChildNodes Then
                                For p As Integer = 0 To ChildNodeBS.ChildNodes.Count - 1
                                    Dim CNode As XmlNode = ChildNodeBS.ChildNodes(p)
                                    Select Case CNode.Name.Replace(strVar, "")
                                        Case "RepaymentSecuredloan"
                                            sprOL_Sheet1.Cells(13, 2).Value = Val(CNode.InnerText)
                                        Case "RepaymentUnsecuredloan"
                                            sprOL_Sheet1.Cells(14, 2).Value = Val(CNode.InnerText)
                                        Case "RepaymentCreditors"
                                            sprOL_Sheet1.Cells(15, 2).Value = Val(CNode.InnerText)
                                        Case "Commission"
                                            sprOL_Sheet1.Cells(16, 2).Value = Val(CNode.InnerText)
                                        ' Payment details under either name become rows in
                                        ' dtOL_Payment, linked to sheet row 17, where
                                        ' TotalOthersPayments writes the total.
                                        Case "OthersInc", "OthersPayments"
                                            If CNode.HasChildNodes Then
                                                For n As Int16 = 0 To CNode.ChildNodes.Count - 1
                                                    Dim drNew As DataRow = dtOL_Payment.NewRow
                                                    drNew("AssesseeNo") = intAssesseeNo
                                                    drNew("AY") = strAY
                                                    ' Row 17's label Tag is used as the description for
                                                    ' every other-payment detail row.
                                                    drNew("Description") = sprOL_Sheet1.Cells(17, 1).Tag
                                                    Dim CNode1 As XmlNode = CNode.ChildNodes(n)
                                                    If CNode1.HasChildNodes Then
                                                        For ch As Int32 = 0 To CNode1.ChildNodes.Count - 1
                                                            Select Case CNode1.ChildNodes(ch).Name.Replace(strVar, "")
                                                                Case "OthNatOfInc"
                                                                    drNew("Col1") = CNode1.ChildNodes(ch).InnerText
                                                                Case "OthAmount"
                                                                    drNew("Col2") = CNode1.ChildNodes(ch).InnerText
                                                            End Select
                                                        Next
                                                    End If
                                                    drNew("ITRType") = "ITR-6"
                                                    dtOL_Payment.Rows.Add(drNew)
                                                Next
                                            End If
                                        Case "TotalOthersPayments"
                                            sprOL_Sheet1.Cells(17, 2).Value = Val(CNode.InnerText)
                                        Case "TotalPayments"
                                            sprOL_Sheet1.Cells(18, 2).Value = Val(CNode.InnerText)
                                    End Select
                                Next
                            End If
                        ' The closing cash figures go to rows 20 to 22, using the same element
                        ' names as the opening balance but a different block of rows.
                        Case "ClosingStock"
                            If ChildNodeBS.HasChildNodes Then
                                For p As Integer = 0 To ChildNodeBS.ChildNodes.Count - 1
                                    Dim CNode As XmlNode = ChildNodeBS.ChildNodes(p)
                                    Select Case CNode.Name.Replace(strVar, "")
                                        Case "CashInHand"
                                            sprOL_Sheet1.Cells(20, 2).Value = Val(CNode.InnerText)
                                        Case "CashInBank"
                                            sprOL_Sheet1.Cells(21, 2).Value = Val(CNode.InnerText)
                                        Case "TotalClBal"
                                            sprOL_Sheet1.Cells(22, 2).Value = Val(CNode.InnerText)
                                    End Select
                                Next
                            End If
                        ' The closing total fills row 23, the last row of sprOL_Sheet1 written by
                        ' this method.
                        Case "TotalClPaymnts"
                            sprOL_Sheet1.Cells(23, 2).Value = Val(ChildNodeBS.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub


End Class
