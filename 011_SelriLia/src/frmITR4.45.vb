' Reads a tax return held in an XmlDocument back into the controls of frmITR4. One routine fills
' the tax computation, taxes paid, refund and bank account fields; the other fills the salary
' schedule grid, the verification block and the tax return preparer fields. Both find a section
' with an XPath search on strVar plus an element name, walk its children, and pick each child by
' its name with strVar removed. Many values are read by child position rather than by name, so the
' XML must keep its elements in the expected order. Both run under On Error Resume Next, so a
' missing or malformed node skips only the statement that reads it and leaves that control as it
' was.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports SelriLia.TPITRMod1


Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the Part B tax controls from the element named strVar followed by RootNodeName, found
    ''' anywhere in the document through nsmgr. strVar is prepended for the search and stripped from
    ''' each child name with Replace before every Select Case, so the case labels compare against
    ''' the bare element names.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' A run-time error, such as reading InnerText from a child position that does not exist,
        ' skips only the failing statement. The remaining fields are still filled and the error is
        ' not passed to the caller.
        On Error Resume Next
        Dim RootNode As XmlNode
        Dim ValueNode As XmlNode

        On Error Resume Next
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' Without this section the form is left untouched.
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes = True Then
            Dim No As Integer
            For No = 0 To RootNode.ChildNodes.Count - 1
                ValueNode = RootNode.ChildNodes(No)
                If ValueNode IsNot Nothing Then
                    ' Only four child names are handled here; any other child of the section is
                    ' ignored.
                    Select Case ValueNode.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            If ValueNode.HasChildNodes Then
                                Dim no2 As Integer
                                For no2 = 0 To ValueNode.ChildNodes.Count - 1
                                    With ValueNode.ChildNodes(no2)
                                        Select Case .Name.Replace(strVar, "")
                                            ' The four values are taken by position, whatever the
                                            ' children are named: child 0 goes to txtdeemedIncome,
                                            ' then surcharge, education and tax in order.
                                            Case "TaxPayableOnDeemedTI"
                                                txtdeemedIncome.Text = .ChildNodes(0).InnerText
                                                txtDeemedSurcharge.Text = .ChildNodes(1).InnerText
                                                txtdeemedEducation.Text = .ChildNodes(2).InnerText
                                                txtdeemedTax.Text = .ChildNodes(3).InnerText
                                            ' Nine values are read by position, indexes 0 to 8. A
                                            ' shorter list leaves the later text boxes unchanged,
                                            ' because each missing index fails and that assignment
                                            ' is skipped.
                                            Case "TaxPayableOnTI"
                                                txtNormalRateTax.Text = .ChildNodes(0).InnerText
                                                txtSplRateTax.Text = .ChildNodes(1).InnerText
                                                txtRebate.Text = .ChildNodes(2).InnerText
                                                txtTaxPayableOnTotalIncome.Text = .ChildNodes(3).InnerText
                                                txtRebate87A.Text = .ChildNodes(4).InnerText
                                                txtTaxPybleOnRebate.Text = .ChildNodes(5).InnerText
                                                txtSurcharge.Text = .ChildNodes(6).InnerText
                                                txtEduCess.Text = .ChildNodes(7).InnerText
                                                txtGrossTaxLiability.Text = .ChildNodes(8).InnerText

                                            Case "GrossTaxPayable" : txtGrossTaxPayable.Text = .InnerText
                                            Case "CreditUS115JD" : txtTaxPaid115JD.Text = .InnerText
                                            Case "TaxPayAfterCreditUs115JD" : txtTaxPayable115JD.Text = .InnerText
                                            ' The three relief boxes and the total are filled from
                                            ' children 0 to 3, in that order.
                                            Case "TaxRelief"
                                                txtRelief89.Text = .ChildNodes(0).InnerText
                                                txtRelief90.Text = .ChildNodes(1).InnerText
                                                txtRelief91.Text = .ChildNodes(2).InnerText
                                                txtTotalRelief.Text = .ChildNodes(3).InnerText
                                            Case "NetTaxLiability" : txtNetTaxLiability.Text = .InnerText
                                            ' Interest follows the same positional rule: children
                                            ' 0, 1 and 2 go to the 234A, 234B and 234C boxes, and
                                            ' child 3 goes to the total.
                                            Case "IntrstPay"
                                                txtInt234A.Text = .ChildNodes(0).InnerText
                                                txtInt234B.Text = .ChildNodes(1).InnerText
                                                txtInt234C.Text = .ChildNodes(2).InnerText
                                                txtTotalInterest.Text = .ChildNodes(3).InnerText
                                            Case "AggregateTaxInterestLiability" : txtAggregateLiability.Text = .InnerText
                                        End Select
                                    End With
                                Next

                            End If

                        ' TaxesPaid and its children are matched by name, so they may appear in
                        ' any order, unlike the positional groups above.
                        Case "TaxPaid"
                            If ValueNode.HasChildNodes Then
                                Dim no2 As Integer
                                For no2 = 0 To ValueNode.ChildNodes.Count - 1
                                    With ValueNode.ChildNodes(no2)
                                        Select Case .Name.Replace(strVar, "")
                                            Case "TaxesPaid"
                                                If .HasChildNodes Then
                                                    Dim no3 As Integer
                                                    For no3 = 0 To .ChildNodes.Count - 1
                                                        If .ChildNodes(no3) IsNot Nothing Then
                                                            With .ChildNodes(no3)
                                                                Select Case .Name.Replace(strVar, "")
                                                                    Case "AdvanceTax" : txtAdvTaxPaid.Text = .InnerText
                                                                    Case "TDS" : txtTDSPaid.Text = .InnerText
                                                                    Case "TCS" : txtTCSPaid.Text = .InnerText
                                                                    Case "SelfAssessmentTax" : txtSATaxPaid.Text = .InnerText
                                                                    Case "TotalTaxesPaid" : txtTotalTaxesPaid.Text = .InnerText
                                                                End Select
                                                            End With
                                                        End If
                                                    Next
                                                End If
                                            Case "BalTaxPayable" : txtTaxPayable.Text = .InnerText
                                        End Select
                                    End With
                                Next
                            End If
                        ' Refund children are matched by name. Bank details go to single text
                        ' boxes, and additional accounts go to rows of the sprSchBA_Sheet1 grid.
                        Case "Refund"

                            If ValueNode.HasChildNodes Then
                                Dim no2 As Integer
                                For no2 = 0 To ValueNode.ChildNodes.Count - 1
                                    With ValueNode.ChildNodes(no2)
                                        ' This counter is declared inside the loop, so it restarts
                                        ' at zero for each child of Refund. Additional accounts
                                        ' are therefore written from grid row 0 within the
                                        ' BankAccountDtls element that holds them.
                                        Dim SavingAccountCount As Integer = 0
                                        Select Case .Name.Replace(strVar, "")
                                            Case "RefundDue" : txtRefund.Text = .InnerText
                                            Case "BankAccountDtls"
                                                If .HasChildNodes Then
                                                    Dim no3 As Short
                                                    For no3 = 0 To .ChildNodes.Count - 1
                                                        With .ChildNodes(no3)
                                                            Select Case .Name.Replace(strVar, "")
                                                                ' IFSC, bank name and account number come from
                                                                ' children 0 to 2. Child 3 is a type code: CUR maps
                                                                ' to Current, CCT to Cash Credit, and any other text
                                                                ' is shown as Savings.
                                                                Case "PriBankDetails"
                                                                    txtIFSC.Text = .ChildNodes(0).InnerText
                                                                    txtBankName.Text = .ChildNodes(1).InnerText
                                                                    txtBankAcNumber.Text = .ChildNodes(2).InnerText
                                                                    Select Case .ChildNodes(3).InnerText
                                                                        Case "CUR"
                                                                            cboAccType.Text = "Current"
                                                                        Case "CCT"
                                                                            cboAccType.Text = "Cash Credit"
                                                                        Case Else
                                                                            cboAccType.Text = "Savings"
                                                                    End Select
                                                                ' Each AddtnlBankDetails element becomes one grid
                                                                ' row at SavingAccountCount, and its children are
                                                                ' matched by name into columns 0 to 3.
                                                                Case "AddtnlBankDetails"
                                                                    If .HasChildNodes Then
                                                                        Dim no4 As Short
                                                                        For no4 = 0 To .ChildNodes.Count - 1
                                                                            ' Grows the grid so a spare row stays below the one
                                                                            ' being written. Example: with RowCount 1 and the
                                                                            ' counter at 0, the test 0 >= 0 adds a row, making
                                                                            ' RowCount 2. Later children of the same element
                                                                            ' find 0 >= 1 false. After the counter moves to 1,
                                                                            ' the next element adds a third row.
                                                                            If SavingAccountCount >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                                            With .ChildNodes(no4)
                                                                                Select Case .Name.Replace(strVar, "")
                                                                                    Case "IFSCCode" : sprSchBA_Sheet1.Cells(SavingAccountCount, 0).Text = .InnerText
                                                                                    Case "BankName" : sprSchBA_Sheet1.Cells(SavingAccountCount, 1).Text = .InnerText
                                                                                    Case "BankAccountNo" : sprSchBA_Sheet1.Cells(SavingAccountCount, 2).Text = .InnerText
                                                                                    ' Uses the same code mapping as the primary account:
                                                                                    ' CUR and CCT are named, and anything else is shown
                                                                                    ' as Savings.
                                                                                    Case "BankAccountType"
                                                                                        Select Case .InnerText
                                                                                            Case "CUR" : sprSchBA_Sheet1.Cells(SavingAccountCount, 3).Text = "Current"
                                                                                            Case "CCT" : sprSchBA_Sheet1.Cells(SavingAccountCount, 3).Text = "Cash Credit"
                                                                                            Case Else : sprSchBA_Sheet1.Cells(SavingAccountCount, 3).Text = "Savings"
                                                                                        End Select
                                                                                End Select
                                                                            End With
                                                                        Next
                                                                        ' Moves to the next grid row only after a whole
                                                                        ' AddtnlBankDetails element has been written.
                                                                        SavingAccountCount += 1
                                                                    End If
                                                                Case "BankAccounts" : txtNoofBankAcc.Text = .InnerText
                                                            End Select
                                                        End With
                                                    Next
                                                End If

                                            ' BankAccountNumber and DepositToBankAccount are read
                                            ' directly under Refund. They fill the same text boxes
                                            ' as PriBankDetails, so whichever element comes later
                                            ' in the document sets the final value.
                                            Case "BankAccountNumber" : txtBankAcNumber.Text = .InnerText
                                            Case "DepositToBankAccount"
                                                txtIFSC.Text = .ChildNodes(0).InnerText
                                                ' Here only SAV, CCT and CUR change the account
                                                ' type. Any other code leaves cboAccType as it was,
                                                ' unlike the primary account mapping, which falls
                                                ' back to Savings.
                                                If .ChildNodes(1) IsNot Nothing Then
                                                    Select Case .ChildNodes(1).InnerText
                                                        Case "SAV"
                                                            cboAccType.Text = "Savings"
                                                        Case "CCT"
                                                            cboAccType.Text = "Cash Credit"
                                                        Case "CUR"
                                                            cboAccType.Text = "Current"
                                                    End Select
                                                End If

                                        End Select
                                    End With
                                Next
                            End If
                        ' Only the exact text YES selects Yes. Any other text, lower-case yes
                        ' included, selects No.
                        Case "AssetOutIndiaFlag"
                            If ValueNode.InnerText = "YES" Then
                                cboYNOutsideIndia.Text = "Yes"
                            Else
                                cboYNOutsideIndia.Text = "No"
                            End If
                    End Select

                End If
            Next

        End If


    End Sub

    ''' <summary>
    ''' Fills the salary grid, the verification fields and the preparer fields from three sections,
    ''' each found by its own search. A missing ScheduleS or Verification only skips that section. A
    ''' missing TaxReturnPreparer ends the sub, which has the same effect because it is searched
    ''' last.
    ''' </summary>
    Private Sub ImportVerification_TRP_SchS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim RootNode As XmlNode
        Dim ValueNode As XmlNode
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleS", nsmgr)

        ' The Then branch is empty, so with no ScheduleS the code falls through to the
        ' Verification search.
        If RootNode Is Nothing Then
        Else
            If RootNode.HasChildNodes = True Then
                ' The grid keeps its existing row count for up to five children. Above five,
                ' RowCount is set to the full child count, which also counts non-salary children
                ' such as TotIncUnderHeadSalaries. Example: seven children give seven rows.
                If RootNode.ChildNodes.Count > 5 Then
                    sprSalary_Sheet1.RowCount = RootNode.ChildNodes.Count
                End If
                Dim no As Integer
                For no = 0 To RootNode.ChildNodes.Count - 1
                    ValueNode = RootNode.ChildNodes(no)
                    If ValueNode IsNot Nothing Then
                        Select Case ValueNode.Name.Replace(strVar, "")
                            Case "Salaries"
                                If ValueNode.HasChildNodes Then
                                    Dim no2 As Integer
                                    For no2 = 0 To ValueNode.ChildNodes.Count - 1
                                        If ValueNode.ChildNodes(no2) IsNot Nothing Then
                                            With ValueNode.ChildNodes(no2)
                                                Select Case .Name.Replace(strVar, "")
                                                    ' The row is no, the position of this Salaries
                                                    ' element among all ScheduleS children, not a count
                                                    ' of Salaries elements. A non-salary child placed
                                                    ' before them therefore shifts the salary rows down.
                                                    Case "NameOfEmployer" : sprSalary_Sheet1.Cells(no, 0).Text = .InnerText
                                                    Case "PANofEmployer" : sprSalary_Sheet1.Cells(no, 1).Text = .InnerText
                                                    ' Address children 0 to 3 go to columns 2 to 5 by
                                                    ' position. The third child passes through
                                                    ' DecodeState before display.
                                                    Case "AddressDetail"
                                                        sprSalary_Sheet1.Cells(no, 2).Text = .ChildNodes(0).InnerText
                                                        sprSalary_Sheet1.Cells(no, 3).Text = .ChildNodes(1).InnerText
                                                        sprSalary_Sheet1.Cells(no, 4).Text = DecodeState(.ChildNodes(2).InnerText)
                                                        sprSalary_Sheet1.Cells(no, 5).Text = .ChildNodes(3).InnerText
                                                    ' Ten salary figures fill columns 6 to 15 from
                                                    ' children 0 to 9, in order.
                                                    Case "Salarys"
                                                        sprSalary_Sheet1.Cells(no, 6).Text = .ChildNodes(0).InnerText
                                                        sprSalary_Sheet1.Cells(no, 7).Text = .ChildNodes(1).InnerText
                                                        sprSalary_Sheet1.Cells(no, 8).Text = .ChildNodes(2).InnerText
                                                        sprSalary_Sheet1.Cells(no, 9).Text = .ChildNodes(3).InnerText
                                                        sprSalary_Sheet1.Cells(no, 10).Text = .ChildNodes(4).InnerText
                                                        sprSalary_Sheet1.Cells(no, 11).Text = .ChildNodes(5).InnerText
                                                        sprSalary_Sheet1.Cells(no, 12).Text = .ChildNodes(6).InnerText
                                                        sprSalary_Sheet1.Cells(no, 13).Text = .ChildNodes(7).InnerText
                                                        sprSalary_Sheet1.Cells(no, 14).Text = .ChildNodes(8).InnerText
                                                        sprSalary_Sheet1.Cells(no, 15).Text = .ChildNodes(9).InnerText
                                                End Select
                                            End With
                                        End If
                                    Next
                                End If
                            ' The total is read straight from the section, not summed from the
                            ' grid rows.
                            Case "TotIncUnderHeadSalaries" : txtSalaryIncome.Text = ValueNode.InnerText

                        End Select
                    End If
                Next
            End If
        End If

        ' Verification is searched whether or not ScheduleS was found.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)
        If RootNode Is Nothing Then
        Else
            If RootNode.HasChildNodes = True Then
                Dim no As Integer
                For no = 0 To RootNode.ChildNodes.Count - 1
                    ValueNode = RootNode.ChildNodes(no)
                    If ValueNode IsNot Nothing Then

                        Select Case ValueNode.Name.Replace(strVar, "")
                            ' The three Declaration values fill txtFullName, txtFatherName and
                            ' txtVerificationPAN from children 0 to 2, by position.
                            Case "Declaration"
                                txtFullName.Text = ValueNode.ChildNodes(0).InnerText
                                txtFatherName.Text = ValueNode.ChildNodes(1).InnerText
                                txtVerificationPAN.Text = ValueNode.ChildNodes(2).InnerText
                            Case "Place" : txtFormPlace.Text = ValueNode.InnerText
                            Case "Date"
                                ' CDate parses the text using the current culture, and Format
                                ' rewrites it day first. Text that cannot be parsed raises an
                                ' error that is skipped, which leaves mskFormDate unchanged.
                                mskFormDate.Text = Format(CDate(ValueNode.InnerText), "dd/MM/yyyy")

                        End Select

                    End If
                Next
            End If
        End If

        ' Preparer fields are matched by name, so their order in the XML does not matter.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "TaxReturnPreparer", nsmgr)

        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes = True Then
            Dim no As Integer
            For no = 0 To RootNode.ChildNodes.Count - 1
                ValueNode = RootNode.ChildNodes(no)
                If ValueNode IsNot Nothing Then
                    Select Case ValueNode.Name.Replace(strVar, "")
                        Case "IdentificationNoOfTRP" : txtTRPIDNo.Text = ValueNode.InnerText
                        Case "NameOfTRP" : txtTRPName.Text = ValueNode.InnerText
                        Case "ReImbFrmGov" : txtTRPAmount.Text = ValueNode.InnerText

                    End Select

                End If
            Next
        End If
    End Sub

End Class
