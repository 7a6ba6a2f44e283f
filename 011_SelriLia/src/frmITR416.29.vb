' Copies values from an imported XML return into this form's controls: ImportPARTA_QD fills the
' goods-traded, raw-material and finished-product grids one row per quantity-detail element, and
' ImportPartB_TI copies single amounts into text boxes. Both locate their root element with an
' XPath made from the prefix in strVar and the root name, resolved through the caller's namespace
' manager, then strip that prefix from each child name so a Select Case can match the local name.
' Option Strict Off lets XML text be used in arithmetic and assigned to Text without explicit
' conversions. The two methods write to different controls, so neither depends on the other having
' run.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' if party the tarders/manufacture then Account details purchase and sales tarders and manufacture
    ''' </summary>
    ''' <param name="XmlDoc">output: all details imported from xml</param>
    ''' <param name="strVar">SCHEDULE-BP 'manfactr struct information</param>
    ''' <param name="RootNodeName">SCHEDULE-BP 'manfactr struct information</param>
    ''' <remarks></remarks>
    Private Sub ImportPARTA_QD(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)

        ' Any runtime error makes execution skip to the next statement instead of aborting. A bad
        ' value, such as non-numeric text in a field that gets divided, loses only that one cell,
        ' which keeps its earlier text, and the import carries on.
        On Error Resume Next
        Dim xmlnode As Xml.XmlNode
        Dim xmlnode_child_Detail As Xml.XmlNode
        Dim xmlnode_qty As Xml.XmlNode
        ' The "//" axis finds the first matching element anywhere in the document. Only that
        ' element is read, so any later element with the same name is ignored.
        xmlnode_child_Detail = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim row_cnt, k As Integer
        k = 0
        row_cnt = 0

        ' A document without this section leaves all three grids exactly as they were.
        If xmlnode_child_Detail Is Nothing Then
            Exit Sub
        End If

        ' The TradingConcern row counter is declared outside the loop over sections. If there are
        ' several TradingConcern elements, their rows follow on from each other in the
        ' goods-traded grid instead of overwriting row 0.
        Dim v As Integer = 0

        If xmlnode_child_Detail.HasChildNodes Then
            For k = 0 To xmlnode_child_Detail.ChildNodes.Count - 1
                xmlnode = xmlnode_child_Detail.ChildNodes(k)
                If xmlnode IsNot Nothing Then
                    ' Replace removes the prefix wherever it occurs in the qualified name. For
                    ' example, with a prefix "p:", "p:TradingConcern" becomes "TradingConcern".
                    ' Names that match no Case are ignored.
                    Select Case xmlnode.Name.Replace(strVar, "")
                        Case "TradingConcern"
                            '* Changes for THC-2,Point-9*/
                            If xmlnode.HasChildNodes Then
                                ' Only QuantitDet children are read here. Each non-empty
                                ' QuantitDet becomes one grid row; other siblings are skipped.
                                Dim l As Integer
                                For l = 0 To xmlnode.ChildNodes.Count - 1

                                    Select Case xmlnode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "QuantitDet"
                                            If xmlnode.ChildNodes(l).HasChildNodes Then

                                                ' The grid is grown just enough to keep one spare
                                                ' row after the row being written. Trace from
                                                ' RowCount 1: with v = 0, the test 0 >= 0 grows the
                                                ' grid to 2 and row 0 is filled. With v = 1, the
                                                ' test 1 >= 1 grows it to 3. A grid that already has
                                                ' more rows is not grown, and its existing rows are
                                                ' overwritten in place.
                                                If v >= sprGoodsTraded_Sheet1.RowCount - 1 Then
                                                    sprGoodsTraded_Sheet1.RowCount += 1
                                                End If

                                                Dim m As Integer

                                                ' Fields are matched by name, not position, so their
                                                ' order inside QuantitDet does not matter. A field
                                                ' that is absent leaves its cell unchanged.
                                                For m = 0 To xmlnode.ChildNodes(l).ChildNodes.Count - 1
                                                    Select Case xmlnode.ChildNodes(l).ChildNodes(m).Name.Replace(strVar, "")
                                                        Case "ItemName"
                                                            sprGoodsTraded_Sheet1.Cells(v, 0).Text = xmlnode.ChildNodes(l).ChildNodes(m).InnerText
                                                        Case "UnitOfMeasure"
                                                            ' The unit of measure goes through GetSetCode before
                                                            ' it is stored. The other columns take the XML text
                                                            ' exactly as it is.
                                                            sprGoodsTraded_Sheet1.Cells(v, 1).Text = GetSetCode(xmlnode.ChildNodes(l).ChildNodes(m).InnerText)
                                                        Case "OpeningStock"
                                                            sprGoodsTraded_Sheet1.Cells(v, 2).Text = xmlnode.ChildNodes(l).ChildNodes(m).InnerText
                                                        Case "PurchaseQty"
                                                            sprGoodsTraded_Sheet1.Cells(v, 3).Text = xmlnode.ChildNodes(l).ChildNodes(m).InnerText
                                                        Case "SaleQty"
                                                            sprGoodsTraded_Sheet1.Cells(v, 4).Text = xmlnode.ChildNodes(l).ChildNodes(m).InnerText
                                                        Case "ClgStock"
                                                            sprGoodsTraded_Sheet1.Cells(v, 5).Text = xmlnode.ChildNodes(l).ChildNodes(m).InnerText
                                                        Case "AnyShortExces"
                                                            sprGoodsTraded_Sheet1.Cells(v, 6).Text = xmlnode.ChildNodes(l).ChildNodes(m).InnerText
                                                    End Select
                                                Next
                                                ' The counter advances only after a non-empty
                                                ' QuantitDet. An empty one does not consume a grid
                                                ' row.
                                                v = v + 1

                                            End If
                                    End Select

                                Next
                            End If

                        Case "ManfactrConcern"
                            ' Both counters are declared inside this Case and are set back to 0
                            ' each time a ManfactrConcern element is met. If there were several
                            ' such elements, each would start writing again at row 0 of both
                            ' grids.
                            Dim v1 As Integer = 0
                            Dim v2 As Integer = 0
                            If xmlnode.HasChildNodes Then

                                For l = 0 To xmlnode.ChildNodes.Count - 1
                                    Select Case xmlnode.ChildNodes(l).Name.Replace(strVar, "")

                                        ' Raw materials and finished goods each use their own
                                        ' counter, so RawMaterial and FinishrByProd blocks can
                                        ' come in any order and still fill their grids from the
                                        ' top.
                                        Case "RawMaterial"
                                            '-Code added for setting the values for Raw material based on new XML.
                                            '- defect no 774
                                            If xmlnode.ChildNodes(l).HasChildNodes Then
                                                ' Each child of RawMaterial is checked by name. Only
                                                ' QuantitDet children produce rows, using the same
                                                ' spare-row growth rule as the goods-traded grid.
                                                For m = 0 To xmlnode.ChildNodes(l).ChildNodes.Count - 1
                                                    xmlnode_qty = xmlnode.ChildNodes(l).ChildNodes(m)
                                                    Select Case xmlnode_qty.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If xmlnode_qty.HasChildNodes Then
                                                                ' This is the same grow-by-one test as for goods
                                                                ' traded, here applied to the raw-material grid with
                                                                ' its own counter v1.
                                                                If v1 >= sprRawmaterial_Sheet1.RowCount - 1 Then
                                                                    sprRawmaterial_Sheet1.RowCount += 1
                                                                End If

                                                                Dim n As Integer
                                                                ' Columns 0 to 9 hold item, unit, opening stock,
                                                                ' purchase, previous-year consumption, sale, closing
                                                                ' stock, yield of finished product, percentage
                                                                ' yield, and shortage or excess.
                                                                For n = 0 To xmlnode_qty.ChildNodes.Count - 1
                                                                    Select Case xmlnode_qty.ChildNodes(n).Name.Replace(strVar, "")

                                                                        Case "ItemName"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 0).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 1).Text = GetSetCode(xmlnode_qty.ChildNodes(n).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 2).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 3).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "PrevYrConsum"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 4).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "SaleQty"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 5).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "ClgStock"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 6).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "yldFinisProd"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 7).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "PercentYld"
                                                                            ' With Option Strict Off, the text is converted to a
                                                                            ' number, divided by 100, and the result is stored
                                                                            ' back as text. For example, "85" is stored as 0.85.
                                                                            ' Text that is not numeric throws, and the error
                                                                            ' handler leaves the cell unchanged.
                                                                            sprRawmaterial_Sheet1.Cells(v1, 8).Text = xmlnode_qty.ChildNodes(n).InnerText / 100
                                                                        Case "AnyShortExces"
                                                                            sprRawmaterial_Sheet1.Cells(v1, 9).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                    End Select
                                                                Next
                                                                ' The raw-material row counter advances once per
                                                                ' non-empty QuantitDet, matching the row that was
                                                                ' just written.
                                                                v1 = v1 + 1

                                                            End If
                                                    End Select

                                                Next
                                            End If
                                        ' Finished goods follow the same pattern as raw materials,
                                        ' but use the finished-product grid and counter v2. Their
                                        ' column layout differs from column 4 onward.
                                        Case "FinishrByProd"
                                            '-Code added for setting the values for Finished product based on new XML.
                                            '- defect no 774
                                            If xmlnode.ChildNodes(l).HasChildNodes Then
                                                For m = 0 To xmlnode.ChildNodes(l).ChildNodes.Count - 1
                                                    xmlnode_qty = xmlnode.ChildNodes(l).ChildNodes(m)
                                                    Select Case xmlnode_qty.Name.Replace(strVar, "")
                                                        Case "QuantitDet"
                                                            If xmlnode_qty.HasChildNodes Then
                                                                ' This is the same spare-row growth, applied to the
                                                                ' finished-product grid with its own counter v2.
                                                                If v2 >= sprFinishedProduct_Sheet1.RowCount - 1 Then
                                                                    sprFinishedProduct_Sheet1.RowCount += 1
                                                                End If
                                                                Dim n As Integer
                                                                ' Columns 0 to 7 hold item, unit, opening stock,
                                                                ' purchase, previous-year manufacture, sale, closing
                                                                ' stock, and shortage or excess. No value here is
                                                                ' scaled.
                                                                For n = 0 To xmlnode_qty.ChildNodes.Count - 1
                                                                    Select Case xmlnode_qty.ChildNodes(n).Name.Replace(strVar, "")
                                                                        Case "ItemName"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 0).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "UnitOfMeasure"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 1).Text = GetSetCode(xmlnode_qty.ChildNodes(n).InnerText)
                                                                        Case "OpeningStock"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 2).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "PurchaseQty"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 3).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "PrevyrManfact"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 4).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "SaleQty"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 5).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "ClgStock"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 6).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                        Case "AnyShortExces"
                                                                            sprFinishedProduct_Sheet1.Cells(v2, 7).Text = xmlnode_qty.ChildNodes(n).InnerText
                                                                    End Select
                                                                Next
                                                                ' The finished-product counter advances once per
                                                                ' non-empty QuantitDet, mirroring v1 in the
                                                                ' raw-material branch.
                                                                v2 = v2 + 1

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
    ''' It import information of partB TI
    ''' </summary>
    ''' <param name="XmlDoc"></param>
    ''' <param name="strVar"></param>
    ''' <param name="RootNodeName"></param>
    ''' <remarks></remarks>
    Private Sub ImportPartB_TI(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' The error handler means a missing or malformed child skips only the one assignment that
        ' failed. The text box keeps whatever it showed before, and the remaining elements are
        ' still imported.
        On Error Resume Next
        Dim xmlnode_child_Detail As Xml.XmlNode
        Dim xmlnode As Xml.XmlNode
        Dim xmlnode_sub As Xml.XmlNode
        ' The root is found the same way as in ImportPARTA_QD. If it is absent, the method returns
        ' without touching any text box.
        xmlnode_child_Detail = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlnode_child_Detail Is Nothing Then
            Exit Sub
        End If
        If xmlnode_child_Detail.HasChildNodes Then
            For i As Integer = 0 To xmlnode_child_Detail.ChildNodes.Count - 1
                xmlnode = xmlnode_child_Detail.ChildNodes(i)
                ' A missing child is skipped explicitly here, in addition to the handler, so the
                ' Select Case below never sees Nothing.
                If xmlnode Is Nothing Then Continue For
                ' Each recognised element overwrites its text box. If a name appears twice, the
                ' last occurrence wins. Elements with unrecognised names are ignored, and so are
                ' children of grouped elements whose names are not listed.
                Select Case xmlnode.Name.Replace(strVar, "")
                    Case "Salaries"
                        txtSalIncome.Text = xmlnode.InnerText
                    Case "IncomeFromHP"
                        txtHPIncome.Text = xmlnode.InnerText
                    Case "ProfBusGain"
                        ' Business income is nested one level deeper. Each sub-element is matched
                        ' by its stripped name and sent to its own text box, and TotProfBusGain
                        ' fills the overall business-income box.
                        If xmlnode.HasChildNodes Then
                            For J = 0 To xmlnode.ChildNodes.Count - 1
                                xmlnode_sub = xmlnode.ChildNodes(J)
                                'Resetting the value nodes as they have been modified as fo THC1 Point 5 a,b,c,d
                                Select Case xmlnode_sub.Name.Replace(strVar, "")
                                    Case "ProfGainNoSpecBus"
                                        txtPGFromBusiness.Text = xmlnode_sub.InnerText
                                    Case "ProfGainSpecBus"
                                        txtPFFromSpeculativeBusiness.Text = xmlnode_sub.InnerText
                                    Case "ProfGainSpecifiedBus"
                                        txtPFFromSpecifiedBusiness.Text = xmlnode_sub.InnerText
                                    Case "TotProfBusGain"
                                        txtBusinessIncome.Text = xmlnode_sub.InnerText
                                End Select
                            Next J
                        End If
                    Case "CapGain"
                        If xmlnode.HasChildNodes Then
                            For J = 0 To xmlnode.ChildNodes.Count - 1
                                xmlnode_sub = xmlnode.ChildNodes(J)
                                ' Inside CapGain, ShortTerm and LongTerm are read by position,
                                ' while TotalCapGains is matched by name.
                                Select Case xmlnode_sub.Name.Replace(strVar, "")
                                    Case "ShortTerm"
                                        ' The four short-term boxes depend on the children's
                                        ' order: 0, 1, 2, 3. If there are fewer children, the item
                                        ' for a missing index is Nothing and reading its InnerText
                                        ' throws. The handler skips that line, so that box keeps
                                        ' its previous value while the earlier boxes are still
                                        ' filled.
                                        txtSTCG15Per.Text = xmlnode_sub.ChildNodes(0).InnerText 'value coming for STCG 15%
                                        txtSTCG30Per.Text = xmlnode_sub.ChildNodes(1).InnerText 'value coming for STCG 30%
                                        txtSTCGAppRate.Text = xmlnode_sub.ChildNodes(2).InnerText  'value coming for STCG else than above
                                        txtTotalSTCG.Text = xmlnode_sub.ChildNodes(3).InnerText 'value coming for total STCG
                                    Case "LongTerm"
                                        ' The long-term part uses three positional children, 0 to
                                        ' 2. Reordering the XML children would put the amounts
                                        ' into the wrong boxes without any error being raised.
                                        txtLTCG10Per.Text = xmlnode_sub.ChildNodes(0).InnerText 'value coming for LTCG 10%
                                        txtLTCG20Per.Text = xmlnode_sub.ChildNodes(1).InnerText 'value coming for LTCG else than above
                                        txtLTCG.Text = xmlnode_sub.ChildNodes(2).InnerText 'value coming for total LTCG
                                    Case "TotalCapGains"
                                        ' TotalCapGains is read as the element's full text, not a
                                        ' child. Any nested markup would have its text
                                        ' concatenated.
                                        txtCGIncome.Text = xmlnode_sub.InnerText 'value coming for income under head cg
                                End Select
                            Next
                        End If
                    Case "IncFromOS"
                        If xmlnode.HasChildNodes Then
                            For J = 0 To xmlnode.ChildNodes.Count - 1
                                xmlnode_sub = xmlnode.ChildNodes(J)
                                ' Other-source income is matched by name, so the order of its
                                ' sub-elements does not matter.
                                Select Case xmlnode_sub.Name.Replace(strVar, "")
                                    Case "OtherSrcThanOwnRaceHorse"
                                        txtOtherIncome.Text = xmlnode_sub.InnerText 'value coming for other source income
                                    Case "IncChargblSplRate"
                                        txtIncSplRate.Text = xmlnode_sub.InnerText 'value coming for tax under special rate
                                    Case "FromOwnRaceHorse"
                                        txtRaceHorseIncome.Text = xmlnode_sub.InnerText 'value coming for income from the activity of owning and maintaining race horses

                                    Case "TotIncFromOS"
                                        txtTotalOtherSourceIncome.Text = xmlnode_sub.InnerText 'value coming for income under head other sources
                                End Select
                            Next
                        End If
                    ' The remaining top-level elements are plain values copied straight into a
                    ' text box. No conversion or validation is done on them.
                    Case "TotalTI"
                        txtTotal.Text = xmlnode.InnerText  'value coming for total income before set off of losses
                    Case "CurrentYearLoss"
                        txtLossesOfCurrentYear.Text = xmlnode.InnerText
                    Case "BalanceAfterSetoffLosses"
                        txtBalanceAftSetOff.Text = xmlnode.InnerText   'value coming for balance of total income after set off if losses of current years
                    Case "BroughtFwdLossesSetoff"
                        txtBfLossesSetOff.Text = xmlnode.InnerText  'value coming for total income after set off of losses brought forward
                    Case "GrossTotalIncome"
                        txtGrossTotalIncome.Text = xmlnode.InnerText  'value coming for total gross income, in case of an individual
                    Case "IncChargeTaxSplRate111A112"
                        txtSplIncome.Text = xmlnode.InnerText   'value coming for income chargeable at special rate
                    Case "DeductionsUnder10Aor10AA"
                        txtDeduction10A.Text = xmlnode.InnerText 'value coming for deduction under section 10AA
                    Case "DeductionsUndSchVIADtl"
                        ' Chapter VI-A deductions are grouped under one element. Its parts and
                        ' their total are each matched by name.
                        If xmlnode.HasChildNodes Then
                            For J = 0 To xmlnode.ChildNodes.Count - 1
                                xmlnode_sub = xmlnode.ChildNodes(J)
                                Select Case xmlnode_sub.Name.Replace(strVar, "")
                                    Case "PartBchapterVIA"
                                        txtDeductVIAI.Text = xmlnode_sub.InnerText
                                    Case "PartCchapterVIA"
                                        txtDeductVIAII.Text = xmlnode_sub.InnerText

                                    Case "TotDeductUndSchVIA"
                                        txtDeductionChapVIA.Text = xmlnode_sub.InnerText
                                End Select
                            Next
                        End If

                    ' TotalIncome and TotalTI are different elements feeding different boxes.
                    ' TotalTI fills the total before loss set-off, while TotalIncome fills the
                    ' balance after deductions.
                    Case "TotalIncome"
                        txtBalanceTotalIncome.Text = xmlnode.InnerText   'value coming for balance of total income after deductions chapter vi a
                    Case "IncChargeableTaxSplRates"
                        txtSchSITotalIncome.Text = xmlnode.InnerText    'value coming for schedule total income which will be charged under special rates
                    Case "NetAgricultureIncomeOrOtherIncomeForRate"
                        txtAgriIncome.Text = xmlnode.InnerText 'value coming for total agriculture income or other income for purpose of rate
                    Case "AggregateIncome"
                        txtAggregateIncome.Text = xmlnode.InnerText  'value coming for aggregate income
                    ' This is the last recognised element. Elements after it are still looped over
                    ' but do not match any Case.
                    Case "LossesOfCurrentYearCarriedFwd"
                        txtLossesOfCrYear.Text = xmlnode.InnerText 'value coming for losses of current year carried forward
                End Select

            Next
        End If
    End Sub

End Class
