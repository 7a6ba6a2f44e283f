' Copies the tax computation, taxes paid, refund, bank account and foreign-asset values from a
' loaded XML return into this form's text boxes, combo boxes and two spreadsheet grids. It reads
' the form-level XmlDoc with the namespace manager nsmgr, and strips the strVar prefix from
' element names before matching them, so XmlDoc, nsmgr and strVar must be set before the import
' runs. Numeric fields go through Val, so text that is not a number becomes zero. Bank and account
' fields are copied as raw text. Elements with unknown names are skipped.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the single PartB_TTI element one level at a time, choosing a branch by each child's
    ''' un-prefixed name. Some groups are read by position (ChildNodes(0), (1)…), so their element
    ''' order must match the order assumed here. Other groups are matched by name and may appear in
    ''' any order.
    ''' </summary>
    Private Sub ImportPartB_TTI()
        ' Any runtime error resumes at the next statement. A missing positional child returns
        ' Nothing from ChildNodes(n), so reading InnerText fails and that one box keeps its
        ' previous value while the rest of the import continues.
        On Error Resume Next
        ' The leading "//" finds PartB_TTI at any depth in the document. Only the first match is
        ' used.
        Dim objNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartB_TTI", nsmgr)
        Dim SubNode As XmlNode
        ' With no PartB_TTI element the form is left exactly as it was.
        If objNode Is Nothing Then Exit Sub
        If objNode.HasChildNodes Then
            For Each SubNode In objNode.ChildNodes
                If SubNode IsNot Nothing Then
                    ' Replace removes the prefix so the Case labels can use bare element names. It
                    ' would also remove the same text if it appeared elsewhere in a name.
                    Select Case SubNode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If SubNode.HasChildNodes Then
                                For Each sbSubNode As XmlNode In SubNode.ChildNodes
                                    Select Case sbSubNode.Name.Replace(strVar, "")
                                        Case "TaxPayableOnDeemedTI"
                                            ' Val reads leading numeric text and stops at the
                                            ' first character it cannot use, so "1500" gives 1500,
                                            ' "12.50" gives 12.5 and an empty string gives 0. The
                                            ' Double result is then shown as text.
                                            txtdeemedIncome.Text = Val(sbSubNode.ChildNodes(0).InnerText)
                                            txtDeemedSurcharge.Text = Val(sbSubNode.ChildNodes(1).InnerText)
                                            txtdeemedEducation.Text = Val(sbSubNode.ChildNodes(2).InnerText)
                                            txtdeemedTax.Text = Val(sbSubNode.ChildNodes(3).InnerText)
                                        Case "TaxPayableOnTI"
                                            ' This group is read purely by position, from index 0
                                            ' to 8. If an element is missing earlier in the group,
                                            ' every later box would receive its neighbour's value.
                                            txtNormalRateTax.Text = Val(sbSubNode.ChildNodes(0).InnerText)
                                            txtSplRateTax.Text = Val(sbSubNode.ChildNodes(1).InnerText)
                                            txtRebate.Text = Val(sbSubNode.ChildNodes(2).InnerText)
                                            txtTaxPayableOnTotalIncome.Text = Val(sbSubNode.ChildNodes(3).InnerText)
                                            txtSur25.Text = Val(sbSubNode.ChildNodes(4).InnerText)
                                            txtSurcharge.Text = Val(sbSubNode.ChildNodes(5).InnerText)
                                            txtTotSurcharge.Text = Val(sbSubNode.ChildNodes(6).InnerText)
                                            txtEduCess.Text = Val(sbSubNode.ChildNodes(7).InnerText)
                                            txtGrossTaxLiability.Text = Val(sbSubNode.ChildNodes(8).InnerText)
                                        Case "GrossTaxPayable"
                                            ' These single-value elements take their own InnerText
                                            ' rather than a child's.
                                            txtGrossTaxPayable.Text = Val(sbSubNode.InnerText)
                                        Case "CreditUS115JD"
                                            txtTaxPaid115JD.Text = Val(sbSubNode.InnerText)
                                        Case "TaxPaidUnderCredit"
                                            txtTaxPayable115JD.Text = Val(sbSubNode.InnerText)
                                        Case "TaxRelief"
                                            ' The three relief values are positional, with the
                                            ' total expected third.
                                            txtRelief90.Text = Val(sbSubNode.ChildNodes(0).InnerText)
                                            txtRelief91.Text = Val(sbSubNode.ChildNodes(1).InnerText)
                                            txtTotalRelief.Text = Val(sbSubNode.ChildNodes(2).InnerText)
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = Val(sbSubNode.InnerText)
                                        Case "IntrstPay"
                                            ' The four interest values are positional, with the
                                            ' total expected last.
                                            txtInt234A.Text = Val(sbSubNode.ChildNodes(0).InnerText)
                                            txtInt234B.Text = Val(sbSubNode.ChildNodes(1).InnerText)
                                            txtInt234C.Text = Val(sbSubNode.ChildNodes(2).InnerText)
                                            txtTotalInterest.Text = Val(sbSubNode.ChildNodes(3).InnerText)
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = Val(sbSubNode.InnerText)
                                    End Select
                                Next
                            End If
                        Case "TaxPaid"
                            If SubNode.HasChildNodes Then
                                For Each sbSubNode As XmlNode In SubNode.ChildNodes
                                    Select Case sbSubNode.Name.Replace(strVar, "")
                                        Case "TaxesPaid"
                                            If sbSubNode.HasChildNodes Then
                                                ' Unlike the groups above, each TaxesPaid child is
                                                ' matched by name, so the order of these elements
                                                ' does not matter. A name that repeats overwrites
                                                ' the earlier value.
                                                For rowcnt As Integer = 0 To sbSubNode.ChildNodes.Count - 1
                                                    If (sbSubNode.ChildNodes.Item(rowcnt) IsNot Nothing) Then
                                                        Select Case sbSubNode.ChildNodes(rowcnt).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = Val(sbSubNode.ChildNodes(rowcnt).InnerText)
                                                            Case "TDS"
                                                                txtTDSPaid.Text = Val(sbSubNode.ChildNodes(rowcnt).InnerText)
                                                            Case "TCS"
                                                                txtTCSPaid.Text = Val(sbSubNode.ChildNodes(rowcnt).InnerText)
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = Val(sbSubNode.ChildNodes(rowcnt).InnerText)
                                                            Case "TotalTaxesPaid"
                                                                txtTotalTaxesPaid.Text = Val(sbSubNode.ChildNodes(rowcnt).InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "BalTaxPayable"
                                            ' The balance payable is copied as given and is not
                                            ' recomputed from the figures above.
                                            txtTaxPayable.Text = Val(sbSubNode.InnerText)
                                    End Select
                                Next
                            End If
                        Case "Refund"
                            If SubNode.HasChildNodes Then
                                Dim rowcnt1 As Integer
                                Dim rowcntForeign As Integer
                                For Each sbSubNode As XmlNode In SubNode.ChildNodes
                                    ' Both row counters restart at 0 for every child of Refund.
                                    ' Within one BankAccountDtls they keep counting, so each
                                    ' AddtnlBankDetails and each ForeignBankDetails entry gets its
                                    ' own grid row, starting from row 0.
                                    rowcnt1 = 0
                                    rowcntForeign = 0
                                    Select Case sbSubNode.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = Val(sbSubNode.InnerText)
                                        Case "BankAccountDtls"
                                            If sbSubNode.HasChildNodes Then
                                                For i As Int16 = 0 To sbSubNode.ChildNodes.Count - 1
                                                    Select Case sbSubNode.ChildNodes.Item(i).Name.Replace(strVar, "")

                                                        Case "BankDtlsFlag"
                                                            ' Only the exact text "N" maps to "No". Any other
                                                            ' text, including empty text, shows "Yes".
                                                            cboBankFlag.Text = If(sbSubNode.ChildNodes(i).ChildNodes(0).InnerText = "N", "No", "Yes")
                                                        Case "PriBankDetails"
                                                            ' The primary bank fields are read by position as
                                                            ' raw strings, without Val, so leading zeros in
                                                            ' account numbers are kept.
                                                            txtIFSC.Text = sbSubNode.ChildNodes(i).ChildNodes(0).InnerText
                                                            txtBankName.Text = sbSubNode.ChildNodes(i).ChildNodes(1).InnerText
                                                            txtBankAcNumber.Text = sbSubNode.ChildNodes(i).ChildNodes(2).InnerText
                                                            txtCashdeposited.Text = sbSubNode.ChildNodes(i).ChildNodes(3).InnerText
                                                            '''' Additional Bank Details
                                                        Case "AddtnlBankDetails"
                                                            If sbSubNode.ChildNodes.Item(i).HasChildNodes Then
                                                                For q As Int16 = 0 To sbSubNode.ChildNodes.Item(i).ChildNodes.Count - 1
                                                                    ' The grid always keeps one spare row below the row
                                                                    ' being filled. For example, with RowCount 1 and
                                                                    ' rowcnt1 0, the test 0 >= 0 grows the grid to 2
                                                                    ' rows. The checks for the remaining children of the
                                                                    ' same entry then fail (0 >= 1), so the grid grows
                                                                    ' by at most one row per entry.
                                                                    If rowcnt1 >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                        sprSchBA_Sheet1.RowCount += 1
                                                                    End If
                                                                    Dim objsbSubNodeAdd As XmlNode = sbSubNode.ChildNodes.Item(i).ChildNodes(q)
                                                                    ' The child fields are matched by name, so their
                                                                    ' order within an entry does not matter. Any
                                                                    ' unrecognised child is skipped.
                                                                    Select Case objsbSubNodeAdd.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            ' Rows are overwritten from the top. Rows already in
                                                                            ' the grid beyond the imported count are not cleared
                                                                            ' here.
                                                                            sprSchBA_Sheet1.Cells(rowcnt1, 0).Text = objsbSubNodeAdd.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(rowcnt1, 1).Text = objsbSubNodeAdd.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(rowcnt1, 2).Text = objsbSubNodeAdd.InnerText
                                                                        Case "CashDeposited"
                                                                            sprSchBA_Sheet1.Cells(rowcnt1, 3).Text = objsbSubNodeAdd.InnerText
                                                                    End Select
                                                                Next
                                                                ' The counter moves on only after a whole
                                                                ' AddtnlBankDetails entry has been read, so one XML
                                                                ' entry fills exactly one grid row.
                                                                rowcnt1 = rowcnt1 + 1
                                                            End If
                                                        Case "ForeignBankDetails"
                                                            If sbSubNode.ChildNodes.Item(i).HasChildNodes Then
                                                                For q As Int16 = 0 To sbSubNode.ChildNodes.Item(i).ChildNodes.Count - 1

                                                                    ' This is the same spare-row rule as the domestic
                                                                    ' grid, applied to the foreign-bank grid with its
                                                                    ' own counter.
                                                                    If rowcntForeign >= sprBankForeign_Sheet1.RowCount - 1 Then
                                                                        sprBankForeign_Sheet1.RowCount += 1
                                                                    End If

                                                                    Dim objsbSubNodeAdd As XmlNode = sbSubNode.ChildNodes.Item(i).ChildNodes(q)
                                                                    ' This branch strips strITRForm rather than strVar
                                                                    ' before matching, so the field names here match
                                                                    ' only when that value is the prefix the elements
                                                                    ' carry.
                                                                    Select Case objsbSubNodeAdd.Name.Replace(strITRForm, "")
                                                                        Case "IBANSWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(rowcntForeign, 0).Text = objsbSubNodeAdd.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(rowcntForeign, 1).Text = objsbSubNodeAdd.InnerText
                                                                        Case "CountryCode"
                                                                            ' The cell shows the country name returned by
                                                                            ' GetCountryName, then a hyphen, then the trimmed
                                                                            ' code from the XML.
                                                                            sprBankForeign_Sheet1.Cells(rowcntForeign, 2).Text = GetCountryName(objsbSubNodeAdd.InnerText) & "-" & Trim(objsbSubNodeAdd.InnerText)
                                                                        Case "BankAccountNo"
                                                                            sprBankForeign_Sheet1.Cells(rowcntForeign, 3).Text = objsbSubNodeAdd.InnerText
                                                                    End Select
                                                                Next
                                                                ' The counter moves on once per ForeignBankDetails
                                                                ' entry, giving one grid row per foreign account.
                                                                rowcntForeign = rowcntForeign + 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "AssetOutsideIndiaFlg"
                            ' The comparison is exact and case-sensitive. Only "YES" selects
                            ' "Yes", and any other value, including "Yes" or "Y", selects "No".
                            If SubNode.InnerText = "YES" Then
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
