' Copies one section of an XML document into this form's text boxes, the two bank-detail sheets
' and a yes/no combo box. The single method finds the section's root element, then walks its
' children. Tax-liability, taxes-paid and refund values go into fixed controls. Domestic and
' foreign bank entries each fill one sheet row. Nothing is returned; the only effect is on the
' form's controls. The caller must pass the element-name prefix in strVar and a namespace manager
' that can resolve it, so that the XPath query and the later name comparisons match the document.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads fields by element name, and for some groups by child position, and writes them
    ''' straight into the controls. A field whose element is absent keeps whatever text it already
    ''' had, so earlier values are not cleared before import. The ByRef parameters are only read
    ''' here.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error is skipped and execution goes on with the next statement. A missing
        ' positional child or an unresolvable prefix therefore leaves the affected control
        ' unchanged instead of stopping the import.
        On Error Resume Next
        ' The "//" axis searches the whole document and takes only the first matching element. If
        ' the query itself fails, the skipped error leaves CurrentNode as Nothing, and the next
        ' line exits silently.
        Dim CurrentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If CurrentNode Is Nothing Then Exit Sub
        If CurrentNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            For i As Integer = 0 To CurrentNode.ChildNodes.Count - 1
                ChildNode = CurrentNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    ' Child names are matched after every occurrence of strVar is removed. The
                    ' prefix used in the document must therefore equal strVar exactly, or no case
                    ' matches and the child is ignored.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNodePayLoad As XmlNode
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNodePayLoad = ChildNode.ChildNodes(j)
                                    Select Case ChildNodePayLoad.Name.Replace(strVar, "")
                                        ' Groups like this one are read by child position, not by
                                        ' child name. The XML must list the four deemed-income
                                        ' values in exactly this order, or they land in the wrong
                                        ' boxes.
                                        Case "TaxPayableOnDeemedTI"
                                            txtdeemedIncome.Text = ChildNodePayLoad.ChildNodes(0).InnerText
                                            txtDeemedSurcharge.Text = ChildNodePayLoad.ChildNodes(1).InnerText
                                            txtdeemedEducation.Text = ChildNodePayLoad.ChildNodes(2).InnerText
                                            txtdeemedTax.Text = ChildNodePayLoad.ChildNodes(3).InnerText
                                        ' Eight values are expected here, in order. For example,
                                        ' if only seven children are present, ChildNodes(7) is out
                                        ' of range, that assignment fails and is skipped, and
                                        ' txtGrossTaxLiability keeps its old text.
                                        Case "TaxPayableOnTI"
                                            txtNormalRateTax.Text = ChildNodePayLoad.ChildNodes(0).InnerText
                                            txtSplRateTax.Text = ChildNodePayLoad.ChildNodes(1).InnerText
                                            txtTaxPayableOnTotalIncome.Text = ChildNodePayLoad.ChildNodes(2).InnerText
                                            txtSur25.Text = ChildNodePayLoad.ChildNodes(3).InnerText
                                            txtSurcharge.Text = ChildNodePayLoad.ChildNodes(4).InnerText
                                            txtTotalSur.Text = ChildNodePayLoad.ChildNodes(5).InnerText
                                            txtEduCess.Text = ChildNodePayLoad.ChildNodes(6).InnerText
                                            txtGrossTaxLiability.Text = ChildNodePayLoad.ChildNodes(7).InnerText
                                        ' Single-value elements take the InnerText of the whole
                                        ' element. If such an element had nested children, their
                                        ' texts would be joined together.
                                        Case "GrossTaxPayable"
                                            txtGrossTaxPayable.Text = ChildNodePayLoad.InnerText
                                        Case "CredUs115JAATaxPaid"
                                            txtTaxPaid115JD.Text = ChildNodePayLoad.InnerText
                                        Case "TaxPayableAfterCredUs115JAA"
                                            txtTaxPayable115JD.Text = ChildNodePayLoad.InnerText
                                        Case "TaxRelief"
                                            ' The relief group is positional, like the other
                                            ' grouped values: the first two children are the
                                            ' individual reliefs and the third is the total.
                                            txtRelief90.Text = ChildNodePayLoad.ChildNodes(0).InnerText
                                            txtRelief91.Text = ChildNodePayLoad.ChildNodes(1).InnerText
                                            txtTotalRelief.Text = ChildNodePayLoad.ChildNodes(2).InnerText
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = ChildNodePayLoad.InnerText
                                        Case "IntrstPay"
                                            ' The interest group is positional with five children.
                                            ' The four interest components come first, and the
                                            ' total is the fifth child, at index 4.
                                            txtInt234A.Text = ChildNodePayLoad.ChildNodes(0).InnerText
                                            txtInt234B.Text = ChildNodePayLoad.ChildNodes(1).InnerText
                                            txtInt234C.Text = ChildNodePayLoad.ChildNodes(2).InnerText
                                            txtInt234F.Text = ChildNodePayLoad.ChildNodes(3).InnerText
                                            txtTotalInterest.Text = ChildNodePayLoad.ChildNodes(4).InnerText
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = ChildNodePayLoad.InnerText
                                    End Select
                                Next
                            End If
                        Case "TaxPaid"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNodePayLoad As XmlNode
                                For j As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNodePayLoad = ChildNode.ChildNodes(j)
                                    Select Case ChildNodePayLoad.Name.Replace(strVar, "")
                                        Case "TaxesPaid"
                                            If (ChildNodePayLoad.HasChildNodes) Then
                                                For k As Integer = 0 To ChildNodePayLoad.ChildNodes.Count - 1
                                                    If Not (ChildNodePayLoad.ChildNodes(k)) Is Nothing Then
                                                        ' Unlike the positional groups above, the taxes-paid
                                                        ' children are matched by name. Their order in the
                                                        ' XML does not matter, and unknown children are
                                                        ' ignored.
                                                        Select Case ChildNodePayLoad.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = ChildNodePayLoad.ChildNodes(k).InnerText
                                                            Case "TDS"
                                                                txtTDSPaid.Text = ChildNodePayLoad.ChildNodes(k).InnerText
                                                            Case "TCS"
                                                                txtTCSPaid.Text = ChildNodePayLoad.ChildNodes(k).InnerText
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = ChildNodePayLoad.ChildNodes(k).InnerText
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = ChildNodePayLoad.ChildNodes(k).InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        Case "BalTaxPayable"
                                            txtTaxPayable.Text = ChildNodePayLoad.InnerText
                                    End Select
                                Next
                            End If
                        Case "Refund"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNodePayLoad As XmlNode
                                For m As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNodePayLoad = ChildNode.ChildNodes(m)
                                    ' Both row counters are declared inside the loop over the
                                    ' refund children, so they restart at 0 for each child. Rows
                                    ' accumulate only across the bank entries within a single
                                    ' BankAccountDtls element. A second BankAccountDtls element
                                    ' would overwrite the sheets from row 0.
                                    Dim j As Integer = 0
                                    Dim jf As Integer = 0
                                    Select Case ChildNodePayLoad.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = ChildNodePayLoad.InnerText
                                        Case "BankAccountDtls"
                                            If ChildNodePayLoad.HasChildNodes Then
                                                Dim ChildNodePayLoad1 As XmlNode
                                                Dim n As Int16 = 0
                                                For n = 0 To ChildNodePayLoad.ChildNodes.Count - 1
                                                    ChildNodePayLoad1 = ChildNodePayLoad.ChildNodes(n)
                                                    Select Case ChildNodePayLoad1.Name.Replace(strVar, "")
                                                        Case "BankDtlsFlag"
                                                        Case "PriBankDetails"

                                                        ' Each AddtnlBankDetails element fills one row of
                                                        ' the domestic sheet. Its children are matched by
                                                        ' name into columns 0 to 3.
                                                        Case "AddtnlBankDetails"
                                                            Dim ChildNodePayLoad2 As XmlNode
                                                            Dim k As Int16 = 0
                                                            If ChildNodePayLoad1.HasChildNodes Then
                                                                For k = 0 To ChildNodePayLoad1.ChildNodes.Count - 1
                                                                    ' A row is added whenever j is not below RowCount -
                                                                    ' 1, which always keeps one spare row after the row
                                                                    ' being filled. For example, with RowCount 1 and j
                                                                    ' 0, the test 0 < 0 fails and RowCount becomes 2.
                                                                    ' For the remaining children of the same element, 0
                                                                    ' < 1 holds, so no further rows are added.
                                                                    If Not (j < sprSchBA_Sheet1.RowCount - 1) Then
                                                                        sprSchBA_Sheet1.RowCount += 1
                                                                    End If
                                                                    ChildNodePayLoad2 = ChildNodePayLoad1.ChildNodes(k)
                                                                    Select Case ChildNodePayLoad2.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(j, 0).Text = ChildNodePayLoad2.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(j, 1).Text = ChildNodePayLoad2.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(j, 2).Text = ChildNodePayLoad2.InnerText
                                                                        Case "UseForRefund"
                                                                            ' The refund flag is written through Value rather
                                                                            ' than Text, unlike the other columns.
                                                                            sprSchBA_Sheet1.Cells(j, 3).Value = ChildNodePayLoad2.InnerText
                                                                    End Select
                                                                Next
                                                                ' The counter moves on only after all children of
                                                                ' one bank element are written, so each element
                                                                ' occupies exactly one row.
                                                                j += 1
                                                            End If
                                                        Case "ForeignBankDetails"
                                                            Dim k1 As Int16
                                                            If ChildNodePayLoad1.HasChildNodes Then
                                                                For k1 = 0 To ChildNodePayLoad1.ChildNodes.Count - 1
                                                                    ' This uses the same spare-row rule as the domestic
                                                                    ' sheet, with jf counting rows of the foreign sheet.
                                                                    If Not (jf < sprBankForeign_Sheet1.RowCount - 1) Then
                                                                        sprBankForeign_Sheet1.RowCount += 1
                                                                    End If
                                                                    Dim ChildNodeforeign1 As XmlNode = ChildNodePayLoad1.ChildNodes(k1)
                                                                    Select Case ChildNodeforeign1.Name.Replace(strVar, "")
                                                                        Case "SWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(jf, 0).Text = ChildNodeforeign1.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(jf, 1).Text = ChildNodeforeign1.InnerText
                                                                        Case "CountryCode"
                                                                            ' The country cell combines the looked-up name and
                                                                            ' the trimmed code, joined by a hyphen. The lookup
                                                                            ' receives the untrimmed text.
                                                                            sprBankForeign_Sheet1.Cells(jf, 2).Text = GetCountryName(ChildNodeforeign1.InnerText) & "-" & Trim(ChildNodeforeign1.InnerText)
                                                                        Case "IBAN"
                                                                            sprBankForeign_Sheet1.Cells(jf, 3).Text = ChildNodeforeign1.InnerText
                                                                    End Select
                                                                Next
                                                                ' Each ForeignBankDetails element with children
                                                                ' advances to the next foreign row. An empty element
                                                                ' does not consume a row.
                                                                jf += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If

                                    End Select
                                Next
                            End If
                        Case "AssetOutsideIndiaFlg"
                            ' The comparison is exact and case-sensitive. Only the text "YES"
                            ' selects Yes; any other value, including "Yes" or empty text, selects
                            ' No.
                            If ChildNode.InnerText = "YES" Then
                                cboYNOutsideIndia.Text = "Yes"
                            Else : cboYNOutsideIndia.Text = "No"
                            End If
                    End Select

                End If
            Next
        End If

    End Sub
End Class
