' Loads the Part B TTI section of an imported return XML into the form's tax liability, taxes
' paid, refund, bank account and foreign asset controls. ImportPartB_TTI finds the section in the
' shared XmlDoc through the shared nsmgr and removes the strVar text from each element name. It
' then chooses a branch by the bare name and copies the value into text boxes, combo boxes or the
' sprSchBA_Sheet1 grid. Amounts pass through Val, while bank identifiers are copied as raw text.
' Controls are only written here, not cleared, so any field the XML lacks keeps whatever the form
' already held.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub ImportPartB_TTI()
        ' Any failing statement is skipped and the next one runs. For example, if a TaxRelief
        ' element has only two children, ChildNodes(2) yields Nothing and reading its InnerText
        ' raises an error. txtTotalRelief then keeps its earlier value and the import carries on.
        On Error Resume Next
        '---------------- Part B TTI (Tax Liability/ Paid/ Refund) --------------------------
        Dim objPartBTTI As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartB_TTI", nsmgr)
        ' The "//" query returns the first matching element anywhere in the document; when there
        ' is none, nothing on the form changes.
        If objPartBTTI Is Nothing Then Exit Sub
        If objPartBTTI.HasChildNodes = True Then
            Dim strTDIsection As XmlNode
            For PartBTTI As Integer = 0 To objPartBTTI.ChildNodes.Count - 1
                strTDIsection = objPartBTTI.ChildNodes(PartBTTI)
                If strTDIsection IsNot Nothing Then
                    'Part B_TTI
                    Select Case strTDIsection.Name.Replace(strVar, "")
                        ' Names are compared after every occurrence of strVar is removed, so an
                        ' element with a different prefix, or any unknown name, matches no Case
                        ' and is ignored.
                        Case "ComputationOfTaxLiability"
                            If strTDIsection.HasChildNodes = True Then
                                Dim objComputationOfTaxLiability As XmlNode
                                For ComputationOfTaxLiability As Integer = 0 To strTDIsection.ChildNodes.Count - 1
                                    objComputationOfTaxLiability = strTDIsection.ChildNodes(ComputationOfTaxLiability)
                                    Select Case objComputationOfTaxLiability.Name.Replace(strVar, "")
                                        Case "TaxPayableOnDeemedTI" 'Tax Liability SNO (1 & 2)
                                            ' These children are read by position, not by name, so
                                            ' the XML must list them in this order. Val turns the
                                            ' leading numeric part into a Double, so "1500.00"
                                            ' shows as "1500", while empty or non-numeric text
                                            ' shows "0".
                                            txtdeemedIncome.Text = Val(objComputationOfTaxLiability.ChildNodes(0).InnerText)
                                            txtDeemedSurcharge.Text = Val(objComputationOfTaxLiability.ChildNodes(1).InnerText)
                                            txtdeemedEducation.Text = Val(objComputationOfTaxLiability.ChildNodes(2).InnerText)
                                            txtdeemedTax.Text = Val(objComputationOfTaxLiability.ChildNodes(3).InnerText)
                                        Case "TaxPayableOnTI" 'Tax Liability SNO (3 to 9)
                                            ' Seven children are again mapped purely by position,
                                            ' so a reordered or missing child puts values in the
                                            ' wrong boxes or leaves a box unchanged.
                                            txtNormalRateTax.Text = Val(objComputationOfTaxLiability.ChildNodes(0).InnerText)
                                            txtSplRateTax.Text = Val(objComputationOfTaxLiability.ChildNodes(1).InnerText)
                                            txtRebate.Text = Val(objComputationOfTaxLiability.ChildNodes(2).InnerText)
                                            txtTaxPayableOnTotalIncome.Text = Val(objComputationOfTaxLiability.ChildNodes(3).InnerText)
                                            txtSurcharge.Text = Val(objComputationOfTaxLiability.ChildNodes(4).InnerText)
                                            txtEduCess.Text = Val(objComputationOfTaxLiability.ChildNodes(5).InnerText)
                                            txtGrossTaxLiability.Text = Val(objComputationOfTaxLiability.ChildNodes(6).InnerText)
                                        Case "GrossTaxPayable" 'Tax Liability SNO 10
                                            ' Single-value elements use their own InnerText; if
                                            ' such an element had children, their text would be
                                            ' joined first and Val would parse only the leading
                                            ' digits.
                                            txtGrossTaxPayable.Text = Val(objComputationOfTaxLiability.InnerText)
                                        Case "CreditUS115JD" 'Tax Liability SNO 11
                                            txtTaxPaid115JD.Text = Val(objComputationOfTaxLiability.InnerText)
                                        Case "TaxPaidUnderCredit" 'Tax Liability SNO 12
                                            txtTaxPayable115JD.Text = Val(objComputationOfTaxLiability.InnerText)
                                        Case "TaxRelief"
                                            ' Three positional children, the third being a total
                                            ' taken from the file rather than computed from the
                                            ' first two.
                                            txtRelief90.Text = Val(objComputationOfTaxLiability.ChildNodes(0).InnerText)
                                            txtRelief91.Text = Val(objComputationOfTaxLiability.ChildNodes(1).InnerText)
                                            txtTotalRelief.Text = Val(objComputationOfTaxLiability.ChildNodes(2).InnerText)
                                        Case "NetTaxLiability" 'Tax Liability SNO 15
                                            txtNetTaxLiability.Text = Val(objComputationOfTaxLiability.InnerText)
                                        Case "IntrstPay" 'Tax Liability SNO 16
                                            ' Four positional children; the fourth goes to the
                                            ' total box as read, without adding up the three
                                            ' interest amounts.
                                            txtInt234A.Text = Val(objComputationOfTaxLiability.ChildNodes(0).InnerText)
                                            txtInt234B.Text = Val(objComputationOfTaxLiability.ChildNodes(1).InnerText)
                                            txtInt234C.Text = Val(objComputationOfTaxLiability.ChildNodes(2).InnerText)
                                            txtTotalInterest.Text = Val(objComputationOfTaxLiability.ChildNodes(3).InnerText)
                                        Case "AggregateTaxInterestLiability" 'Tax Liability SNO 17
                                            txtAggregateLiability.Text = Val(objComputationOfTaxLiability.InnerText)
                                    End Select
                                Next
                            End If
                        Case "TaxPaid" 'Tax Paid
                            If strTDIsection.HasChildNodes = True Then
                                For TaxPaid As Integer = 0 To strTDIsection.ChildNodes.Count - 1
                                    Dim objTaxesPaid As XmlNode
                                    objTaxesPaid = strTDIsection.ChildNodes(TaxPaid)
                                    'Tax Paid SNO 18 (a to e)
                                    Select Case objTaxesPaid.Name.Replace(strVar, "")
                                        Case "TaxesPaid"
                                            If objTaxesPaid.HasChildNodes = True Then
                                                For i As Integer = 0 To objTaxesPaid.ChildNodes.Count - 1
                                                    If objTaxesPaid.ChildNodes(i) IsNot Nothing Then
                                                        ' Unlike the liability blocks, these children are
                                                        ' matched by name, so their order in the XML does
                                                        ' not matter.
                                                        Select Case objTaxesPaid.ChildNodes(i).Name.Replace(strVar, "")
                                                            Case "AdvanceTax"
                                                                txtAdvTaxPaid.Text = Val(objTaxesPaid.ChildNodes(i).InnerText)
                                                            Case "TDS"
                                                                txtTDSPaid.Text = Val(objTaxesPaid.ChildNodes(i).InnerText)
                                                            Case "TCS"
                                                                txtTCSPaid.Text = Val(objTaxesPaid.ChildNodes(i).InnerText)
                                                            Case "SelfAssessmentTax"
                                                                txtSATaxPaid.Text = Val(objTaxesPaid.ChildNodes(i).InnerText)
                                                            Case "TotalTaxesPaid"
                                                                ' The total is copied from the file, not summed from
                                                                ' the four boxes above.
                                                                txtTotalTaxesPaid.Text = Val(objTaxesPaid.ChildNodes(i).InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "BalTaxPayable" 'Tax Paid SNO 19
                                            txtTaxPayable.Text = Val(objTaxesPaid.InnerText)
                                    End Select
                                Next
                            End If
                        Case "Refund" 'Refund
                            If strTDIsection.HasChildNodes = True Then
                                For Refund As Integer = 0 To strTDIsection.ChildNodes.Count - 1
                                    Dim objRefundDue As XmlNode = strTDIsection.ChildNodes(Refund)
                                    ' sno is reset to 0 for every child of Refund, so the
                                    ' additional accounts under a BankAccountDtls element fill the
                                    ' grid starting at row 0.
                                    Dim sno As Integer = 0
                                    'Refund SNO 20
                                    Select Case objRefundDue.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = Val(objRefundDue.InnerText)
                                        Case "BankAccountDtls"
                                            If objRefundDue.HasChildNodes = True Then
                                                For b As Short = 0 To objRefundDue.ChildNodes.Count - 1
                                                    Dim objBankAccount As XmlNode = objRefundDue.ChildNodes(b)
                                                    Select Case objBankAccount.Name.Replace(strVar, "")
                                                        Case "PriBankDetails" 'Refund SNO 21
                                                            ' Bank fields skip Val and are copied as raw text,
                                                            ' so leading zeros in account numbers and letters in
                                                            ' IFSC codes are kept; the four children are read by
                                                            ' position.
                                                            txtIFSC.Text = objBankAccount.ChildNodes(0).InnerText
                                                            txtBankName.Text = objBankAccount.ChildNodes(1).InnerText
                                                            txtBankAcNumber.Text = objBankAccount.ChildNodes(2).InnerText
                                                            ' Only the exact, case-sensitive code "CUR" maps to
                                                            ' Current; any other code, including empty text,
                                                            ' shows Savings.
                                                            If objBankAccount.ChildNodes(3).InnerText = "CUR" Then
                                                                cboAccType.Text = "Current"
                                                            Else
                                                                cboAccType.Text = "Savings"
                                                            End If
                                                        Case "AddtnlBankDetails" 'Refund SNO 22
                                                            If objBankAccount.HasChildNodes = True Then
                                                                For addbank As Short = 0 To objBankAccount.ChildNodes.Count - 1
                                                                    Dim objAddBank As XmlNode
                                                                    ' Keeps at least one spare row after row sno. For
                                                                    ' example, with RowCount 1 and sno 0 the test 0 >= 0
                                                                    ' holds, so RowCount becomes 2 before row 0 is
                                                                    ' written; the later children of the same element
                                                                    ' then find the test false.
                                                                    If sno >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                        sprSchBA_Sheet1.RowCount += 1
                                                                    End If
                                                                    objAddBank = objBankAccount.ChildNodes(addbank)
                                                                    ' Every child of one AddtnlBankDetails element
                                                                    ' writes into the same row sno: column 0 IFSC, 1
                                                                    ' bank name, 2 account number, 3 account type.
                                                                    Select Case objAddBank.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(sno, 0).Text = objAddBank.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(sno, 1).Text = objAddBank.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(sno, 2).Text = objAddBank.InnerText
                                                                        Case "BankAccountType"
                                                                            If objAddBank.InnerText = "CUR" Then
                                                                                sprSchBA_Sheet1.Cells(sno, 3).Text = "Current"
                                                                            Else
                                                                                sprSchBA_Sheet1.Cells(sno, 3).Text = "Savings"
                                                                            End If
                                                                    End Select
                                                                Next
                                                                ' sno advances once per AddtnlBankDetails element,
                                                                ' after all its children, so each such element takes
                                                                ' exactly one grid row.
                                                                sno += 1
                                                            End If
                                                        Case "BankAccounts"
                                                            ' Copied as raw text rather than through Val, and
                                                            ' not compared with the number of grid rows filled.
                                                            txtNoofBankAcc.Text = objBankAccount.InnerText
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "AssetOutsideIndiaFlg" ' Assets Outside INDIA YES/NO
                            ' The comparison is exact and case-sensitive, so "Yes" or "yes" in the
                            ' file shows No.
                            If strTDIsection.InnerText = "YES" Then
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
