' Loads a tax-return XML document into this form's text boxes, combo boxes and two spreadsheet
' grids. ImportPartB_TTI walks the tax computation, taxes paid, refund and foreign-asset sections
' below a caller-named root element. ImportVerification_TRP_SchS fills the salary grid and then
' the verification and tax return preparer fields. Both methods match child elements by name after
' removing the strVar prefix, and many values are read by position among children, so the XML's
' element order matters. Neither method clears controls first, and the two write to separate sets
' of controls, so they can be called in either order.
Imports System.Xml

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the first element anywhere in the document named strVar followed by RootNodeName. It
    ''' then dispatches each direct child by its unprefixed name to the matching section handler.
    ''' The XPath prefix in strVar must be registered in nsmgr for the query to match.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Because errors resume at the next statement, a missing positional child does not stop
        ' the import. Item returns Nothing, the InnerText access fails, and only that one control
        ' keeps its earlier value while later fields still load.
        On Error Resume Next
        On Error Resume Next
        Dim XmlNodeList As XmlNode
        Dim XmlCLASMainNodes As XmlNode
        Dim XmlCLASNodes As XmlNode
        Dim XmlCLASDetail As XmlNode
        Dim XmlCLASRowNode As XmlNode

        ' For example, strVar "p:" and RootNodeName "Root" build "//p:Root", which searches the
        ' whole document and keeps only the first match.
        XmlNodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no such element the method returns without touching any control.
        If XmlNodeList Is Nothing Then
            Exit Sub
        End If

        If XmlNodeList.HasChildNodes Then
            For i = 0 To XmlNodeList.ChildNodes.Count - 1
                XmlCLASMainNodes = XmlNodeList.ChildNodes.Item(i)
                If XmlCLASMainNodes Is Nothing Then
                    Continue For
                End If
                ' Name carries the prefix, so "p:TaxPaid" becomes "TaxPaid" here. Replace removes
                ' every occurrence of strVar, not just a leading one. Child names not listed below
                ' are ignored silently.
                Select Case XmlCLASMainNodes.Name.Replace(strVar, "")
                    Case "ComputationOfTaxLiability"
                        If XmlCLASMainNodes.HasChildNodes Then
                            For ComputeTax = 0 To XmlCLASMainNodes.ChildNodes.Count - 1
                                XmlCLASDetail = XmlCLASMainNodes.ChildNodes.Item(ComputeTax)
                                Select Case XmlCLASDetail.Name.Replace(strVar, "")
                                    ' Children 0 to 3 are taken by position into the four
                                    ' deemed-tax fields, so a reordered element puts values in the
                                    ' wrong boxes.
                                    Case "TaxPayableOnDeemedTI"
                                        txtdeemedIncome.Text = XmlCLASDetail.ChildNodes.Item(0).InnerText
                                        txtDeemedSurcharge.Text = XmlCLASDetail.ChildNodes.Item(1).InnerText
                                        txtdeemedEducation.Text = XmlCLASDetail.ChildNodes.Item(2).InnerText
                                        txtdeemedTax.Text = XmlCLASDetail.ChildNodes.Item(3).InnerText

                                    ' Nine values are read by position 0 to 8. If the element has
                                    ' only eight children, Item(8) is Nothing and
                                    ' txtGrossTaxLiability keeps its previous text.
                                    Case "TaxPayableOnTI"
                                        txtNormalRateTax.Text = XmlCLASDetail.ChildNodes.Item(0).InnerText
                                        txtSplRateTax.Text = XmlCLASDetail.ChildNodes.Item(1).InnerText
                                        txtRebate.Text = XmlCLASDetail.ChildNodes.Item(2).InnerText
                                        txtTaxPayableOnTotalIncome.Text = XmlCLASDetail.ChildNodes.Item(3).InnerText
                                        txtRebate87A.Text = XmlCLASDetail.ChildNodes.Item(4).InnerText
                                        txtTaxPybleOnRebate.Text = XmlCLASDetail.ChildNodes.Item(5).InnerText
                                        txtSurcharge.Text = XmlCLASDetail.ChildNodes.Item(6).InnerText
                                        txtEduCess.Text = XmlCLASDetail.ChildNodes.Item(7).InnerText
                                        txtGrossTaxLiability.Text = XmlCLASDetail.ChildNodes.Item(8).InnerText
                                    ' Scalar elements use InnerText directly. If such an element
                                    ' had children, their texts would be concatenated into one
                                    ' string.
                                    Case "GrossTaxPayable"
                                        txtGrossTaxPayable.Text = XmlCLASDetail.InnerText

                                    Case "CreditUS115JD"
                                        txtTaxPaid115JD.Text = XmlCLASDetail.InnerText
                                    Case "TaxPayAfterCreditUs115JD"
                                        txtTaxPayable115JD.Text = XmlCLASDetail.InnerText

                                    ' Four positional relief values; the total is copied from the
                                    ' XML, not summed here.
                                    Case "TaxRelief"
                                        txtRelief89.Text = XmlCLASDetail.ChildNodes.Item(0).InnerText
                                        txtRelief90.Text = XmlCLASDetail.ChildNodes.Item(1).InnerText
                                        txtRelief91.Text = XmlCLASDetail.ChildNodes.Item(2).InnerText
                                        txtTotalRelief.Text = XmlCLASDetail.ChildNodes.Item(3).InnerText

                                    Case "NetTaxLiability"
                                        txtNetTaxLiability.Text = XmlCLASDetail.InnerText

                                    ' Four positional interest values, with the total again taken
                                    ' as given.
                                    Case "IntrstPay"
                                        txtInt234A.Text = XmlCLASDetail.ChildNodes.Item(0).InnerText
                                        txtInt234B.Text = XmlCLASDetail.ChildNodes.Item(1).InnerText
                                        txtInt234C.Text = XmlCLASDetail.ChildNodes.Item(2).InnerText
                                        txtTotalInterest.Text = XmlCLASDetail.ChildNodes.Item(3).InnerText
                                    Case "AggregateTaxInterestLiability"
                                        txtAggregateLiability.Text = XmlCLASDetail.InnerText
                                End Select
                            Next
                        End If

                    ' Unlike the computation block, the taxes-paid items are matched by name, so
                    ' their order in the XML does not matter.
                    Case "TaxPaid"
                        If XmlCLASMainNodes.HasChildNodes Then
                            For TaxPay = 0 To XmlCLASMainNodes.ChildNodes.Count - 1
                                XmlCLASDetail = XmlCLASMainNodes.ChildNodes.Item(TaxPay)
                                Select Case XmlCLASDetail.Name.Replace(strVar, "")
                                    Case "TaxesPaid"
                                        If XmlCLASDetail.HasChildNodes Then
                                            For TaxPaid = 0 To XmlCLASDetail.ChildNodes.Count - 1
                                                ' Skips a child that cannot be fetched instead of
                                                ' dereferencing it.
                                                If XmlCLASDetail.ChildNodes.Item(TaxPaid) Is Nothing Then
                                                    Continue For
                                                End If

                                                Select Case XmlCLASDetail.ChildNodes.Item(TaxPaid).Name.Replace(strVar, "")
                                                    Case "AdvanceTax"
                                                        txtAdvTaxPaid.Text = XmlCLASDetail.ChildNodes.Item(TaxPaid).InnerText
                                                    Case "TDS"
                                                        txtTDSPaid.Text = XmlCLASDetail.ChildNodes.Item(TaxPaid).InnerText
                                                    Case "TCS"
                                                        txtTCSPaid.Text = XmlCLASDetail.ChildNodes.Item(TaxPaid).InnerText
                                                    Case "SelfAssessmentTax"
                                                        txtSATaxPaid.Text = XmlCLASDetail.ChildNodes.Item(TaxPaid).InnerText
                                                    Case "TotalTaxesPaid"
                                                        txtTotalTaxesPaid.Text = XmlCLASDetail.ChildNodes.Item(TaxPaid).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "BalTaxPayable"
                                        txtTaxPayable.Text = XmlCLASDetail.InnerText
                                End Select
                            Next
                        End If


                    Case "Refund"
                        If XmlCLASMainNodes.HasChildNodes Then
                            For Refund = 0 To XmlCLASMainNodes.ChildNodes.Count - 1
                                XmlCLASDetail = XmlCLASMainNodes.ChildNodes.Item(Refund)
                                ' A Dim with an initializer inside the loop body runs on every
                                ' pass. il therefore restarts at 0 for each Refund child and
                                ' counts additional-bank rows within one BankAccountDtls element.
                                Dim il As Integer = 0
                                Select Case XmlCLASDetail.Name.Replace(strVar, "")
                                    Case "RefundDue"
                                        txtRefund.Text = XmlCLASDetail.InnerText

                                    Case "BankAccountDtls"
                                        If XmlCLASDetail.HasChildNodes Then
                                            For BankDet As Int16 = 0 To XmlCLASDetail.ChildNodes.Count - 1
                                                XmlCLASNodes = XmlCLASDetail.ChildNodes.Item(BankDet)
                                                Select Case XmlCLASNodes.Name.Replace(strVar, "")
                                                    ' Primary account fields are read by position: IFSC,
                                                    ' bank name, account number, then type. For the
                                                    ' type, CUR maps to Current and CCT to Cash Credit;
                                                    ' any other value shows Savings.
                                                    Case "PriBankDetails"
                                                        txtIFSC.Text = XmlCLASNodes.ChildNodes.Item(0).InnerText
                                                        txtBankName.Text = XmlCLASNodes.ChildNodes.Item(1).InnerText
                                                        txtBankAcNumber.Text = XmlCLASNodes.ChildNodes.Item(2).InnerText
                                                        If XmlCLASNodes.ChildNodes.Item(3).InnerText = "CUR" Then
                                                            cboAccType.Text = "Current"
                                                        ElseIf XmlCLASNodes.ChildNodes.Item(3).InnerText = "CCT" Then
                                                            cboAccType.Text = "Cash Credit"
                                                        Else
                                                            cboAccType.Text = "Savings"
                                                        End If
                                                    ' Each AddtnlBankDetails element becomes one grid
                                                    ' row. Its children are matched by name into columns
                                                    ' 0 to 3 of row il, and il advances only after all
                                                    ' of its children are processed.
                                                    Case "AddtnlBankDetails"
                                                        If XmlCLASNodes.HasChildNodes Then
                                                            For bnkRw As Int16 = 0 To XmlCLASNodes.ChildNodes.Count - 1
                                                                ' Grows the grid so that one empty row always
                                                                ' follows the row being written. For example, with
                                                                ' RowCount 2 and il 1, 1 >= 1 raises RowCount to 3.
                                                                ' The check on the next child then fails because 1 <
                                                                ' 2.
                                                                If il >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                    sprSchBA_Sheet1.RowCount += 1
                                                                End If

                                                                XmlCLASRowNode = XmlCLASNodes.ChildNodes.Item(bnkRw)
                                                                Select Case XmlCLASRowNode.Name.Replace(strVar, "")
                                                                    Case "IFSCCode"
                                                                        sprSchBA_Sheet1.Cells(il, 0).Text = XmlCLASRowNode.InnerText
                                                                    Case "BankName"
                                                                        sprSchBA_Sheet1.Cells(il, 1).Text = XmlCLASRowNode.InnerText
                                                                    Case "BankAccountNo"
                                                                        sprSchBA_Sheet1.Cells(il, 2).Text = XmlCLASRowNode.InnerText
                                                                    Case "BankAccountType"
                                                                        ' Same type mapping as the primary account: CUR,
                                                                        ' CCT, or Savings for anything else.
                                                                        If XmlCLASRowNode.InnerText = "CUR" Then
                                                                            sprSchBA_Sheet1.Cells(il, 3).Text = "Current"
                                                                        ElseIf XmlCLASRowNode.InnerText = "CCT" Then
                                                                            sprSchBA_Sheet1.Cells(il, 3).Text = "Cash Credit"
                                                                        Else
                                                                            sprSchBA_Sheet1.Cells(il, 3).Text = "Savings"
                                                                        End If
                                                                End Select
                                                            Next
                                                            il += 1
                                                        End If
                                                    ' The account count is copied as written and is not
                                                    ' compared with the number of grid rows filled.
                                                    Case "BankAccounts"
                                                        txtNoofBankAcc.Text = XmlCLASNodes.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' This layout writes the same controls as PriBankDetails, so
                                    ' whichever element appears later in the document wins.
                                    Case "BankAccountNumber"
                                        txtBankAcNumber.Text = XmlCLASDetail.InnerText
                                    Case "DepositToBankAccount"
                                        txtIFSC.Text = XmlCLASDetail.ChildNodes.Item(0).InnerText
                                        ' Here only SAV, CCT and CUR are recognised. Any other
                                        ' value leaves cboAccType as it was, unlike the Savings
                                        ' default used above.
                                        If Not XmlCLASDetail.ChildNodes.Item(1) Is Nothing Then
                                            If XmlCLASDetail.ChildNodes.Item(1).InnerText = "SAV" Then
                                                cboAccType.Text = "Savings"
                                            ElseIf XmlCLASDetail.ChildNodes.Item(1).InnerText = "CCT" Then
                                                cboAccType.Text = "Cash Credit"
                                            ElseIf XmlCLASDetail.ChildNodes.Item(1).InnerText = "CUR" Then
                                                cboAccType.Text = "Current"
                                            End If
                                        End If

                                End Select
                            Next
                        End If


                    Case "AssetOutIndiaFlag"
                        ' The comparison is exact and case-sensitive, so "Yes" or "yes" in the XML
                        ' shows "No".
                        If XmlCLASMainNodes.InnerText = "YES" Then
                            cboYNOutsideIndia.Text = "Yes"
                        Else
                            cboYNOutsideIndia.Text = "No"
                        End If
                End Select
            Next
        End If

    End Sub
    ''' <summary>
    ''' Fills three areas in a fixed order: the salary grid and total from ScheduleS, the
    ''' declaration from Verification, and the preparer fields from TaxReturnPreparer. Each section
    ''' is looked up anywhere in the document with the strVar prefix.
    ''' </summary>
    Private Sub ImportVerification_TRP_SchS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim XmlCLASMainNodes As XmlNode
        Dim XmlCLASDetail As XmlNode
        Dim XmlCLASNodes As XmlNode

        ' When ScheduleS is missing, the empty Then branch just falls through, so the Verification
        ' and preparer sections still load.
        XmlCLASMainNodes = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleS", nsmgr)
        If XmlCLASMainNodes Is Nothing Then
        ElseIf XmlCLASMainNodes.HasChildNodes Then
            ' The grid is resized only when ScheduleS has more than five children, and it is never
            ' shrunk. The count includes TotIncUnderHeadSalaries and any other non-Salaries child,
            ' so it can exceed the number of employers.
            If XmlCLASMainNodes.ChildNodes.Count > 5 Then
                sprSalary_Sheet1.RowCount = XmlCLASMainNodes.ChildNodes.Count
            End If
            ' The grid row is Sch, the child's position inside ScheduleS, not a count of Salaries
            ' elements. Salaries, Salaries, TotIncUnderHeadSalaries fills rows 0 and 1. If a
            ' non-Salaries element came first, the first employer would land in row 1.
            For Sch = 0 To XmlCLASMainNodes.ChildNodes.Count - 1
                XmlCLASDetail = XmlCLASMainNodes.ChildNodes.Item(Sch)
                If XmlCLASDetail Is Nothing Then
                    Continue For
                End If
                Select Case XmlCLASDetail.Name.Replace(strVar, "")

                    Case "Salaries"
                        If XmlCLASDetail.HasChildNodes Then
                            Dim SalCount As Integer = XmlCLASDetail.ChildNodes.Count - 1
                            For SalCountVar As Integer = 0 To SalCount
                                XmlCLASNodes = XmlCLASDetail.ChildNodes.Item(SalCountVar)
                                If XmlCLASNodes Is Nothing Then
                                    Continue For
                                End If
                                Select Case XmlCLASNodes.Name.Replace(strVar, "")
                                    Case "NameOfEmployer"
                                        sprSalary_Sheet1.Cells(Sch, 0).Text = XmlCLASNodes.InnerText
                                    Case "PANofEmployer"
                                        sprSalary_Sheet1.Cells(Sch, 1).Text = XmlCLASNodes.InnerText
                                    ' Four positional address parts go into columns 2 to 5, with
                                    ' the third passed through DecodeState before display.
                                    Case "AddressDetail"
                                        sprSalary_Sheet1.Cells(Sch, 2).Text = XmlCLASNodes.ChildNodes.Item(0).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 3).Text = XmlCLASNodes.ChildNodes.Item(1).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 4).Text = DecodeState(XmlCLASNodes.ChildNodes.Item(2).InnerText)
                                        sprSalary_Sheet1.Cells(Sch, 5).Text = XmlCLASNodes.ChildNodes.Item(3).InnerText
                                    ' Ten positional salary amounts fill columns 6 to 15 of the
                                    ' same row.
                                    Case "Salarys"
                                        sprSalary_Sheet1.Cells(Sch, 6).Text = XmlCLASNodes.ChildNodes.Item(0).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 7).Text = XmlCLASNodes.ChildNodes.Item(1).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 8).Text = XmlCLASNodes.ChildNodes.Item(2).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 9).Text = XmlCLASNodes.ChildNodes.Item(3).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 10).Text = XmlCLASNodes.ChildNodes.Item(4).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 11).Text = XmlCLASNodes.ChildNodes.Item(5).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 12).Text = XmlCLASNodes.ChildNodes.Item(6).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 13).Text = XmlCLASNodes.ChildNodes.Item(7).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 14).Text = XmlCLASNodes.ChildNodes.Item(8).InnerText
                                        sprSalary_Sheet1.Cells(Sch, 15).Text = XmlCLASNodes.ChildNodes.Item(9).InnerText
                                End Select
                            Next
                        End If
                    Case "TotIncUnderHeadSalaries"
                        txtSalaryIncome.Text = XmlCLASDetail.InnerText
                End Select
            Next
        End If

        ' Looked up regardless of whether ScheduleS was found.
        XmlCLASMainNodes = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)
        If XmlCLASMainNodes Is Nothing Then
        ElseIf XmlCLASMainNodes.HasChildNodes Then
            For Ver = 0 To XmlCLASMainNodes.ChildNodes.Count - 1
                XmlCLASDetail = XmlCLASMainNodes.ChildNodes.Item(Ver)
                If XmlCLASDetail Is Nothing Then
                    Continue For
                End If
                Select Case XmlCLASDetail.Name.Replace(strVar, "")
                    ' Declaration values are positional: full name, father's name, then PAN.
                    Case "Declaration"
                        txtFullName.Text = XmlCLASDetail.ChildNodes.Item(0).InnerText
                        txtFatherName.Text = XmlCLASDetail.ChildNodes.Item(1).InnerText
                        txtVerificationPAN.Text = XmlCLASDetail.ChildNodes.Item(2).InnerText
                    Case "Place"
                        txtFormPlace.Text = XmlCLASDetail.InnerText
                    Case "Date"
                        ' CDate parses the text using the current culture, and Format rewrites it,
                        ' so "2016-07-31" becomes "31/07/2016". If the text does not parse, the
                        ' masked box keeps its previous value.
                        mskFormDate.Text = Format(CDate(XmlCLASDetail.InnerText), "dd/MM/yyyy")

                End Select
            Next
        End If

        ' As the last section, returning early here skips nothing else.
        XmlCLASMainNodes = XmlDoc.SelectSingleNode("//" & strVar & "TaxReturnPreparer", nsmgr)
        If XmlCLASMainNodes Is Nothing Then
            Exit Sub
        End If
        If XmlCLASMainNodes.HasChildNodes Then
            For Ver = 0 To XmlCLASMainNodes.ChildNodes.Count - 1
                XmlCLASDetail = XmlCLASMainNodes.ChildNodes.Item(Ver)
                If XmlCLASDetail Is Nothing Then
                    Continue For
                End If
                Select Case XmlCLASDetail.Name.Replace(strVar, "")
                    ' Preparer fields are matched by name, so their order in the XML does not
                    ' matter, and unknown children are ignored.
                    Case "IdentificationNoOfTRP"
                        txtTRPIDNo.Text = XmlCLASDetail.InnerText
                    Case "NameOfTRP"
                        txtTRPName.Text = XmlCLASDetail.InnerText
                    Case "ReImbFrmGov"
                        txtTRPAmount.Text = XmlCLASDetail.InnerText
                End Select
            Next
        End If
    End Sub
End Class
