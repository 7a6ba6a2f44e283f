' Fills the return form's income, tax computation, taxes paid and refund controls from an XML
' return. It walks two section elements, the total-income part and the tax-computation part, and
' copies element text into text boxes, combo boxes and two spread sheets. Every element name is
' compared only after the caller's prefix string has been removed from it. Values are copied as
' text without parsing, so whatever the XML holds appears in the controls unchanged. The
' bank-account rows share one row counter, and the sheets gain rows as they are written.
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds each section with an XPath "//" search, then scans its direct children in document
    ''' order and dispatches on the stripped name with Select Case. It descends only into the groups
    ''' named in the Cases. strVar goes straight into the XPath, so if it carries a namespace prefix
    ''' such as "p:", nsmgr must map that prefix or the lookup fails. Children whose names match no
    ''' Case are passed over, including text and comment nodes named "#text" or "#comment". A
    ''' repeated element overwrites the control set by the earlier one.
    ''' </summary>
    Private Sub ImportPartB_TIAndPartB_TTI(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim ndParent As Xml.XmlNode
        Dim ndChild As Xml.XmlNode

        Dim intX As Integer
        Dim intY As Integer
        Dim strActName As String

        Dim strElmName As String = ""
        Dim pnode As Xml.XmlNode
        Dim pnode1 As Xml.XmlNode
        Dim pnode2 As Xml.XmlNode
        Dim intCount As Short

        ' The first section name is spelled with a hyphen and the second with an underscore. Each
        ' must match the element name in the document exactly.
        strElmName = "PartB-TI"

        ' With strVar "p:" the query is "//p:PartB-TI". Only the first match in the whole document
        ' is used, so any later element of the same name is ignored.
        ndParent = XmlDoc.SelectSingleNode("//" & strVar & strElmName, nsmgr)
        ' If the income section is absent the method returns at once. The tax-computation section
        ' is then not read either, even when the document has it.
        If ndParent Is Nothing Then Exit Sub
        If ndParent.HasChildNodes Then
            For intX = 0 To ndParent.ChildNodes.Count - 1
                ndChild = ndParent.ChildNodes(intX)
                If ndChild Is Nothing Then Continue For

                ' Replace removes every occurrence of strVar, not only a leading one. With strVar
                ' "p:", the name "p:Salaries" becomes "Salaries" and matches the first Case.
                strActName = ndChild.Name.Replace(strVar, "")

                Select Case strActName
                    Case "Salaries"
                        ' InnerText is used for leaf amounts. If such an element had child
                        ' elements, their texts would be joined into one string in the box.
                        txtSalIncome.Text = ndChild.InnerText

                    Case "IncomeFromHP"
                        txtHPIncome.Text = ndChild.InnerText

                    ' Capital gains are nested one level deeper. ShortTerm and LongTerm each hold
                    ' rate-wise amounts, while TotalCapGains is read directly at this level.
                    Case "CapGain"
                        If ndChild.HasChildNodes Then
                            For i As Integer = 0 To ndChild.ChildNodes.Count - 1
                                pnode = ndChild.ChildNodes(i)
                                Dim strActName1 As String = pnode.Name.Replace(strVar, "")
                                Select Case strActName1
                                    Case "ShortTerm"
                                        ' Each short-term child is matched by its own stripped
                                        ' name, so the order of the rate elements does not matter.
                                        ' For example, "p:ShortTerm30Per" fills txtSTCG30Per
                                        ' wherever it sits.
                                        For j As Integer = 0 To pnode.ChildNodes.Count - 1
                                            Dim strActName2 As String = pnode.ChildNodes(j).Name.Replace(strVar, "")
                                            Select Case strActName2
                                                Case "ShortTerm15Per"
                                                    txtSTCG15Per.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "ShortTerm30Per"
                                                    txtSTCG30Per.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "ShortTermAppRate"
                                                    txtSTCGAppRate.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "ShortTermSplRateDTAA"
                                                    txtSTCGSpecialRateDTAA.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "TotalShortTerm"
                                                    txtTotalSTCG.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                            End Select

                                        Next
                                    ' Long-term gains follow the same pattern: 10 and 20 percent
                                    ' buckets, a treaty-rate bucket and a total, each matched by
                                    ' name.
                                    Case "LongTerm"
                                        For j As Integer = 0 To pnode.ChildNodes.Count - 1
                                            Dim strActName2 As String = pnode.ChildNodes(j).Name.Replace(strVar, "")
                                            Select Case strActName2
                                                Case "LongTerm10Per"
                                                    txtLTCG10Per.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "LongTerm20Per"
                                                    txtLTCG20Per.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "LongTermSplRateDTAA"
                                                    txtLTCGSpecialRateDTAA.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                                Case "TotalLongTerm"
                                                    txtLTCG.Text = IIf(pnode.ChildNodes(j) Is Nothing, 0, pnode.ChildNodes(j).InnerText)

                                            End Select
                                        Next
                                    Case "TotalCapGains"
                                        txtCGIncome.Text = pnode.InnerText

                                End Select
                            Next
                        End If
                    ' Income from other sources has four leaf children, each copied into its own
                    ' box. Any other child is skipped.
                    Case "IncFromOS"
                        If ndChild.HasChildNodes Then
                            For i As Integer = 0 To ndChild.ChildNodes.Count - 1
                                pnode = ndChild.ChildNodes(i)
                                Dim strActName1 As String = pnode.Name.Replace(strVar, "")
                                Select Case strActName1
                                    Case "OtherSrcThanOwnRaceHorse"
                                        txtOtherIncome.Text = pnode.InnerText
                                    Case "IncChargblSplRate"
                                        txtIncSplRate.Text = pnode.InnerText
                                    Case "FromOwnRaceHorse"
                                        txtRaceHorseIncome.Text = pnode.InnerText
                                    Case "TotIncFromOS"
                                        txtTotalOtherSourceIncome.Text = pnode.InnerText
                                End Select
                            Next
                        End If
                    ' The remaining totals are flat children of the section and are copied one to
                    ' one into the summary boxes.
                    Case "TotalTI"
                        txtTotal.Text = ndChild.InnerText
                    Case "CurrentYearLoss"
                        txtLossesOfCurrentYear.Text = ndChild.InnerText
                    Case "BalanceAfterSetoffLosses"
                        txtBalanceAftSetOff.Text = ndChild.InnerText
                    Case "BroughtFwdLossesSetoff"
                        txtBfLossesSetOff.Text = ndChild.InnerText
                    Case "GrossTotalIncome"
                        txtGrossTotalIncome.Text = ndChild.InnerText
                    Case "IncChargeTaxSplRate111A112"
                        txtSplIncome.Text = ndChild.InnerText
                    Case "DeductionsUnderScheduleVIA"
                        txtDeductionChapVIA.Text = ndChild.InnerText
                    Case "TotalIncome"
                        txtBalanceTotalIncome.Text = ndChild.InnerText
                    Case "IncChargeableTaxSplRates"
                        txtSchSITotalIncome.Text = ndChild.InnerText
                    Case "NetAgricultureIncomeOrOtherIncomeForRate"
                        txtAgriIncome.Text = ndChild.InnerText
                    Case "AggregateIncome"
                        txtAggregateIncome.Text = ndChild.InnerText
                    Case "LossesOfCurrentYearCarriedFwd"
                        txtLossesOfCrYear.Text = ndChild.InnerText
                End Select
            Next
        End If

        ' This second section is reached only when the first was found. Its children cover the tax
        ' computation, taxes paid, refund and the foreign-asset flag.
        strElmName = "PartB_TTI"
        ndParent = XmlDoc.SelectSingleNode("//" & strVar & strElmName, nsmgr)
        ' As with the first section, a missing section ends the method. Controls already filled
        ' from the income section keep their values.
        If ndParent Is Nothing Then Exit Sub
        If ndParent.HasChildNodes Then
            For intX = 0 To ndParent.ChildNodes.Count - 1
                ndChild = ndParent.ChildNodes(intX)
                If ndChild Is Nothing Then Continue For

                strActName = ndChild.Name.Replace(strVar, "")

                Select Case strActName
                    ' The tax computation mixes leaf amounts, read at this level, with three
                    ' groups whose children are read one level down: TaxPayableOnTI, TaxRelief and
                    ' IntrstPay.
                    Case "ComputationOfTaxLiability"
                        If ndChild.HasChildNodes Then
                            For intY = 0 To ndChild.ChildNodes.Count - 1
                                pnode = ndChild.ChildNodes(intY)
                                Dim srtElmName As String = pnode.Name.Replace(strVar, "")
                                Select Case srtElmName
                                    Case "TaxPayableOnTI"
                                        If pnode.HasChildNodes Then
                                            For i As Integer = 0 To pnode.ChildNodes.Count - 1
                                                Dim strActName1 As String = pnode.ChildNodes(i).Name.Replace(strVar, "")
                                                Select Case strActName1
                                                    Case "TaxAtNormalRatesOnAggrInc"

                                                        txtNormalRateTax.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "TaxAtSpecialRates"
                                                        txtSplRateTax.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "RebateOnAgriInc"
                                                        txtRebate.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "TaxPayableOnTotInc"
                                                        txtTaxPayableOnTotalIncome.Text = pnode.ChildNodes(i).InnerText

                                                End Select
                                            Next
                                        End If

                                    Case "Rebate87A"
                                        txtRebate87A.Text = pnode.InnerText

                                    Case "TaxPayableOnRebate"
                                        txtTaxPybleOnRebate.Text = pnode.InnerText

                                    Case "Surcharge25ofSI"
                                        txtSurcharge25per.Text = pnode.InnerText
                                    Case "SurchargeOnAboveCrore"
                                        txtSurcharge.Text = pnode.InnerText
                                    Case "TotalSurcharge"
                                        txtTotSurcharge.Text = pnode.InnerText
                                    Case "EducationCess"
                                        txtEduCess.Text = pnode.InnerText
                                    Case "GrossTaxLiability"
                                        txtGrossTaxLiability.Text = pnode.InnerText
                                    ' Relief amounts under sections 89, 90 and 91 and their total
                                    ' go into four separate boxes. They are matched by name rather
                                    ' than position.
                                    Case "TaxRelief"
                                        If pnode.HasChildNodes Then
                                            For i As Integer = 0 To pnode.ChildNodes.Count - 1
                                                Dim strActName1 As String = pnode.ChildNodes(i).Name.Replace(strVar, "")
                                                Select Case strActName1
                                                    Case "Section89"
                                                        txtRelief89.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "Section90"
                                                        txtRelief90.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "Section91"
                                                        txtRelief91.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "TotTaxRelief"
                                                        txtTotalRelief.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                End Select
                                            Next
                                        End If

                                    Case "NetTaxLiability"
                                        txtNetTaxLiability.Text = pnode.InnerText
                                    ' Interest under 234A, 234B and 234C and the late-filing fee
                                    ' share one group. The fee is shown in the box named
                                    ' txtInt234F.
                                    Case "IntrstPay"
                                        If pnode.HasChildNodes Then
                                            For i As Integer = 0 To pnode.ChildNodes.Count - 1
                                                Dim strActName1 As String = pnode.ChildNodes(i).Name.Replace(strVar, "")
                                                Select Case strActName1
                                                    Case "IntrstPayUs234A"
                                                        txtInt234A.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "IntrstPayUs234B"
                                                        txtInt234B.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "IntrstPayUs234C"
                                                        txtInt234C.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "LateFilingFee234F"
                                                        txtInt234F.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "TotalIntrstPay"
                                                        txtTotalInterest.Text = pnode.ChildNodes(i).InnerText
                                                End Select
                                            Next
                                        End If

                                    Case "AggregateTaxInterestLiability"
                                        txtAggregateLiability.Text = pnode.InnerText
                                End Select
                            Next
                        End If

                    ' Taxes paid holds the per-type amounts in a TaxesPaid group and the balance
                    ' payable as a direct child.
                    Case "TaxPaid"
                        If ndChild.HasChildNodes Then
                            For intY = 0 To ndChild.ChildNodes.Count - 1
                                pnode = ndChild.ChildNodes(intY)
                                Dim srtElmName1 As String = pnode.Name.Replace(strVar, "")
                                Select Case srtElmName1
                                    Case "TaxesPaid"
                                        If pnode.HasChildNodes Then
                                            For i As Integer = 0 To pnode.ChildNodes.Count - 1
                                                Dim strActName1 As String = pnode.ChildNodes(i).Name.Replace(strVar, "")
                                                Select Case strActName1
                                                    Case "AdvanceTax"
                                                        txtAdvTaxPaid.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)

                                                    Case "TDS"
                                                        txtTDSPaid.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "TCS"
                                                        txtTCSPaid.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "SelfAssessmentTax"
                                                        txtSATaxPaid.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)
                                                    Case "TotalTaxesPaid"
                                                        txtTotalTaxesPaid.Text = IIf(pnode.ChildNodes(i) Is Nothing, 0, pnode.ChildNodes(i).InnerText)

                                                End Select

                                            Next
                                        End If
                                    ' BalTaxPayable sits beside TaxesPaid, not inside it, so it is
                                    ' read at this level.
                                    Case "BalTaxPayable"
                                        txtTaxPayable.Text = pnode.InnerText

                                End Select
                            Next
                        End If

                    Case "Refund"
                        ' intCount is the next sheet row to write for additional bank accounts. It
                        ' starts at 0 each time a Refund element is read.
                        intCount = 0
                        If ndChild.HasChildNodes Then
                            For intY = 0 To ndChild.ChildNodes.Count - 1
                                pnode = ndChild.ChildNodes(intY)
                                Dim strActName1 As String = pnode.Name.Replace(strVar, "")
                                Select Case strActName1
                                    Case "RefundDue"
                                        txtRefund.Text = pnode.InnerText
                                    Case "BankDtlsFlag"
                                        ' Only the first child's text is tested: "N" shows "No"
                                        ' and any other value, such as "Y", shows "Yes". The flag
                                        ' is also handled inside BankAccountDtls, so either layout
                                        ' sets the combo box.
                                        cboBankFlag.Text = IIf(pnode.ChildNodes(0).InnerText = "N", "No", "Yes")

                                    ' Bank details nest one more level. They hold a primary
                                    ' account, any number of additional accounts and foreign
                                    ' accounts, each as its own element.
                                    Case "BankAccountDtls"
                                        If pnode.HasChildNodes Then
                                            For i As Int16 = 0 To pnode.ChildNodes.Count - 1
                                                pnode1 = pnode.ChildNodes(i)
                                                Dim strActName2 As String = pnode1.Name.Replace(strVar, "")
                                                Select Case strActName2

                                                    Case "BankDtlsFlag"
                                                        cboBankFlag.Text = IIf(pnode1.ChildNodes(0).InnerText = "N", "No", "Yes")

                                                    Case "PriBankDetails"
                                                        ' Primary bank fields are taken by position, not by
                                                        ' name. The first three children must be the IFSC
                                                        ' code, bank name and account number in that order,
                                                        ' or the boxes get mismatched values.
                                                        txtIFSC.Text = pnode1.ChildNodes(0).InnerText
                                                        txtBankName.Text = pnode1.ChildNodes(1).InnerText
                                                        txtBankAcNumber.Text = pnode1.ChildNodes(2).InnerText
                                                    Case "AddtnlBankDetails"
                                                        If pnode1.HasChildNodes Then
                                                            For j As Int16 = 0 To pnode1.ChildNodes.Count - 1
                                                                ' Keeps one spare row beyond the row being written.
                                                                ' With RowCount 1 and intCount 0, the test 0 < 0 is
                                                                ' false, so RowCount becomes 2. Later children of
                                                                ' the same account see 0 < 1 and add nothing, so the
                                                                ' sheet grows at most once per account.
                                                                If Not intCount < (sprSchBA_Sheet1.RowCount - 1) Then sprSchBA_Sheet1.RowCount += 1
                                                                pnode2 = pnode1.ChildNodes(j)
                                                                Dim strActNameTemp As String = pnode2.Name.Replace(strVar, "")
                                                                Select Case strActNameTemp
                                                                    Case "IFSCCode"
                                                                        ' Each AddtnlBankDetails element becomes one row:
                                                                        ' IFSC in column 0, bank name in column 1 and
                                                                        ' account number in column 2. Other children are
                                                                        ' ignored.
                                                                        sprSchBA_Sheet1.Cells(intCount, 0).Text = pnode2.InnerText
                                                                    Case "BankName"
                                                                        sprSchBA_Sheet1.Cells(intCount, 1).Text = pnode2.InnerText
                                                                    Case "BankAccountNo"
                                                                        sprSchBA_Sheet1.Cells(intCount, 2).Text = pnode2.InnerText
                                                                End Select
                                                            Next
                                                            ' The row advances once per AddtnlBankDetails
                                                            ' element, after all its fields are written. A
                                                            ' second additional account therefore lands in row
                                                            ' 1.
                                                            intCount = intCount + 1
                                                        End If

                                                    Case "ForeignBankDetails"
                                                        If pnode1.HasChildNodes Then
                                                            ' intCount is shared with the additional-account
                                                            ' rows. It is set back to 0 here so foreign accounts
                                                            ' start at the top of their own sheet.
                                                            intCount = 0
                                                            For j As Int16 = 0 To pnode1.ChildNodes.Count - 1

                                                                ' The same growth rule as the additional-account
                                                                ' sheet applies to the foreign-bank sheet, keeping
                                                                ' one row past the current one.
                                                                If Not intCount < (sprBankForeign_Sheet1.RowCount - 1) Then sprBankForeign_Sheet1.RowCount += 1
                                                                pnode2 = pnode1.ChildNodes(j)
                                                                Dim strActNameTemp As String = pnode2.Name.Replace(strVar, "")
                                                                Select Case strActNameTemp
                                                                    Case "SWIFTCode"
                                                                        sprBankForeign_Sheet1.Cells(intCount, 0).Text = pnode2.InnerText
                                                                    Case "BankName"
                                                                        sprBankForeign_Sheet1.Cells(intCount, 1).Text = pnode2.InnerText
                                                                    Case "IBAN"
                                                                        sprBankForeign_Sheet1.Cells(intCount, 2).Text = pnode2.InnerText
                                                                    Case "CountryCode"
                                                                        ' The country cell shows the text GetCountryName
                                                                        ' returns for the code, then a hyphen, then the code
                                                                        ' with surrounding spaces removed by Trim.
                                                                        sprBankForeign_Sheet1.Cells(intCount, 3).Text = GetCountryName(pnode2.InnerText) & "-" & Trim(pnode2.InnerText)
                                                                End Select
                                                            Next
                                                            intCount = intCount + 1
                                                        End If

                                                End Select
                                            Next
                                        End If

                                End Select
                            Next
                        End If

                    ' Only the exact text "YES" selects "Yes" in the combo box. Any other value
                    ' selects "No".
                    Case "AssetOutIndiaFlag"
                        If ndChild.InnerText = "YES" Then
                            cboYNOutsideIndia.Text = "Yes"
                        Else
                            cboYNOutsideIndia.Text = "No"
                        End If

                End Select
            Next
        End If

    End Sub
End Class
