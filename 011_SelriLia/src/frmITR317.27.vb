' Reads two sections of a loaded XML return into the form. One method fills three row-per-item
' sheets with quantity details for trading and manufacturing concerns, and the other copies income
' figures into text boxes. Both find their section with an XPath search for the first element
' named strVar plus the root name, resolved through the supplied namespace manager. They then
' compare each child's name, with strVar removed, against fixed element names. Both only write
' controls whose elements are present and leave every other control as it was, and both run under
' On Error Resume Next, so a failing statement is skipped and the import carries on.
Imports System.Xml

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the quantity-details section. Each QuantitDet under TradingConcern becomes a row of
    ''' the goods-traded sheet, and each QuantitDet under ManfactrConcern's RawMaterial or
    ''' FinishrByProd becomes a row of the raw-material or finished-product sheet. Field elements
    ''' are matched by name, so their order inside a QuantitDet does not matter, and an absent field
    ''' leaves its cell untouched.
    ''' </summary>
    Private Sub ImportPARTA_QD(ByRef XmlDoc As XmlDocument, ByVal strVar As String,
                              ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' A runtime error, such as a non-numeric PercentYld, makes execution resume at the next
        ' statement, so one bad value skips only its own cell rather than ending the import.
        On Error Resume Next
        ' The double slash searches the whole document and SelectSingleNode returns only the first
        ' match, so a later section with the same name is not read. Example: strVar "x:" and
        ' RootNodeName "Root" give the path //x:Root, and the prefix must be mapped in nsmgr for
        ' the search to work.
        Dim Node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim ChildNode As XmlNode
        Dim intRowSTR As Integer = 0
        ' Without the section nothing is imported and all three sheets keep their current rows and
        ' text.
        If Node Is Nothing Then Exit Sub
        ' Row counter for the goods-traded sheet. It is declared outside the loop, so rows from
        ' several TradingConcern elements follow on from one another instead of restarting at row
        ' 0.
        Dim i As Integer = 0
        If Node.HasChildNodes Then
            ' Children are visited in document order, so element order decides row order within
            ' each sheet.
            For cnt As Integer = 0 To Node.ChildNodes.Count - 1
                ChildNode = Node.ChildNodes(cnt)
                If ChildNode Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar from the qualified name, so
                ' "x:TradingConcern" becomes "TradingConcern". Names that match no listed case are
                ' passed over.
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "TradingConcern"
                        If ChildNode.HasChildNodes Then
                            For a As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Select Case ChildNode.ChildNodes(a).Name.Replace(strVar, "")
                                    Case "QuantitDet"
                                        If ChildNode.ChildNodes(a).HasChildNodes Then
                                            ' Adds one row when i has reached the sheet's last row
                                            ' index. Example: with RowCount 4, rows 0 to 2 are
                                            ' written with no growth, and at i = 3 the test 3 >= 3
                                            ' holds, so RowCount becomes 5 before row 3 is filled.
                                            If i >= sprGoodsTraded_Sheet1.RowCount - 1 Then sprGoodsTraded_Sheet1.RowCount += 1
                                            For b As Integer = 0 To ChildNode.ChildNodes(a).ChildNodes.Count - 1
                                                Select Case ChildNode.ChildNodes(a).ChildNodes(b).Name.Replace(strVar, "")
                                                    Case "ItemName"
                                                        sprGoodsTraded_Sheet1.Cells(i, 0).Text = ChildNode.ChildNodes(a).ChildNodes(b).InnerText
                                                    Case "UnitOfMeasure"
                                                        ' The unit of measure goes through GetSetCode before
                                                        ' display, while the other fields are copied
                                                        ' verbatim.
                                                        sprGoodsTraded_Sheet1.Cells(i, 1).Text = (GetSetCode(ChildNode.ChildNodes(a).ChildNodes(b).InnerText))
                                                    Case "OpeningStock"
                                                        sprGoodsTraded_Sheet1.Cells(i, 2).Text = ChildNode.ChildNodes(a).ChildNodes(b).InnerText
                                                    Case "PurchaseQty"
                                                        sprGoodsTraded_Sheet1.Cells(i, 3).Text = ChildNode.ChildNodes(a).ChildNodes(b).InnerText
                                                    Case "SaleQty"
                                                        sprGoodsTraded_Sheet1.Cells(i, 4).Text = ChildNode.ChildNodes(a).ChildNodes(b).InnerText
                                                    Case "ClgStock"
                                                        sprGoodsTraded_Sheet1.Cells(i, 5).Text = ChildNode.ChildNodes(a).ChildNodes(b).InnerText
                                                    Case "AnyShortExces"
                                                        sprGoodsTraded_Sheet1.Cells(i, 6).Text = ChildNode.ChildNodes(a).ChildNodes(b).InnerText
                                                End Select
                                            Next b
                                            ' The counter advances only for a QuantitDet that has
                                            ' children, so an empty QuantitDet takes no row.
                                            i = i + 1
                                        End If
                                End Select
                            Next a
                        End If
                    Case "ManfactrConcern"
                        ' Each sheet has its own counter, so raw-material rows and
                        ' finished-product rows are numbered independently. Both counters start at
                        ' zero each time a ManfactrConcern element is entered.
                        Dim intRowRaw As Integer = 0
                        Dim intRowFinProd As Integer = 0
                        If ChildNode.HasChildNodes Then
                            For a As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Select Case ChildNode.ChildNodes(a).Name.Replace(strVar, "")
                                    Case "RawMaterial"
                                        If ChildNode.ChildNodes(a).HasChildNodes Then
                                            For b As Integer = 0 To ChildNode.ChildNodes(a).ChildNodes.Count - 1
                                                ' Only QuantitDet children of RawMaterial produce
                                                ' rows. Any other child element under RawMaterial is
                                                ' passed over.
                                                Dim ChildNodes As XmlNode = ChildNode.ChildNodes(a).ChildNodes(b)

                                                Select Case ChildNodes.Name.Replace(strVar, "")
                                                    Case "QuantitDet"
                                                        If ChildNodes.HasChildNodes Then
                                                            ' Uses the same growth rule as the goods-traded
                                                            ' sheet. A row is added when intRowRaw reaches the
                                                            ' raw-material sheet's last row index.
                                                            If intRowRaw >= sprRawmaterial_Sheet1.RowCount - 1 Then sprRawmaterial_Sheet1.RowCount += 1
                                                            For c As Integer = 0 To ChildNodes.ChildNodes.Count - 1
                                                                Select Case ChildNodes.ChildNodes(c).Name.Replace(strVar, "")
                                                                    Case "ItemName"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 0).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "UnitOfMeasure"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 1).Text = GetSetCode(ChildNodes.ChildNodes(c).InnerText)
                                                                    Case "OpeningStock"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 2).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "PurchaseQty"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 3).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "PrevYrConsum"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 4).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "SaleQty"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 5).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "ClgStock"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 6).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "yldFinisProd"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 7).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "PercentYld"
                                                                        ' The text is converted to a number and divided by
                                                                        ' 100, so "85" is stored as 0.85 and "12.5" as
                                                                        ' 0.125. Text that will not convert raises an error,
                                                                        ' which On Error Resume Next skips, leaving column 8
                                                                        ' unchanged for that row.
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 8).Text = ChildNodes.ChildNodes(c).InnerText / 100

                                                                    Case "AnyShortExces"
                                                                        sprRawmaterial_Sheet1.Cells(intRowRaw, 9).Text = ChildNodes.ChildNodes(c).InnerText
                                                                End Select
                                                            Next
                                                            ' The raw-material row advances only after a
                                                            ' QuantitDet with children has been written.
                                                            intRowRaw = intRowRaw + 1
                                                        End If
                                                End Select
                                            Next b
                                        End If
                                    ' Finished and by-product rows follow the raw-material layout
                                    ' but use eight columns. Previous-year manufacture goes in
                                    ' column 4, and there are no yield columns, so sale, closing
                                    ' stock and shortage move to columns 5 to 7.
                                    Case "FinishrByProd"
                                        If ChildNode.ChildNodes(a).HasChildNodes Then
                                            For b As Integer = 0 To ChildNode.ChildNodes(a).ChildNodes.Count - 1
                                                Dim ChildNodes As XmlNode = ChildNode.ChildNodes(a).ChildNodes(b)
                                                Select Case ChildNodes.Name.Replace(strVar, "")
                                                    Case "QuantitDet"
                                                        If ChildNodes.HasChildNodes Then
                                                            ' Grows the finished-product sheet by the same rule,
                                                            ' keyed on intRowFinProd.
                                                            If intRowFinProd >= sprFinishedProduct_Sheet1.RowCount - 1 Then sprFinishedProduct_Sheet1.RowCount += 1
                                                            For c As Integer = 0 To ChildNodes.ChildNodes.Count - 1
                                                                Select Case ChildNodes.ChildNodes(c).Name.Replace(strVar, "")
                                                                    Case "ItemName"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 0).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "UnitOfMeasure"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 1).Text = GetSetCode(ChildNodes.ChildNodes(c).InnerText)
                                                                    Case "OpeningStock"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 2).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "PurchaseQty"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 3).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "PrevyrManfact"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 4).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "SaleQty"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 5).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "ClgStock"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 6).Text = ChildNodes.ChildNodes(c).InnerText
                                                                    Case "AnyShortExces"
                                                                        sprFinishedProduct_Sheet1.Cells(intRowFinProd, 7).Text = ChildNodes.ChildNodes(c).InnerText
                                                                End Select
                                                            Next
                                                            ' The finished-product row advances only when its
                                                            ' QuantitDet had children.
                                                            intRowFinProd = intRowFinProd + 1
                                                        End If
                                                End Select
                                            Next b
                                        End If
                                End Select
                            Next a
                        End If
                End Select
            Next cnt
        End If
    End Sub

    ''' <summary>
    ''' Copies the total-income section into text boxes. Most elements map straight to one box,
    ''' while ProfBusGain, CapGain, IncFromOS and DeductionsUndSchVIADtl are opened one level
    ''' further. Values are taken as text, with no checking and no recomputing of totals.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, ByVal strVar As String,
                           ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With errors resumed, a missing positional child under ShortTerm or LongTerm skips only
        ' the box it would have filled.
        On Error Resume Next
        ' Like the Part A import, this reads only the first element matching strVar plus
        ' RootNodeName anywhere in the document.
        Dim Node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim ChildNode As XmlNode
        If Node Is Nothing Then Exit Sub
        If Node.HasChildNodes Then
            For cnt As Integer = 0 To Node.ChildNodes.Count - 1
                ChildNode = Node.ChildNodes(cnt)
                If ChildNode Is Nothing Then Continue For
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "Salaries"
                        ' InnerText joins the text of all descendants, so a direct element such as
                        ' Salaries gives its whole text content to the box.
                        txtSalIncome.Text = ChildNode.InnerText
                    Case "IncomeFromHP"
                        txtHPIncome.Text = ChildNode.InnerText
                    Case "ProfBusGain"
                        If ChildNode.HasChildNodes Then
                            For a As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                Select Case ChildNode.ChildNodes(a).Name.Replace(strVar, "")
                                    ' The business-income children are matched by name, so their
                                    ' order inside ProfBusGain does not matter.
                                    Case "ProfGainNoSpecBus"
                                        txtPGFromBusiness.Text = ChildNode.ChildNodes(a).InnerText
                                    Case "ProfGainSpecBus"
                                        txtPFFromSpeculativeBusiness.Text = ChildNode.ChildNodes(a).InnerText
                                    Case "ProfGainSpecifiedBus"
                                        txtPFFromSpecifiedBusiness.Text = ChildNode.ChildNodes(a).InnerText
                                    Case "TotProfBusGain"
                                        txtBusinessIncome.Text = ChildNode.ChildNodes(a).InnerText
                                    Case "ProfIncome115BBF"
                                        txtBP115BBF.Text = ChildNode.ChildNodes(a).InnerText
                                End Select
                            Next
                        End If
                    Case "CapGain"
                        If ChildNode.HasChildNodes Then
                            Dim ChildNoded As XmlNode
                            For a As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                ChildNoded = ChildNode.ChildNodes(a)
                                Select Case ChildNoded.Name.Replace(strVar, "")
                                    Case "ShortTerm"
                                        ' Short-term gains are read by position, not by name.
                                        ' Children 0 to 3 fill txtSTCG15Per, txtSTCG30Per,
                                        ' txtSTCGAppRate and txtTotalSTCG in that order, so the
                                        ' file's child order must match. With fewer than four
                                        ' children the indexer returns Nothing, the InnerText call
                                        ' raises an error, and that box is skipped.
                                        txtSTCG15Per.Text = ChildNoded.ChildNodes(0).InnerText
                                        txtSTCG30Per.Text = ChildNoded.ChildNodes(1).InnerText
                                        txtSTCGAppRate.Text = ChildNoded.ChildNodes(2).InnerText
                                        txtTotalSTCG.Text = ChildNoded.ChildNodes(3).InnerText
                                    Case "LongTerm"
                                        ' Long-term gains also depend on position. The first three
                                        ' children go to txtLTCG10Per, txtLTCG20Per and txtLTCG,
                                        ' and any further child is ignored.
                                        txtLTCG10Per.Text = ChildNoded.ChildNodes(0).InnerText
                                        txtLTCG20Per.Text = ChildNoded.ChildNodes(1).InnerText
                                        txtLTCG.Text = ChildNoded.ChildNodes(2).InnerText
                                    Case "TotalCapGains"
                                        ' TotalCapGains is matched by name, so it is found
                                        ' wherever it sits among the CapGain children.
                                        txtCGIncome.Text = ChildNoded.InnerText
                                End Select
                            Next
                        End If
                    ' The other-sources children are matched by name, so any order is accepted and
                    ' an absent one leaves its box unchanged.
                    Case "IncFromOS"
                        If ChildNode.HasChildNodes Then
                            Dim ChildNoded As XmlNode
                            For a As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                ChildNoded = ChildNode.ChildNodes(a)
                                Select Case ChildNoded.Name.Replace(strVar, "")
                                    Case "OtherSrcThanOwnRaceHorse"
                                        txtOtherIncome.Text = ChildNoded.InnerText
                                    Case "IncChargblSplRate"
                                        txtIncSplRate.Text = ChildNoded.InnerText
                                    Case "FromOwnRaceHorse"
                                        txtRaceHorseIncome.Text = ChildNoded.InnerText
                                    Case "TotIncFromOS"
                                        txtTotalOtherSourceIncome.Text = ChildNoded.InnerText
                                End Select
                            Next
                        End If
                    ' Top-level totals are copied as given. The method does not check that they
                    ' agree with the component boxes filled above.
                    Case "TotalTI"
                        txtTotal.Text = ChildNode.InnerText
                    Case "CurrentYearLoss"
                        txtLossesOfCurrentYear.Text = ChildNode.InnerText
                    Case "BalanceAfterSetoffLosses"
                        txtBalanceAftSetOff.Text = ChildNode.InnerText
                    Case "BroughtFwdLossesSetoff"
                        txtBfLossesSetOff.Text = ChildNode.InnerText
                    Case "GrossTotalIncome"
                        txtGrossTotalIncome.Text = ChildNode.InnerText
                    Case "IncChargeTaxSplRate111A112"
                        txtSplIncome.Text = ChildNode.InnerText
                    Case "DeductionsUnder10Aor10AA"
                        txtDeduction10A.Text = ChildNode.InnerText
                    Case "DeductionsUndSchVIADtl"
                        ' The deduction details are matched by name one level down, giving the two
                        ' parts and their total.
                        If ChildNode.HasChildNodes Then
                            Dim ChildNoded As XmlNode
                            For a As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                ChildNoded = ChildNode.ChildNodes(a)
                                Select Case ChildNoded.Name.Replace(strVar, "")
                                    Case "PartBchapterVIA"
                                        txtDeductVIAI.Text = ChildNoded.InnerText
                                    Case "PartCchapterVIA"
                                        txtDeductVIAII.Text = ChildNoded.InnerText
                                    Case "TotDeductUndSchVIA"
                                        txtDeductionChapVIA.Text = ChildNoded.InnerText
                                End Select
                            Next
                        End If
                    ' Element and box names differ here: TotalIncome fills txtBalanceTotalIncome
                    ' and IncChargeableTaxSplRates fills txtSchSITotalIncome. The case list is the
                    ' only place that ties each element to its box.
                    Case "TotalIncome"
                        txtBalanceTotalIncome.Text = ChildNode.InnerText
                    Case "IncChargeableTaxSplRates"
                        txtSchSITotalIncome.Text = ChildNode.InnerText
                    Case "NetAgricultureIncomeOrOtherIncomeForRate"
                        txtAgriIncome.Text = ChildNode.InnerText
                    Case "AggregateIncome"
                        txtAggregateIncome.Text = ChildNode.InnerText
                    Case "LossesOfCurrentYearCarriedFwd"
                        txtLossesOfCrYear.Text = ChildNode.InnerText
                End Select
            Next
        End If
    End Sub

End Class
