' Copies the tax-computation, taxes-paid, refund and bank-account, and foreign-asset sections of
' an imported XML return into this form's text boxes, combo boxes and two spreadsheet sheets. It
' finds one root element and walks its children in document order. Each child is routed through
' nested Select Case blocks on its element name, after the prefix in strVar is removed. Elements
' that hold a single value are copied whole through InnerText, while grouped elements are read by
' the position of their children. strAY must already hold the assessment year, because it decides
' the layout of the TaxPayableOnTI group.
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are only read here, even though they are passed ByRef. strVar is put in
    ''' front of RootNodeName in the XPath search, and it is removed from every child name before
    ''' matching.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' When an error occurs, execution moves on to the next statement. A group with fewer
        ' children than the positions read below leaves the later controls unchanged instead of
        ' stopping the whole import.
        On Error Resume Next
        Dim Node As XmlNode
        Dim Node1 As XmlNode
        Dim Node2 As XmlNode
        Dim Node3 As XmlNode
        Dim Node4 As XmlNode
        ' The search uses "//", so it matches the first element with this name at any depth. nsmgr
        ' must resolve any prefix that strVar carries. If nothing matches, the method returns
        ' without touching any control.
        Node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' This is the row index into the bank spreadsheet sheets. It is shared across the nested
        ' loops below, so where it is reset and where it is increased decides which row each
        ' account lands in.
        Dim intRowCounter As Integer
        If Node Is Nothing Then
        Else
            If Node.HasChildNodes Then
                For j As Integer = 0 To Node.ChildNodes.Count - 1
                    Node1 = Node.ChildNodes(j)
                    If Node1 Is Nothing Then
                    Else
                        ' Taking out the prefix lets the Case labels be written as local names,
                        ' whatever prefix the imported file uses.
                        Select Case Node1.Name.Replace(strVar, "")
                            Case "ComputationOfTaxLiability"
                                If Node1.HasChildNodes Then
                                    For k As Integer = 0 To Node1.ChildNodes.Count - 1
                                        Node2 = Node1.ChildNodes(k)
                                        Select Case Node2.Name.Replace(strVar, "")
                                            Case "TaxPayableOnDeemedTI"
                                                ' These four values are taken by child position, not
                                                ' by name, so the order of the elements in the XML
                                                ' must match the order of these text boxes.
                                                txtdeemedIncome.Text = Node2.ChildNodes(0).InnerText
                                                txtDeemedSurcharge.Text = Node2.ChildNodes(1).InnerText
                                                txtdeemedEducation.Text = Node2.ChildNodes(2).InnerText
                                                txtdeemedTax.Text = Node2.ChildNodes(3).InnerText
                                            Case "TaxPayableOnTI"
                                                txtNormalRateTax.Text = Node2.ChildNodes(0).InnerText
                                                txtSplRateTax.Text = Node2.ChildNodes(1).InnerText
                                                txtTaxPayableOnTotalIncome.Text = Node2.ChildNodes(2).InnerText
                                                ' This compares strings, not numbers. For "YYYY-YY"
                                                ' values, character order follows year order:
                                                ' "2018-19" takes the eight-child layout, and
                                                ' "2016-17" takes the six-child layout that has no
                                                ' txtSur25 or txtTotalSur.
                                                If strAY >= "2017-18" Then
                                                    txtSur25.Text = Node2.ChildNodes(3).InnerText
                                                    txtSurcharge.Text = Node2.ChildNodes(4).InnerText
                                                    txtTotalSur.Text = Node2.ChildNodes(5).InnerText
                                                    txtEduCess.Text = Node2.ChildNodes(6).InnerText
                                                    txtGrossTaxLiability.Text = Node2.ChildNodes(7).InnerText
                                                Else
                                                    ' In the older layout, the surcharge, cess and gross
                                                    ' liability sit at positions 3 to 5, not 4, 6 and 7.
                                                    txtSurcharge.Text = Node2.ChildNodes(3).InnerText
                                                    txtEduCess.Text = Node2.ChildNodes(4).InnerText
                                                    txtGrossTaxLiability.Text = Node2.ChildNodes(5).InnerText
                                                End If
                                            Case "GrossTaxPayable"
                                                ' These are single-value elements, so InnerText is
                                                ' the element's own text.
                                                txtGrossTaxPayable.Text = Node2.InnerText
                                            Case "CredUs115JAATaxPaid"
                                                txtTaxPaid115JD.Text = Node2.InnerText
                                            Case "TaxPayableAfterCredUs115JAA"
                                                txtTaxPayable115JD.Text = Node2.InnerText
                                            Case "TaxRelief"
                                                ' The relief group has three children in a fixed
                                                ' order, the last being the total.
                                                txtRelief90.Text = Node2.ChildNodes(0).InnerText
                                                txtRelief91.Text = Node2.ChildNodes(1).InnerText
                                                txtTotalRelief.Text = Node2.ChildNodes(2).InnerText
                                            Case "NetTaxLiability"
                                                txtNetTaxLiability.Text = Node2.InnerText
                                            Case "IntrstPay"
                                                ' The interest group is read as five positional
                                                ' children, with the total at position 4.
                                                txtInt234A.Text = Node2.ChildNodes(0).InnerText
                                                txtInt234B.Text = Node2.ChildNodes(1).InnerText
                                                txtInt234C.Text = Node2.ChildNodes(2).InnerText
                                                txtInt234F.Text = Node2.ChildNodes(3).InnerText
                                                txtTotalInterest.Text = Node2.ChildNodes(4).InnerText
                                            Case "AggregateTaxInterestLiability"
                                                txtAggregateLiability.Text = Node2.InnerText
                                        End Select
                                    Next
                                End If
                            Case "TaxPaid"
                                If Node1.HasChildNodes Then
                                    For k As Integer = 0 To Node1.ChildNodes.Count - 1
                                        Node2 = Node1.ChildNodes(k)
                                        Select Case Node2.Name.Replace(strVar, "")
                                            Case "TaxesPaid"
                                                If Node2.HasChildNodes Then
                                                    For l As Integer = 0 To Node2.ChildNodes.Count - 1
                                                        ' The null check and a Select on names let the
                                                        ' TaxesPaid children appear in any order, and
                                                        ' unknown names are ignored.
                                                        If Not Node2.ChildNodes(l) Is Nothing Then
                                                            Select Case Node2.ChildNodes(l).Name.Replace(strVar, "")
                                                                Case "AdvanceTax"
                                                                    txtAdvTaxPaid.Text = Node2.ChildNodes(l).InnerText
                                                                Case "TDS"
                                                                    txtTDSPaid.Text = Node2.ChildNodes(l).InnerText
                                                                Case "TCS"
                                                                    txtTCSPaid.Text = Node2.ChildNodes(l).InnerText
                                                                Case "SelfAssessmentTax"
                                                                    txtSATaxPaid.Text = Node2.ChildNodes(l).InnerText
                                                                Case "TotalTaxesPaid"
                                                                    txtTotalTaxesPaid.Text = Node2.ChildNodes(l).InnerText
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' The balance payable sits beside TaxesPaid under
                                            ' TaxPaid, not inside it.
                                            Case "BalTaxPayable"
                                                txtTaxPayable.Text = Node2.InnerText
                                        End Select
                                    Next
                                End If

                            Case "Refund"
                                If Node1.HasChildNodes Then
                                    For k As Integer = 0 To Node1.ChildNodes.Count - 1
                                        Node2 = Node1.ChildNodes(k)
                                        ' The counter is reset to 0 for each child of Refund, so
                                        ' bank rows always start at the top of the sheet for the
                                        ' BankAccountDtls element being read.
                                        intRowCounter = 0

                                        Select Case Node2.Name.Replace(strVar, "")
                                            Case "RefundDue"
                                                txtRefund.Text = Node2.InnerText
                                            Case "BankAccountDtls"
                                                If Node2.HasChildNodes Then
                                                    For m As Short = 0 To Node2.ChildNodes.Count - 1
                                                        Node3 = Node2.ChildNodes(m)
                                                        Select Case Node3.Name.Replace(strVar, "")
                                                            Case "BankDtlsFlag"
                                                                ' ChildNodes(0) here is the element's text node.
                                                                ' Only "N" maps to "No", and any other value maps to
                                                                ' "Yes".
                                                                If Node3.ChildNodes(0).InnerText = "N" Then
                                                                    cboBankFlag.Text = "No"
                                                                Else
                                                                    cboBankFlag.Text = "Yes"
                                                                End If
                                                            Case "PriBankDetails"
                                                                ' The primary account's IFSC, bank name and account
                                                                ' number are read by position into the
                                                                ' single-account text boxes.
                                                                txtIFSC.Text = Node3.ChildNodes(0).InnerText
                                                                txtBankName.Text = Node3.ChildNodes(1).InnerText
                                                                txtBankAcNumber.Text = Node3.ChildNodes(2).InnerText
                                                            Case "AddtnlBankDetails"
                                                                ' Each AddtnlBankDetails element becomes one
                                                                ' spreadsheet row. Sibling elements fill rows in
                                                                ' turn, because the counter is increased only after
                                                                ' all of an element's children are written.
                                                                If Node3.HasChildNodes Then
                                                                    For q As Short = 0 To Node3.ChildNodes.Count - 1
                                                                        ' The sheet grows when the counter reaches its last
                                                                        ' row, so a spare empty row stays at the bottom. For
                                                                        ' example, with RowCount 3 and intRowCounter 2,
                                                                        ' RowCount becomes 4. The counter does not change
                                                                        ' inside this loop, so the sheet grows at most once
                                                                        ' per element.
                                                                        If intRowCounter >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                            sprSchBA_Sheet1.RowCount += 1
                                                                        End If
                                                                        Node4 = Node3.ChildNodes(q)
                                                                        ' Within an account, the fields go by name to fixed
                                                                        ' columns: 0 for IFSC, 1 for bank name and 2 for
                                                                        ' account number. Names that don't match are
                                                                        ' skipped.
                                                                        Select Case Node4.Name.Replace(strVar, "")
                                                                            Case "IFSCCode"
                                                                                sprSchBA_Sheet1.Cells(intRowCounter, 0).Text = Node4.InnerText
                                                                            Case "BankName"
                                                                                sprSchBA_Sheet1.Cells(intRowCounter, 1).Text = Node4.InnerText
                                                                            Case "BankAccountNo"
                                                                                sprSchBA_Sheet1.Cells(intRowCounter, 2).Text = Node4.InnerText
                                                                        End Select
                                                                    Next
                                                                    intRowCounter += 1
                                                                End If
                                                            Case "ForeignBankDetails"
                                                                If Node3.HasChildNodes Then
                                                                    ' The row index starts again at zero for the foreign
                                                                    ' sheet, no matter how many domestic rows were
                                                                    ' written before.
                                                                    intRowCounter = 0
                                                                    For q As Short = 0 To Node3.ChildNodes.Count - 1
                                                                        ' This uses the same spare-row growth rule as the
                                                                        ' domestic sheet, applied to sprBankForeign_Sheet1.
                                                                        If intRowCounter >= sprBankForeign_Sheet1.RowCount - 1 Then
                                                                            sprBankForeign_Sheet1.RowCount += 1
                                                                        End If
                                                                        Node4 = Node3.ChildNodes(q)
                                                                        Select Case Node4.Name.Replace(strVar, "")
                                                                            Case "SWIFTCode"
                                                                                sprBankForeign_Sheet1.Cells(intRowCounter, 0).Text = Node4.InnerText
                                                                            Case "BankName"
                                                                                sprBankForeign_Sheet1.Cells(intRowCounter, 1).Text = Node4.InnerText
                                                                            Case "CountryCode"
                                                                                ' The cell shows the result of GetCountryName, then
                                                                                ' a hyphen, then the trimmed code from the file, so
                                                                                ' that both the name and the raw code can be seen.
                                                                                sprBankForeign_Sheet1.Cells(intRowCounter, 2).Text = GetCountryName(Node4.InnerText) & "-" & Trim(Node4.InnerText)
                                                                            Case "IBAN"
                                                                                sprBankForeign_Sheet1.Cells(intRowCounter, 3).Text = Node4.InnerText
                                                                        End Select
                                                                    Next
                                                                    intRowCounter += 1
                                                                End If

                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    Next
                                End If
                            ' This is a direct child of the root, not part of a group, so its
                            ' whole InnerText is compared.
                            Case "AssetOutsideIndiaFlg"
                                ' Any text other than "YES" selects "No", and that includes an
                                ' empty element.
                                If Node1.InnerText = "YES" Then
                                    cboYNOutsideIndia.Text = "Yes"
                                Else
                                    cboYNOutsideIndia.Text = "No"
                                End If

                        End Select
                    End If

                Next
            End If

        End If

    End Sub

End Class
