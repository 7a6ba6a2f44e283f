' Copies the Part B total-income figures from a loaded XML return into the form's text boxes. One
' procedure finds the section by name, walks its direct children and any nested children, and
' writes each recognised element's number into a fixed text box. Elements it does not recognise
' are ignored, and text boxes with no matching element keep whatever they already held.
Imports System.Drawing.Text
Imports Microsoft.Office.Interop
Imports System.Xml

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of RootNodeName in the XPath and removed from every child name before
    ''' matching, so nsmgr must resolve whatever strVar contributes to the query. XmlDoc and nsmgr
    ''' are only read here.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any run-time error skips to the next statement instead of aborting the import, so one
        ' bad element leaves only its own text box unchanged.
        On Error Resume Next
        Dim nodes As XmlNode
        Dim node As XmlNode
        Dim i, j As Integer
        Dim Childs As XmlNode
        ' The "//" query returns the first matching element anywhere in the document, so only one
        ' section is imported even if several exist. If nothing matches, the procedure returns
        ' without touching the form.
        nodes = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nodes Is Nothing Then
            Exit Sub
        End If
        If nodes.HasChildNodes Then
            For i = 0 To nodes.ChildNodes.Count - 1 Step 1
                node = nodes.ChildNodes(i)
                If Not node Is Nothing Then
                    ' Replace removes every occurrence of the prefix in the name, not only a
                    ' leading one, and the case labels are compared against the bare remainder.
                    Select Case (node.Name.Replace(strVar, ""))
                        Case "IncomeFromHP"
                            ' Val reads only the leading number and returns 0 for text that does
                            ' not start with one. For example, "1,200" gives 1 and "12345.50"
                            ' gives 12345.5, which is then shown as "12345.5".
                            txtHPIncome.Text = Val(node.InnerText)
                        Case "ProfBusGain"
                            ' Each group element is matched one level deep by child name, so the
                            ' order of its children does not matter.
                            If node.HasChildNodes Then
                                For j = 0 To node.ChildNodes.Count - 1 Step 1
                                    Childs = node.ChildNodes(j)
                                    Select Case (Childs.Name.Replace(strVar, ""))
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = Val(Childs.InnerText)
                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = Val(Childs.InnerText)
                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = Val(Childs.InnerText)
                                        Case "UnderSecBBF"
                                            txt115BBF.Text = Val(Childs.InnerText)
                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = Val(Childs.InnerText)
                                    End Select
                                Next
                            End If
                        Case "CapGain"
                            If node.HasChildNodes Then
                                For j = 0 To node.ChildNodes.Count - 1 Step 1
                                    Childs = node.ChildNodes(j)
                                    Select Case (Childs.Name.Replace(strVar, ""))
                                        Case "ShortTerm"
                                            ' Unlike the other groups, ShortTerm is read by
                                            ' position, so its first four children must appear in
                                            ' exactly this order. If a child is missing, Item
                                            ' returns Nothing, the InnerText access fails, and the
                                            ' error handler leaves that text box and any later
                                            ' ones in this branch unchanged.
                                            txtSTCG15Per.Text = Val(Childs.ChildNodes.Item(0).InnerText)
                                            txtSTCG30Per.Text = Val(Childs.ChildNodes.Item(1).InnerText)
                                            txtSTGCAppRate.Text = Val(Childs.ChildNodes.Item(2).InnerText)
                                            txtTotalSTCG.Text = Val(Childs.ChildNodes.Item(3).InnerText)
                                        Case "LongTerm"
                                            ' LongTerm is also positional: its first three
                                            ' children map in order to the 15 per cent, 20 per
                                            ' cent and total boxes.
                                            txtLTCG15Per.Text = Val(Childs.ChildNodes.Item(0).InnerText)
                                            txtLTCG20Per.Text = Val(Childs.ChildNodes.Item(1).InnerText)
                                            txtLTCG.Text = Val(Childs.ChildNodes.Item(2).InnerText)
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = Val(Childs.InnerText)
                                    End Select
                                Next
                            End If
                        Case "IncFromOS"
                            If node.HasChildNodes Then
                                For j = 0 To node.ChildNodes.Count - 1 Step 1
                                    Childs = node.ChildNodes(j)
                                    Select Case (Childs.Name.Replace(strVar, ""))
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = Val(Childs.InnerText)
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = Val(Childs.InnerText)
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = Val(Childs.InnerText)
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = Val(Childs.InnerText)
                                    End Select
                                Next
                            End If
                        ' The top-level totals below are single elements whose whole inner text is
                        ' parsed, so a total that unexpectedly contains child elements gives the
                        ' concatenated text, which Val reads only up to the first non-numeric
                        ' character.
                        Case "TotalTI"
                            txtTotal.Text = Val(node.InnerText)
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = Val(node.InnerText)
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = Val(node.InnerText)
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = Val(node.InnerText)
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = Val(node.InnerText)
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = Val(node.InnerText)
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = Val(node.InnerText)
                        ' Chapter VI-A deductions are nested like the income groups and matched by
                        ' child name, so a missing part leaves its text box untouched.
                        Case "DeductionsUndSchVIADtl"
                            If node.HasChildNodes Then
                                For j = 0 To node.ChildNodes.Count - 1 Step 1
                                    Childs = node.ChildNodes(j)
                                    Select Case (Childs.Name.Replace(strVar, ""))
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = Val(Childs.InnerText)
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = Val(Childs.InnerText)
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = Val(Childs.InnerText)
                                    End Select
                                Next
                            End If
                        ' TotalIncome and IncChargeableTaxSplRates fill different boxes from
                        ' GrossTotalIncome, so each total must be present in its own element to be
                        ' shown.
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(node.InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(node.InnerText)
                        Case "IncChargeableTaxNormalRates"
                            txtIncChargeableNormalRate.Text = Val(node.InnerText)
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(node.InnerText)
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(node.InnerText)
                        ' The last recognised element; any other element under the section falls
                        ' through the Select Case with no effect.
                        Case "DeemedTotIncSec115JB"
                            txtDeemedncome115JB.Text = Val(node.InnerText)
                    End Select
                End If
            Next
        End If

    End Sub
End Class
