' Fills the form's text boxes, combo boxes and bank-account grid from an XML return that is
' already loaded. Each of the two routines finds one section by XPath, walks its element children,
' and copies each recognised element's text into a fixed control. Both take the same inputs: the
' document, a prefix string, the section name, and a namespace manager. The prefix is joined to
' the section name for the lookup and stripped from every element name before matching, so the
' manager must resolve it. The income routine runs numeric text through Val, while the tax routine
' copies text unchanged, and both continue past any runtime error.
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the total-income section into the income and deduction controls; several elements
    ''' hold a group whose children are matched by name or, for capital gains, read by position.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any runtime error, such as a positional child that does not exist or an unconvertible
        ' value, is skipped and execution moves to the next statement, so a partial or malformed
        ' section fills only the controls it can and leaves the rest as they were.
        On Error Resume Next
        ' The XPath is the "//" descendant axis plus the prefixed name, so the section may sit at
        ' any depth and only the first match in document order is used; for prefix "p:" and name
        ' "Sec" the query is "//p:Sec".
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, no control is touched, so values already on the form stay as
        ' they were.
        If node Is Nothing Then Exit Sub
        If node.HasChildNodes Then
            Dim childNode As XmlNode
            For k As Integer = 0 To node.ChildNodes.Count - 1
                childNode = node.ChildNodes(k)
                If childNode IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix from the name, not only a
                    ' leading one, and the result is compared to the bare names below; any name
                    ' not listed falls through and is ignored.
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "IncomeFromHP"
                            ' Val reads the leading numeric part of the text and yields a Double
                            ' that is turned back into text for the box, so "1500" shows as
                            ' "1500", "12abc" as "12", and an empty or non-numeric value as "0".
                            txtHPIncome.Text = Val(childNode.InnerText)
                        Case "ProfBusGain"
                            ' The business-income group is scanned child by child and matched by
                            ' name, so the order of its children does not matter and any missing
                            ' child leaves its box unchanged.
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        Case "ProfGainNoSpecBus"
                                            txtPGFromBusiness.Text = Val(schildNode.InnerText)
                                        Case "ProfGainSpecBus"
                                            txtPFFromSpeculativeBusiness.Text = Val(schildNode.InnerText)
                                        Case "ProfGainSpecifiedBus"
                                            txtPFFromSpecifiedBusiness.Text = Val(schildNode.InnerText)
                                        Case "TotProfBusGain"
                                            txtBusinessIncome.Text = Val(schildNode.InnerText)
                                    End Select
                                Next
                            End If
                        Case "CapGain"
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            ' Unlike the named groups, short-term gains are read
                                            ' by position: the first four child nodes must appear
                                            ' in this order, and a missing one raises an error
                                            ' that is skipped, leaving its box unchanged.
                                            txtSTCG15Per.Text = Val(schildNode.ChildNodes(0).InnerText)
                                            txtSTCG30Per.Text = Val(schildNode.ChildNodes(1).InnerText)
                                            txtSTGCAppRate.Text = Val(schildNode.ChildNodes(2).InnerText)
                                            txtTotalSTCG.Text = Val(schildNode.ChildNodes(3).InnerText)
                                        Case "LongTerm"
                                            ' Long-term gains are also positional, with three
                                            ' children taken in order into the two rate boxes and
                                            ' the total.
                                            txtLTCG15Per.Text = Val(schildNode.ChildNodes(0).InnerText)
                                            txtLTCG20Per.Text = Val(schildNode.ChildNodes(1).InnerText)
                                            txtLTCG.Text = Val(schildNode.ChildNodes(2).InnerText)
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = Val(schildNode.InnerText)
                                    End Select
                                Next
                            End If

                        ' Other-source income is matched by name, like the business group.
                        Case "IncFromOS"
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = Val(schildNode.InnerText)
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = Val(schildNode.InnerText)
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = Val(schildNode.InnerText)
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = Val(schildNode.InnerText)
                                    End Select
                                Next
                            End If

                        ' From here the elements are single values under the section itself, each
                        ' copied through Val into one box.
                        Case "TotalTI"
                            txtTotal.Text = Val(childNode.InnerText)
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = Val(childNode.InnerText)
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = Val(childNode.InnerText)
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = Val(childNode.InnerText)
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = Val(childNode.InnerText)
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = Val(childNode.InnerText)
                        Case "DeductionsUnder10Aor10AA"
                            txtDeduction10A.Text = Val(childNode.InnerText)
                        Case "DeductionsUndSchVIADtl"
                            ' The Chapter VI-A group splits deductions into two parts and a total,
                            ' each matched by name.
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        Case "PartBchapterVIA"
                                            txtDeductVIAI.Text = Val(schildNode.InnerText)
                                        Case "PartCchapterVIA"
                                            txtDeductVIAII.Text = Val(schildNode.InnerText)
                                        Case "TotDeductUndSchVIA"
                                            txtDeductionChapVIA.Text = Val(schildNode.InnerText)
                                    End Select
                                Next
                            End If
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = Val(childNode.InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = Val(childNode.InnerText)
                        Case "IncChargeableTaxNormalRates"
                            txtIncChargeableNormalRate.Text = Val(childNode.InnerText)
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = Val(childNode.InnerText)
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = Val(childNode.InnerText)
                        Case "DeemedTotIncSec115JB"
                            txtDeemedncome115JB.Text = Val(childNode.InnerText)
                    End Select

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Copies the tax-computation, taxes-paid, refund and bank-account parts of a section into the
    ''' form, with text copied as is and not passed through Val, so a non-numeric value appears on
    ''' the form unchanged.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Errors are skipped here as in the income routine, so a missing positional child leaves
        ' only its own control unchanged.
        On Error Resume Next
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If node Is Nothing Then Exit Sub
        If node.HasChildNodes Then
            Dim childNode As XmlNode
            For k As Integer = 0 To node.ChildNodes.Count - 1
                childNode = node.ChildNodes(k)
                If childNode IsNot Nothing Then
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        Case "TaxPayableOnDeemedTI"
                                            ' Tax on deemed income is read by position: amount,
                                            ' surcharge, education cess and total must be the
                                            ' first four child nodes in that order.
                                            txtdeemedIncome.Text = schildNode.ChildNodes(0).InnerText
                                            txtDeemedSurcharge.Text = schildNode.ChildNodes(1).InnerText
                                            txtdeemedEducation.Text = schildNode.ChildNodes(2).InnerText
                                            txtdeemedTax.Text = schildNode.ChildNodes(3).InnerText
                                        Case "TaxPayableOnTI"
                                            ' Tax on total income expects six children in order:
                                            ' normal-rate tax, special-rate tax, their total,
                                            ' surcharge, cess and gross liability.
                                            txtNormalRateTax.Text = schildNode.ChildNodes(0).InnerText
                                            txtSplRateTax.Text = schildNode.ChildNodes(1).InnerText
                                            txtTaxPayableOnTotalIncome.Text = schildNode.ChildNodes(2).InnerText
                                            txtSurcharge.Text = schildNode.ChildNodes(3).InnerText
                                            txtEduCess.Text = schildNode.ChildNodes(4).InnerText
                                            txtGrossTaxLiability.Text = schildNode.ChildNodes(5).InnerText
                                        Case "GrossTaxPayable"
                                            txtGrossTaxPayable.Text = schildNode.InnerText
                                        Case "CredUs115JAATaxPaid"
                                            txtTaxPaid115JD.Text = schildNode.InnerText
                                        Case "TaxPayableAfterCredUs115JAA"
                                            txtTaxPayable115JD.Text = schildNode.InnerText
                                        Case "TaxRelief"
                                            ' Relief expects three positional children, two relief
                                            ' amounts and their total; interest below expects
                                            ' four, three interest heads and their total.
                                            txtRelief90.Text = schildNode.ChildNodes(0).InnerText
                                            txtRelief91.Text = schildNode.ChildNodes(1).InnerText
                                            txtTotalRelief.Text = schildNode.ChildNodes(2).InnerText
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = schildNode.InnerText
                                        Case "IntrstPay"
                                            txtInt234A.Text = schildNode.ChildNodes(0).InnerText
                                            txtInt234B.Text = schildNode.ChildNodes(1).InnerText
                                            txtInt234C.Text = schildNode.ChildNodes(2).InnerText
                                            txtTotalInterest.Text = schildNode.ChildNodes(3).InnerText
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = schildNode.InnerText
                                    End Select
                                Next
                            End If
                        Case "TaxPaid"
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        ' The individual taxes paid are matched by name, so their
                                        ' order inside the group is free and any head that is
                                        ' absent leaves its box unchanged.
                                        Case "TaxesPaid"
                                            If schildNode.HasChildNodes Then
                                                For i As Integer = 0 To schildNode.ChildNodes.Count - 1
                                                    If schildNode.ChildNodes(i) IsNot Nothing Then
                                                        Select Case schildNode.ChildNodes(i).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = schildNode.ChildNodes(i).InnerText
                                                            Case "TDS"
                                                                txtTDSPaid.Text = schildNode.ChildNodes(i).InnerText
                                                            Case "TCS"
                                                                txtTCSPaid.Text = schildNode.ChildNodes(i).InnerText
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = schildNode.ChildNodes(i).InnerText
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = schildNode.ChildNodes(i).InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' The balance payable is a sibling of the taxes-paid
                                        ' group, not one of its children.
                                        Case "BalTaxPayable"
                                            txtTaxPayable.Text = schildNode.InnerText


                                    End Select
                                Next
                            End If
                        Case "Refund"
                            If childNode.HasChildNodes Then
                                Dim schildNode As XmlNode
                                For j As Integer = 0 To childNode.ChildNodes.Count - 1
                                    schildNode = childNode.ChildNodes(j)
                                    ' The grid row counter is reset to zero for each child of the
                                    ' refund group, so it only builds up across the
                                    ' additional-bank entries inside a single bank-details
                                    ' element.
                                    Dim index As Integer = 0
                                    Select Case schildNode.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = schildNode.InnerText
                                        Case "BankAccountDtls"
                                            If schildNode.HasChildNodes Then
                                                Dim sschildNode As XmlNode
                                                ' Children of the bank-details element are matched
                                                ' by name: one primary account, any number of
                                                ' additional accounts, and a count of accounts.
                                                For i As Short = 0 To schildNode.ChildNodes.Count - 1
                                                    sschildNode = schildNode.ChildNodes(i)
                                                    Select Case sschildNode.Name.Replace(strVar, "")
                                                        Case "PriBankDetails"
                                                            ' The primary account is positional: IFSC code, bank
                                                            ' name, account number, then account type.
                                                            txtIFSC.Text = sschildNode.ChildNodes(0).InnerText
                                                            txtBankName.Text = sschildNode.ChildNodes(1).InnerText
                                                            txtBankAcNumber.Text = sschildNode.ChildNodes(2).InnerText
                                                            ' Only the exact text "CUR" maps to "Current"; any
                                                            ' other value, including an empty one, shows as
                                                            ' "Savings".
                                                            If sschildNode.ChildNodes(3).InnerText = "CUR" Then
                                                                cboAccType.Text = "Current"
                                                            Else
                                                                cboAccType.Text = "Savings"
                                                            End If
                                                        Case "AddtnlBankDetails"
                                                            If sschildNode.HasChildNodes Then
                                                                Dim ssschildNode As XmlNode
                                                                ' Each additional-account element fills one grid
                                                                ' row, and its children are matched by name into
                                                                ' columns 0 to 3, so their order does not matter.
                                                                For c As Short = 0 To sschildNode.ChildNodes.Count - 1
                                                                    ' The grid is kept one spare row ahead of the row
                                                                    ' being filled; with RowCount 1 and index 0 the test
                                                                    ' 0 >= 0 grows it to 2, and later children of the
                                                                    ' same entry see 0 >= 1 and add nothing.
                                                                    If (index >= (sprSchBA_Sheet1.RowCount - 1)) Then sprSchBA_Sheet1.RowCount += 1
                                                                    ssschildNode = sschildNode.ChildNodes(c)
                                                                    Select Case ssschildNode.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(index, 0).Text = ssschildNode.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(index, 1).Text = ssschildNode.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(index, 2).Text = ssschildNode.InnerText
                                                                        Case "BankAccountType"
                                                                            ' Account type follows the primary-account rule:
                                                                            ' "CUR" becomes "Current" and anything else becomes
                                                                            ' "Savings".
                                                                            If ssschildNode.InnerText = "CUR" Then
                                                                                sprSchBA_Sheet1.Cells(index, 3).Text = "Current"
                                                                            Else
                                                                                sprSchBA_Sheet1.Cells(index, 3).Text = "Savings"
                                                                            End If
                                                                    End Select
                                                                Next
                                                                ' The row index moves on only after a whole
                                                                ' additional-account element has been read, so the
                                                                ' next entry lands in the next row, and an empty
                                                                ' element uses no row.
                                                                index += 1
                                                            End If
                                                        Case "BankAccounts"
                                                            ' The number of accounts is copied as given and is
                                                            ' not compared with the rows written to the grid.
                                                            txtNoofBankAcc.Text = sschildNode.InnerText
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "AssetOutsideIndiaFlg"
                            ' Only the exact text "YES" selects "Yes"; any other value, or an
                            ' empty element, selects "No".
                            If childNode.InnerText = "YES" Then
                                cboYNOutsideIndia.Text = "Yes"
                            Else
                                cboYNOutsideIndia.Text = "No"
                            End If
                    End Select
                End If
            Next
        End If

    End Sub
End Class
