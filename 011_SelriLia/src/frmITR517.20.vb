' Fills the form's text boxes from one section of a loaded XML return. ImportPartB_TI finds the
' first element named with the prefix strVar followed by "PartB-TI", searching the shared XmlDoc
' through nsmgr. It then walks that element's direct children, strips the prefix from each child's
' name, and copies the number in each recognized child into its matching text box. Some children
' are groups whose own children are read the same way, one level deeper. The capital gain groups
' are read by position rather than by name. XmlDoc, nsmgr and strVar must be set before the call.
Imports System.Xml

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    Private Sub ImportPartB_TI()
        ' With this handler, a statement that raises an error is skipped and the import goes on
        ' with the next one. Boxes filled before the error keep their new values, and boxes whose
        ' statement failed keep their old ones.
        On Error Resume Next
        ' "//" searches the whole document at any depth, and strVar goes in front of the name.
        ' With a prefix such as "p:", the path becomes "//p:PartB-TI", and that prefix is resolved
        ' through nsmgr.
        Dim nodelist As XmlNode = XmlDoc.SelectSingleNode("//" & Me.strVar & "PartB-TI", nsmgr)
        ' With no such section, the sub returns and every text box stays as it was.
        If nodelist Is Nothing Then
            Exit Sub
        End If

        If nodelist.HasChildNodes Then
            Dim node As XmlNode
            For i As Integer = 0 To nodelist.ChildNodes.Count - 1
                node = nodelist.ChildNodes(i)
                If Not node Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, so matching uses
                    ' the bare element name. Names not listed below fall through, and nothing is
                    ' done for them.
                    Select Case node.Name.Replace(Me.strVar, "")
                        Case "IncomeFromHP"

                            ' Val reads the leading numeric part of the text, giving 0 when there
                            ' is none. For example, "1500" gives 1500 and "abc" gives 0. The
                            ' resulting Double is converted back to text for the box.
                            txtHPIncome.Text = Val(node.InnerText)

                        ' Business income is a group, and its children are matched by name, so
                        ' their order in the XML does not matter.
                        Case "ProfBusGain"
                            If node.HasChildNodes Then

                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim node10 As XmlNode
                                    node10 = node.ChildNodes(j)
                                    Select Case node10.Name.Replace(Me.strVar, "")
                                        Case "ProfGainNoSpecBus"

                                            txtPGFromBusiness.Text = Val(node10.InnerText)
                                        Case "ProfGainSpecBus"

                                            txtPFFromSpeculativeBusiness.Text = Val(node10.InnerText)

                                        Case "ProfGainSpecifiedBus"

                                            txtPFFromSpecifiedBusiness.Text = Val(node10.InnerText)

                                        Case "UnderSecBBF"

                                            txtBP115BBF.Text = Val(node10.InnerText)

                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = Val(node10.InnerText)
                                    End Select

                                Next
                            End If
                        Case "CapGain"
                            If node.HasChildNodes Then

                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim node10 As XmlNode
                                    node10 = node.ChildNodes(j)
                                    Select Case node10.Name.Replace(Me.strVar, "")
                                        Case "ShortTerm"

                                            ' Short-term gains are read by position: children 0 to
                                            ' 3 go to the 15%, 30%, applicable-rate and total
                                            ' boxes. If a child is missing, that statement fails
                                            ' and the error handler moves on to the next
                                            ' statement.
                                            txtSTCG15Per.Text = Val(node10.ChildNodes(0).InnerText)

                                            txtSTCG30Per.Text = Val(node10.ChildNodes(1).InnerText)


                                            txtSTGCAppRate.Text = Val(node10.ChildNodes(2).InnerText)

                                            txtTotalSTCG.Text = Val(node10.ChildNodes(3).InnerText)
                                        Case "LongTerm"

                                            ' Long-term gains are likewise read by position, with
                                            ' children 0 to 2 going to the 15%, 20% and total
                                            ' boxes.
                                            txtLTCG15Per.Text = Val(node10.ChildNodes(0).InnerText)

                                            txtLTCG20Per.Text = Val(node10.ChildNodes(1).InnerText)

                                            txtLTCG.Text = Val(node10.ChildNodes(2).InnerText)

                                        Case "TotalCapGains"

                                            txtCGIncome.Text = Val(node10.InnerText)

                                    End Select

                                Next
                            End If
                        ' Other-source income is a named group handled like business income.
                        Case "IncFromOS"
                            If node.HasChildNodes Then

                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim node10 As XmlNode
                                    node10 = node.ChildNodes(j)
                                    Select Case node10.Name.Replace(Me.strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"

                                            txtOtherIncome.Text = Val(node10.InnerText)

                                        Case "IncChargblSplRate"

                                            txtIncSplRate.Text = Val(node10.InnerText)

                                        Case "FromOwnRaceHorse"

                                            txtRaceHorseIncome.Text = Val(node10.InnerText)

                                        Case "TotIncFromOS"

                                            txtTotalOtherSourceIncome.Text = Val(node10.InnerText)

                                    End Select

                                Next
                            End If
                        ' From here on, most entries are single values taken from the child's own
                        ' text rather than from nested elements.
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
                        ' Chapter VI-A deductions form a nested group. Its three children are
                        ' matched by name and fill the two part boxes and the total box.
                        Case "DeductionsUndSchVIADtl"
                            If node.HasChildNodes Then
                                Dim node10 As XmlNode
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    node10 = node.ChildNodes(j)
                                    Select Case node10.Name.Replace(Me.strVar, "")
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = Val(node10.InnerText)
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = Val(node10.InnerText)
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = Val(node10.InnerText)
                                    End Select
                                Next
                            End If
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(node.InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(node.InnerText)

                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(node.InnerText)
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = Val(node.InnerText)
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(node.InnerText)
                        ' This is the last recognized top-level entry. Any other sibling elements
                        ' are skipped.
                        Case "DeemedTotIncSec115JC"
                            txtDeemedTot115JC.Text = Val(node.InnerText)

                    End Select

                End If

            Next

        End If

    End Sub

End Class
