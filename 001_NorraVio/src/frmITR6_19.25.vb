' Copies numeric values from one XML subtree into the form's text boxes when a saved return is
' loaded. The method finds the subtree's root element by XPath, walks its direct children and
' picks a text box by each child's name once the caller's prefix is removed. Grouped children are
' walked one level deeper in the same way, except the short- and long-term capital gain groups,
' which are read by child position. Unrecognised elements are ignored, and text boxes with no
' matching element keep their earlier contents.
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nsmgr must map any namespace prefix carried in strVar, because the XPath query below
    ''' resolves prefixes through it; strVar is also removed from every element name before
    ''' matching.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as reading a child index that does not exist, skips only the
        ' failing statement and the import carries on. One malformed element therefore leaves its
        ' text box unchanged instead of stopping the method.
        On Error Resume Next
        Dim objNodeList As XmlNode, objChildList As XmlNode
        ' The leading "//" selects the first element with this name at any depth, so with strVar
        ' "ns:" and RootNodeName "TI" the query is "//ns:TI".
        objNodeList = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        ' Without the root element there is nothing to import, and every text box is left as it
        ' was.
        If objNodeList Is Nothing Then
            Exit Sub
        End If
        If objNodeList.HasChildNodes = True Then
            For i = 0 To objNodeList.ChildNodes.Count - 1
                objChildList = objNodeList.ChildNodes(i)
                If objChildList Is Nothing Then Continue For
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, so "ns:TotalTI" is matched as "TotalTI".
                    Select Case objChildList.Name.Replace(strVar, "")
                        Case "IncomeFromHP"
                            ' Val reads the leading numeric part of the text and gives 0 when
                            ' there is none. For example, "45000" gives 45000, "12.5abc" gives
                            ' 12.5 and an empty element gives 0. The resulting Double is turned
                            ' back into text for the box.
                            txtHPIncome.Text = Val(objChildList.InnerText)
                        Case "ProfBusGain"
                            ' Children of this group are matched by name, so their order in the
                            ' XML does not matter, and a repeated name overwrites the earlier
                            ' value.
                            If objChildList.HasChildNodes = True Then
                                For j = 0 To objChildList.ChildNodes.Count - 1
                                    Dim objChildChildList As XmlNode = objChildList.ChildNodes(j)
                                    Select Case objChildChildList.Name.Replace(strVar, "")
                                    Case "ProfGainNoSpecBus"
                                        txtPGFromBusiness.Text = Val(objChildChildList.InnerText)
                                    Case "ProfGainSpecBus"
                                        txtPFFromSpeculativeBusiness.Text = Val(objChildChildList.InnerText)
                                    Case "ProfGainSpecifiedBus"
                                        txtPFFromSpecifiedBusiness.Text = Val(objChildChildList.InnerText)
                                    Case "IncChrgblTaxSplRate"
                                        txt115BBF.Text = Val(objChildChildList.InnerText)
                                    Case "TotProfBusGain"
                                        txtBusinessIncome.Text = Val(objChildChildList.InnerText)
                                End Select
                                Next
                            End If
                        Case "CapGain"
                            If objChildList.HasChildNodes = True Then
                                For j = 0 To objChildList.ChildNodes.Count - 1
                                    Dim objChildChildList As XmlNode = objChildList.ChildNodes(j)
                                    Select Case objChildChildList.Name.Replace(strVar, "")
                                    ' The five short-term values are taken by position, not name,
                                    ' so children 0 to 4 must appear in exactly this order. If
                                    ' there are fewer children, the missing reads fail and are
                                    ' skipped under the error handler.
                                    Case "ShortTerm"
                                        txtSTCG15Per.Text = Val(objChildChildList.ChildNodes(0).InnerText)
                                        txtSTCG30Per.Text = Val(objChildChildList.ChildNodes(1).InnerText)
                                        txtSTGCAppRate.Text = Val(objChildChildList.ChildNodes(2).InnerText)
                                        txtSTCGDTAARate.Text = Val(objChildChildList.ChildNodes(3).InnerText)
                                        txtTotalSTCG.Text = Val(objChildChildList.ChildNodes(4).InnerText)
                                    ' The same positional rule applies here with four children,
                                    ' indexes 0 to 3.
                                    Case "LongTerm"
                                        txtLTCG15Per.Text = Val(objChildChildList.ChildNodes(0).InnerText)
                                        txtLTCG20Per.Text = Val(objChildChildList.ChildNodes(1).InnerText)
                                        txtLTCGDTAARate.Text = Val(objChildChildList.ChildNodes(2).InnerText)
                                        txtLTCG.Text = Val(objChildChildList.ChildNodes(3).InnerText)
                                    ' The total is copied as stored in the XML; nothing here
                                    ' recomputes it from the short- and long-term boxes.
                                    Case "TotalCapGains"
                                        txtCGIncome.Text = Val(objChildChildList.InnerText)
                                End Select
                                Next
                            End If
                        Case "IncFromOS"
                            If objChildList.HasChildNodes = True Then
                                For j = 0 To objChildList.ChildNodes.Count - 1
                                    Dim objChildChildList As XmlNode = objChildList.ChildNodes(j)
                                    Select Case objChildChildList.Name.Replace(strVar, "")
                                    Case "OtherSrcThanOwnRaceHorse"
                                        txtOtherIncome.Text = Val(objChildChildList.InnerText)
                                    Case "IncChargblSplRate"
                                        txtIncSplRate.Text = Val(objChildChildList.InnerText)
                                    Case "FromOwnRaceHorse"
                                        txtRaceHorseIncome.Text = Val(objChildChildList.InnerText)
                                    Case "TotIncFromOS"
                                        txtTotalOtherSourceIncome.Text = Val(objChildChildList.InnerText)
                                End Select
                                Next
                            End If
                        ' Top-level totals like this one are copied as they stand; no figure in
                        ' this method is derived from any other.
                        Case "TotalTI"
                            txtTotal.Text = Val(objChildList.InnerText)
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = Val(objChildList.InnerText)
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = Val(objChildList.InnerText)
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = Val(objChildList.InnerText)
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = Val(objChildList.InnerText)
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = Val(objChildList.InnerText)
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = Val(objChildList.InnerText)
                        Case "DeductionsUndSchVIADtl"
                            If objChildList.HasChildNodes = True Then
                                For j = 0 To objChildList.ChildNodes.Count - 1
                                    Dim objChildChildList As XmlNode = objChildList.ChildNodes(j)
                                    Select Case objChildChildList.Name.Replace(strVar, "")
                                    Case "PartBchapterVIA"
                                        txtDeductVIAI.Text = Val(objChildChildList.InnerText)
                                    Case "PartCchapterVIA"
                                        txtDeductVIAII.Text = Val(objChildChildList.InnerText)
                                    Case "TotDeductUndSchVIA"
                                        txtDeductionChapVIA.Text = Val(objChildChildList.InnerText)
                                End Select
                                Next
                            End If
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(objChildList.InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(objChildList.InnerText)
                        Case "IncChargeableTaxNormalRates"
                            txtIncChargeableNormalRate.Text = Val(objChildList.InnerText)
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(objChildList.InnerText)
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(objChildList.InnerText)
                        ' A child whose name fits none of these labels falls through the Select
                        ' without effect.
                        Case "DeemedTotIncSec115JB"
                            txtDeemedncome115JB.Text = Val(objChildList.InnerText)
                    End Select
            Next
        End If
    End Sub
End Class
