' Fills the form's text boxes from one section of a loaded XML document, found by a prefixed
' element name. The root element is located once by an XPath search, then its direct children and,
' for four of them, their own children are matched by local name and their InnerText is copied as
' is into a fixed text box. No value is parsed, checked or totalled here, and text boxes whose
' element is absent keep whatever they held before.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is a prefix added in front of every element name: it goes into the XPath and is
    ''' stripped from node names before matching. nsmgr must map that prefix or the search finds
    ''' nothing. Neither ByRef argument is reassigned.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error jumps to the next statement and is ignored, so a failure partway
        ' through leaves the earlier text boxes filled and carries on with the rest.
        On Error Resume Next
        ' For example, strVar "p:" and RootNodeName "Root" give the XPath "//p:Root". It matches
        ' at any depth, and only the first match in document order is used.
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no matching section the form is left entirely unchanged.
        If ParentNode Is Nothing Then Return

        If ParentNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            ' Children are visited in document order. If an element name appears twice, the later
            ' one overwrites the text box filled by the earlier one.
            For J As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(J)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only the leading
                    ' prefix, so "p:Salaries" becomes "Salaries". Text, comment and unlisted
                    ' elements match no case and are skipped.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Salaries"
                            txtSalIncome.Text = ChildNode.InnerText
                        Case "IncomeFromHP"
                            txtHPIncome.Text = ChildNode.InnerText
                        Case "ProfBusGain"
                            ' Only the direct children of this element are matched. The parent's
                            ' own InnerText is not stored, because it would join the text of all
                            ' its children.
                            If ChildNode.HasChildNodes Then
                                Dim BusGainsNode As XmlNode
                                For K As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    BusGainsNode = ChildNode.ChildNodes(K)
                                    ' Unrecognised child names are ignored, so a sub-element
                                    ' missing from the file leaves its text box unchanged.
                                    Select Case BusGainsNode.Name.Replace(strVar, "")
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = BusGainsNode.InnerText
                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = BusGainsNode.InnerText
                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = BusGainsNode.InnerText
                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = BusGainsNode.InnerText
                                        Case "ProfIncome115BBF"
                                            txtBP115BBF.Text = BusGainsNode.InnerText
                                        Case "ProfIncome115BBG"
                                            txtBP115BBG.Text = BusGainsNode.InnerText
                                    End Select
                                Next
                            End If
                        ' This block goes three levels deep. The ShortTerm and LongTerm groups are
                        ' searched one level further for their leaf elements.
                        Case "CapGain"
                            If ChildNode.HasChildNodes Then
                                Dim CGNode As XmlNode
                                For K As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    CGNode = ChildNode.ChildNodes(K)
                                    Select Case CGNode.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            ' No HasChildNodes check is needed here: for an empty
                                            ' group the count is 0, so the loop runs from 0 to -1
                                            ' and does not execute.
                                            For L As Integer = 0 To CGNode.ChildNodes.Count - 1
                                                Select Case CGNode.ChildNodes(L).Name.Replace(strVar, "")
                                                    Case "ShortTerm15Per"
                                                        txtSTCG15Per.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "ShortTerm30Per"
                                                        txtSTCG30Per.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "ShortTermAppRate"
                                                        txtSTCGAppRate.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "ShortTermSplRateDTAA"
                                                        txtSTCGDTAARate.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "TotalShortTerm"
                                                        txtTotalSTCG.Text = CGNode.ChildNodes(L).InnerText
                                                End Select
                                            Next
                                        Case "LongTerm"
                                            For L As Integer = 0 To CGNode.ChildNodes.Count - 1
                                                Select Case CGNode.ChildNodes(L).Name.Replace(strVar, "")
                                                    Case "LongTerm10Per"
                                                        txtLTCG10Per.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "LongTerm20Per"
                                                        txtLTCG20Per.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "LongTermSplRateDTAA"
                                                        txtLTCGDTAARate.Text = CGNode.ChildNodes(L).InnerText
                                                    Case "TotalLongTerm"
                                                        txtLTCG.Text = CGNode.ChildNodes(L).InnerText
                                                End Select
                                            Next
                                        ' TotalCapGains is read directly at this level, as a
                                        ' sibling of the ShortTerm and LongTerm groups rather than
                                        ' inside them.
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = CGNode.InnerText
                                    End Select
                                Next
                            End If
                        ' Same pattern as the other nested groups: each recognised direct child
                        ' fills one text box, and the group's own text is not used.
                        Case "IncFromOS"
                            If ChildNode.HasChildNodes Then
                                Dim OSNode As XmlNode
                                For K As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    OSNode = ChildNode.ChildNodes(K)
                                    Select Case OSNode.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = OSNode.InnerText
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = OSNode.InnerText
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = OSNode.InnerText
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = OSNode.InnerText
                                    End Select
                                Next
                            End If
                        ' From here on the children are read as single values, so each element's
                        ' whole InnerText goes straight into its text box.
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
                        ' These children are read at the same nested level as the groups above.
                        ' Only the three listed names fill text boxes.
                        Case "DeductionsUndSchVIADtl"
                            If ChildNode.HasChildNodes Then
                                Dim VINode As XmlNode
                                For K As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    VINode = ChildNode.ChildNodes(K)
                                    Select Case VINode.Name.Replace(strVar, "")
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = VINode.InnerText
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = VINode.InnerText
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = VINode.InnerText
                                    End Select
                                Next
                            End If
                        ' The element TotalIncome fills txtBalanceTotalIncome, while TotalTI above
                        ' fills txtTotal, so the two names must not be swapped.
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = ChildNode.InnerText
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = ChildNode.InnerText
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = ChildNode.InnerText
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = ChildNode.InnerText
                        ' This is the last recognised name. Any later child of the section is
                        ' ignored, and the method returns once every child has been visited.
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
