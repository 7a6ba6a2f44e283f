' Reads two sections of an XML return document into this form: the PartB-TI block of income
' figures and the PartB_TTI block of tax, interest, payment, refund and bank data. Each section is
' found by an XPath search that uses the caller's namespace prefix and manager. Its children are
' then matched by name, with the prefix removed, and their text is copied into text boxes, two
' spread grids and a Yes/No combo. Apart from the foreign country column, which adds a looked-up
' name, values are copied as text with no arithmetic or checks. The TTI section is read only after
' a TI section has been found.
Imports System.Xml
Imports Microsoft.Office.Interop
Imports ElvaTec
Partial Public Class frmITR2_19
    Inherits Form

    'Import PartB_TI
    Private Sub ImportPartB_TI_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' strVar is the namespace prefix put in front of every element name, both in the XPath and
        ' when names are compared. nsmgr must resolve that prefix, or SelectSingleNode cannot
        ' match the prefixed names.
        Dim MyNode As XmlNode
        Dim ChildNode As Xml.XmlNode
        Dim strName As String = ""

        ' The two section names use different separators, a hyphen here and an underscore in
        ' PartB_TTI. Each must match the element name in the XML exactly, because the XPath
        ' comparison is literal.
        strName = "PartB-TI"
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match. For example, with strVar "p:" the query is "//p:PartB-TI", so any later
        ' PartB-TI element is ignored.
        MyNode = XmlDoc.SelectSingleNode("//" & strVar & strName, nsmgr)
        ' A missing PartB-TI element ends the whole method, so PartB_TTI and the refund and bank
        ' grids are not read either, even if they are present.
        If MyNode Is Nothing Then Exit Sub
        ' Controls are not cleared here. Any field whose element is absent from the XML keeps
        ' whatever value it already had on the form.
        If MyNode.HasChildNodes Then
            ' ChildNodes holds every node type, including text, whitespace and comment nodes.
            ' Their names, such as "#text", match no Case and are skipped.
            For i = 0 To MyNode.ChildNodes.Count - 1
                ChildNode = MyNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only the leading
                    ' prefix. Names that still match none of the Cases below are ignored without
                    ' any error.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Salaries"
                            txtSalIncome.Text = ChildNode.InnerText
                        Case "IncomeFromHP"
                            txtHPIncome.Text = ChildNode.InnerText
                        Case "CapGain" 'Capital Gain
                            ' The CapGain element has three parts: the ShortTerm and LongTerm
                            ' groups, each one level deeper, and a TotalCapGains leaf that sits
                            ' directly under CapGain.
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As Xml.XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                        Case "ShortTerm"
                                            For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "ShortTerm15Per"
                                                        ' IIf evaluates both of its branches before it
                                                        ' chooses one. The Object it returns is then
                                                        ' converted to a string when it is assigned to Text.
                                                        txtSTCG15Per.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "ShortTerm30Per"
                                                        txtSTCG30Per.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "ShortTermAppRate"
                                                        txtSTCGAppRate.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "ShortTermSplRateDTAA"
                                                        txtSTCGSpecialRateDTAA.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TotalShortTerm"
                                                        txtTotalSTCG.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        Case "LongTerm"
                                            For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "LongTerm10Per"
                                                        txtLTCG10Per.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "LongTerm20Per"
                                                        txtLTCG20Per.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "LongTermSplRateDTAA"
                                                        txtLTCGSpecialRateDTAA.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TotalLongTerm"
                                                        txtLTCG.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        ' TotalCapGains is read straight from the CapGain level
                                        ' and is not summed from the short-term and long-term
                                        ' boxes. The total shown can therefore differ from the
                                        ' parts when the XML values do.
                                        Case "TotalCapGains"
                                            txtCGIncome.Text = ChildNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' The other-source figures are copied as given. TotIncFromOS is taken from
                        ' the XML and is not worked out from the three boxes before it.
                        Case "IncFromOS" 'Other Source
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As Xml.XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                        Case "OtherSrcThanOwnRaceHorse"
                                            txtOtherIncome.Text = ChildNode1.InnerText
                                        Case "IncChargblSplRate"
                                            txtIncSplRate.Text = ChildNode1.InnerText
                                        Case "FromOwnRaceHorse"
                                            txtRaceHorseIncome.Text = ChildNode1.InnerText
                                        Case "TotIncFromOS"
                                            txtTotalOtherSourceIncome.Text = ChildNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' If a name appears more than once under PartB-TI, each copy overwrites
                        ' the box again, so the last one in document order wins.
                        Case "TotalTI"
                            txtTotal.Text = ChildNode.InnerText
                        Case "CurrentYearLoss"
                            txtLossesOfCurrentYear.Text = ChildNode.InnerText
                        Case "BalanceAfterSetoffLosses"
                            txtBalanceAftSetOff.Text = ChildNode.InnerText
                        Case "BroughtFwdLossesSetoff"
                            txtBfLossesSetOff.Text = ChildNode.InnerText
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = ChildNode.InnerText
                        Case "IncChargeTaxSplRate111A112"
                            txtSplIncome.Text = ChildNode.InnerText
                        Case "DeductionsUnderScheduleVIA"
                            txtDeductionChapVIA.Text = ChildNode.InnerText
                        Case "TotalIncome"
                            txtBalanceTotalIncome.Text = ChildNode.InnerText
                        Case "IncChargeableTaxSplRates"
                            txtSchSITotalIncome.Text = ChildNode.InnerText
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtAgriIncome.Text = ChildNode.InnerText
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = ChildNode.InnerText
                        Case "LossesOfCurrentYearCarriedFwd"
                            txtLossesOfCrYear.Text = ChildNode.InnerText
                        Case "DeemedIncomeUs115JC"
                            txtTI115JC.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If

        ' This section is reached only when PartB-TI exists. An XML file that holds PartB_TTI but
        ' no PartB-TI leaves every box below unchanged.
        strName = "PartB_TTI"
        MyNode = XmlDoc.SelectSingleNode("//" & strVar & strName, nsmgr)
        ' A missing PartB_TTI element leaves the tax, refund and bank fields as they were and ends
        ' the method.
        If MyNode Is Nothing Then Exit Sub
        If MyNode.HasChildNodes Then
            For i = 0 To MyNode.ChildNodes.Count - 1
                ChildNode = MyNode.ChildNodes(i)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' These four deemed-income figures are direct children of PartB_TTI. The
                        ' normal computation is nested one level deeper, under
                        ' ComputationOfTaxLiability.
                        Case "TaxPayDeemedTotIncUs115JC"
                            txtdeemedIncome.Text = ChildNode.InnerText
                        Case "Surcharge"
                            txtDeemedSurcharge.Text = ChildNode.InnerText
                        Case "HealthEduCess"
                            txtdeemedEducation.Text = ChildNode.InnerText
                        Case "TotalTaxPayablDeemedTotInc"
                            txtdeemedTax.Text = ChildNode.InnerText
                        ' ComputationOfTaxLiability mixes leaf values, which are read with
                        ' InnerText, and groups (TaxPayableOnTI, TaxRelief, IntrstPay), which are
                        ' walked one more level down.
                        Case "ComputationOfTaxLiability"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As Xml.XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                        Case "TaxPayableOnTI"
                                            For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "TaxAtNormalRatesOnAggrInc"
                                                        txtNormalRateTax.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TaxAtSpecialRates"
                                                        txtSplRateTax.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "RebateOnAgriInc"
                                                        txtRebate.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TaxPayableOnTotInc"
                                                        ' This entry reads InnerText without the IIf wrapper
                                                        ' used by its siblings. The value shown is the same,
                                                        ' because the node at index k is the one already
                                                        ' read for its name.
                                                        txtTaxPayableOnTotalIncome.Text = ChildNode1.ChildNodes(k).InnerText
                                                End Select
                                            Next
                                        Case "Rebate87A"
                                            txtRebate87A.Text = ChildNode1.InnerText
                                        Case "TaxPayableOnRebate"
                                            txtTaxPybleOnRebate.Text = ChildNode1.InnerText
                                        Case "Surcharge25ofSI"
                                            txtSurcharge25per.Text = ChildNode1.InnerText
                                        Case "SurchargeOnAboveCrore"
                                            txtSurcharge.Text = ChildNode1.InnerText
                                        Case "TotalSurcharge"
                                            txtTotSurcharge.Text = ChildNode1.InnerText
                                        Case "EducationCess"
                                            txtEduCess.Text = ChildNode1.InnerText
                                        Case "GrossTaxLiability"
                                            txtGrossTaxLiability.Text = ChildNode1.InnerText
                                        Case "GrossTaxPayable"
                                            txtGrossTaxPayable.Text = ChildNode1.InnerText
                                        Case "CreditUS115JD"
                                            txtTaxPaid115JD.Text = ChildNode1.InnerText
                                        Case "TaxPayAfterCreditUs115JD"
                                            txtTaxPayable115JD.Text = ChildNode1.InnerText
                                        Case "TaxRelief"
                                            For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "Section89"
                                                        txtRelief89.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "Section90"
                                                        txtRelief90.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "Section91"
                                                        txtRelief91.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TotTaxRelief"
                                                        txtTotalRelief.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        ' NetTaxLiability and AggregateTaxInterestLiability are
                                        ' copied from the XML rather than derived from the relief
                                        ' and interest boxes filled nearby.
                                        Case "NetTaxLiability"
                                            txtNetTaxLiability.Text = ChildNode1.InnerText
                                        Case "IntrstPay"
                                            ' The late filing fee under 234F is part of the
                                            ' IntrstPay group, so it lands in txtInt234F next to
                                            ' the three interest fields.
                                            For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "IntrstPayUs234A"
                                                        txtInt234A.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "IntrstPayUs234B"
                                                        txtInt234B.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "IntrstPayUs234C"
                                                        txtInt234C.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "LateFilingFee234F"
                                                        txtInt234F.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TotalIntrstPay"
                                                        txtTotalInterest.Text = ChildNode1.ChildNodes(k).InnerText
                                                End Select
                                            Next
                                        Case "AggregateTaxInterestLiability"
                                            txtAggregateLiability.Text = ChildNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' TaxPaid holds one group, TaxesPaid, which has its own total, and a
                        ' BalTaxPayable leaf placed beside it.
                        Case "TaxPaid"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1 As Xml.XmlNode
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(j)
                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                        Case "TaxesPaid"
                                            For k = 0 To ChildNode1.ChildNodes.Count - 1
                                                Select Case ChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "AdvanceTax"
                                                        txtAdvTaxPaid.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TDS"
                                                        txtTDSPaid.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TCS"
                                                        txtTCSPaid.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "SelfAssessmentTax"
                                                        txtSATaxPaid.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                    Case "TotalTaxesPaid"
                                                        txtTotalTaxesPaid.Text = IIf(ChildNode1.ChildNodes(k) Is Nothing, 0, ChildNode1.ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        Case "BalTaxPayable"
                                            txtTaxPayable.Text = ChildNode1.InnerText
                                    End Select
                                Next
                            End If
                        ' Refund fills two grids with separate row cursors. j counts rows in the
                        ' domestic bank grid and intForeignRow counts rows in the foreign bank
                        ' grid.
                        Case "Refund"
                            ' Both counters are declared inside this Case, so they start at zero
                            ' for each Refund element and rows are written from the top of each
                            ' grid. Each counter is Int16, which bounds it at 32767 rows.
                            Dim j As Int16 = 0
                            Dim intForeignRow As Int16 = 0
                            If ChildNode.HasChildNodes Then
                                Dim ChildNode1, ChildNode2 As Xml.XmlNode
                                For n = 0 To ChildNode.ChildNodes.Count - 1
                                    ChildNode1 = ChildNode.ChildNodes(n)
                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                        ' The children of Refund are handled by name, so RefundDue
                                        ' and BankAccountDtls may appear in either order.
                                        Case "RefundDue"
                                            txtRefund.Text = ChildNode1.InnerText
                                        Case "BankAccountDtls"
                                            If ChildNode1.HasChildNodes Then
                                                For k As Int16 = 0 To ChildNode1.ChildNodes.Count - 1
                                                    ChildNode2 = ChildNode1.ChildNodes(k)
                                                    Select Case ChildNode2.Name.Replace(strVar, "")
                                                        ' The primary account always goes in the row j
                                                        ' points at, which is row 0 unless an earlier
                                                        ' element has already advanced j. This Case does not
                                                        ' grow the grid, so that row must already exist.
                                                        Case "PriBankDetails"
                                                            ' Columns are filled by position, not by element
                                                            ' name. The first three children become columns 0, 1
                                                            ' and 2, and PriBankDetails must have at least three
                                                            ' child nodes, or the indexer returns Nothing and
                                                            ' InnerText fails.
                                                            sprSchBA_Sheet1.Cells(j, 0).Text = ChildNode2.ChildNodes(0).InnerText
                                                            sprSchBA_Sheet1.Cells(j, 1).Text = ChildNode2.ChildNodes(1).InnerText
                                                            sprSchBA_Sheet1.Cells(j, 2).Text = ChildNode2.ChildNodes(2).InnerText
                                                            ' Moving j on after the primary row makes the
                                                            ' additional accounts below fill the following rows.
                                                            j += 1
                                                        Case "AddtnlBankDetails"
                                                            Dim ChildNode3 As XmlNode
                                                            If ChildNode2.HasChildNodes Then
                                                                For L As Int16 = 0 To ChildNode2.ChildNodes.Count - 1
                                                                    ' A row is added whenever j is not below RowCount -
                                                                    ' 1, which keeps one spare row after the current
                                                                    ' one. For example, RowCount 1 and j 0 gives
                                                                    ' RowCount 2 on the first child. For the next child
                                                                    ' 0 < 1 holds, so no further row is added for that
                                                                    ' account.
                                                                    If Not j < sprSchBA_Sheet1.RowCount - 1 Then sprSchBA_Sheet1.RowCount += 1
                                                                    ChildNode3 = ChildNode2.ChildNodes(L)
                                                                    ' Unlike the primary account, the fields of an
                                                                    ' additional account are matched by name, so their
                                                                    ' order in the XML does not matter.
                                                                    Select Case ChildNode3.Name.Replace(strVar, "")
                                                                        Case "IFSCCode"
                                                                            sprSchBA_Sheet1.Cells(j, 0).Text = ChildNode3.InnerText
                                                                        Case "BankName"
                                                                            sprSchBA_Sheet1.Cells(j, 1).Text = ChildNode3.InnerText
                                                                        Case "BankAccountNo"
                                                                            sprSchBA_Sheet1.Cells(j, 2).Text = ChildNode3.InnerText
                                                                        Case "UseForRefund"
                                                                            ' UseForRefund sets the cell's Value rather than its
                                                                            ' Text. The raw string is handed to whatever cell
                                                                            ' type column 3 uses for interpretation.
                                                                            sprSchBA_Sheet1.Cells(j, 3).Value = ChildNode3.InnerText
                                                                    End Select
                                                                Next
                                                                ' j moves on once per AddtnlBankDetails element that
                                                                ' has children, so each such element fills exactly
                                                                ' one grid row. An empty element uses no row.
                                                                j += 1
                                                            End If
                                                        Case "ForeignBankDetails" 'in ForeignBankDetails
                                                            If ChildNode2.HasChildNodes Then
                                                                Dim ChildNode3 As XmlNode
                                                                For L As Int16 = 0 To ChildNode2.ChildNodes.Count - 1
                                                                    ' The same spare-row rule used for additional
                                                                    ' accounts applies to the foreign grid here, driven
                                                                    ' by intForeignRow instead of j.
                                                                    If Not intForeignRow < sprBankForeign_Sheet1.RowCount - 1 Then sprBankForeign_Sheet1.RowCount += 1
                                                                    ChildNode3 = ChildNode2.ChildNodes(L)
                                                                    Select Case ChildNode3.Name.Replace(strVar, "")
                                                                        Case "SWIFTCode"
                                                                            sprBankForeign_Sheet1.Cells(intForeignRow, 0).Text = ChildNode3.InnerText
                                                                        Case "BankName"
                                                                            sprBankForeign_Sheet1.Cells(intForeignRow, 1).Text = ChildNode3.InnerText
                                                                        Case "IBAN"
                                                                            sprBankForeign_Sheet1.Cells(intForeignRow, 2).Text = ChildNode3.InnerText
                                                                        Case "CountryCode"
                                                                            ' The country column joins two values with "-": the
                                                                            ' name from TPITRMod1.GetCountryName for the raw
                                                                            ' code, then the trimmed code. For example, a code
                                                                            ' of " X " becomes GetCountryName(" X ") & "-X", and
                                                                            ' only the untrimmed text is passed to the lookup.
                                                                            sprBankForeign_Sheet1.Cells(intForeignRow, 3).Text = TPITRMod1.GetCountryName(ChildNode3.InnerText) & "-" & Trim(ChildNode3.InnerText)
                                                                    End Select
                                                                Next
                                                                ' intForeignRow moves on once per ForeignBankDetails
                                                                ' element that has children, so each foreign account
                                                                ' takes one row of sprBankForeign_Sheet1.
                                                                intForeignRow += 1
                                                            End If
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' The flag is compared exactly and case-sensitively with "YES". Any other
                        ' text, including "Yes" or an empty element, sets the combo to "No".
                        Case "AssetOutIndiaFlag"
                            ' If AssetOutIndiaFlag is absent, this line never runs and the combo
                            ' keeps its previous text. A "No" is set only when the element is
                            ' present but is not "YES".
                            If ChildNode.InnerText = "YES" Then cboYNOutsideIndia.Text = "Yes" Else cboYNOutsideIndia.Text = "No"
                    End Select
                End If
            Next
        End If

    End Sub
End Class
