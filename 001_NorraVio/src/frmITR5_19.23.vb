' Copies the PartB_TTI section of the XML document loaded into XmlDoc onto this form's controls:
' text boxes, the bank-flag and outside-India combo boxes, and the two bank-detail spreadsheet
' grids. XmlDoc, the namespace manager nsmgr and the prefix strings strVar and strITRForm are
' shared form state and must be set before ImportPartB_TTI runs. Element names are matched after
' the prefix is stripped from them. Some groups are matched child by child by name, while others
' are read purely by child position. Numeric values pass through Val before they reach a Text
' property.
Imports System.Xml

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the first PartB_TTI node in three levels: a section, then a group inside it, then a
    ''' field. Each section fills its own fixed set of controls. A control keeps its old content
    ''' when its element is absent.
    ''' </summary>
    Private Sub ImportPartB_TTI()

        ' Any runtime error skips only the failing statement. For example, if a positional group
        ' has fewer children than expected, ChildNodes(n) yields Nothing and reading InnerText
        ' fails. That one control is left unchanged and the remaining assignments still run.
        On Error Resume Next
        ' The "//" search finds PartB_TTI at any depth. strVar is put in front of the name so that
        ' the XPath uses the same prefix that nsmgr resolves.
        Dim oNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartB_TTI", nsmgr)
        ' If the document has no PartB_TTI, nothing on the form is touched.
        If oNode Is Nothing Then Exit Sub

        If oNode.HasChildNodes Then
            Dim oChildNode As XmlNode
            For i As Integer = 0 To oNode.ChildNodes.Count - 1
                oChildNode = oNode.ChildNodes(i)
                If oChildNode IsNot Nothing Then
                    ' Sections are chosen by name, so their order in the XML does not matter. A
                    ' name not listed here is ignored.
                    Select Case oChildNode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If oChildNode.HasChildNodes Then
                                Dim oChildNode2 As XmlNode
                                For j As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                    oChildNode2 = oChildNode.ChildNodes(j)
                                    ' Each group is identified by name, but TaxPayableOnDeemedTI,
                                    ' TaxPayableOnTI, TaxRelief and IntrstPay are then read by
                                    ' child position. Their children must appear in exactly the
                                    ' order the assignments below expect.
                                    Select Case oChildNode2.Name.Replace(strVar, "")
                                        Case "TaxPayableOnDeemedTI"
                                            ' Val keeps only a leading number and yields 0 for
                                            ' non-numeric text. For example, "1500" shows as 1500,
                                            ' while "abc" or an empty element shows as 0.
                                            txtdeemedIncome.Text = Val(oChildNode2.ChildNodes(0).InnerText)
                                            txtDeemedSurcharge.Text = Val(oChildNode2.ChildNodes(1).InnerText)
                                            txtdeemedEducation.Text = Val(oChildNode2.ChildNodes(2).InnerText)
                                            txtdeemedTax.Text = Val(oChildNode2.ChildNodes(3).InnerText)
                                        Case "TaxPayableOnTI"
                                            ' TaxPayableOnTI must hold nine children, in positions
                                            ' 0 to 8. A shorter group fills only the controls
                                            ' whose positions exist.
                                            txtNormalRateTax.Text = Val(oChildNode2.ChildNodes(0).InnerText)
                                            txtSplRateTax.Text = Val(oChildNode2.ChildNodes(1).InnerText)
                                            txtRebate.Text = Val(oChildNode2.ChildNodes(2).InnerText)
                                            txtTaxPayableOnTotalIncome.Text = Val(oChildNode2.ChildNodes(3).InnerText)
                                            txtSur25.Text = Val(oChildNode2.ChildNodes(4).InnerText)
                                            txtSurcharge.Text = Val(oChildNode2.ChildNodes(5).InnerText)
                                            txtTotSurcharge.Text = Val(oChildNode2.ChildNodes(6).InnerText)
                                            txtEduCess.Text = Val(oChildNode2.ChildNodes(7).InnerText)
                                            txtGrossTaxLiability.Text = Val(oChildNode2.ChildNodes(8).InnerText)
                                        Case "GrossTaxPayable"
                                            ' Single-value groups take the whole element's
                                            ' InnerText. If the element had nested children, their
                                            ' text would be joined before Val parses it.
                                            txtGrossTaxPayable.Text = Val(oChildNode2.InnerText)
                                        Case "CreditUS115JD"
                                            txtTaxPaid115JD.Text = Val(oChildNode2.InnerText)
                                        Case "TaxPaidUnderCredit"
                                            txtTaxPayable115JD.Text = Val(oChildNode2.InnerText)
                                        Case "TaxRelief"
                                            txtRelief90.Text = Val(oChildNode2.ChildNodes(0).InnerText)
                                            txtRelief91.Text = Val(oChildNode2.ChildNodes(1).InnerText)
                                            txtTotalRelief.Text = Val(oChildNode2.ChildNodes(2).InnerText)
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = Val(oChildNode2.InnerText)
                                        Case "IntrstPay"
                                            ' The five interest values are read from positions 0
                                            ' to 4, and the total is taken from the XML rather
                                            ' than computed here.
                                            txtInt234A.Text = Val(oChildNode2.ChildNodes(0).InnerText)
                                            txtInt234B.Text = Val(oChildNode2.ChildNodes(1).InnerText)
                                            txtInt234C.Text = Val(oChildNode2.ChildNodes(2).InnerText)
                                            txtInt234F.Text = Val(oChildNode2.ChildNodes(3).InnerText)
                                            txtTotalInterest.Text = Val(oChildNode2.ChildNodes(4).InnerText)
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = Val(oChildNode2.InnerText)
                                    End Select
                                Next
                            End If
                        Case "TaxPaid"
                            If oChildNode.HasChildNodes Then
                                Dim oChildNode2 As XmlNode
                                For j As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                    oChildNode2 = oChildNode.ChildNodes(j)
                                    Select Case oChildNode2.Name.Replace(strVar, "")
                                        ' Unlike the positional groups above, the children of
                                        ' TaxesPaid are matched by name, so their order and any
                                        ' extra elements do not matter.
                                        Case "TaxesPaid"
                                            If oChildNode2.HasChildNodes Then
                                                For k As Integer = 0 To oChildNode2.ChildNodes.Count - 1
                                                    If oChildNode2.ChildNodes(k) IsNot Nothing Then
                                                        Select Case oChildNode2.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = Val(oChildNode2.ChildNodes(k).InnerText)
                                                            Case "TDS"
                                                                txtTDSPaid.Text = Val(oChildNode2.ChildNodes(k).InnerText)
                                                            Case "TCS"
                                                                txtTCSPaid.Text = Val(oChildNode2.ChildNodes(k).InnerText)
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = Val(oChildNode2.ChildNodes(k).InnerText)
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = Val(oChildNode2.ChildNodes(k).InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' BalTaxPayable is a direct child of TaxPaid, on the same
                                        ' level as TaxesPaid.
                                        Case "BalTaxPayable"
                                            txtTaxPayable.Text = Val(oChildNode2.InnerText)

                                    End Select
                                Next
                            End If
                        Case "Refund"
                            If oChildNode.HasChildNodes Then
                                Dim oChildNode2 As XmlNode
                                For j As Integer = 0 To oChildNode.ChildNodes.Count - 1
                                    oChildNode2 = oChildNode.ChildNodes(j)
                                    ' Both row counters are declared inside the j loop, so they
                                    ' restart at 0 for each child of Refund. As a result, each
                                    ' BankAccountDtls element writes its grid rows starting from
                                    ' row 0.
                                    Dim cnt As Integer = 0
                                    Dim cntForeign As Integer = 0
                                    Select Case oChildNode2.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = Val(oChildNode2.InnerText)
                                        Case "BankAccountDtls"
                                            If oChildNode2.HasChildNodes Then
                                                For k As Int16 = 0 To oChildNode2.ChildNodes.Count - 1
                                                    Select Case oChildNode2.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "BankDtlsFlag"
                                                            ' Only the text of the flag's first child is
                                                            ' checked. Exactly "N" gives "No", and any other
                                                            ' text, including "n", gives "Yes".
                                                            cboBankFlag.Text = If(oChildNode2.ChildNodes(k).ChildNodes(0).InnerText = "N", "No", "Yes")
                                                        Case "AddtnlBankDetails"
                                                            ' Each AddtnlBankDetails element fills one row of
                                                            ' sprSchBA_Sheet1, at row cnt. Its IFSCCode,
                                                            ' BankName, BankAccountNo and UseForRefund children
                                                            ' go to columns 0 to 3 in whatever order they
                                                            ' appear.
                                                            If oChildNode2.ChildNodes(k).HasChildNodes Then
                                                                For l As Int16 = 0 To oChildNode2.ChildNodes(k).ChildNodes.Count - 1
                                                                    ' oChildNode3 is the same AddtnlBankDetails node on
                                                                    ' every pass of the loop.
                                                                    Dim oChildNode3 As XmlNode = oChildNode2.ChildNodes(k)
                                                                    ' The grid is kept one row longer than the index
                                                                    ' being written. For example, with RowCount 1 and
                                                                    ' cnt 0, the test 0 >= 0 grows the grid to 2 rows.
                                                                    ' Later passes for the same record see 0 >= 1 as
                                                                    ' false, so the grid grows at most once per record.
                                                                    If cnt >= (sprSchBA_Sheet1.RowCount - 1) Then
                                                                        sprSchBA_Sheet1.RowCount += 1
                                                                    End If
                                                                    Dim oChildNode4 As XmlNode = oChildNode3.ChildNodes(l)
                                                                    Select Case oChildNode4.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(cnt, 0).Text = oChildNode4.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(cnt, 1).Text = oChildNode4.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(cnt, 2).Text = oChildNode4.InnerText
                                                                        Case "UseForRefund"
                                                                            ' This cell receives the raw text through Value
                                                                            ' rather than Text, so the cell type decides how the
                                                                            ' string is displayed.
                                                                            sprSchBA_Sheet1.Cells(cnt, 3).Value = oChildNode4.InnerText
                                                                    End Select
                                                                Next
                                                                ' cnt advances only after a record that had
                                                                ' children, so an empty AddtnlBankDetails element
                                                                ' does not use up a row.
                                                                cnt += 1
                                                            End If
                                                        ' ForeignBankDetails follows the same
                                                        ' one-record-per-row pattern, in
                                                        ' sprBankForeign_Sheet1 with its own counter
                                                        ' cntForeign.
                                                        Case "ForeignBankDetails"
                                                            If oChildNode2.ChildNodes(k).HasChildNodes Then

                                                                For l As Int16 = 0 To oChildNode2.ChildNodes(k).ChildNodes.Count - 1
                                                                    Dim oChildNode3 As XmlNode = oChildNode2.ChildNodes(k)
                                                                    ' This uses the same spare-row rule as the domestic
                                                                    ' grid: the grid grows when cntForeign reaches
                                                                    ' RowCount - 1.
                                                                    If cntForeign >= (sprBankForeign_Sheet1.RowCount - 1) Then
                                                                        sprBankForeign_Sheet1.RowCount += 1
                                                                    End If
                                                                    Dim oChildNode4 As XmlNode = oChildNode3.ChildNodes(l)
                                                                    ' Here the child names are stripped of strITRForm
                                                                    ' rather than strVar before SWIFTCode, BankName,
                                                                    ' CountryCode and IBAN are matched.
                                                                    Select Case oChildNode4.Name.Replace(strITRForm, "")
                                                                        Case "SWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(cntForeign, 0).Text = oChildNode4.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(cntForeign, 1).Text = oChildNode4.InnerText
                                                                        Case "CountryCode"
                                                                            ' The cell holds the result of GetCountryName for
                                                                            ' the code, then a hyphen, then the trimmed code
                                                                            ' itself. So the code stays recoverable from the
                                                                            ' text after the last hyphen.
                                                                            sprBankForeign_Sheet1.Cells(cntForeign, 2).Text = GetCountryName(oChildNode4.InnerText) & "-" & Trim(oChildNode4.InnerText)
                                                                        Case "IBAN"
                                                                            sprBankForeign_Sheet1.Cells(cntForeign, 3).Text = oChildNode4.InnerText
                                                                    End Select
                                                                Next
                                                                ' The counter advances once per ForeignBankDetails
                                                                ' element that has children, so each such element
                                                                ' gets its own row.
                                                                cntForeign += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                            'Location of Assets Outside India
                        Case "AssetOutsideIndiaFlg" : If oChildNode.InnerText = "YES" Then cboYNOutsideIndia.Text = "Yes" Else cboYNOutsideIndia.Text = "No"
                    End Select

                End If
            Next
        End If
    End Sub

End Class
