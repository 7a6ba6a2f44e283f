' Reads an income tax return held in an XmlDocument and loads its values into this form: one
' routine fills three FarPoint spreadsheet grids with quantity-detail rows, the other fills text
' boxes with income and deduction figures. Both routines take the document, a prefix string that
' is stripped from element names before matching, the name of the section element, and a namespace
' manager. Each finds its section element with an XPath search and then walks its children with
' nested Select Case blocks. Both run under On Error Resume Next, so a statement that raises an
' error is skipped and the import carries on with what it can read.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports FarPoint.Win.Spread
Imports System.Data.OleDb

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies quantity-detail records from the XML section into grids: TradingConcern records go to
    ''' sprGoodsTraded_Sheet1, while ManfactrConcern records go to sprRawmaterial_Sheet1 (from
    ''' RawMaterial) and sprFinishedProduct_Sheet1 (from FinishrByProd). Rows are written from index
    ''' 0 over whatever the grids already hold.
    ''' </summary>
    Private Sub ImportPARTA_QD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With this in force, any statement that raises an error is skipped as a whole, so a bad
        ' value leaves its target cell unchanged instead of stopping the import.
        On Error Resume Next
        ' The leading "//" matches the first element with this name anywhere in the document. If
        ' the XPath call itself raises an error, the assignment is skipped, the node stays Nothing
        ' and the next check exits.
        Dim CapitalGainNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim DyspercentNode As Integer = 0
        If CapitalGainNode Is Nothing Then
            Exit Sub
        End If
        ' Row index into sprGoodsTraded_Sheet1. It lives for the whole call, so records from
        ' several TradingConcern elements continue down the same grid rather than starting again
        ' at row 0.
        Dim ddd As Integer = 0
        If CapitalGainNode.HasChildNodes Then
            Dim GRNode As XmlNode
            ' ChildNodes also contains text and comment nodes; their names match no Case and they
            ' are passed over.
            For GrNodeCnt As Integer = 0 To CapitalGainNode.ChildNodes.Count - 1
                GRNode = CapitalGainNode.ChildNodes(GrNodeCnt)
                If GRNode Is Nothing Then
                Else
                    ' Element names carry the prefix, so it is removed first to allow matching on
                    ' the bare name. Removing strVar anywhere in the name, not only at its start,
                    ' is how Replace behaves.
                    Select Case GRNode.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            If GRNode.HasChildNodes Then
                                For GrNodeCntQD As Integer = 0 To GRNode.ChildNodes.Count - 1
                                    Select Case GRNode.ChildNodes(GrNodeCntQD).Name.Replace(strVar, "")
                                        ' Each QuantitDet element that has children becomes one
                                        ' grid row. An empty QuantitDet neither writes a row nor
                                        ' advances ddd.
                                        Case "QuantitDet"
                                            If GRNode.ChildNodes(GrNodeCntQD).HasChildNodes Then
                                                ' Grows the sheet by one row when the row about to
                                                ' be written is its last row. For example, with
                                                ' RowCount 5 and ddd 4, RowCount becomes 6, so a
                                                ' spare row remains below the one being filled.
                                                If ddd >= (sprGoodsTraded_Sheet1.RowCount - 1) Then
                                                    sprGoodsTraded_Sheet1.RowCount = sprGoodsTraded_Sheet1.RowCount + 1
                                                End If
                                                ' Children are matched by name, not by position, so
                                                ' their order in the XML does not matter. A field
                                                ' that is absent leaves whatever text the cell
                                                ' already had.
                                                For GrQDNodeCnt As Integer = 0 To GRNode.ChildNodes(GrNodeCntQD).ChildNodes.Count - 1
                                                    Select Case GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).Name.Replace(strVar, "")
                                                        Case "ItemName"
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 0).Text = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText
                                                        Case "UnitOfMeasure"
                                                            ' The unit of measure is not copied directly; it is
                                                            ' passed through GetSetCode and its result is shown.
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 1).Text = GetSetCode(GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText)
                                                        Case "OpeningStock"
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 2).Text = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText
                                                        Case "PurchaseQty"
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 3).Text = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText
                                                        Case "SaleQty"
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 4).Text = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText
                                                        Case "ClgStock"
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 5).Text = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText
                                                        Case "AnyShortExces"
                                                            sprGoodsTraded_Sheet1.Cells(ddd, 6).Text = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt).InnerText
                                                    End Select
                                                Next
                                                ' Advanced only after a QuantitDet with children has
                                                ' been written, so the next record goes on the
                                                ' following row.
                                                ddd = ddd + 1
                                            End If
                                    End Select
                                Next
                            End If
                        Case "ManfactrConcern"
                            ' These counters are declared inside this Case, so they start again at
                            ' 0 for each ManfactrConcern element. A second such element therefore
                            ' writes over rows from row 0.
                            Dim manRMCnt As Integer = 0
                            Dim manFPCnt As Integer = 0
                            If GRNode.HasChildNodes Then
                                For GrNodeCntQD As Integer = 0 To GRNode.ChildNodes.Count - 1
                                    Select Case GRNode.ChildNodes(GrNodeCntQD).Name.Replace(strVar, "")
                                        ' Only QuantitDet children of RawMaterial are read; other
                                        ' elements under it are ignored.
                                        Case "RawMaterial"
                                            If GRNode.ChildNodes(GrNodeCntQD).HasChildNodes Then
                                                For GrQDNodeCnt As Integer = 0 To GRNode.ChildNodes(GrNodeCntQD).ChildNodes.Count - 1
                                                    Dim TrMCNode As XmlNode = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt)
                                                    Select Case TrMCNode.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If TrMCNode.HasChildNodes Then
                                                                ' Uses the same one-row growth rule as the goods
                                                                ' grid, applied to the raw-material sheet.
                                                                If manRMCnt >= (sprRawmaterial_Sheet1.RowCount - 1) Then
                                                                    sprRawmaterial_Sheet1.RowCount = sprRawmaterial_Sheet1.RowCount + 1
                                                                End If
                                                                For GrQDNodeCnt1 As Integer = 0 To TrMCNode.ChildNodes.Count - 1
                                                                    Select Case TrMCNode.ChildNodes(GrQDNodeCnt1).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 0).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 1).Text = GetSetCode(TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 2).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 3).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "PrevYrConsum"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 4).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "SaleQty"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 5).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "ClgStock"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 6).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "yldFinisProd"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 7).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "PercentYld"
                                                                            ' The percentage is divided by 100 before display.
                                                                            ' For example, "85" becomes 0.85 and is stored as
                                                                            ' "0.85". Non-numeric text makes CDbl raise an
                                                                            ' error, so this assignment is skipped and the cell
                                                                            ' keeps its old text.
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 8).Text = CStr(CDbl(TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText) / 100)
                                                                        Case "AnyShortExces"
                                                                            sprRawmaterial_Sheet1.Cells(manRMCnt, 9).Text = TrMCNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                    End Select
                                                                Next
                                                                ' Moves to the next raw-material row only after a
                                                                ' non-empty QuantitDet.
                                                                manRMCnt = manRMCnt + 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' Finished and by-product records are handled like raw
                                        ' materials but fill eight columns. PrevyrManfact takes
                                        ' column 4, and there is no yield column.
                                        Case "FinishrByProd"
                                            If GRNode.ChildNodes(GrNodeCntQD).HasChildNodes Then
                                                For GrQDNodeCnt As Integer = 0 To GRNode.ChildNodes(GrNodeCntQD).ChildNodes.Count - 1
                                                    Dim FinProdNode As XmlNode = GRNode.ChildNodes(GrNodeCntQD).ChildNodes(GrQDNodeCnt)
                                                    Select Case FinProdNode.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If FinProdNode.HasChildNodes Then
                                                                ' Uses the same growth rule as above, applied to the
                                                                ' finished-product sheet.
                                                                If manFPCnt >= (sprFinishedProduct_Sheet1.RowCount - 1) Then
                                                                    sprFinishedProduct_Sheet1.RowCount = sprFinishedProduct_Sheet1.RowCount + 1
                                                                End If
                                                                For GrQDNodeCnt1 As Integer = 0 To FinProdNode.ChildNodes.Count - 1
                                                                    Select Case FinProdNode.ChildNodes(GrQDNodeCnt1).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 0).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 1).Text = GetSetCode(FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 2).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 3).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "PrevyrManfact"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 4).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "SaleQty"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 5).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "ClgStock"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 6).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                        Case "AnyShortExces"
                                                                            sprFinishedProduct_Sheet1.Cells(manFPCnt, 7).Text = FinProdNode.ChildNodes(GrQDNodeCnt1).InnerText
                                                                    End Select
                                                                Next
                                                                ' Moves to the next finished-product row only after
                                                                ' a non-empty QuantitDet.
                                                                manFPCnt = manFPCnt + 1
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
    End Sub

    ''' <summary>
    ''' Copies the total-income section of the XML into the form's text boxes. Direct children of
    ''' the section map to single boxes, and the ProfBusGain, CapGain, IncFromOS and
    ''' DeductionsUndSchVIADtl groups are opened one level further. Elements with no matching Case
    ''' are ignored, and boxes with no matching element keep their current text.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any failing statement, such as reading a missing child below, is skipped, and the
        ' remaining fields are still loaded.
        On Error Resume Next
        ' Finds the first element with this name anywhere in the document. If nothing is found, or
        ' the search itself fails, the routine returns without touching the form.
        Dim InterestDepositNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If InterestDepositNode Is Nothing Then
            Exit Sub
        End If
        If InterestDepositNode.HasChildNodes Then
            Dim GRNode As XmlNode
            For GrNodeCnt As Integer = 0 To InterestDepositNode.ChildNodes.Count - 1
                GRNode = InterestDepositNode.ChildNodes(GrNodeCnt)
                If GRNode Is Nothing Then
                Else
                    ' Each leaf element is copied as its InnerText. For an element with children,
                    ' InnerText would be the joined text of all its descendants.
                    Select Case GRNode.Name.Replace(strVar, "")
                        Case "Salaries"
                            txtSalIncome.Text = GRNode.InnerText
                        Case "IncomeFromHP"
                            txtHPIncome.Text = GRNode.InnerText
                        ' Sub-elements of the profits-and-gains group are matched by name, so
                        ' their order is free.
                        Case "ProfBusGain"
                            If GRNode.HasChildNodes Then
                                Dim ProfBusGainNode As XmlNode
                                For ProfBusGainCnt As Integer = 0 To GRNode.ChildNodes.Count - 1
                                    ProfBusGainNode = GRNode.ChildNodes(ProfBusGainCnt)
                                    Select Case ProfBusGainNode.Name.Replace(strVar, "")
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = ProfBusGainNode.InnerText
                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = ProfBusGainNode.InnerText
                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = ProfBusGainNode.InnerText
                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = ProfBusGainNode.InnerText
                                    End Select
                                Next
                            End If
                        Case "CapGain"
                            If GRNode.HasChildNodes Then
                                Dim CapGainNode As XmlNode
                                For CapGainCnt As Integer = 0 To GRNode.ChildNodes.Count - 1
                                    CapGainNode = GRNode.ChildNodes(CapGainCnt)
                                    Select Case CapGainNode.Name.Replace(strVar, "")
                                        ' Unlike the other groups, ShortTerm is read by position:
                                        ' the first four child nodes go to the 15%, 30%,
                                        ' applicable-rate and total boxes in that order, whatever
                                        ' their names. Any text or comment node among them shifts
                                        ' the mapping. A missing position raises an error that is
                                        ' skipped, leaving that box unchanged.
                                        Case "ShortTerm"
                                            txtSTCG15Per.Text = CapGainNode.ChildNodes(0).InnerText
                                            txtSTCG30Per.Text = CapGainNode.ChildNodes(1).InnerText
                                            txtSTCGAppRate.Text = CapGainNode.ChildNodes(2).InnerText
                                            txtTotalSTCG.Text = CapGainNode.ChildNodes(3).InnerText
                                        ' LongTerm is also positional: its first three child nodes
                                        ' fill the 10%, 20% and total long-term boxes.
                                        Case "LongTerm"
                                            txtLTCG10Per.Text = CapGainNode.ChildNodes(0).InnerText
                                            txtLTCG20Per.Text = CapGainNode.ChildNodes(1).InnerText
                                            txtLTCG.Text = CapGainNode.ChildNodes(2).InnerText
                                        ' The overall capital gains total is matched by name, not
                                        ' by position.
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = CapGainNode.InnerText
                                    End Select
                                Next
                            End If
                        ' Income from other sources is matched by name, like the profits-and-gains
                        ' group.
                        Case "IncFromOS"
                            If GRNode.HasChildNodes Then
                                Dim IncFromOSNode As XmlNode
                                For IncFromOSCnt As Integer = 0 To GRNode.ChildNodes.Count - 1
                                    IncFromOSNode = GRNode.ChildNodes(IncFromOSCnt)
                                    Select Case IncFromOSNode.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = IncFromOSNode.InnerText
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = IncFromOSNode.InnerText
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = IncFromOSNode.InnerText
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = IncFromOSNode.InnerText
                                    End Select
                                Next
                            End If
                        ' The remaining top-level figures, including totals, loss set-offs, gross
                        ' and aggregate income, are single elements copied straight into their
                        ' boxes.
                        Case "TotalTI"
                            txtTotal.Text = GRNode.InnerText
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = GRNode.InnerText
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = GRNode.InnerText
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = GRNode.InnerText
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = GRNode.InnerText
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = GRNode.InnerText
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = GRNode.InnerText
                        ' The Chapter VI-A group is opened one level further, and its parts and
                        ' total are matched by name.
                        Case "DeductionsUndSchVIADtl"
                            If GRNode.HasChildNodes Then
                                Dim DeductionsUndSchVIANode As XmlNode
                                For DeductionsUndSchVIACnt As Integer = 0 To GRNode.ChildNodes.Count - 1
                                    DeductionsUndSchVIANode = GRNode.ChildNodes(DeductionsUndSchVIACnt)
                                    Select Case DeductionsUndSchVIANode.Name.Replace(strVar, "")
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = DeductionsUndSchVIANode.InnerText
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = DeductionsUndSchVIANode.InnerText
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = DeductionsUndSchVIANode.InnerText
                                    End Select
                                Next
                            End If
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = GRNode.InnerText
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = GRNode.InnerText
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = GRNode.InnerText
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = GRNode.InnerText
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = GRNode.InnerText
                    End Select
                End If
            Next GrNodeCnt
        End If
    End Sub

End Class
