' Loads quantity details and a cash-flow section from an XML document into the form's spreadsheet
' grids. It first reads the element named by RootNodeName: trading goods go to one grid, and raw
' materials and finished or by-products go to two others. It then reads PARTA_OL, whose fixed
' items go to column 2 of sprOL_Sheet1 and whose repeating lists go to three side grids. Element
' names are matched after removing strVar from them, so prefixed and unprefixed names are handled
' the same way. On Error Resume Next lets a failing statement be skipped while loading carries on.
Option Strict Off
Option Explicit On


Imports System.Xml
Imports FarPoint.Win.Spread
Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is prepended to every XPath query and stripped from each element name before
    ''' matching. RootNodeName picks the quantity-details root, and nsmgr resolves names in both
    ''' queries. Grids are only written to or grown, never cleared, so cells the XML does not
    ''' mention keep whatever they held before.
    ''' </summary>
    Private Sub ImportPARTA_QD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim XmlNode As XmlNode
        Dim i, J As Integer
        Dim intRowIndex As Integer
        ' Walks the QuantitDet children of a RawMaterial or FinishrByProd element.
        Dim intRowIndex_PERQUANTITY As Integer
        ' Counts the goods-traded rows filled across all TradingConcern elements. The PARTA_OL
        ' section later reuses it as an inner loop index, after that count is no longer needed.
        Dim intIndex As Integer
        ' Starts at 0 and is never reset, so rows from every Payments/OthersInc list in one call
        ' are appended one after another in sprOLPayment_Sheet1.
        Dim intPaymentRow As Short
        Dim intOLIndex As Short

        ' A runtime error skips only the statement that raised it. For example, CDbl on empty or
        ' non-numeric PercentYld text leaves that cell unchanged while the other fields of the row
        ' still load.
        On Error Resume Next

        ' The "//" form finds the first matching element anywhere in the document. If none exists,
        ' XmlNode is Nothing, the whole quantity block is skipped, and control goes straight to
        ' the PARTA_OL lookup.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        'Grp4
        intIndex = 0


        ' An element without children would fill no grid, so it is ignored just like a missing
        ' one.
        If XmlNode IsNot Nothing AndAlso XmlNode.HasChildNodes Then
            For i = 0 To XmlNode.ChildNodes.Count - 1


                'Main sheet1
                If XmlNode.ChildNodes.Item(i) IsNot Nothing Then
                    With XmlNode.ChildNodes.Item(i)
                        ' Replace removes strVar wherever it occurs in the name, not only at the
                        ' start, before the name is compared with the plain element names.
                        Select Case .Name.Replace(strVar, "")

                            ' Each QuantitDet under TradingConcern that has children becomes one
                            ' row of sprGoodsTraded_Sheet1. Other children of TradingConcern are
                            ' ignored.
                            Case "TradingConcern"
                                If .HasChildNodes Then

                                    For J = 0 To .ChildNodes.Count - 1
                                        Select Case .ChildNodes.Item(J).Name.Replace(strVar, "")
                                            Case "QuantitDet"
                                                If .ChildNodes.Item(J).HasChildNodes Then

                                                    ' Adds one row when the counter reaches the last
                                                    ' row, which keeps an empty row below the data.
                                                    ' Example: RowCount 3 and intIndex 2 give 2 >= 2, so
                                                    ' RowCount becomes 4 and row 3 stays blank. With
                                                    ' RowCount 0, the grid grows to 1 and row 0 is
                                                    ' filled with no spare row left.
                                                    If (intIndex >= sprGoodsTraded_Sheet1.RowCount - 1) Then
                                                        sprGoodsTraded_Sheet1.RowCount += 1
                                                    End If

                                                    ' Fields are placed by name, not by position, so
                                                    ' their order in the XML does not matter. Unknown
                                                    ' names are skipped, and a missing field leaves its
                                                    ' cell unchanged.
                                                    With .ChildNodes.Item(J)
                                                        For intRowIndex = 0 To .ChildNodes.Count - 1
                                                            Select Case .ChildNodes(intRowIndex).Name.Replace(strVar, "")
                                                                Case "ItemName"
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 0).Text = .ChildNodes(intRowIndex).InnerText
                                                                Case "UnitOfMeasure"
                                                                    ' The XML value is passed through GetSetCode, and
                                                                    ' its result is what appears in the unit column.
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 1).Text = GetSetCode(.ChildNodes(intRowIndex).InnerText)
                                                                Case "OpeningStock"
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 2).Text = .ChildNodes(intRowIndex).InnerText
                                                                Case "PurchaseQty"
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 3).Text = .ChildNodes(intRowIndex).InnerText
                                                                Case "SaleQty"
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 4).Text = .ChildNodes(intRowIndex).InnerText
                                                                Case "ClgStock"
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 5).Text = .ChildNodes(intRowIndex).InnerText
                                                                Case "AnyShortExces"
                                                                    sprGoodsTraded_Sheet1.Cells(intIndex, 6).Text = .ChildNodes(intRowIndex).InnerText
                                                            End Select
                                                        Next
                                                    End With

                                                    ' Advances once per QuantitDet that has children,
                                                    ' even if none of its fields matched. A row of
                                                    ' blanks is still counted in that case.
                                                    intIndex = intIndex + 1

                                                End If
                                        End Select
                                    Next

                                End If
                            ' Raw materials and finished or by-products go to two separate grids,
                            ' each with its own row counter.
                            Case "ManfactrConcern"

                                ' The Dim with an initializer runs each time this Case is entered,
                                ' so both counters restart at 0 for every ManfactrConcern element.
                                ' Each one writes from the top row of its grid.
                                Dim RawMaterialCounter As Integer = 0
                                Dim FinishRawMaterialCounter As Integer = 0

                                If .HasChildNodes Then

                                    ''''''''''Part A(QD)''''''''''''''''''''''''''''''''''
                                    For J = 0 To .ChildNodes.Count - 1
                                        Select Case .ChildNodes.Item(J).Name.Replace(strVar, "")
                                            ' Only QuantitDet children of RawMaterial are read,
                                            ' and each one that has children fills one row of
                                            ' sprRawmaterial_Sheet1.
                                            Case "RawMaterial"
                                                If .ChildNodes.Item(J).HasChildNodes Then
                                                    For intRowIndex_PERQUANTITY = 0 To .ChildNodes(J).ChildNodes.Count - 1
                                                        With .ChildNodes(J).ChildNodes(intRowIndex_PERQUANTITY)
                                                            Select Case .Name.Replace(strVar, "")
                                                                Case "QuantitDet"
                                                                    If .HasChildNodes Then

                                                                        ' Uses the same growth rule as the goods-traded
                                                                        ' grid, so the spare bottom row is kept once the
                                                                        ' grid has at least one row.
                                                                        If RawMaterialCounter >= sprRawmaterial_Sheet1.RowCount - 1 Then
                                                                            sprRawmaterial_Sheet1.RowCount += 1
                                                                        End If

                                                                        For intRowIndex = 0 To .ChildNodes.Count - 1
                                                                            Select Case .ChildNodes(intRowIndex).Name.Replace(strVar, "")
                                                                                Case "ItemName"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 0).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "UnitOfMeasure"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 1).Text = GetSetCode(.ChildNodes(intRowIndex).InnerText)
                                                                                Case "OpeningStock"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 2).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "PurchaseQty"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 3).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "PrevYrConsum"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 4).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "SaleQty"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 5).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "ClgStock"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 6).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "yldFinisProd"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 7).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "PercentYld"
                                                                                    ' The percentage is stored as a fraction: "25"
                                                                                    ' becomes 0.25. Because Option Strict is Off, the
                                                                                    ' Double is converted implicitly to text for the
                                                                                    ' cell.
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 8).Text = CDbl(.ChildNodes(intRowIndex).InnerText) / 100

                                                                                Case "AnyShortExces"
                                                                                    sprRawmaterial_Sheet1.Cells(RawMaterialCounter, 9).Text = .ChildNodes(intRowIndex).InnerText

                                                                            End Select
                                                                        Next
                                                                        ' The row advances only after the whole QuantitDet
                                                                        ' has been read, so all of its fields land on the
                                                                        ' same row.
                                                                        RawMaterialCounter = RawMaterialCounter + 1
                                                                    End If
                                                            End Select
                                                        End With
                                                    Next

                                                End If


                                            ' Finished or by-products fill
                                            ' sprFinishedProduct_Sheet1. The layout is like raw
                                            ' materials, except there are no yield columns, the
                                            ' previous-year manufacture goes in column 4, and
                                            ' there are eight columns in all.
                                            Case "FinishrByProd"
                                                If .ChildNodes.Item(J).HasChildNodes Then
                                                    For intRowIndex_PERQUANTITY = 0 To .ChildNodes(J).ChildNodes.Count - 1
                                                        With .ChildNodes(J).ChildNodes(intRowIndex_PERQUANTITY)
                                                            Select Case .Name.Replace(strVar, "")
                                                                Case "QuantitDet"
                                                                    If .HasChildNodes Then

                                                                        ' Same growth rule as the other quantity grids,
                                                                        ' applied with this grid's own counter.
                                                                        If FinishRawMaterialCounter >= sprFinishedProduct_Sheet1.RowCount - 1 Then
                                                                            sprFinishedProduct_Sheet1.RowCount += 1
                                                                        End If

                                                                        For intRowIndex = 0 To .ChildNodes.Count - 1
                                                                            Select Case .ChildNodes(intRowIndex).Name.Replace(strVar, "")
                                                                                Case "ItemName"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 0).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "UnitOfMeasure"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 1).Text = GetSetCode(.ChildNodes(intRowIndex).InnerText)
                                                                                Case "OpeningStock"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 2).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "PurchaseQty"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 3).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "PrevyrManfact"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 4).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "SaleQty"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 5).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "ClgStock"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 6).Text = .ChildNodes(intRowIndex).InnerText
                                                                                Case "AnyShortExces"
                                                                                    sprFinishedProduct_Sheet1.Cells(FinishRawMaterialCounter, 7).Text = .ChildNodes(intRowIndex).InnerText
                                                                            End Select
                                                                        Next
                                                                        ' Moves to the next finished-product row once every
                                                                        ' field of this QuantitDet has been placed.
                                                                        FinishRawMaterialCounter = FinishRawMaterialCounter + 1
                                                                    End If
                                                            End Select
                                                        End With

                                                    Next

                                                End If
                                        End Select
                                    Next


                                End If


                        End Select
                    End With
                End If

            Next

        End If

        'PART A- OL (old)(31/01/2017)
        XmlNode = Nothing
        ' This lookup always uses the fixed name PARTA_OL, whatever RootNodeName is, and it runs
        ' even when the quantity root was not found.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PARTA_OL", nsmgr)

        ' Without a PARTA_OL element nothing further is loaded, and the cash grids keep their
        ' current contents.
        If XmlNode Is Nothing Then
            Exit Sub
        End If

        ' intRowCounter is the next free row of the receipts side grid being filled. intRowCount
        ' walks the groups inside one repeating list.
        Dim intRowCounter As Short
        Dim intRowCount As Short
        ' An empty PARTA_OL element loads nothing, and the method simply ends.
        If XmlNode.HasChildNodes Then

            For intOLIndex = 0 To XmlNode.ChildNodes.Count - 1


                'Main sheet1
                If XmlNode.ChildNodes.Item(intOLIndex) IsNot Nothing Then
                    With XmlNode.ChildNodes.Item(intOLIndex)
                        Select Case .Name.Replace(strVar, "")
                            ' Opening balances go to rows 1 to 3 of column 2. Val reads the
                            ' leading number and yields 0 for text it cannot read: "1500" gives
                            ' 1500, "12abc" gives 12, and "1,000" gives 1 because the comma ends
                            ' the number.
                            Case "OpeningBal"
                                If .HasChildNodes Then
                                    For J = 0 To .ChildNodes.Count - 1

                                        With .ChildNodes.Item(J)
                                            Select Case .Name.Replace(strVar, "")
                                                Case "CashInHand"
                                                    sprOL_Sheet1.Cells(1, 2).Value = Val(.InnerText)
                                                Case "CashInBank"
                                                    sprOL_Sheet1.Cells(2, 2).Value = Val(.InnerText)
                                                Case "TotalOpenBal"
                                                    sprOL_Sheet1.Cells(3, 2).Value = Val(.InnerText)
                                            End Select

                                        End With

                                    Next
                                End If

                            ' Fixed receipt items fill rows 5 to 10. The two repeating lists,
                            ' OthersInc and OthersIncRec, go to separate side grids.
                            Case "Receipts"

                                If .HasChildNodes Then
                                    For J = 0 To .ChildNodes.Count - 1

                                        With .ChildNodes.Item(J)
                                            Select Case .Name.Replace(strVar, "")
                                                Case "Interest"
                                                    sprOL_Sheet1.Cells(5, 2).Value = Val(.InnerText)
                                                Case "Dividend"
                                                    sprOL_Sheet1.Cells(6, 2).Value = Val(.InnerText)
                                                ' Each child group of OthersInc that has children
                                                ' supplies a nature and an amount for
                                                ' sprOlSale_Sheet1. The row advances only on
                                                ' OthAmount, so within a group OthNatOfInc must come
                                                ' before OthAmount, or the nature would land on the
                                                ' next row.
                                                Case "OthersInc"
                                                    ' Resetting to 0 makes each OthersInc list fill the
                                                    ' side grid from its top row.
                                                    intRowCounter = 0
                                                    For intRowCount = 0 To .ChildNodes.Count - 1
                                                        With .ChildNodes(intRowCount)
                                                            If .HasChildNodes Then
                                                                For intIndex = 0 To .ChildNodes.Count - 1

                                                                    ' The growth check runs before every field, not once
                                                                    ' per group. It uses > rather than >=, so no spare
                                                                    ' row is kept. Example: RowCount 2 and intRowCounter
                                                                    ' 2 give 2 > 1, so the grid grows to 3 and row 2 is
                                                                    ' filled.
                                                                    If intRowCounter > sprOlSale_Sheet1.RowCount - 1 Then
                                                                        sprOlSale_Sheet1.RowCount += 1
                                                                    End If

                                                                    Select Case .ChildNodes(intIndex).Name.Replace(strVar, "")
                                                                        Case "OthNatOfInc"
                                                                            sprOlSale_Sheet1.Cells(intRowCounter, 0).Text = .ChildNodes(intIndex).InnerText
                                                                        Case "OthAmount"
                                                                            sprOlSale_Sheet1.Cells(intRowCounter, 1).Text = .ChildNodes(intIndex).InnerText
                                                                            intRowCounter = intRowCounter + 1
                                                                    End Select
                                                                Next
                                                            End If
                                                        End With
                                                    Next intRowCount
                                                ' The fixed receipt cells continue at rows 7 and 8
                                                ' after the repeating list, whatever order the
                                                ' elements appear in.
                                                Case "TotalSaleofAssets"
                                                    sprOL_Sheet1.Cells(7, 2).Value = Val(.InnerText)
                                                Case "RlznDuesDebtors"
                                                    sprOL_Sheet1.Cells(8, 2).Value = Val(.InnerText)
                                                ' OthersIncRec fills sprOLRecOth_Sheet1 using the
                                                ' same group, row-advance and growth rules as
                                                ' OthersInc above.
                                                Case "OthersIncRec"
                                                    ' Reset to 0 so this list also starts at the top row
                                                    ' of its own grid, independent of the OthersInc
                                                    ' count.
                                                    intRowCounter = 0
                                                    For intRowCount = 0 To .ChildNodes.Count - 1
                                                        With .ChildNodes(intRowCount)
                                                            If .HasChildNodes Then
                                                                For intIndex = 0 To .ChildNodes.Count - 1

                                                                    If intRowCounter > sprOLRecOth_Sheet1.RowCount - 1 Then
                                                                        sprOLRecOth_Sheet1.RowCount += 1
                                                                    End If

                                                                    Select Case .ChildNodes(intIndex).Name.Replace(strVar, "")
                                                                        Case "OthNatOfInc"
                                                                            sprOLRecOth_Sheet1.Cells(intRowCounter, 0).Text = .ChildNodes(intIndex).InnerText
                                                                        Case "OthAmount"
                                                                            sprOLRecOth_Sheet1.Cells(intRowCounter, 1).Text = .ChildNodes(intIndex).InnerText
                                                                            intRowCounter = intRowCounter + 1
                                                                    End Select
                                                                Next
                                                            End If
                                                        End With
                                                    Next intRowCount

                                                ' Rows 9 and 10 hold the receipts totals exactly as
                                                ' read from the XML. Nothing here recomputes them
                                                ' from the parts.
                                                Case "TotOthersReceiptsOnly"
                                                    sprOL_Sheet1.Cells(9, 2).Value = Val(.InnerText)
                                                Case "TotalOfReceipts"
                                                    sprOL_Sheet1.Cells(10, 2).Value = Val(.InnerText)
                                            End Select

                                        End With

                                    Next
                                End If

                            ' TotalOpenReceipts is a direct child of PARTA_OL, so the element's
                            ' own InnerText is read into row 11.
                            Case "TotalOpenReceipts"
                                sprOL_Sheet1.Cells(11, 2).Value = Val(.InnerText)
                            ' Fixed payment items fill rows 13 to 18 of column 2. The OthersInc
                            ' list under Payments fills sprOLPayment_Sheet1.
                            Case "Payments"

                                If .HasChildNodes Then
                                    For J = 0 To .ChildNodes.Count - 1

                                        With .ChildNodes.Item(J)
                                            Select Case .Name.Replace(strVar, "")
                                                Case "RepaymentSecuredloan"
                                                    sprOL_Sheet1.Cells(13, 2).Value = Val(.InnerText)
                                                Case "RepaymentUnsecuredloan"
                                                    sprOL_Sheet1.Cells(14, 2).Value = Val(.InnerText)
                                                Case "RepaymentCreditors"
                                                    sprOL_Sheet1.Cells(15, 2).Value = Val(.InnerText)
                                                Case "Commission"
                                                    sprOL_Sheet1.Cells(16, 2).Value = Val(.InnerText)
                                                ' This list does not reset a row counter. It relies
                                                ' on intPaymentRow, which carries on from any
                                                ' earlier Payments/OthersInc list in the same call.
                                                Case "OthersInc"

                                                    For intRowCount = 0 To .ChildNodes.Count - 1
                                                        With .ChildNodes(intRowCount)
                                                            If .HasChildNodes Then
                                                                For intIndex = 0 To .ChildNodes.Count - 1

                                                                    ' Uses the same strict growth check as the receipts
                                                                    ' lists, so the grid grows only when the next row
                                                                    ' does not exist yet.
                                                                    If intPaymentRow > sprOLPayment_Sheet1.RowCount - 1 Then
                                                                        sprOLPayment_Sheet1.RowCount += 1
                                                                    End If

                                                                    Select Case .ChildNodes(intIndex).Name.Replace(strVar, "")
                                                                        Case "OthNatOfInc"
                                                                            sprOLPayment_Sheet1.Cells(intPaymentRow, 0).Text = .ChildNodes(intIndex).InnerText
                                                                        Case "OthAmount"
                                                                            sprOLPayment_Sheet1.Cells(intPaymentRow, 1).Text = .ChildNodes(intIndex).InnerText
                                                                            intPaymentRow = intPaymentRow + 1
                                                                    End Select
                                                                Next
                                                            End If
                                                        End With
                                                    Next intRowCount
                                                ' Rows 17 and 18 take the payment totals as given in
                                                ' the XML.
                                                Case "TotalOthersPayments"
                                                    sprOL_Sheet1.Cells(17, 2).Value = Val(.InnerText)
                                                Case "TotalPayments"
                                                    sprOL_Sheet1.Cells(18, 2).Value = Val(.InnerText)
                                            End Select

                                        End With

                                    Next
                                End If


                            ' The children of ClosingStock are cash in hand, cash in bank and
                            ' their total, and they fill rows 20 to 22 of column 2.
                            Case "ClosingStock"

                                If .HasChildNodes Then
                                    For J = 0 To .ChildNodes.Count - 1

                                        With .ChildNodes.Item(J)
                                            Select Case .Name.Replace(strVar, "")
                                                Case "CashInHand"
                                                    sprOL_Sheet1.Cells(20, 2).Value = Val(.InnerText)
                                                Case "CashInBank"
                                                    sprOL_Sheet1.Cells(21, 2).Value = Val(.InnerText)
                                                Case "TotalClBal"
                                                    sprOL_Sheet1.Cells(22, 2).Value = Val(.InnerText)
                                            End Select

                                        End With

                                    Next
                                End If

                            ' TotalClPaymnts, like TotalOpenReceipts, is read from the element
                            ' itself into row 23.
                            Case "TotalClPaymnts"
                                sprOL_Sheet1.Cells(23, 2).Value = Val(.InnerText)


                        End Select
                    End With
                End If

            Next

        End If

    End Sub
End Class
