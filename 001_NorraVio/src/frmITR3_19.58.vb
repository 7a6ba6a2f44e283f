' Copies figures from an income-tax XML document into the text boxes of this form. The one routine
' finds a single group element, walks its direct children and sends each child's text to a text
' box chosen by the child's element name. Some children are groups themselves and are walked one
' or two levels deeper in the same way. The routine only writes to the form's controls: a box
' whose element is absent keeps whatever text it already had, and a box whose element appears
' twice ends up with the later value.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the namespace prefix, including its separator, that both the XPath query and the
    ''' name matching use. For example, with strVar "ITR3FORM:" and RootNodeName "PartB-TI", the
    ''' query becomes "//ITR3FORM:PartB-TI". nsmgr must map that prefix to a namespace for the query
    ''' to resolve.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error skips to the next statement instead of stopping the import. Values
        ' copied before a failing line stay in their boxes.
        On Error Resume Next
        ' The "//" axis searches the whole document, and only the first element that matches is
        ' used. If the query raises an error, such as an unmapped prefix, the error is skipped and
        ' Node stays Nothing, so the next line ends the import.
        Dim Node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If Node Is Nothing Then Exit Sub
        If Node.HasChildNodes Then
            Dim xNode As XmlNode
            For k = 0 To Node.ChildNodes.Count - 1
                xNode = Node.ChildNodes(k)
                If Not xNode Is Nothing Then
                    ' Every occurrence of the prefix is removed from the name before matching, so
                    ' "ITR3FORM:Salaries" is compared as "Salaries". Text, comment and unlisted
                    ' nodes match no case and are ignored.
                    Select Case (xNode.Name.Replace(strVar, ""))
                        Case "Salaries"
                            ' InnerText is the concatenated text of the element and all its
                            ' descendants, which for these leaf elements is just the value as
                            ' written in the XML. It is copied without any numeric parsing or
                            ' formatting.
                            txtSalIncome.Text = xNode.InnerText
                        Case "IncomeFromHP"
                            txtHPIncome.Text = xNode.InnerText
                        Case "ProfBusGain"
                            ' This group holds the business-income lines, so its children are
                            ' matched by their own names. The group's own InnerText is not used.
                            If xNode.HasChildNodes Then
                                Dim xNode1 As XmlNode
                                For l = 0 To xNode.ChildNodes.Count - 1
                                    xNode1 = xNode.ChildNodes(l)
                                    Select Case (xNode1.Name.Replace(strVar, ""))
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = xNode1.InnerText
                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = xNode1.InnerText
                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = xNode1.InnerText
                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = xNode1.InnerText
                                        Case "ProfIncome115BBF"
                                            txtBP115BBF.Text = xNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' Capital gains are nested two levels: this group contains ShortTerm and
                        ' LongTerm subgroups plus a total that sits directly under it.
                        Case "CapGain"
                            If xNode.HasChildNodes Then
                                Dim xNode1 As XmlNode
                                For l = 0 To xNode.ChildNodes.Count - 1
                                    xNode1 = xNode.ChildNodes(l)
                                    Select Case (xNode1.Name.Replace(strVar, ""))
                                        Case "ShortTerm"
                                            Dim xNode2 As XmlNode
                                            ' This loop has no HasChildNodes check. An empty
                                            ' subgroup has a Count of zero, so the loop body
                                            ' simply never runs.
                                            For m = 0 To xNode1.ChildNodes.Count - 1
                                                xNode2 = xNode1.ChildNodes(m)
                                                Select Case (xNode2.Name.Replace(strVar, ""))
                                                    Case "ShortTerm15Per"
                                                        ' xNode1.ChildNodes(m) is the same node as xNode2,
                                                        ' so the value read is the matched child's text.
                                                        txtSTCG15Per.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "ShortTerm30Per"
                                                        txtSTCG30Per.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "ShortTermAppRate"
                                                        txtSTCGAppRate.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "ShortTermSplRateDTAA"
                                                        txtSTCGDTAARate.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "TotalShortTerm"
                                                        txtTotalSTCG.Text = xNode1.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        Case "LongTerm"
                                            Dim xNode2 As XmlNode
                                            ' This mirrors the ShortTerm loop above, with the
                                            ' long-term rate elements mapped to their own boxes.
                                            For m = 0 To xNode1.ChildNodes.Count - 1
                                                xNode2 = xNode1.ChildNodes(m)
                                                Select Case (xNode2.Name.Replace(strVar, ""))
                                                    Case "LongTerm10Per"
                                                        txtLTCG10Per.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "LongTerm20Per"
                                                        txtLTCG20Per.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "LongTermSplRateDTAA"
                                                        txtLTCGDTAARate.Text = xNode1.ChildNodes(m).InnerText
                                                    Case "TotalLongTerm"
                                                        txtLTCG.Text = xNode1.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        ' The capital-gains total is a direct child of CapGain,
                                        ' not of either subgroup. It is therefore matched at this
                                        ' level.
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = xNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' The other-sources figures are a one-level group, read the same way as
                        ' ProfBusGain.
                        Case "IncFromOS"
                            If xNode.HasChildNodes Then
                                Dim xNode1 As XmlNode
                                For l = 0 To xNode.ChildNodes.Count - 1
                                    xNode1 = xNode.ChildNodes(l)
                                    Select Case (xNode1.Name.Replace(strVar, ""))
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = xNode1.InnerText
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = xNode1.InnerText
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = xNode1.InnerText
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = xNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' The cases from here onward are single values directly under the root
                        ' element. They are read from xNode itself without descending any further.
                        Case "TotalTI"
                            txtTotal.Text = xNode.InnerText
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = xNode.InnerText
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = xNode.InnerText
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = xNode.InnerText
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = xNode.InnerText
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = xNode.InnerText
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = xNode.InnerText
                        Case "DeductionsUndSchVIADtl"
                            ' The Chapter VI-A deduction figures are grouped, so their part totals
                            ' and overall total come from this element's children.
                            If xNode.HasChildNodes Then
                                Dim xNode1 As XmlNode
                                For l = 0 To xNode.ChildNodes.Count - 1
                                    xNode1 = xNode.ChildNodes(l)
                                    Select Case (xNode1.Name.Replace(strVar, ""))
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = xNode1.InnerText
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = xNode1.InnerText
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = xNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' The TotalIncome element fills txtBalanceTotalIncome, not a box named
                        ' after total income. Keep this pairing if the controls are renamed.
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = xNode.InnerText
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = xNode.InnerText
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = xNode.InnerText
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = xNode.InnerText
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = xNode.InnerText
                        ' This is the last mapped element. Any child name not listed in this
                        ' Select Case is skipped without an error.
                        Case "DeemedIncomeUs115JC"
                            txtDeemedTot115JC.Text = xNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
