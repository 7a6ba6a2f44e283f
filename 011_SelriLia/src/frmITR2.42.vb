' Fills the form's Part B total-income and tax-computation controls from a loaded XML return. It
' reads two sections, each found by XPath through the supplied namespace manager. Each section's
' children are walked, the prefix held in strVar is stripped from every element name, and
' recognised names are mapped onto text boxes, combo boxes and the additional bank account grid.
' Unrecognised elements are ignored. Several groups are read by child position rather than by
' name, so the XML must keep the expected element order. The assessment-year field strAY, set
' elsewhere in the class, picks which tax-paid layout is expected, so it must be assigned before
' this runs.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Decimal
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The total-income section is looked up first, and a missing section ends the routine at once.
    ''' So if that first section is absent, the tax-computation section is not loaded even when it
    ''' is present. Every value is written as plain text with no numeric check, so whatever text the
    ''' XML holds is shown as it stands.
    ''' </summary>
    Private Sub ImportPartB_TIAndPartB_TTI(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)

        Dim myXmlNode As XmlNode
        Dim strTag As String = ""

        strTag = "PartB-TI"

        ' The path begins with a descendant search, so SelectSingleNode returns the first matching
        ' element anywhere in the document; strVar supplies the prefix that nsmgr resolves.
        myXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strTag, nsmgr)
        If myXmlNode Is Nothing Then
            Exit Sub
        Else

            If myXmlNode.HasChildNodes() = True Then
                Dim node As XmlNode
                For i As Integer = 0 To myXmlNode.ChildNodes.Count - 1
                    node = myXmlNode.ChildNodes(i)
                    If Not node Is Nothing Then
                        ' Node names carry the prefix, so it is removed before matching; children
                        ' whose names are not listed fall through without touching any control.
                        Select Case node.Name.Replace(strVar, "")

                            Case "Salaries" : txtSalIncome.Text = node.InnerText
                            Case "IncomeFromHP" : txtHPIncome.Text = node.InnerText
                            Case "CapGain"
                                If node.HasChildNodes = True Then
                                    Dim node1 As XmlNode
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        node1 = node.ChildNodes(j)
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "ShortTerm"
                                                ' XmlNodeList returns Nothing for an index past the
                                                ' last child, so a short ShortTerm element shows 0
                                                ' in each missing box instead of failing. Values are
                                                ' taken by position, so the first child always lands
                                                ' in the first box whatever its name.
                                                txtSTCG15Per.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                txtSTCG30Per.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                txtSTCGAppRate.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)
                                                txtTotalSTCG.Text = If(node1.ChildNodes(3) Is Nothing, "0", node1.ChildNodes(3).InnerText)

                                            Case "LongTerm"

                                                ' Same positional rule with three children; for
                                                ' example a LongTerm element with only two children
                                                ' puts 0 in the third box.
                                                txtLTCG10Per.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                txtLTCG20Per.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                txtLTCG.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)

                                            ' The capital gains total sits beside ShortTerm and
                                            ' LongTerm inside CapGain, not at the top level of the
                                            ' section.
                                            Case "TotalCapGains" : txtCGIncome.Text = node1.InnerText
                                        End Select
                                    Next
                                End If
                            Case "IncFromOS"
                                If node.HasChildNodes = True Then
                                    Dim node1 As XmlNode
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        node1 = node.ChildNodes(j)
                                        Select Case node1.Name.Replace(strVar, "")
                                            ' Other-source children are matched by name, so their
                                            ' order within IncFromOS does not matter.
                                            Case "OtherSrcThanOwnRaceHorse" : txtOtherIncome.Text = node1.InnerText
                                            Case "IncChargblSplRate" : txtIncSplRate.Text = node1.InnerText
                                            Case "FromOwnRaceHorse" : txtRaceHorseIncome.Text = node1.InnerText
                                            Case "TotIncFromOS" : txtTotalOtherSourceIncome.Text = node1.InnerText
                                        End Select
                                    Next
                                End If
                            ' Each top-level total copies one element's InnerText to one box; if
                            ' that element had child elements, InnerText would join their text
                            ' together.
                            Case "TotalTI" : txtTotal.Text = node.InnerText
                            Case "CurrentYearLoss" : txtLossesOfCurrentYear.Text = node.InnerText
                            Case "BalanceAfterSetoffLosses" : txtBalanceAftSetOff.Text = node.InnerText
                            Case "BroughtFwdLossesSetoff" : txtBfLossesSetOff.Text = node.InnerText
                            Case "GrossTotalIncome" : txtGrossTotalIncome.Text = node.InnerText
                            Case "IncChargeTaxSplRate111A112" : txtSplIncome.Text = node.InnerText
                            Case "DeductionsUnderScheduleVIA" : txtDeductionChapVIA.Text = node.InnerText
                            Case "TotalIncome" : txtBalanceTotalIncome.Text = node.InnerText
                            Case "IncChargeableTaxSplRates" : txtSchSITotalIncome.Text = node.InnerText
                            Case "NetAgricultureIncomeOrOtherIncomeForRate" : txtAgriIncome.Text = node.InnerText
                            Case "AggregateIncome" : txtAggregateIncome.Text = node.InnerText
                            Case "LossesOfCurrentYearCarriedFwd" : txtLossesOfCrYear.Text = node.InnerText
                        End Select
                    End If
                Next i
            End If

        End If

        ' The second section's tag uses an underscore where the first used a hyphen; both are
        ' searched exactly as written.
        strTag = "PartB_TTI"

        myXmlNode = XmlDoc.SelectSingleNode("//" & strVar & strTag, nsmgr)
        If myXmlNode Is Nothing Then
            Exit Sub
        Else

            If myXmlNode.HasChildNodes() = True Then
                Dim node As XmlNode
                For i As Integer = 0 To myXmlNode.ChildNodes.Count - 1
                    node = myXmlNode.ChildNodes(i)
                    If Not node Is Nothing Then
                        Select Case node.Name.Replace(strVar, "")

                            ' Children of the tax computation are matched by name, but several of
                            ' them are themselves read by position below.
                            Case "ComputationOfTaxLiability"
                                If node.HasChildNodes = True Then
                                    Dim node1 As XmlNode
                                    For j As Integer = 0 To node.ChildNodes.Count - 1

                                        node1 = node.ChildNodes(j)
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "TaxPayableOnTI"

                                                txtNormalRateTax.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                txtSplRateTax.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                txtRebate.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)

                                                ' Unlike its neighbours, a missing fourth child
                                                ' leaves the box's previous text in place rather
                                                ' than writing 0, so a value from an earlier load
                                                ' can remain.
                                                If node1.ChildNodes(3) IsNot Nothing Then
                                                    txtTaxPayableOnTotalIncome.Text = node1.ChildNodes(3).InnerText
                                                End If

                                            Case "Rebate87A" : txtRebate87A.Text = node1.InnerText
                                            Case "TaxPayableOnRebate" : txtTaxPybleOnRebate.Text = node1.InnerText
                                            Case "SurchargeOnAboveCrore" : txtSurcharge.Text = node1.InnerText
                                            Case "EducationCess" : txtEduCess.Text = node1.InnerText
                                            Case "GrossTaxLiability" : txtGrossTaxLiability.Text = node1.InnerText
                                            Case "TaxRelief"
                                                ' Relief values are read by position, three amounts
                                                ' followed by the total, each defaulting to 0 when
                                                ' absent.
                                                txtRelief89.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                txtRelief90.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                txtRelief91.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)
                                                txtTotalRelief.Text = If(node1.ChildNodes(3) Is Nothing, "0", node1.ChildNodes(3).InnerText)

                                            Case "NetTaxLiability" : txtNetTaxLiability.Text = node1.InnerText
                                            Case "IntrstPay"
                                                ' The first three interest amounts default to 0, but
                                                ' the fourth is read with no fallback, so an
                                                ' IntrstPay element needs at least four children.
                                                txtInt234A.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                txtInt234B.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                txtInt234C.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)
                                                txtTotalInterest.Text = node1.ChildNodes(3).InnerText

                                            Case "AggregateTaxInterestLiability" : txtAggregateLiability.Text = node1.InnerText
                                        End Select
                                    Next
                                End If

                            Case "TaxPaid"
                                If node.HasChildNodes = True Then
                                    Dim node1 As XmlNode
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        node1 = node.ChildNodes(j)
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "TaxesPaid"
                                                ' strAY is compared as a string, character by
                                                ' character. "2015-16" < "2016-17" is True and
                                                ' selects the four-child layout. "2016-17" or
                                                ' "2017-18" selects the five-child layout, which has
                                                ' an extra amount in the third position.
                                                If strAY < "2016-17" Then
                                                    txtAdvTaxPaid.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                    txtTDSPaid.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                    txtSATaxPaid.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)
                                                    txtTotalTaxesPaid.Text = If(node1.ChildNodes(3) Is Nothing, "0", node1.ChildNodes(3).InnerText)

                                                Else
                                                    ' In this layout every value after the second shifts
                                                    ' one place. An older four-child element read here
                                                    ' would put the self-assessment amount into
                                                    ' txtTCSPaid, the total into txtSATaxPaid, and 0
                                                    ' into txtTotalTaxesPaid.
                                                    txtAdvTaxPaid.Text = If(node1.ChildNodes(0) Is Nothing, "0", node1.ChildNodes(0).InnerText)
                                                    txtTDSPaid.Text = If(node1.ChildNodes(1) Is Nothing, "0", node1.ChildNodes(1).InnerText)
                                                    txtTCSPaid.Text = If(node1.ChildNodes(2) Is Nothing, "0", node1.ChildNodes(2).InnerText)
                                                    txtSATaxPaid.Text = If(node1.ChildNodes(3) Is Nothing, "0", node1.ChildNodes(3).InnerText)
                                                    txtTotalTaxesPaid.Text = If(node1.ChildNodes(4) Is Nothing, "0", node1.ChildNodes(4).InnerText)

                                                End If

                                            Case "BalTaxPayable" : txtTaxPayable.Text = node1.InnerText
                                        End Select
                                    Next
                                End If

                            Case "Refund"
                                ' rowIndex counts grid rows filled in this refund block and
                                ' restarts at 0 for each Refund element, so grid rows are
                                ' overwritten from the top rather than appended.
                                Dim rowIndex As Int16 = 0
                                If node.HasChildNodes = True Then
                                    Dim node1 As XmlNode
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        node1 = node.ChildNodes(j)
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "RefundDue" : txtRefund.Text = node1.InnerText
                                            Case "BankAccountDtls"
                                                If node1.HasChildNodes = True Then
                                                    Dim node2 As XmlNode
                                                    For k As Int16 = 0 To node1.ChildNodes.Count - 1
                                                        node2 = node1.ChildNodes(k)
                                                        Select Case node2.Name.Replace(strVar, "")
                                                            Case "PriBankDetails"
                                                                ' Primary bank details are read by position with no
                                                                ' fallback, so PriBankDetails needs at least four
                                                                ' children ordered as IFSC, bank name, account
                                                                ' number and account type.
                                                                txtIFSC.Text = node2.ChildNodes(0).InnerText
                                                                txtBankName.Text = node2.ChildNodes(1).InnerText
                                                                txtBankAcNumber.Text = node2.ChildNodes(2).InnerText

                                                                ' Only the exact code CUR maps to Current; any other
                                                                ' value, including an empty one, is shown as
                                                                ' Savings.
                                                                If node2.ChildNodes(3).InnerText = "CUR" Then
                                                                    cboAccType.Text = "Current"
                                                                Else
                                                                    cboAccType.Text = "Savings"
                                                                End If

                                                            Case "AddtnlBankDetails"

                                                                If node2.HasChildNodes = True Then
                                                                    Dim node3 As XmlNode
                                                                    For l As Int16 = 0 To node2.ChildNodes.Count - 1
                                                                        ' The growth check runs for every child and keeps at
                                                                        ' least one spare row below the row being filled.
                                                                        ' For example, with RowCount 1 and rowIndex 0, the
                                                                        ' first child raises RowCount to 2 and later
                                                                        ' children of that account add nothing. The next
                                                                        ' account, at rowIndex 1, then raises it to 3.
                                                                        If rowIndex >= sprSchBA_Sheet1.RowCount - 1 Then
                                                                            sprSchBA_Sheet1.RowCount += 1
                                                                        End If

                                                                        node3 = node2.ChildNodes(l)
                                                                        ' Each child goes to a fixed column by name (IFSC 0,
                                                                        ' bank name 1, account number 2, type 3), so child
                                                                        ' order inside one account does not matter.
                                                                        Select Case node3.Name.Replace(strVar, "")
                                                                            Case "IFSCCode"
                                                                                sprSchBA_Sheet1.Cells(rowIndex, 0).Text = node3.InnerText
                                                                            Case "BankName"
                                                                                sprSchBA_Sheet1.Cells(rowIndex, 1).Text = node3.InnerText
                                                                            Case "BankAccountNo"
                                                                                sprSchBA_Sheet1.Cells(rowIndex, 2).Text = node3.InnerText
                                                                            Case "BankAccountType"
                                                                                If node3.InnerText = "CUR" Then
                                                                                    sprSchBA_Sheet1.Cells(rowIndex, 3).Text = "Current"
                                                                                Else
                                                                                    sprSchBA_Sheet1.Cells(rowIndex, 3).Text = "Savings"
                                                                                End If

                                                                        End Select
                                                                    Next
                                                                    ' The row advances once per account element, and
                                                                    ' only when that element has children, so an empty
                                                                    ' AddtnlBankDetails uses no grid row.
                                                                    rowIndex += 1
                                                                End If
                                                            ' The account count is copied as text and is not
                                                            ' checked against the number of grid rows filled.
                                                            Case "BankAccounts" : txtNoofBankAcc.Text = node2.InnerText

                                                        End Select
                                                    Next

                                                End If

                                        End Select
                                    Next
                                End If

                            Case "AssetOutIndiaFlag"
                                ' Only the exact uppercase YES selects Yes; NO, a lowercase yes or
                                ' an empty value all select No.
                                If node.InnerText = "YES" Then
                                    cboYNOutsideIndia.Text = "Yes"
                                Else
                                    cboYNOutsideIndia.Text = "No"
                                End If

                        End Select
                    End If
                Next i
            End If

        End If

    End Sub
End Class
