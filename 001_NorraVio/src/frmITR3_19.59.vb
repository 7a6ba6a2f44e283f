' Loads the tax computation part of an imported XML return into this form's controls. A single
' routine finds the first element named by the prefix plus the given root name, walks its direct
' children, and dispatches on each child's name with the prefix removed. Liability, relief,
' interest and payment figures go into text boxes, refund bank records into two spread sheets, and
' a flag into a Yes/No combo. Values are copied as raw inner text without parsing, so the form
' shows exactly what the XML holds.
Imports word = Microsoft.Office.Interop.Word
Imports DemoHTMLtoWord
Imports Microsoft.Office.Interop

Imports System.Xml
Imports System.Math
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the Part B computation controls from XmlDoc; XmlDoc and nsmgr are passed ByRef but
    ''' only read. strVar is glued in front of RootNodeName to build the XPath and is also stripped
    ''' from every element name before comparison, so with strVar "p:" an element "p:TaxPaid" is
    ''' matched as "TaxPaid". Replace removes every occurrence of strVar in a name, not just a
    ''' leading one.
    ''' </summary>
    Private Sub ImportPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a runtime error in any statement below is skipped and execution
        ' carries on with the following statement, so one bad node or control leaves that field
        ' unchanged instead of stopping the whole import, and nothing reports the failure.
        On Error Resume Next
        On Error Resume Next
        Dim PtBNode As XmlNode
        Dim ComputationNode As XmlNode

        Dim TaxPaidNode As XmlNode
        Dim RefundNode As XmlNode
        Dim TaxesPaidNode As XmlNode
        Dim AddnlBnkNode As XmlNode
        Dim CaptlAssetNode As XmlNode

        Dim cnt As Integer
        Dim chkR As Integer

        ' "//" searches the whole document and SelectSingleNode returns only the first match, so a
        ' later element with the same name is ignored.
        PtBNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        ' A missing root or a root with no children ends the import here without touching any
        ' control, so values already on the form stay as they were.
        If PtBNode Is Nothing Then
            Return
        End If
        If PtBNode.HasChildNodes <> True Then
            Exit Sub
        End If

        ' Children are matched by name, not position, so their order in the XML doesn't matter; if
        ' a name repeats, the later element overwrites the earlier value, and unknown names fall
        ' to Case Else and are ignored.
        For cnt = 0 To PtBNode.ChildNodes.Count - 1
            ComputationNode = PtBNode.ChildNodes.Item(cnt)
            If Not ComputationNode Is Nothing Then
                Select Case ComputationNode.Name.Replace(strVar, "")
                    Case "ComputationOfTaxLiability"
                        If ComputationNode.HasChildNodes Then
                            ' Each liability sub-element is either a group whose own children map
                            ' one-to-one to text boxes, or a leaf whose whole InnerText is copied.
                            For chkR = 0 To ComputationNode.ChildNodes.Count - 1
                                TaxesPaidNode = ComputationNode.ChildNodes.Item(chkR)
                                Select Case TaxesPaidNode.Name.Replace(strVar, "")
                                    Case "TaxPayableOnDeemedTI"
                                        ' Each Case declares its own j; a Dim inside a Case block
                                        ' is scoped to that block, so the repeated names don't
                                        ' clash.
                                        Dim j As Integer
                                        For j = 0 To TaxesPaidNode.ChildNodes.Count - 1
                                            Select Case TaxesPaidNode.ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "TaxDeemedTISec115JC"
                                                    txtdeemedIncome.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                ' SurchargeOnAboveCrore and EducationCess also occur
                                                ' under TaxPayableOnTI; the receiving text box
                                                ' depends only on the parent element, so the
                                                ' deemed-income figures go to the txtDeemed boxes
                                                ' and the normal ones to txtSurcharge and
                                                ' txtEduCess.
                                                Case "SurchargeOnAboveCrore"
                                                    txtDeemedSurcharge.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "EducationCess"
                                                    txtdeemedEducation.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TotalTax"
                                                    txtdeemedTax.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                            End Select
                                        Next
                                    Case "TaxPayableOnTI"
                                        Dim j As Integer
                                        For j = 0 To TaxesPaidNode.ChildNodes.Count - 1
                                            Select Case TaxesPaidNode.ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "TaxAtNormalRatesOnAggrInc"
                                                    ' InnerText is assigned as is, with no numeric
                                                    ' conversion or validation, so formatting such as
                                                    ' decimals or leading zeros is kept exactly as
                                                    ' written in the XML.
                                                    txtNormalRateTax.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TaxAtSpecialRates"
                                                    txtSplRateTax.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "RebateOnAgriInc"
                                                    txtRebate.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TaxPayableOnTotInc"
                                                    txtTaxPayableOnTotalIncome.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "Rebate87A"
                                                    txtRebate87A.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TaxPayableOnRebate"
                                                    txtTaxPybleOnRebate.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "Surcharge25ofSI"
                                                    txtSurcharge25per.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "SurchargeOnAboveCrore"
                                                    txtSurcharge.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TotalSurcharge"
                                                    txtTotSurcharge.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "EducationCess"
                                                    txtEduCess.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "GrossTaxLiability"
                                                    txtGrossTaxLiability.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                            End Select
                                        Next
                                    Case "GrossTaxPayable"
                                        ' For a leaf element InnerText is its text; if such an
                                        ' element had children, all their texts would be joined
                                        ' into one string.
                                        txtGrossTaxPayable.Text = TaxesPaidNode.InnerText
                                    Case "CreditUS115JD"
                                        txtTaxPaid115JD.Text = TaxesPaidNode.InnerText
                                    Case "TaxPayAfterCreditUs115JD"
                                        txtTaxPayable115JD.Text = TaxesPaidNode.InnerText
                                    Case "TaxRelief"
                                        Dim j As Integer
                                        For j = 0 To TaxesPaidNode.ChildNodes.Count - 1
                                            Select Case TaxesPaidNode.ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "Section89"
                                                    txtRelief89.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "Section90"
                                                    txtRelief90.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "Section91"
                                                    txtRelief91.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TotTaxRelief"
                                                    txtTotalRelief.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                            End Select
                                        Next
                                    Case "NetTaxLiability"
                                        txtNetTaxLiability.Text = TaxesPaidNode.InnerText
                                    ' Interest under 234A, 234B, 234C, the 234F late fee and the
                                    ' total each go to their own box; the total is read from the
                                    ' XML, not summed from the other four here.
                                    Case "IntrstPay"
                                        Dim j As Integer
                                        For j = 0 To TaxesPaidNode.ChildNodes.Count - 1
                                            Select Case TaxesPaidNode.ChildNodes.Item(j).Name.Replace(strVar, "")
                                                Case "IntrstPayUs234A"
                                                    txtInt234A.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "IntrstPayUs234B"
                                                    txtInt234B.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "IntrstPayUs234C"
                                                    txtInt234C.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "LateFilingFee234F"
                                                    txtInt234F.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                                Case "TotalIntrstPay"
                                                    txtTotalInterest.Text = TaxesPaidNode.ChildNodes.Item(j).InnerText
                                            End Select
                                        Next
                                    Case "AggregateTaxInterestLiability"
                                        txtAggregateLiability.Text = TaxesPaidNode.InnerText
                                    Case Else
                                End Select
                            Next
                        End If
                    ' TaxPaid holds a TaxesPaid group, copied field by field, and a BalTaxPayable
                    ' leaf; TotalTaxesPaid is likewise taken from the XML rather than computed.
                    Case "TaxPaid"
                        If ComputationNode.HasChildNodes Then
                            Dim chkAmtPayble As Integer
                            For chkAmtPayble = 0 To ComputationNode.ChildNodes.Count - 1
                                TaxPaidNode = ComputationNode.ChildNodes.Item(chkAmtPayble)
                                Select Case TaxPaidNode.Name.Replace(strVar, "")
                                    Case "TaxesPaid"
                                        If TaxPaidNode.HasChildNodes Then
                                            Dim chkTaxpaid As Integer
                                            For chkTaxpaid = 0 To TaxPaidNode.ChildNodes.Count - 1
                                                ' The Nothing check guards the indexed lookup before
                                                ' its Name is read.
                                                If Not TaxPaidNode.ChildNodes.Item(chkTaxpaid) Is Nothing Then
                                                    Select Case TaxPaidNode.ChildNodes.Item(chkTaxpaid).Name.Replace(strVar, "")
                                                        Case "AdvanceTax"
                                                            txtAdvTaxPaid.Text = TaxPaidNode.ChildNodes.Item(chkTaxpaid).InnerText
                                                        Case "TDS"
                                                            txtTDSPaid.Text = TaxPaidNode.ChildNodes.Item(chkTaxpaid).InnerText
                                                        Case "TCS"
                                                            txtTCSPaid.Text = TaxPaidNode.ChildNodes.Item(chkTaxpaid).InnerText
                                                        Case "SelfAssessmentTax"
                                                            txtSATaxPaid.Text = TaxPaidNode.ChildNodes.Item(chkTaxpaid).InnerText
                                                        Case "TotalTaxesPaid"
                                                            txtTotalTaxesPaid.Text = TaxPaidNode.ChildNodes.Item(chkTaxpaid).InnerText
                                                    End Select
                                                End If
                                            Next
                                        End If
                                    Case "BalTaxPayable"
                                        txtTaxPayable.Text = TaxPaidNode.InnerText
                                End Select
                            Next
                        End If
                    ' RefundDue is a leaf copied straight into txtRefund; BankAccountDtls feeds
                    ' the two bank sheets; any other child is ignored.
                    Case "Refund"
                        If ComputationNode.HasChildNodes Then
                            Dim chkRefund As Integer
                            For chkRefund = 0 To ComputationNode.ChildNodes.Count - 1
                                RefundNode = ComputationNode.ChildNodes.Item(chkRefund)
                                ' Both row counters are declared inside the loop over Refund's
                                ' children, so they restart at 0 for every child; each
                                ' BankAccountDtls element therefore writes its rows from the top
                                ' of each sheet, over any rows an earlier one wrote.
                                Dim ChkRfndCount As Integer = 0
                                Dim ForeignRowCount As Integer = 0
                                Select Case RefundNode.Name.Replace(strVar, "")
                                    Case "RefundDue"
                                        txtRefund.Text = RefundNode.InnerText
                                    Case "BankAccountDtls"
                                        If RefundNode.HasChildNodes Then
                                            Dim chkBnkRefund As Short
                                            For chkBnkRefund = 0 To RefundNode.ChildNodes.Count - 1
                                                AddnlBnkNode = RefundNode.ChildNodes.Item(chkBnkRefund)
                                                ' Inside BankAccountDtls, each AddtnlBankDetails
                                                ' element becomes one row of sprSchBA and each
                                                ' ForeignBankDetails one row of sprBankForeign, with
                                                ' the matching counter advancing only after all of a
                                                ' record's children are read.
                                                Select Case AddnlBnkNode.Name.Replace(strVar, "")
                                                    Case "AddtnlBankDetails"
                                                        If AddnlBnkNode.HasChildNodes Then

                                                            Dim j As Short
                                                            For j = 0 To AddnlBnkNode.ChildNodes.Count - 1

                                                                ' The sheet is grown before any cell in row
                                                                ' ChkRfndCount is written, keeping a spare row below
                                                                ' the current one. Trace: with RowCount 1 and
                                                                ' counter 0, 0 >= 0 adds a row (RowCount 2); the
                                                                ' record's remaining children see 0 >= 1, false; the
                                                                ' next record at counter 1 sees 1 >= 1 and grows to
                                                                ' 3. Rows are only added here, never removed, and
                                                                ' cells a record doesn't name keep their previous
                                                                ' contents.
                                                                If ChkRfndCount >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                    sprSchBA_Sheet1.RowCount = sprSchBA_Sheet1.RowCount + 1
                                                                End If
                                                                CaptlAssetNode = AddnlBnkNode.ChildNodes.Item(j)
                                                                Select Case CaptlAssetNode.Name.Replace(strVar, "")
                                                                    Case "IFSCCode"
                                                                        ' Columns are fixed by position: 0 IFSC code, 1 bank
                                                                        ' name, 2 account number, 3 the refund choice.
                                                                        sprSchBA_Sheet1.Cells(ChkRfndCount, 0).Text = CaptlAssetNode.InnerText
                                                                    Case "BankName"
                                                                        sprSchBA_Sheet1.Cells(ChkRfndCount, 1).Text = CaptlAssetNode.InnerText
                                                                    Case "BankAccountNo"
                                                                        sprSchBA_Sheet1.Cells(ChkRfndCount, 2).Text = CaptlAssetNode.InnerText
                                                                    Case "UseForRefund"
                                                                        ' This column is set through Value rather than Text,
                                                                        ' so the string is handed to the cell as its value
                                                                        ' instead of as display text.
                                                                        sprSchBA_Sheet1.Cells(ChkRfndCount, 3).Value = CaptlAssetNode.InnerText
                                                                End Select
                                                            Next
                                                            ' Incremented once per record and only when the
                                                            ' record had children, so an empty AddtnlBankDetails
                                                            ' element uses no row.
                                                            ChkRfndCount = ChkRfndCount + 1
                                                        End If
                                                    Case "ForeignBankDetails"
                                                        If AddnlBnkNode.HasChildNodes Then
                                                            Dim j As Short
                                                            For j = 0 To AddnlBnkNode.ChildNodes.Count - 1

                                                                ' Same growth rule as the domestic sheet, driven by
                                                                ' ForeignRowCount against sprBankForeign's row
                                                                ' count.
                                                                If ForeignRowCount >= sprBankForeign_Sheet1.RowCount - 1 Then
                                                                    sprBankForeign_Sheet1.RowCount = sprBankForeign_Sheet1.RowCount + 1
                                                                End If
                                                                CaptlAssetNode = AddnlBnkNode.ChildNodes.Item(j)
                                                                Select Case CaptlAssetNode.Name.Replace(strVar, "")
                                                                    Case "SWIFTCode"
                                                                        sprBankForeign_Sheet1.Cells(ForeignRowCount, 0).Text = CaptlAssetNode.InnerText
                                                                    Case "BankName"
                                                                        sprBankForeign_Sheet1.Cells(ForeignRowCount, 1).Text = CaptlAssetNode.InnerText
                                                                    Case "CountryCode"
                                                                        ' Column 2 joins GetCountryName's result for the
                                                                        ' code, a hyphen and the trimmed code;
                                                                        ' GetCountryName receives the untrimmed text.
                                                                        sprBankForeign_Sheet1.Cells(ForeignRowCount, 2).Text = TPITRMod1.GetCountryName(CaptlAssetNode.InnerText) & "-" & Trim(CaptlAssetNode.InnerText)
                                                                    Case "IBAN"
                                                                        sprBankForeign_Sheet1.Cells(ForeignRowCount, 3).Text = CaptlAssetNode.InnerText
                                                                End Select
                                                            Next
                                                            ForeignRowCount = ForeignRowCount + 1
                                                        End If

                                                End Select
                                            Next

                                        End If
                                End Select
                            Next
                        End If
                    Case "AssetOutIndiaFlag"
                        ' Only the exact uppercase text "YES" selects Yes; "yes", an empty element
                        ' or any other value sets the combo to No.
                        If ComputationNode.InnerText = "YES" Then
                            Me.cboYNOutsideIndia.Text = "Yes"
                        Else
                            Me.cboYNOutsideIndia.Text = "No"
                        End If

                    Case Else

                End Select
            End If
        Next

    End Sub


End Class
