' Reads the total-income section of a loaded return XML document into the form's text boxes. The
' routine finds the PartB-TI element through the shared XmlDoc, the prefix string strVar and the
' namespace manager nsmgr, which must all be set before it runs. It then walks that element's
' direct children, and the children of grouped elements, matching each one by its name with the
' prefix removed. Each matched value passes through Val, so a box receives a number rendered as
' text, and non-numeric content becomes 0.
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "ITR-5"

#Region "Import Data from ITR XML"
    Private Sub ImportPartB_TI()
        ' A failing statement is skipped and execution resumes at the next line, so one malformed
        ' element leaves only its own box unchanged and never stops the rest of the import.
        On Error Resume Next
        Dim objItem As XmlNode
        Dim i As Integer

        ' The "//" axis returns the first PartB-TI element found anywhere in the document,
        ' whatever its depth.
        objItem = XmlDoc.SelectSingleNode("//" + strVar + "PartB-TI", nsmgr)

        ' When the section is absent, the form keeps whatever values it already showed.
        If objItem Is Nothing Then Exit Sub

        If objItem.HasChildNodes = True Then
            Dim ccNode As XmlNode
            For i = 0 To objItem.ChildNodes.Count - 1 Step 1
                ccNode = objItem.ChildNodes.Item(i)
                If Not ccNode Is Nothing Then
                    ' Names are compared after every occurrence of strVar is removed, so if strVar
                    ' is "x:", then "x:TotalTI" matches "TotalTI". Child elements with names not
                    ' listed here are ignored.
                    Select Case ccNode.Name.Replace(strVar, "")
                        Case "IncomeFromHP"
                            ' Val reads the leading numeric text, so "1500.50" gives 1500.5 and
                            ' "abc" gives 0, and that Double is then converted back to text for
                            ' the box.
                            txtHPIncome.Text = Val(ccNode.InnerText)

                        Case "ProfBusGain"
                            If ccNode.HasChildNodes = True Then
                                Dim cchildNode As XmlNode

                                ' Each grouped element is scanned one level deeper with the same
                                ' prefix-stripping match; anything nested further is read only
                                ' through InnerText.
                                For j As Integer = 0 To ccNode.ChildNodes.Count - 1 Step 1
                                    cchildNode = ccNode.ChildNodes.Item(j)

                                    Select Case cchildNode.Name.Replace(strVar, "")
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = Val(cchildNode.InnerText)

                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = Val(cchildNode.InnerText)

                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = Val(cchildNode.InnerText)

                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = Val(cchildNode.InnerText)

                                    End Select
                                Next
                            End If


                        Case "CapGain"
                            If ccNode.HasChildNodes = True Then
                                Dim cchildNode As XmlNode

                                For j As Integer = 0 To ccNode.ChildNodes.Count - 1 Step 1
                                    cchildNode = ccNode.ChildNodes.Item(j)

                                    Select Case cchildNode.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            ' Short-term values are taken by position, not by
                                            ' name: the first to fourth child nodes fill these
                                            ' four boxes in order. The XML must therefore list
                                            ' them in that order, and a missing child makes its
                                            ' line fail and be skipped.
                                            txtSTCG15Per.Text = Val(cchildNode.ChildNodes(0).InnerText)
                                            txtSTCG30Per.Text = Val(cchildNode.ChildNodes(1).InnerText)
                                            txtSTGCAppRate.Text = Val(cchildNode.ChildNodes(2).InnerText)
                                            txtTotalSTCG.Text = Val(cchildNode.ChildNodes(3).InnerText)

                                        Case "LongTerm"
                                            ' Long-term values are likewise positional, so the
                                            ' first three children fill these three boxes in
                                            ' order.
                                            txtLTCG15Per.Text = Val(cchildNode.ChildNodes(0).InnerText)
                                            txtLTCG20Per.Text = Val(cchildNode.ChildNodes(1).InnerText)
                                            txtLTCG.Text = Val(cchildNode.ChildNodes(2).InnerText)

                                        Case "TotalCapGains"
                                            ' TotalCapGains is read by name from its own text,
                                            ' unlike the positional siblings above.
                                            txtCGIncome.Text = Val(cchildNode.InnerText)

                                    End Select
                                Next
                            End If

                        Case "IncFromOS"
                            If ccNode.HasChildNodes = True Then
                                Dim cchildNode As XmlNode

                                For j As Integer = 0 To ccNode.ChildNodes.Count - 1 Step 1
                                    cchildNode = ccNode.ChildNodes.Item(j)

                                    Select Case cchildNode.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = Val(cchildNode.InnerText)

                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = Val(cchildNode.InnerText)

                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = Val(cchildNode.InnerText)

                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = Val(cchildNode.InnerText)

                                    End Select
                                Next
                            End If


                        Case "TotalTI"
                            ' InnerText joins the text of all descendants, so these direct-child
                            ' cases give a usable number only when the element has no nested
                            ' children.
                            txtTotal.Text = Val(ccNode.InnerText)

                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = Val(ccNode.InnerText)

                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = Val(ccNode.InnerText)

                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = Val(ccNode.InnerText)

                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = Val(ccNode.InnerText)

                        ' This element and IncChargeableTaxSplRates are distinct names that feed
                        ' different boxes, txtSplIncome and txtSchSITotalIncome.
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = Val(ccNode.InnerText)

                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = Val(ccNode.InnerText)

                        Case "DeductionsUndSchVIADtl"
                            ' The deduction group holds two part values and their total; each
                            ' fills its own box and nothing is summed here.
                            If ccNode.HasChildNodes = True Then
                                Dim cchildNode As XmlNode

                                For j As Integer = 0 To ccNode.ChildNodes.Count - 1 Step 1
                                    cchildNode = ccNode.ChildNodes.Item(j)

                                    Select Case cchildNode.Name.Replace(strVar, "")
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = Val(cchildNode.InnerText)

                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = Val(cchildNode.InnerText)

                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = Val(cchildNode.InnerText)

                                    End Select
                                Next
                            End If


                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(ccNode.InnerText)

                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(ccNode.InnerText)

                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(ccNode.InnerText)

                        Case "AggregateIncome"
                            txtAggregateIncome.Text = Val(ccNode.InnerText)

                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(ccNode.InnerText)

                        ' This is the last case matched; any later sibling elements fall through
                        ' the Select without effect.
                        Case "DeemedTotIncSec115JC"
                            txtDeemedTot115JC.Text = Val(ccNode.InnerText)

                    End Select
                End If
            Next
        End If
    End Sub
#End Region

#End Region

End Class
