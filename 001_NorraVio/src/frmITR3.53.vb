' Copies the Part B tax figures from an imported return XML document into this form's controls:
' tax computation, taxes paid, refund and bank details, and the foreign-asset flag. The root
' element is located by XPath, and a nested Select Case then walks its children by local name,
' after the prefix passed in strVar is stripped. Scalar values go verbatim into text boxes.
' Repeating bank entries go into rows of two spreadsheet sheets, which grow as needed. Element
' names that match no case are ignored, so unknown or extra elements leave the form unchanged.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Import Data"
    ''' <summary>
    ''' Walks the Part B subtree in document order and assigns each recognised leaf's text to one
    ''' control, so a name that appears twice leaves the later value in place. XmlDoc and nsmgr must
    ''' come from the same parse: nsmgr resolves the prefix used in the XPath query. Every
    ''' comparison first runs Replace(strVar, "") on the node name, so strVar has to be exactly the
    ''' text that precedes each local name. No parsing or range checking is done, so non-numeric
    ''' text reaches the text boxes unchanged.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        'On Error Resume Next
        'On Error Resume Next
        Dim PartBNode As XmlNode
        ' The "//" axis searches the whole document, and only the first match in document order is
        ' used. With strVar "p:" and RootNodeName "PartB_TTI", the query is //p:PartB_TTI.
        PartBNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If PartBNode Is Nothing Then
            ' With no matching root, every control keeps whatever it showed before the import.
            Exit Sub
        End If
        If PartBNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            For count As Integer = 0 To PartBNode.ChildNodes.Count - 1
                ChildNode = PartBNode.ChildNodes(count)
                If ChildNode IsNot Nothing Then
                    ' Replace strips every occurrence of strVar anywhere in the name, not just a
                    ' leading one, before it is compared with the case labels. Text and comment
                    ' nodes report names such as "#text", which match nothing and are skipped.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If ChildNode.HasChildNodes Then
                                Dim SubNode As XmlNode
                                For ITRCount As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    SubNode = ChildNode.ChildNodes(ITRCount)
                                    ' Each group below is identified by its element name; the
                                    ' grouping matters because several leaf names repeat across
                                    ' groups.
                                    Select Case SubNode.Name.Replace(strVar, "")
                                        Case "TaxPayableOnDeemedTI"
                                            Dim DeemedTINode As XmlNode
                                            For count2 As Integer = 0 To SubNode.ChildNodes.Count() - 1
                                                DeemedTINode = SubNode.ChildNodes(count2)
                                                Select Case DeemedTINode.Name.Replace(strVar, "")
                                                    ' The deemed-income group has its own four boxes.
                                                    ' Its SurchargeOnAboveCrore and EducationCess are
                                                    ' kept apart from the same-named elements under
                                                    ' TaxPayableOnTI only by which parent is being
                                                    ' walked.
                                                    Case "TaxDeemedTISec115JC"
                                                        txtdeemedIncome.Text = SubNode.ChildNodes(count2).InnerText
                                                    Case "SurchargeOnAboveCrore"
                                                        txtDeemedSurcharge.Text = SubNode.ChildNodes(count2).InnerText
                                                    Case "EducationCess"
                                                        txtdeemedEducation.Text = SubNode.ChildNodes(count2).InnerText
                                                    Case "TotalTax"
                                                        txtdeemedTax.Text = SubNode.ChildNodes(count2).InnerText
                                                End Select
                                            Next
                                        Case "TaxPayableOnTI"
                                            Dim TINode As XmlNode
                                            For Count2 As Integer = 0 To SubNode.ChildNodes.Count() - 1
                                                TINode = SubNode.ChildNodes(Count2)
                                                Select Case TINode.Name.Replace(strVar, "")
                                                    ' These leaves fill the regular-income computation
                                                    ' boxes. Their order in the file does not matter,
                                                    ' because each one is matched by name.
                                                    Case "TaxAtNormalRatesOnAggrInc"
                                                        txtNormalRateTax.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "TaxAtSpecialRates"
                                                        txtSplRateTax.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "RebateOnAgriInc"
                                                        txtRebate.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "TaxPayableOnTotInc"
                                                        txtTaxPayableOnTotalIncome.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "Rebate87A"
                                                        txtRebate87A.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "TaxPayableOnRebate"
                                                        txtTaxPybleOnRebate.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "Surcharge25ofSI"
                                                        txtSurcharge25per.Text = SubNode.ChildNodes(Count2).InnerText
                                                    ' This element has the same name as the one in the
                                                    ' deemed group, but here it fills txtSurcharge
                                                    ' rather than txtDeemedSurcharge.
                                                    Case "SurchargeOnAboveCrore"
                                                        txtSurcharge.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "TotalSurcharge"
                                                        txtTotSurcharge.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "EducationCess"
                                                        txtEduCess.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "GrossTaxLiability"
                                                        txtGrossTaxLiability.Text = SubNode.ChildNodes(Count2).InnerText
                                                End Select
                                            Next
                                        ' The single-value elements take the parent's whole
                                        ' InnerText. If such an element had child elements, their
                                        ' texts would be concatenated into the box.
                                        Case "GrossTaxPayable"
                                            txtGrossTaxPayable.Text = SubNode.InnerText
                                        Case "CreditUS115JD"
                                            txtTaxPaid115JD.Text = SubNode.InnerText
                                        Case "TaxPayAfterCreditUs115JD"
                                            txtTaxPayable115JD.Text = SubNode.InnerText
                                        Case "TaxRelief"
                                            ' Relief entries under sections 89, 90 and 91 are
                                            ' matched by name, and the total is read as supplied,
                                            ' not recomputed from the three parts.
                                            For Count2 As Integer = 0 To SubNode.ChildNodes.Count - 1
                                                Select Case SubNode.ChildNodes(Count2).Name.Replace(strVar, "")
                                                    Case "Section89"
                                                        txtRelief89.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "Section90"
                                                        txtRelief90.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "Section91"
                                                        txtRelief91.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "TotTaxRelief"
                                                        txtTotalRelief.Text = SubNode.ChildNodes(Count2).InnerText
                                                End Select
                                            Next
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = SubNode.InnerText
                                        Case "IntrstPay"
                                            ' Interest items and the late-filing fee land in
                                            ' separate boxes. TotalIntrstPay is copied rather than
                                            ' summed.
                                            For Count2 As Integer = 0 To SubNode.ChildNodes.Count - 1
                                                Select Case SubNode.ChildNodes(Count2).Name.Replace(strVar, "")
                                                    Case "IntrstPayUs234A"
                                                        txtInt234A.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "IntrstPayUs234B"
                                                        txtInt234B.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "IntrstPayUs234C"
                                                        txtInt234C.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "LateFilingFee234F"
                                                        txtInt234F.Text = SubNode.ChildNodes(Count2).InnerText
                                                    Case "TotalIntrstPay"
                                                        txtTotalInterest.Text = SubNode.ChildNodes(Count2).InnerText
                                                End Select
                                            Next
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = SubNode.InnerText
                                    End Select
                                Next
                            End If
                        ' Taxes-paid figures sit one level deeper, under TaxesPaid, while the
                        ' balance payable is a direct child of TaxPaid.
                        Case "TaxPaid"
                            If ChildNode.HasChildNodes Then
                                Dim SubNode As XmlNode
                                For ITRCount As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    SubNode = ChildNode.ChildNodes(ITRCount)
                                    Select Case SubNode.Name.Replace(strVar, "")
                                        Case "TaxesPaid"
                                            If SubNode.HasChildNodes Then
                                                For ChildCnt As Integer = 0 To SubNode.ChildNodes.Count - 1
                                                    ' This is an inverted null test, equivalent to IsNot
                                                    ' Nothing; only non-null children are matched.
                                                    If SubNode.ChildNodes(ChildCnt) Is Nothing = False Then
                                                        Select Case SubNode.ChildNodes(ChildCnt).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = SubNode.ChildNodes(ChildCnt).InnerText
                                                            Case "TDS"
                                                                txtTDSPaid.Text = SubNode.ChildNodes(ChildCnt).InnerText
                                                            Case "TCS"
                                                                txtTCSPaid.Text = SubNode.ChildNodes(ChildCnt).InnerText
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = SubNode.ChildNodes(ChildCnt).InnerText
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = SubNode.ChildNodes(ChildCnt).InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "BalTaxPayable"
                                            txtTaxPayable.Text = SubNode.InnerText
                                    End Select
                                Next
                            End If
                        ' The refund group accepts two bank layouts: a nested BankAccountDtls
                        ' block, or direct BankAccountNumber and DepositToBankAccount elements.
                        ' Both write the same primary-bank text boxes.
                        Case "Refund"
                            If ChildNode.HasChildNodes Then
                                Dim SubNode As XmlNode
                                For ITRCount As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    SubNode = ChildNode.ChildNodes(ITRCount)
                                    ' k is the next sheet row to fill. It is declared inside the
                                    ' loop, so it restarts at zero for each child of the refund
                                    ' element but carries across all entries of one
                                    ' BankAccountDtls block.
                                    Dim k As Integer = 0
                                    Select Case SubNode.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = SubNode.InnerText
                                        Case "BankAccountDtls"
                                            If SubNode.HasChildNodes Then
                                                Dim SubNode1 As XmlNode
                                                For BankCount As Short = 0 To SubNode.ChildNodes.Count - 1
                                                    SubNode1 = SubNode.ChildNodes(BankCount)
                                                    Select Case SubNode1.Name.Replace(strVar, "")
                                                        Case "BankDtlsFlag"
                                                            ' The flag's first child node supplies the text.
                                                            ' Only an exact "N" shows "No"; any other value,
                                                            ' including "n" or "No", shows "Yes".
                                                            cboBankFlag.Text = If(SubNode1.ChildNodes.Item(0).InnerText = "N", "No", "Yes")
                                                        Case "PriBankDetails"
                                                            ' The primary bank fields are read by position, not
                                                            ' by name: child 0 is the IFSC, child 1 the bank
                                                            ' name and child 2 the account number, so a
                                                            ' reordered or missing child shifts values into the
                                                            ' wrong boxes.
                                                            txtIFSC.Text = SubNode1.ChildNodes.Item(0).InnerText
                                                            txtBankName.Text = SubNode1.ChildNodes.Item(1).InnerText
                                                            txtBankAcNumber.Text = SubNode1.ChildNodes.Item(2).InnerText
                                                        Case "AddtnlBankDetails"
                                                            Dim SubNodeAdBa As XmlNode
                                                            If SubNode1.HasChildNodes Then
                                                                For Count2 As Short = 0 To SubNode1.ChildNodes.Count - 1
                                                                    ' A row is added while k has not yet passed the
                                                                    ' second-to-last row, which keeps one spare row
                                                                    ' below the data. Starting at RowCount 1 and k 0,
                                                                    ' the sheet grows to 2 rows and row 0 is filled. A
                                                                    ' second AddtnlBankDetails then finds k 1 against
                                                                    ' RowCount 2, grows the sheet to 3 rows and fills
                                                                    ' row 1.
                                                                    If k >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                        sprSchBA_Sheet1.RowCount += 1
                                                                    End If
                                                                    SubNodeAdBa = SubNode1.ChildNodes(Count2)
                                                                    Select Case SubNodeAdBa.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            ' Columns are fixed: 0 holds the IFSC, 1 the bank
                                                                            ' name and 2 the account number, whatever order the
                                                                            ' child elements arrive in.
                                                                            sprSchBA_Sheet1.Cells(k, 0).Text = SubNodeAdBa.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(k, 1).Text = SubNodeAdBa.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(k, 2).Text = SubNodeAdBa.InnerText
                                                                    End Select
                                                                Next
                                                                ' The row index advances once per AddtnlBankDetails
                                                                ' element, not once per child, so all three fields
                                                                ' of one entry share a row.
                                                                k += 1
                                                            End If
                                                        Case "ForeignBankDetails"
                                                            If SubNode1.HasChildNodes Then
                                                                ' Resetting k here makes foreign-bank rows count
                                                                ' from the first row of their own sheet, independent
                                                                ' of how many additional-bank rows were written
                                                                ' before.
                                                                k = 0
                                                                For Count2 As Short = 0 To SubNode1.ChildNodes.Count - 1
                                                                    ' This uses the same spare-row rule as the
                                                                    ' additional-bank sheet, applied to the foreign-bank
                                                                    ' sheet's row count.
                                                                    If k >= sprBankForeign_Sheet1.RowCount - 1 Then
                                                                        sprBankForeign_Sheet1.RowCount += 1
                                                                    End If
                                                                    Dim SubNodeBaF As XmlNode
                                                                    SubNodeBaF = SubNode1.ChildNodes(Count2)
                                                                    Select Case SubNodeBaF.Name.Replace(strVar, "")
                                                                        Case "SWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(k, 0).Text = SubNodeBaF.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(k, 1).Text = SubNodeBaF.InnerText
                                                                        Case "CountryCode"
                                                                            ' The cell shows the name that GetCountryName
                                                                            ' returns for the raw code, a hyphen, then the code
                                                                            ' with surrounding spaces trimmed. The lookup
                                                                            ' receives the untrimmed text.
                                                                            sprBankForeign_Sheet1.Cells(k, 2).Text = GetCountryName(SubNodeBaF.InnerText) & "-" & Trim(SubNodeBaF.InnerText)
                                                                        Case "IBAN"
                                                                            sprBankForeign_Sheet1.Cells(k, 3).Text = SubNodeBaF.InnerText
                                                                    End Select
                                                                Next
                                                                ' The foreign-bank row index moves on by one for
                                                                ' each ForeignBankDetails element that has children.
                                                                k += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                        ' In the flat layout, this account number overwrites any
                                        ' value set from PriBankDetails earlier in the same refund
                                        ' element, and vice versa.
                                        Case "BankAccountNumber"
                                            txtBankAcNumber.Text = SubNode.InnerText
                                        Case "DepositToBankAccount"
                                            ' Only the first child of DepositToBankAccount is
                                            ' read, and its text goes into the IFSC box.
                                            txtIFSC.Text = SubNode.ChildNodes(0).InnerText
                                    End Select
                                Next
                            End If
                        Case "AssetOutIndiaFlag"
                            ' The comparison is exact and case-sensitive: only "YES" selects
                            ' "Yes", and any other text, including "Yes", "Y" or an empty value,
                            ' selects "No".
                            If ChildNode.InnerText = "YES" Then
                                cboYNOutsideIndia.Text = "Yes"
                            Else
                                cboYNOutsideIndia.Text = "No"
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
