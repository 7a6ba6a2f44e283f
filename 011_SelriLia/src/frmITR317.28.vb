' Fills the form's text boxes, combo boxes and grids from an XML return that has already been
' loaded. Each routine finds a section with an XPath search and walks that section's direct
' children. It removes the prefix text from each element name and chooses a field by the name that
' remains. Some values are matched by element name and others by their position among a node's
' children. On Error Resume Next means a missing or malformed element skips only the failing
' statement, and controls the XML never reaches keep whatever they held before, because nothing
' here clears them.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports the tax computation, taxes paid, refund and bank section that sits under
    ''' RootNodeName. The caller passes strVar as the namespace prefix, including its separator, and
    ''' nsmgr must resolve that prefix for SelectSingleNode.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception, such as indexing a child that is not present, moves on to the next
        ' statement, so a short or oddly ordered node can leave a group of boxes partly filled.
        On Error Resume Next

        Dim _XlNode As XmlNode = Nothing

        On Error Resume Next
        ' The leading "//" finds the first matching element anywhere in the document, not only
        ' under the root. If none is found, the whole routine does nothing.
        _XlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        If Not _XlNode Is Nothing Then
            Dim Node As XmlNode = Nothing

            If _XlNode.HasChildNodes Then
                ' Only the direct children of the section are dispatched here. Each case below
                ' then walks its own subtree one level at a time.
                For Index As Integer = 0 To _XlNode.ChildNodes.Count - 1
                    Node = _XlNode.ChildNodes(Index)
                    If Not Node Is Nothing Then
                        ' Replace removes the prefix text wherever it occurs in the name, which
                        ' leaves the bare local name for the Case labels. Names that match no
                        ' label are ignored.
                        Select Case Node.Name.Replace(strVar, "")
                            Case "ComputationOfTaxLiability"
                                ' The children of ComputationOfTaxLiability are matched by name.
                                ' Inside each group, however, the values are read by position, so
                                ' the XML must list the sub-elements in exactly the order the
                                ' assignments below assume.
                                If Node.HasChildNodes Then
                                    Dim Node1 As XmlNode = Nothing
                                    For Index1 As Integer = 0 To Node.ChildNodes.Count - 1
                                        Node1 = Node.ChildNodes(Index1)
                                        Select Case Node1.Name.Replace(strVar, "")
                                            Case "TaxPayableOnDeemedTI"
                                                ' Four positional children map to deemed income,
                                                ' surcharge, education cess and tax. A group with
                                                ' only three children leaves txtdeemedTax unchanged,
                                                ' because indexing the fourth child raises an error
                                                ' that is then skipped.
                                                txtdeemedIncome.Text = Node1.ChildNodes(0).InnerText
                                                txtDeemedSurcharge.Text = Node1.ChildNodes(1).InnerText
                                                txtdeemedEducation.Text = Node1.ChildNodes(2).InnerText
                                                txtdeemedTax.Text = Node1.ChildNodes(3).InnerText
                                            Case "TaxPayableOnTI"
                                                ' Eleven values are read in order, 0 to 10, ending
                                                ' with gross tax liability. Each index maps to one
                                                ' fixed box, so inserting an element upstream shifts
                                                ' every later value into the wrong box.
                                                txtNormalRateTax.Text = Node1.ChildNodes(0).InnerText
                                                txtSplRateTax.Text = Node1.ChildNodes(1).InnerText
                                                txtRebate.Text = Node1.ChildNodes(2).InnerText
                                                txtTaxPayableOnTotalIncome.Text = Node1.ChildNodes(3).InnerText
                                                txtRebate87A.Text = Node1.ChildNodes(4).InnerText
                                                txtTaxPybleOnRebate.Text = Node1.ChildNodes(5).InnerText
                                                txtSurcharge25per.Text = Node1.ChildNodes(6).InnerText
                                                txtSurcharge.Text = Node1.ChildNodes(7).InnerText
                                                txtTotSurcharge.Text = Node1.ChildNodes(8).InnerText
                                                txtEduCess.Text = Node1.ChildNodes(9).InnerText
                                                txtGrossTaxLiability.Text = Node1.ChildNodes(10).InnerText
                                            Case "GrossTaxPayable"
                                                ' Single-value elements such as this one copy
                                                ' InnerText, which joins the text of all
                                                ' descendants. For a leaf element that is just its
                                                ' own value.
                                                txtGrossTaxPayable.Text = Node1.InnerText
                                            Case "CreditUS115JD"
                                                txtTaxPaid115JD.Text = Node1.InnerText
                                            Case "TaxPayAfterCreditUs115JD"
                                                txtTaxPayable115JD.Text = Node1.InnerText
                                            Case "TaxRelief"
                                                ' The first three children are the individual relief
                                                ' amounts and the fourth is their total. The total
                                                ' is copied as it is and is not recomputed from the
                                                ' other three.
                                                txtRelief89.Text = Node1.ChildNodes(0).InnerText
                                                txtRelief90.Text = Node1.ChildNodes(1).InnerText
                                                txtRelief91.Text = Node1.ChildNodes(2).InnerText
                                                txtTotalRelief.Text = Node1.ChildNodes(3).InnerText
                                            Case "NetTaxLiability"
                                                txtNetTaxLiability.Text = Node1.InnerText
                                            Case "IntrstPay"
                                                ' Three interest components are followed by their
                                                ' total, read by position in the same way as
                                                ' TaxRelief.
                                                txtInt234A.Text = Node1.ChildNodes(0).InnerText
                                                txtInt234B.Text = Node1.ChildNodes(1).InnerText
                                                txtInt234C.Text = Node1.ChildNodes(2).InnerText
                                                txtTotalInterest.Text = Node1.ChildNodes(3).InnerText
                                            Case "AggregateTaxInterestLiability"
                                                txtAggregateLiability.Text = Node1.InnerText
                                        End Select
                                    Next
                                End If
                            Case "TaxPaid"
                                If Node.HasChildNodes Then
                                    Dim Node2 As XmlNode
                                    For index2 As Integer = 0 To Node.ChildNodes.Count - 1
                                        Node2 = Node.ChildNodes(index2)
                                        Select Case Node2.Name.Replace(strVar, "")
                                            Case "TaxesPaid"

                                                ' Unlike the computation groups, the children of
                                                ' TaxesPaid are matched by name. Their order in the
                                                ' XML therefore does not matter, and an absent
                                                ' element simply leaves its box untouched.
                                                If Node2.HasChildNodes Then
                                                    For Idx As Integer = 0 To Node2.ChildNodes.Count - 1
                                                        If Not Node2.ChildNodes(Idx) Is Nothing Then
                                                            ' Each payment type writes one box. If the same
                                                            ' element name appears twice, the later occurrence
                                                            ' overwrites the earlier one.
                                                            Select Case Node2.ChildNodes(Idx).Name.Replace(strVar, "")
                                                                Case "AdvanceTax"
                                                                    txtAdvTaxPaid.Text = Node2.ChildNodes(Idx).InnerText
                                                                Case "TDS"
                                                                    txtTDSPaid.Text = Node2.ChildNodes(Idx).InnerText
                                                                Case "TCS"
                                                                    txtTCSPaid.Text = Node2.ChildNodes(Idx).InnerText
                                                                Case "SelfAssessmentTax"
                                                                    txtSATaxPaid.Text = Node2.ChildNodes(Idx).InnerText
                                                                Case "TotalTaxesPaid"
                                                                    txtTotalTaxesPaid.Text = Node2.ChildNodes(Idx).InnerText
                                                            End Select
                                                        End If
                                                    Next Idx
                                                End If
                                            Case "BalTaxPayable"
                                                ' BalTaxPayable sits beside TaxesPaid rather than
                                                ' inside it, so it is handled at this level.
                                                txtTaxPayable.Text = Node2.InnerText
                                        End Select
                                    Next index2
                                End If
                            Case "Refund"

                                If Node.HasChildNodes Then
                                    Dim Node3 As XmlNode

                                    For index3 As Integer = 0 To Node.ChildNodes.Count - 1
                                        Node3 = Node.ChildNodes(index3)
                                        ' Both row counters are declared inside the loop, so they
                                        ' restart at zero for each child of Refund. All
                                        ' AddtnlBankDetails or ForeignBankDetails entries within
                                        ' one BankAccountDtls node therefore fill consecutive grid
                                        ' rows from the top.
                                        Dim Ctr As Integer = 0
                                        Dim ForeignCtr As Integer = 0
                                        Select Case Node3.Name.Replace(strVar, "")
                                            Case "RefundDue"
                                                txtRefund.Text = Node3.InnerText

                                            Case "BankAccountDtls"
                                                If Node3.HasChildNodes Then
                                                    Dim Node4 As XmlNode
                                                    ' The loop variable is a Short, which limits this
                                                    ' node to the children a Short index can reach.
                                                    For index4 As Short = 0 To Node3.ChildNodes.Count - 1
                                                        Node4 = Node3.ChildNodes(index4)
                                                        Select Case Node4.Name.Replace(strVar, "")
                                                            Case "BankDtlsFlag"
                                                                ' Only an exact "N" in the first child shows "No".
                                                                ' Any other text, including an empty value, shows
                                                                ' "Yes".
                                                                cboBankFlag.Text = If(Node4.ChildNodes(0).InnerText = "N", "No", "Yes")
                                                            Case "PriBankDetails"
                                                                ' The primary bank is read by position: IFSC, bank
                                                                ' name, account number and cash deposited.
                                                                txtIFSC.Text = Node4.ChildNodes(0).InnerText
                                                                txtBankName.Text = Node4.ChildNodes(1).InnerText
                                                                txtBankAcNumber.Text = Node4.ChildNodes(2).InnerText
                                                                txtCashDeposited.Text = Node4.ChildNodes(3).InnerText
                                                            Case "AddtnlBankDetails"
                                                                ' Each AddtnlBankDetails element holds one bank as a
                                                                ' row. Its children are matched by name to columns 0
                                                                ' to 3 of the row given by Ctr.
                                                                If Node4.HasChildNodes Then
                                                                    For index5 As Short = 0 To Node4.ChildNodes.Count - 1
                                                                        ' This check keeps a spare row below the one being
                                                                        ' written. For example, with RowCount 3 and Ctr 2,
                                                                        ' the test 2 >= 2 raises RowCount to 4. Later
                                                                        ' children of the same bank then see 2 < 3 and add
                                                                        ' nothing more.
                                                                        If Ctr >= sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                                        Dim Node5 As XmlNode = Node4.ChildNodes(index5)
                                                                        Select Case Node5.Name.Replace(strVar, "")
                                                                            Case "IFSCCode"
                                                                                sprSchBA_Sheet1.Cells(Ctr, 0).Text = Node5.InnerText
                                                                            Case "BankName"
                                                                                sprSchBA_Sheet1.Cells(Ctr, 1).Text = Node5.InnerText
                                                                            Case "BankAccountNo"
                                                                                sprSchBA_Sheet1.Cells(Ctr, 2).Text = Node5.InnerText
                                                                            Case "CashDeposited"
                                                                                sprSchBA_Sheet1.Cells(Ctr, 3).Text = Node5.InnerText
                                                                        End Select
                                                                    Next index5
                                                                    ' The counter advances once per bank element, after
                                                                    ' all of its fields are placed. An AddtnlBankDetails
                                                                    ' element with no children does not consume a row.
                                                                    Ctr += 1
                                                                End If
                                                            Case "ForeignBankDetails"
                                                                If Node4.HasChildNodes Then
                                                                    For index6 As Short = 0 To Node4.ChildNodes.Count - 1
                                                                        ' The same spare-row growth is applied to the
                                                                        ' foreign bank grid, driven by its own counter.
                                                                        If ForeignCtr >= sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1
                                                                        Dim Node6 As XmlNode = Node4.ChildNodes(index6)
                                                                        Select Case Node6.Name.Replace(strVar, "")
                                                                            Case "IBANSWIFTCode"
                                                                                sprBankForeign_Sheet1.Cells(ForeignCtr, 0).Text = Node6.InnerText
                                                                            Case "BankName"
                                                                                sprBankForeign_Sheet1.Cells(ForeignCtr, 1).Text = Node6.InnerText
                                                                            Case "CountryCode"
                                                                                ' The country cell shows the result of
                                                                                ' GetCountryName for the code, a hyphen, and then
                                                                                ' the trimmed raw code. The lookup is given the
                                                                                ' untrimmed text.
                                                                                sprBankForeign_Sheet1.Cells(ForeignCtr, 2).Text = GetCountryName(Node6.InnerText) & "-" & Trim(Node6.InnerText)
                                                                            Case "BankAccountNo"
                                                                                sprBankForeign_Sheet1.Cells(ForeignCtr, 3).Text = Node6.InnerText
                                                                        End Select
                                                                    Next
                                                                    ' Each foreign bank element fills one row, mirroring
                                                                    ' the way Ctr advances for the domestic grid.
                                                                    ForeignCtr += 1
                                                                End If
                                                        End Select
                                                    Next index4
                                                End If
                                            ' These two elements write the same boxes as
                                            ' PriBankDetails. Whichever of them comes later in
                                            ' document order determines what is shown.
                                            Case "BankAccountNumber"
                                                txtBankAcNumber.Text = Node3.InnerText
                                            Case "DepositToBankAccount"
                                                txtIFSC.Text = Node3.ChildNodes(0).InnerText
                                        End Select
                                    Next index3
                                End If
                            Case "AssetOutIndiaFlag"
                                ' The comparison is exact and case-sensitive. Only the text "YES"
                                ' selects "Yes", and every other value selects "No".
                                If Node.InnerText = "YES" Then
                                    cboYNOutsideIndia.Text = "Yes"
                                Else
                                    cboYNOutsideIndia.Text = "No"
                                End If
                        End Select
                    End If
                Next Index
            End If
        End If
    End Sub
    ''' <summary>
    ''' Imports three sections one after another: the salary schedule, the verification block and
    ''' the tax return preparer. Each is searched independently, so an absent section skips only its
    ''' own part, with the preparer search running last.
    ''' </summary>
    Private Sub ImportVerification_TRP_SchS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        Dim _XlNode As XmlNode = Nothing

        On Error Resume Next

        ' The first ScheduleS element in the document drives the salary grid.
        _XlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleS", nsmgr)

        If _XlNode Is Nothing Then
        Else
            If Not _XlNode Is Nothing Then
                If _XlNode.HasChildNodes Then
                    ' The grid is resized to the child count only when there are more than five
                    ' children. With 7 children it gets 7 rows; with 4 or fewer it keeps its
                    ' existing row count.
                    If _XlNode.ChildNodes.Count > 5 Then sprSalary_Sheet1.RowCount = _XlNode.ChildNodes.Count
                    Dim _Node_ As XmlNode = Nothing
                    ' Index is the child's position among all children of ScheduleS, including
                    ' TotIncUnderHeadSalaries, and it is used directly as the grid row. Each
                    ' Salaries element therefore lands on the row matching its position.
                    For Index As Integer = 0 To _XlNode.ChildNodes.Count - 1
                        _Node_ = _XlNode.ChildNodes(Index)
                        If Not _Node_ Is Nothing Then
                            Select Case _Node_.Name.Replace(strVar, "")

                                Case "Salaries"
                                    If _Node_.HasChildNodes Then
                                        Dim _XlNode2 As XmlNode
                                        For index1 As Integer = 0 To _Node_.ChildNodes.Count - 1
                                            _XlNode2 = _Node_.ChildNodes.Item(index1)
                                            If Not _XlNode2 Is Nothing Then
                                                Select Case _XlNode2.Name.Replace(strVar, "")
                                                    Case "NameOfEmployer"
                                                        ' The Salaries sub-elements are matched by name, but
                                                        ' their inner groups are read by position.
                                                        sprSalary_Sheet1.Cells(Index, 0).Text = _XlNode2.InnerText
                                                    Case "PANofEmployer"
                                                        sprSalary_Sheet1.Cells(Index, 1).Text = _XlNode2.InnerText
                                                    Case "AddressDetail"
                                                        ' The first four address children go to columns 2 to
                                                        ' 5. The third child is passed through DecodeState
                                                        ' before display, while the others are copied as
                                                        ' they are.
                                                        sprSalary_Sheet1.Cells(Index, 2).Text = _XlNode2.ChildNodes(0).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 3).Text = _XlNode2.ChildNodes(1).InnerText
                                                        ' If DecodeState raises an error, that cell is
                                                        ' skipped and the fourth address value is still
                                                        ' written.
                                                        sprSalary_Sheet1.Cells(Index, 4).Text = DecodeState(_XlNode2.ChildNodes(2).InnerText)
                                                        sprSalary_Sheet1.Cells(Index, 5).Text = _XlNode2.ChildNodes(3).InnerText

                                                    Case "Salarys"
                                                        ' The ten salary figures are not placed in column
                                                        ' order. Child 0 goes to column 6, children 1 to 5
                                                        ' go to columns 11 to 15, and children 6 to 9 go to
                                                        ' columns 7 to 10.
                                                        sprSalary_Sheet1.Cells(Index, 6).Text = _XlNode2.ChildNodes(0).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 11).Text = _XlNode2.ChildNodes(1).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 12).Text = _XlNode2.ChildNodes(2).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 13).Text = _XlNode2.ChildNodes(3).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 14).Text = _XlNode2.ChildNodes(4).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 15).Text = _XlNode2.ChildNodes(5).InnerText
                                                        ' This continues the out-of-order mapping, placing
                                                        ' children 6 to 9 into columns 7 to 10.
                                                        sprSalary_Sheet1.Cells(Index, 7).Text = _XlNode2.ChildNodes(6).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 8).Text = _XlNode2.ChildNodes(7).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 9).Text = _XlNode2.ChildNodes(8).InnerText
                                                        sprSalary_Sheet1.Cells(Index, 10).Text = _XlNode2.ChildNodes(9).InnerText
                                                End Select
                                            End If
                                        Next
                                    End If
                                ' The schedule total is copied into the salary income box rather
                                ' than being summed from the grid.
                                Case "TotIncUnderHeadSalaries"
                                    txtSalaryIncome.Text = _Node_.InnerText
                            End Select
                        End If
                    Next Index
                End If
            End If
        End If
        ' The verification block is looked up separately, so a missing ScheduleS does not stop it
        ' from being imported.
        _XlNode = XmlDoc.SelectSingleNode("//" & strVar & "Verification", nsmgr)

        If _XlNode Is Nothing Then
        Else
            If Not _XlNode Is Nothing Then
                If _XlNode.HasChildNodes Then
                    Dim _Node_ As XmlNode = Nothing
                    For Index As Integer = 0 To _XlNode.ChildNodes.Count - 1
                        _Node_ = _XlNode.ChildNodes(Index)
                        If Not _Node_ Is Nothing Then
                            Select Case _Node_.Name.Replace(strVar, "")
                                Case "Declaration"
                                    ' The declaration is read by position: full name, then
                                    ' father's name, then PAN.
                                    txtFullName.Text = _Node_.ChildNodes(0).InnerText
                                    txtFatherName.Text = _Node_.ChildNodes(1).InnerText
                                    txtVerificationPAN.Text = _Node_.ChildNodes(2).InnerText
                                Case "Place"
                                    txtFormPlace.Text = _Node_.InnerText
                                Case "Date"
                                    ' CDate parses the text using the current culture, and the
                                    ' result is shown as dd/MM/yyyy. If the text cannot be parsed,
                                    ' the error is skipped and the mask box keeps its earlier
                                    ' value.
                                    mskFormDate.Text = Format(CDate(_Node_.InnerText), "dd/MM/yyyy")
                            End Select
                        End If
                    Next
                End If
            End If
        End If
        ''''Tax Preparer
        _XlNode = XmlDoc.SelectSingleNode("//" & strVar & "TaxReturnPreparer", nsmgr)
        ' Leaving here when the preparer section is absent only skips this final step, because the
        ' other sections have already been imported.
        If _XlNode Is Nothing Then Exit Sub
        If Not _XlNode Is Nothing Then
            If _XlNode.HasChildNodes Then
                Dim _Node_ As XmlNode = Nothing
                For Index As Integer = 0 To _XlNode.ChildNodes.Count - 1
                    _Node_ = _XlNode.ChildNodes(Index)
                    If Not _Node_ Is Nothing Then
                        Select Case _Node_.Name.Replace(strVar, "")
                            Case "IdentificationNoOfTRP"
                                ' The preparer's fields are matched by name, so their order in the
                                ' XML does not matter.
                                txtTRPIDNo.Text = _Node_.InnerText
                            Case "NameOfTRP"
                                txtTRPName.Text = _Node_.InnerText
                            Case "ReImbFrmGov"
                                txtTRPAmount.Text = _Node_.InnerText
                        End Select
                    End If
                Next
            End If
        End If
    End Sub

End Class
