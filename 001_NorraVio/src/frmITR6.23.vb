' Loads one section of an XML return document into this form's text boxes. The sub finds a single
' root element by XPath and walks its direct children. For a few grouped children it walks one
' level further. It copies each recognised element's numeric value into the matching text box.
' Element names are compared after the given prefix string is stripped out, so one Select Case
' mapping serves for the names as they appear in the document. Errors are suppressed for the whole
' sub, so a statement that fails is skipped and the next element is still processed.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

#Region "Import Sub Routines"

    ''' <summary>
    ''' strVar is used both as the prefix in the XPath and as the text removed from each element
    ''' name; for example, strVar "p:" with RootNodeName "X" searches "//p:X". nsmgr must already
    ''' map any prefix used in that path.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With this in force, a failing statement such as reading a missing child's InnerText is
        ' skipped, and its text box keeps whatever it held before.
        On Error Resume Next
        Dim nodeRoot As XmlNode
        ' The "//" axis searches the whole document, and only the first matching element is used.
        nodeRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodeRoot Is Nothing Then
            Exit Sub
        End If
        Dim chilnode As XmlNode
        If nodeRoot.HasChildNodes Then
            For childcnt As Integer = 0 To nodeRoot.ChildNodes.Count - 1
                chilnode = nodeRoot.ChildNodes(childcnt)
                If Not chilnode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one; "p:TotalTI" with strVar "p:" becomes "TotalTI". Names matching no Case
                    ' are ignored, and if an element appears twice, the later one overwrites the
                    ' earlier value.
                    Select Case chilnode.Name.Replace(strVar, "")
                        Case "IncomeFromHP"
                            ' Val reads only the leading numeric part of the text and gives 0 when
                            ' there is none; "12,345" yields 12 because parsing stops at the
                            ' comma. The resulting Double is converted back to a string for the
                            ' text box.
                            txtHPIncome.Text = Val(chilnode.InnerText)

                        Case "ProfBusGain"
                            ' Grouped elements are not read as a whole; each of their children is
                            ' matched by name, again after the prefix is stripped.
                            If chilnode.HasChildNodes Then

                                For childcnt1 As Integer = 0 To chilnode.ChildNodes.Count - 1
                                    Dim childnode1 As XmlNode
                                    childnode1 = chilnode.ChildNodes(childcnt1)
                                    Select Case childnode1.Name.Replace(strVar, "")
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = Val(childnode1.InnerText)
                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = Val(childnode1.InnerText)
                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = Val(childnode1.InnerText)
                                        Case "UnderSecBBF"
                                            txt115BBF.Text = Val(childnode1.InnerText)
                                        Case "UnderSecBBG"
                                            txt115BBG.Text = Val(childnode1.InnerText)
                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = Val(childnode1.InnerText)
                                    End Select
                                Next
                            End If
                        Case "CapGain"
                            If chilnode.HasChildNodes Then

                                ' Capital gains mixes two styles: the ShortTerm and LongTerm
                                ' groups are read by position, while TotalCapGains is matched by
                                ' name.
                                For childcnt1 As Integer = 0 To chilnode.ChildNodes.Count - 1
                                    Dim childnode1 As XmlNode
                                    childnode1 = chilnode.ChildNodes(childcnt1)
                                    Select Case childnode1.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            ' These five children are taken by index, not by name,
                                            ' so the document must list them in exactly this
                                            ' order. If there are fewer than five children,
                                            ' reading the missing one fails, and only that box is
                                            ' left unchanged.
                                            txtSTCG15Per.Text = Val(childnode1.ChildNodes(0).InnerText) 'STCG15PerAmt
                                            txtSTCG30Per.Text = Val(childnode1.ChildNodes(1).InnerText) 'STCG30PerAmt
                                            txtSTGCAppRate.Text = Val(childnode1.ChildNodes(2).InnerText) 'STGCAppRate
                                            txtSTCGDTAARate.Text = Val(childnode1.ChildNodes(3).InnerText) 'STGCDTAAAppRate
                                            txtTotalSTCG.Text = Val(childnode1.ChildNodes(4).InnerText) 'TotalSTCG
                                        Case "LongTerm"
                                            ' LongTerm is read the same way by position, but with
                                            ' four children: indexes 0 to 3 fill the 15 percent,
                                            ' 20 percent, DTAA-rate and total boxes.
                                            txtLTCG15Per.Text = Val(childnode1.ChildNodes(0).InnerText) 'LTCG15PerAmt
                                            txtLTCG20Per.Text = Val(childnode1.ChildNodes(1).InnerText) 'LTCG20PerAmt
                                            txtLTCGDTAARate.Text = Val(childnode1.ChildNodes(2).InnerText) 'LTCGDTAAAppRate
                                            txtLTCG.Text = Val(childnode1.ChildNodes(3).InnerText)  'TotalLTCG
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = Val(childnode1.InnerText)
                                    End Select
                                Next
                            End If
                        Case "IncFromOS"
                            If chilnode.HasChildNodes Then

                                For childcnt1 As Integer = 0 To chilnode.ChildNodes.Count - 1
                                    Dim childnode1 As XmlNode
                                    childnode1 = chilnode.ChildNodes(childcnt1)

                                    Select Case childnode1.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = Val(childnode1.InnerText)
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = Val(childnode1.InnerText)
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = Val(childnode1.InnerText)
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = Val(childnode1.InnerText)
                                    End Select
                                Next
                            End If

                        ' From here on, each Case takes a single value straight from a direct
                        ' child of the root element.
                        Case "TotalTI"
                            txtTotal.Text = Val(chilnode.InnerText)
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = Val(chilnode.InnerText)
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = Val(chilnode.InnerText)
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = Val(chilnode.InnerText)
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = Val(chilnode.InnerText)
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = Val(chilnode.InnerText)
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = Val(chilnode.InnerText)
                        Case "DeductionsUndSchVIADtl"
                            ' The deduction group holds three figures. The two Chapter VI-A parts
                            ' and their total are each copied as imported, and the total is not
                            ' recomputed from the parts.
                            If chilnode.HasChildNodes Then
                                For childcnt1 As Integer = 0 To chilnode.ChildNodes.Count - 1
                                    Dim childnode1 As XmlNode
                                    childnode1 = chilnode.ChildNodes(childcnt1)
                                    Select Case childnode1.Name.Replace(strVar, "")
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = Val(childnode1.InnerText) 'C1
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = Val(childnode1.InnerText) 'C2
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = Val(childnode1.InnerText) 'D 
                                    End Select
                                Next
                            End If
                        ' The remaining elements are also copied without cross-checks, so the
                        ' boxes show the document's own totals even when they disagree with the
                        ' component figures loaded above.
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(chilnode.InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(chilnode.InnerText)
                        Case "IncChargeableTaxNormalRates"
                            txtIncChargeableNormalRate.Text = Val(chilnode.InnerText)
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(chilnode.InnerText)
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(chilnode.InnerText)
                        Case "DeemedTotIncSec115JB"
                            txtDeemedncome115JB.Text = Val(chilnode.InnerText)


                    End Select
                End If
            Next
        End If
    End Sub

#End Region

End Class
