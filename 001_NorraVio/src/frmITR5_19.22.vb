' Copies the total-income figures of a loaded return XML into the form's text boxes.
' ImportPartB_TI finds the PartB-TI element, walks its direct children and matches each by its
' name with the strVar prefix removed. The ProfBusGain, CapGain, IncFromOS and
' DeductionsUndSchVIADtl groups are walked one level deeper. The XPath and every name match are
' built from strVar, so XmlDoc, nsmgr and strVar must be set before the call. Every value passes
' through Val, so the boxes receive numbers rather than the raw XML text.
Imports System.Xml
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    Private Sub ImportPartB_TI()
        ' Any runtime error skips only the failing statement, so a malformed or short element
        ' leaves that text box with its previous content and the import carries on with the next
        ' field.
        On Error Resume Next
        Dim PartB_TINodeList As XmlNode
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match, so any later PartB-TI element is ignored.
        PartB_TINodeList = XmlDoc.SelectSingleNode("//" & strVar & "PartB-TI", nsmgr)
        ' With no PartB-TI element nothing is written and every text box keeps what it held.
        If PartB_TINodeList Is Nothing Then Exit Sub
        If PartB_TINodeList.HasChildNodes Then
            For i As Integer = 0 To PartB_TINodeList.ChildNodes.Count - 1
                Dim nodeItem As XmlNode = PartB_TINodeList.ChildNodes(i)
                If nodeItem IsNot Nothing Then
                    ' Removing strVar turns a prefixed name into its plain form, such as
                    ' "IncomeFromHP". Names not listed here fall through and are ignored. Child
                    ' order does not matter, and if an element repeats, the last one read
                    ' overwrites the earlier value.
                    Select Case nodeItem.Name.Replace(strVar, "")
                        Case "IncomeFromHP"
                            ' Val reads only the leading numeric part and gives 0 for empty or
                            ' non-numeric text. For example, "1500.00" becomes 1500 and shows as
                            ' "1500", and "12abc" becomes 12.
                            txtHPIncome.Text = Val(nodeItem.InnerText)
                        Case "ProfBusGain"
                            ' An empty ProfBusGain element writes nothing, so these five boxes
                            ' keep their earlier values.
                            If nodeItem.HasChildNodes Then
                                For j As Integer = 0 To nodeItem.ChildNodes.Count - 1
                                    Dim nodeItem1 As XmlNode = nodeItem.ChildNodes(j)
                                    Select Case nodeItem1.Name.Replace(strVar, "")
                                        Case "ProfGainNoSpecBus" : txtPGFromBusiness.Text = Val(nodeItem1.InnerText)
                                        Case "ProfGainSpecBus" : txtPFFromSpeculativeBusiness.Text = Val(nodeItem1.InnerText)
                                        Case "ProfGainSpecifiedBus" : txtPFFromSpecifiedBusiness.Text = Val(nodeItem1.InnerText)
                                        Case "UnderSecBBF" : txtBP115BBF.Text = Val(nodeItem1.InnerText)
                                        Case "TotProfBusGain" : txtBusinessIncome.Text = Val(nodeItem1.InnerText)
                                    End Select
                                Next
                            End If
                        Case "CapGain"
                            If nodeItem.HasChildNodes Then
                                For j As Integer = 0 To nodeItem.ChildNodes.Count - 1
                                    Dim nodeItem1 As XmlNode = nodeItem.ChildNodes(j)
                                    Select Case nodeItem1.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            ' ShortTerm children are read by position, not by
                                            ' name, so indexes 0 to 4 must come in exactly this
                                            ' order or values land in the wrong boxes. If fewer
                                            ' than five children exist, the missing index yields
                                            ' Nothing, and the resulting error is skipped, leaving
                                            ' that box unchanged.
                                            txtSTCG15Per.Text = Val(nodeItem1.ChildNodes(0).InnerText)
                                            txtSTCG30Per.Text = Val(nodeItem1.ChildNodes(1).InnerText)
                                            txtSTGCAppRate.Text = Val(nodeItem1.ChildNodes(2).InnerText)
                                            txtSTCGDTAARate.Text = Val(nodeItem1.ChildNodes(3).InnerText)
                                            txtTotalSTCG.Text = Val(nodeItem1.ChildNodes(4).InnerText)
                                        Case "LongTerm"
                                            ' LongTerm is read the same positional way, with four
                                            ' children at indexes 0 to 3.
                                            txtLTCG15Per.Text = Val(nodeItem1.ChildNodes(0).InnerText)
                                            txtLTCG20Per.Text = Val(nodeItem1.ChildNodes(1).InnerText)
                                            txtLTCGDTAARate.Text = Val(nodeItem1.ChildNodes(2).InnerText)
                                            txtLTCG.Text = Val(nodeItem1.ChildNodes(3).InnerText)
                                        ' TotalCapGains, unlike its two siblings, is matched by
                                        ' name and read as a single value.
                                        Case "TotalCapGains" : txtCGIncome.Text = Val(nodeItem1.InnerText)
                                    End Select
                                Next
                            End If
                        Case "IncFromOS"
                            If nodeItem.HasChildNodes Then
                                For j As Integer = 0 To nodeItem.ChildNodes.Count - 1
                                    Dim nodeItem1 As XmlNode = nodeItem.ChildNodes(j)
                                    Select Case nodeItem1.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse" : txtOtherIncome.Text = Val(nodeItem1.InnerText)
                                        Case "IncChargblSplRate" : txtIncSplRate.Text = Val(nodeItem1.InnerText)
                                        Case "FromOwnRaceHorse" : txtRaceHorseIncome.Text = Val(nodeItem1.InnerText)
                                        Case "TotIncFromOS" : txtTotalOtherSourceIncome.Text = Val(nodeItem1.InnerText)
                                    End Select
                                Next
                            End If
                        ' From here on, single-value elements are read from their own InnerText.
                        ' If such an element held child elements, their texts would be joined
                        ' together, and Val would keep only the leading number.
                        Case "TotalTI"
                            txtTotal.Text = Val(nodeItem.InnerText)
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = Val(nodeItem.InnerText)
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = Val(nodeItem.InnerText)
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = Val(nodeItem.InnerText)
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = Val(nodeItem.InnerText)
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = Val(nodeItem.InnerText)
                        Case "IncNtFrmngPartOfTotalInc"
                            txtIncNtFrmngPartOfTotalInc.Text = Val(nodeItem.InnerText)
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = Val(nodeItem.InnerText)
                        Case "IncInvstmntFundRefrd"
                            txtIncInvstmntFundRefrd.Text = Val(nodeItem.InnerText)
                        Case "IncBusTrustRefrd"
                            txtIncBusTrustRefrd.Text = Val(nodeItem.InnerText)
                        Case "DeductionsUndSchVIADtl"
                            ' The Chapter VI-A group has the same shape as the groups above:
                            ' matched children fill their boxes, and unknown children are ignored.
                            If nodeItem.HasChildNodes Then
                                For j As Integer = 0 To nodeItem.ChildNodes.Count - 1
                                    Dim nodeItem1 As XmlNode = nodeItem.ChildNodes(j)
                                    Select Case nodeItem1.Name.Replace(strVar, "")
                                        Case "PartBchapterVIA" : txtDeductVIAI.Text = Val(nodeItem1.InnerText)
                                        Case "PartCchapterVIA" : txtDeductVIAII.Text = Val(nodeItem1.InnerText)
                                        Case "TotDeductUndSchVIA" : txtDeductionChapVIA.Text = Val(nodeItem1.InnerText)
                                    End Select
                                Next
                            End If
                        ' TotalIncome fills txtBalanceTotalIncome, while TotalTI above fills
                        ' txtTotal, so the two totals stay in separate boxes.
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(nodeItem.InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(nodeItem.InnerText)
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(nodeItem.InnerText)
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = Val(nodeItem.InnerText)
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(nodeItem.InnerText)
                        ' This is the last recognised name. Any further PartB-TI children are
                        ' skipped, and the method ends without returning a status.
                        Case "DeemedTotIncSec115JC"
                            txtDeemedTot115JC.Text = Val(nodeItem.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
End Class
