' Copies values from a loaded income-tax return XML document into this form's text boxes, combo
' boxes and two grid sheets. The one method finds two sections by element name, PartB-TI for total
' income and then PartB_TTI for tax liability, payments, refund and bank details. For each section
' it walks the child elements in document order and dispatches on each local name. The local name
' is the element name with the caller's prefix string removed. Nested groups are read either by
' their child element names or by the fixed position of each child. The PartB_TTI section is
' imported only after the PartB-TI section has been found.
Partial Public Class frmITR3
    Inherits Form

    ''' <summary>
    ''' Only controls whose elements are present get written, so other fields keep whatever text
    ''' they had before the call. strVar is put in front of each section name in the XPath lookup
    ''' and also stripped from every element name before matching, so it has to be the exact prefix,
    ''' colon included, that nsmgr resolves. XmlDoc and nsmgr are only read here, even though they
    ''' are passed ByRef.
    ''' </summary>
    Private Sub ImportPartB_TIAndPartB_TTI(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' ''Import Part B-TI
        Dim nodeSch As Xml.XmlNode
        Dim strSect As String = ""
        ' The section name uses a hyphen here, while the second section below uses an underscore;
        ' each must match the element name in the document exactly.
        strSect = "PartB-TI"
        ' The "//" XPath searches the whole document and returns only the first match, so a second
        ' PartB-TI element would be ignored.
        nodeSch = XmlDoc.SelectSingleNode("//" & strVar & strSect, nsmgr)
        If nodeSch Is Nothing Then
            ' Leaving here also skips the PartB_TTI import below, so a document without PartB-TI
            ' fills no tax-liability or refund fields either.
            Exit Sub
        End If
        Dim nNode As Integer
        Dim nChildNode As Xml.XmlNode
        If nodeSch.HasChildNodes Then
            ' ChildNodes also contains whitespace, comment and text nodes; their names, such as
            ' "#text", match no Case and are skipped.
            For nNode = 0 To nodeSch.ChildNodes.Count - 1
                nChildNode = nodeSch.ChildNodes(nNode)
                If nChildNode IsNot Nothing Then
                    ' Replace removes the prefix wherever it occurs in the name, not only at the
                    ' start. With strVar "ITR3FORM:", the name "ITR3FORM:Salaries" becomes
                    ' "Salaries".
                    Select Case nChildNode.Name.Replace(strVar, "")
                        Case "Salaries"
                            ' InnerText is copied as-is, with no numeric check or formatting. If
                            ' the same element appears twice, the later one wins.
                            txtSalIncome.Text = nChildNode.InnerText
                        Case "IncomeFromHP"
                            txtHPIncome.Text = nChildNode.InnerText
                        Case "CapGain"
                            '                        <CapGain> / <ShortTerm>
                            '<IncChargblSplRate111A/> 
                            '                        <IncChargblSplRate112/> 
                            '                        <ApplicableRate/> 
                            '                        <STCGTotal/> 
                            '                        </ShortTerm> 
                            '                    <LongTerm>
                            '                        <IncChargblSplRate112A/> 
                            '                        <IncChargblSplRate112/> 
                            '                        <TotalLTCG/> </LongTerm> 
                            '                    <TotalCapGains/> 
                            '                    </CapGain>


                            If nChildNode.HasChildNodes Then
                                Dim nSubNode As Xml.XmlNode
                                For nsub As Integer = 0 To nChildNode.ChildNodes.Count - 1
                                    nSubNode = nChildNode.ChildNodes(nsub)
                                    Select Case nSubNode.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            ' ShortTerm children are read by position, not by
                                            ' name: index 0 to 3 follow the order in the sample
                                            ' comment above (111A rate, 112 rate, applicable rate,
                                            ' total). Reordering or leaving out an element in the
                                            ' XML shifts values into the wrong boxes. IIf returns
                                            ' an Object, which is converted to the Text string.
                                            txtSTCG15Per.Text = IIf(nSubNode.ChildNodes(0) Is Nothing, 0, nSubNode.ChildNodes(0).InnerText)
                                            txtSTCG30Per.Text = IIf(nSubNode.ChildNodes(1) Is Nothing, 0, nSubNode.ChildNodes(1).InnerText)
                                            txtSTCGAppRate.Text = IIf(nSubNode.ChildNodes(2) Is Nothing, 0, nSubNode.ChildNodes(2).InnerText)
                                            txtTotalSTCG.Text = IIf(nSubNode.ChildNodes(3) Is Nothing, 0, nSubNode.ChildNodes(3).InnerText)

                                        Case "LongTerm"

                                            ' LongTerm children are positional as well: index 0 is
                                            ' the 112A-rate amount, 1 the 112-rate amount and 2
                                            ' the total long-term gain.
                                            txtLTCG10Per.Text = IIf(nSubNode.ChildNodes(0) Is Nothing, 0, nSubNode.ChildNodes(0).InnerText)
                                            txtLTCG20Per.Text = IIf(nSubNode.ChildNodes(1) Is Nothing, 0, nSubNode.ChildNodes(1).InnerText)
                                            txtLTCG.Text = IIf(nSubNode.ChildNodes(2) Is Nothing, 0, nSubNode.ChildNodes(2).InnerText)
                                        Case "TotalCapGains"
                                            ' TotalCapGains is a leaf sibling of ShortTerm and
                                            ' LongTerm, so its InnerText is just its own value.
                                            txtCGIncome.Text = nSubNode.InnerText
                                    End Select
                                Next
                            End If
                        Case "IncFromOS"
                            'IncFromOS
                            ' <OtherSrcThanOwnRaceHorse/> 
                            '                        <IncChargblSplRate/> 
                            '                        <FromOwnRaceHorse/> 
                            '                        <TotIncFromOS/> 
                            If nChildNode.HasChildNodes Then
                                Dim nSubNode As Xml.XmlNode
                                For nSub As Integer = 0 To nChildNode.ChildNodes.Count - 1
                                    nSubNode = nChildNode.ChildNodes(nSub)
                                    Select Case nSubNode.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"

                                            txtOtherIncome.Text = nSubNode.InnerText
                                        Case "IncChargblSplRate"

                                            txtIncSplRate.Text = nSubNode.InnerText
                                        Case "FromOwnRaceHorse"

                                            txtRaceHorseIncome.Text = nSubNode.InnerText
                                        Case "TotIncFromOS"

                                            txtTotalOtherSourceIncome.Text = nSubNode.InnerText
                                    End Select
                                Next
                            End If
                        ' The remaining PartB-TI cases are leaf elements copied straight into one
                        ' box each, in whatever order they appear.
                        Case "TotalTI"
                            txtTotal.Text = nChildNode.InnerText
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = nChildNode.InnerText
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = nChildNode.InnerText
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = nChildNode.InnerText
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = nChildNode.InnerText
                        Case "IncChargeTaxSplRate111A112"
                            ' Both special-rate totals are read: IncChargeTaxSplRate111A112 fills
                            ' txtSplIncome, and IncChargeableTaxSplRates below fills
                            ' txtSchSITotalIncome.
                            txtSplIncome.Text = nChildNode.InnerText

                        Case "DeductionsUnderScheduleVIA"
                            txtDeductionChapVIA.Text = nChildNode.InnerText
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = nChildNode.InnerText
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = nChildNode.InnerText
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = nChildNode.InnerText
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = nChildNode.InnerText
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = nChildNode.InnerText

                    End Select

                End If
            Next
        End If
        '''''Import Part B-TTI
        strSect = "PartB_TTI"
        ' This second lookup runs only after PartB-TI was found and processed. If PartB_TTI is
        ' missing, the income figures stay filled and the method ends.
        nodeSch = XmlDoc.SelectSingleNode("//" & strVar & strSect, nsmgr)
        If nodeSch Is Nothing Then
            Exit Sub
        End If

        If nodeSch.HasChildNodes Then
            Dim nChild As Xml.XmlNode
            ' nNode, declared for the first section, is reused as the loop index here.
            For nNode = 0 To nodeSch.ChildNodes.Count - 1
                nChild = nodeSch.ChildNodes(nNode)
                If Not nChild Is Nothing Then
                    Select Case nChild.Name.Replace(strVar, "")
                        Case "ComputationOfTaxLiability"
                            Dim nSubNode As Xml.XmlNode
                            Dim nSub As Integer
                            If nChild.HasChildNodes Then
                                For nSub = 0 To nChild.ChildNodes.Count - 1
                                    nSubNode = nChild.ChildNodes(nSub)
                                    Select Case nSubNode.Name.Replace(strVar, "")
                                        Case "TaxPayableOnTI"
                                            ' TaxPayableOnTI children are positional: index 0 is
                                            ' tax at normal rates, 1 tax at special rates, 2 the
                                            ' rebate amount and 3 the tax payable on total income.
                                            txtNormalRateTax.Text = IIf(nSubNode.ChildNodes(0) Is Nothing, 0, nSubNode.ChildNodes(0).InnerText)
                                            txtSplRateTax.Text = IIf(nSubNode.ChildNodes(1) Is Nothing, 0, nSubNode.ChildNodes(1).InnerText)
                                            txtRebate.Text = IIf(nSubNode.ChildNodes(2) Is Nothing, 0, nSubNode.ChildNodes(2).InnerText)
                                            ' The fourth child is written only when it exists;
                                            ' otherwise txtTaxPayableOnTotalIncome keeps its
                                            ' previous text instead of being set to a default.
                                            If nSubNode.ChildNodes(3) IsNot Nothing Then
                                                txtTaxPayableOnTotalIncome.Text = nSubNode.ChildNodes(3).InnerText
                                            End If
                                        Case "Rebate87A"
                                            ' The 87A rebate and the tax after rebate come from
                                            ' their own elements, separate from the rebate value
                                            ' read by position from TaxPayableOnTI just above.
                                            txtRebate87A.Text = nSubNode.InnerText
                                        Case "TaxPayableOnRebate"
                                            txtTaxPybleOnRebate.Text = nSubNode.InnerText
                                        Case "Surcharge25ofSI"
                                            txtSurcharge25per.Text = nSubNode.InnerText
                                        Case "SurchargeOnAboveCrore"
                                            txtSurcharge.Text = nSubNode.InnerText
                                        Case "TotalSurcharge"
                                            txtTotSurcharge.Text = nSubNode.InnerText
                                        Case "EducationCess"
                                            txtEduCess.Text = nSubNode.InnerText
                                        Case "GrossTaxLiability"
                                            txtGrossTaxLiability.Text = nSubNode.InnerText
                                        Case "TaxRelief"
                                            '<TaxRelief>
                                            '<Section89/> 
                                            '                            <Section90/> 
                                            '                            <Section91/> 
                                            '                            <TotalTaxRelief/> 
                                            '                            </TaxRelief>
                                            txtRelief89.Text = IIf(nSubNode.ChildNodes(0) Is Nothing, 0, nSubNode.ChildNodes(0).InnerText)
                                            txtRelief90.Text = IIf(nSubNode.ChildNodes(1) Is Nothing, 0, nSubNode.ChildNodes(1).InnerText)
                                            txtRelief91.Text = IIf(nSubNode.ChildNodes(2) Is Nothing, 0, nSubNode.ChildNodes(2).InnerText)
                                            txtTotalRelief.Text = IIf(nSubNode.ChildNodes(3) Is Nothing, 0, nSubNode.ChildNodes(3).InnerText)
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = nSubNode.InnerText
                                        Case "IntrstPay"
                                            '<IntrstPay>
                                            '<IntrstPayUs234A/> 
                                            '                            <IntrstPayUs234B/> 
                                            '                            <IntrstPayUs234C/> 
                                            '                            <TotalIntrstPay/> 
                                            '                            </IntrstPay>
                                            txtInt234A.Text = IIf(nSubNode.ChildNodes(0) Is Nothing, 0, nSubNode.ChildNodes(0).InnerText)
                                            txtInt234B.Text = IIf(nSubNode.ChildNodes(1) Is Nothing, 0, nSubNode.ChildNodes(1).InnerText)
                                            txtInt234C.Text = IIf(nSubNode.ChildNodes(2) Is Nothing, 0, nSubNode.ChildNodes(2).InnerText)
                                            ' The total interest uses no IIf wrapper; it reads the
                                            ' fourth child directly.
                                            txtTotalInterest.Text = nSubNode.ChildNodes(3).InnerText
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = nSubNode.InnerText
                                    End Select
                                Next

                            End If
                        Case "TaxPaid"
                            Dim nSubNode As Xml.XmlNode
                            Dim nSub As Integer
                            If nChild.HasChildNodes Then
                                For nSub = 0 To nChild.ChildNodes.Count - 1
                                    nSubNode = nChild.ChildNodes(nSub)
                                    Select Case nSubNode.Name.Replace(strVar, "")
                                        Case ("TaxesPaid")
                                            ' TaxesPaid children are read by position into five
                                            ' boxes: advance tax, TDS, TCS, self-assessment tax
                                            ' and the total, at indexes 0 to 4.
                                            txtAdvTaxPaid.Text = IIf(nSubNode.ChildNodes(0) Is Nothing, 0, nSubNode.ChildNodes(0).InnerText)
                                            txtTDSPaid.Text = IIf(nSubNode.ChildNodes(1) Is Nothing, 0, nSubNode.ChildNodes(1).InnerText)
                                            txtTCSPaid.Text = IIf(nSubNode.ChildNodes(2) Is Nothing, 0, nSubNode.ChildNodes(2).InnerText)
                                            txtSATaxPaid.Text = IIf(nSubNode.ChildNodes(3) Is Nothing, 0, nSubNode.ChildNodes(3).InnerText)
                                            txtTotalTaxesPaid.Text = IIf(nSubNode.ChildNodes(4) Is Nothing, 0, nSubNode.ChildNodes(4).InnerText)
                                        Case "BalTaxPayable"
                                            ' BalTaxPayable sits beside TaxesPaid inside TaxPaid
                                            ' and is matched by name.
                                            txtTaxPayable.Text = nSubNode.InnerText
                                    End Select
                                Next
                            End If
                        Case "Refund"
                            Dim nSub As Integer
                            Dim nSubNode As Xml.XmlNode
                            ' N2 is the grid row index shared by the additional-bank and
                            ' foreign-bank branches below. It starts at 0 each time a Refund
                            ' element is processed.
                            Dim N2 As Short = 0
                            If nChild.HasChildNodes Then
                                For nSub = 0 To nChild.ChildNodes.Count - 1
                                    nSubNode = nChild.ChildNodes(nSub)
                                    Select Case nSubNode.Name.Replace(strVar, "")
                                        Case "RefundDue"
                                            txtRefund.Text = nSubNode.InnerText
                                        Case "BankDtlsFlag"
                                            ' The flag reads the InnerText of the element's first
                                            ' child node, usually its text node. Only the exact
                                            ' value "N" shows "No"; any other value, including an
                                            ' empty one, shows "Yes".
                                            cboBankFlag.Text = IIf(nSubNode.ChildNodes(0).InnerText = "N", "No", "Yes")
                                        Case "BankAccountDtls"
                                            If nSubNode.HasChildNodes Then
                                                Dim nRefSubNode As Xml.XmlNode
                                                For nRefSub As Short = 0 To nSubNode.ChildNodes.Count - 1
                                                    nRefSubNode = nSubNode.ChildNodes(nRefSub)
                                                    Select Case nRefSubNode.Name.Replace(strVar, "")
                                                        Case "BankDtlsFlag"
                                                            ' The same flag is also accepted when nested inside
                                                            ' BankAccountDtls, so either placement fills
                                                            ' cboBankFlag; the one seen last in document order
                                                            ' wins.
                                                            cboBankFlag.Text = IIf(nRefSubNode.ChildNodes(0).InnerText = "N", "No", "Yes")
                                                        Case "PriBankDetails"
                                                            ' PriBankDetails children are positional: index 0 is
                                                            ' the IFSC, 1 the bank name, 2 the account number
                                                            ' and 3 a value whose meaning depends on the
                                                            ' assessment year.
                                                            txtIFSC.Text = nRefSubNode.ChildNodes(0).InnerText
                                                            txtBankName.Text = nRefSubNode.ChildNodes(1).InnerText
                                                            txtBankAcNumber.Text = nRefSubNode.ChildNodes(2).InnerText
                                                            ' This is a string comparison of assessment-year
                                                            ' labels, which orders correctly only while both
                                                            ' sides use the same "YYYY-YY" form. For example,
                                                            ' "2016-17" < "2017-18" is True, so the fourth child
                                                            ' is treated as the account type.
                                                            If strAY < "2017-18" Then
                                                                ' Only the exact code "CUR" maps to Current; every
                                                                ' other value, including an empty one, is shown as
                                                                ' Savings.
                                                                If nRefSubNode.ChildNodes(3).InnerText = "CUR" Then
                                                                    cboAccType.Text = "Current"
                                                                Else
                                                                    cboAccType.Text = "Savings"
                                                                End If
                                                            Else
                                                                ' From "2017-18" onward, the fourth primary-bank
                                                                ' child is taken as the cash-deposited amount, and
                                                                ' the account-type combo is left unchanged.
                                                                txtCashDeposited.Text = nRefSubNode.ChildNodes(3).InnerText
                                                            End If

                                                        Case "AddtnlBankDetails"
                                                            ' Each AddtnlBankDetails element fills one grid row
                                                            ' at index N2, and its children are matched by name,
                                                            ' so their order within the element does not matter.
                                                            If nRefSubNode.HasChildNodes Then
                                                                Dim nRefSubsubNode As Xml.XmlNode
                                                                Dim N1 As Short
                                                                For N1 = 0 To nRefSubNode.ChildNodes.Count - 1
                                                                    ' The grid grows so that one row always stays free
                                                                    ' after the current one. With RowCount 1 and N2 0,
                                                                    ' the test 0 >= 0 adds a row (RowCount 2); the next
                                                                    ' child tests 0 >= 1 and adds nothing. At most one
                                                                    ' row is added per element.
                                                                    If N2 >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                        sprSchBA_Sheet1.RowCount += 1
                                                                    End If
                                                                    nRefSubsubNode = nRefSubNode.ChildNodes(N1)
                                                                    Select Case nRefSubsubNode.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(N2, 0).Text = nRefSubsubNode.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(N2, 1).Text = nRefSubsubNode.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(N2, 2).Text = nRefSubsubNode.InnerText
                                                                        Case "BankAccountType"
                                                                            ' Grid account types use the same mapping as the
                                                                            ' primary account: "CUR" becomes Current and
                                                                            ' anything else becomes Savings.
                                                                            If nRefSubsubNode.InnerText = "CUR" Then
                                                                                sprSchBA_Sheet1.Cells(N2, 3).Text = "Current"
                                                                            Else
                                                                                sprSchBA_Sheet1.Cells(N2, 3).Text = "Savings"
                                                                            End If
                                                                        Case "CashDeposited"
                                                                            sprSchBA_Sheet1.Cells(N2, 4).Text = nRefSubsubNode.InnerText
                                                                    End Select
                                                                Next
                                                                ' The row index moves on only after every child of
                                                                ' this element is written, so the next
                                                                ' AddtnlBankDetails element goes to the next row.
                                                                N2 += 1
                                                            End If
                                                        Case "ForeignBankDetails"
                                                            If nRefSubNode.HasChildNodes Then
                                                                ' The row index is set back to 0 before each
                                                                ' ForeignBankDetails element is written, so this
                                                                ' grid is filled from row 0 using the shared N2
                                                                ' counter.
                                                                N2 = 0
                                                                Dim nRefSubsubNode As Xml.XmlNode
                                                                Dim N1 As Short
                                                                For N1 = 0 To nRefSubNode.ChildNodes.Count - 1
                                                                    ' The growth rule is the same as for the
                                                                    ' additional-bank grid: a row is added only when N2
                                                                    ' reaches the last existing row.
                                                                    If N2 >= sprBankForeign_Sheet1.RowCount - 1 Then
                                                                        sprBankForeign_Sheet1.RowCount += 1
                                                                    End If
                                                                    nRefSubsubNode = nRefSubNode.ChildNodes(N1)
                                                                    Select Case nRefSubsubNode.Name.Replace(strVar, "")
                                                                        Case "IBANSWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(N2, 0).Text = nRefSubsubNode.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(N2, 1).Text = nRefSubsubNode.InnerText
                                                                        Case "CountryCode"
                                                                            ' The cell shows the name returned by
                                                                            ' GetCountryName, a hyphen, then the trimmed code.
                                                                            ' For the code " XY ", the text is GetCountryName("
                                                                            ' XY ") & "-XY"; the untrimmed text is what gets
                                                                            ' passed to the lookup.
                                                                            sprBankForeign_Sheet1.Cells(N2, 2).Text = GetCountryName(nRefSubsubNode.InnerText) & "-" & Trim(nRefSubsubNode.InnerText)
                                                                        Case "BankAccountNo"
                                                                            sprBankForeign_Sheet1.Cells(N2, 3).Text = nRefSubsubNode.InnerText

                                                                    End Select
                                                                Next
                                                                ' This increment affects only the additional-bank
                                                                ' rows that follow in the same Refund element,
                                                                ' because the next ForeignBankDetails element sets
                                                                ' N2 back to 0.
                                                                N2 += 1
                                                            End If

                                                        Case "BankAccounts"
                                                            ' The account count is copied as text and is not
                                                            ' compared with the number of grid rows filled
                                                            ' above.
                                                            txtNoofBankAcc.Text = nRefSubNode.InnerText

                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next

                            End If

                        Case "AssetOutIndiaFlag"
                            ' The comparison is exact and case-sensitive: only "YES" selects Yes,
                            ' so "Yes", "Y" or an empty value all show No.
                            If nChild.InnerText = "YES" Then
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
