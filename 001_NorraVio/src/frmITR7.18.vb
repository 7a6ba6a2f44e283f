' Loads income, deduction and exemption figures from an XML document into this form's controls.
' One routine finds a single root element, walks its direct children, and copies the text of each
' recognised element into a matching text box, the combo box, or one of two spreadsheet grids.
' Child names are matched after a caller-supplied prefix is stripped. Two grouped elements, and
' one group inside them, are walked a level deeper. Exemption rows are appended to the grids
' through running row counters, and controls whose elements are absent keep whatever they held
' before the call.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is used twice: it is put in front of RootNodeName in the XPath query and removed from
    ''' every child name before matching, so the caller passes the same prefix text for both. nsmgr
    ''' must resolve that prefix when it names a namespace. XmlDoc and nsmgr are only read here,
    ''' despite being passed ByRef.
    ''' </summary>
    Private Sub ImportPartB_TI(ByRef XmlDoc As XmlDocument, _
     ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        Dim rootNode As XmlNode
        Dim XmlChildNode As XmlNode

        ' Index of the next free row in each exemption grid. These Int16 locals start at 0 on
        ' every call, so rows are written from the top of each grid and overwrite any earlier
        ' content in those rows.
        Dim iExmpRowCounter As Int16
        Dim iExmpRowCounter1 As Int16
        ' With a prefix p: and a root name R, the query is //p:R. Because of the leading // and
        ' SelectSingleNode, only the first such element anywhere in the document is used, and
        ' later matches are ignored.
        rootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' A missing root, or a root without children, leaves every control untouched and raises no
        ' error.
        If rootNode Is Nothing Then Exit Sub
        If rootNode.HasChildNodes Then

            ' Only direct children of the root are examined here. Deeper levels are read only
            ' inside the cases that walk them explicitly.
            For iC As Integer = 0 To rootNode.ChildNodes.Count - 1

                XmlChildNode = rootNode.ChildNodes.Item(iC)
                ' Grows the grid before the child is matched, so a row exists at the counter
                ' before a case writes to it, with one spare row below. Example: RowCount 1 and
                ' counter 0 gives 0 < 0, which is false, so RowCount becomes 2. On later children
                ' the counter is still 0, 0 < 1 holds, and nothing changes. Once the counter
                ' reaches 1, the grid grows to 3. The check runs for every child, but it adds a
                ' row only when the counter has caught up.
                If Not iExmpRowCounter < sprExmpIncomeUS1021_Sheet1.RowCount - 1 Then
                    sprExmpIncomeUS1021_Sheet1.RowCount += 1
                End If

                ' Same growth rule for the second grid, driven by its own counter.
                If Not iExmpRowCounter1 < sprExmptIncomeUS1023C_Sheet1.RowCount - 1 Then
                    sprExmptIncomeUS1023C_Sheet1.RowCount += 1
                End If


                If Not XmlChildNode Is Nothing Then

                    ' Matches on the name with the prefix removed. Replace strips every occurrence
                    ' of strVar in the name, not only a leading one. Names that match no case,
                    ' such as whitespace or comment nodes, fall through without effect.
                    Select Case XmlChildNode.Name.Replace(strVar, "")
                        Case "VcCorpusSec11"

                            ' Scalar elements are read through ChildNodes(0), the element's first
                            ' child node, which for a simple element is its text node. An empty
                            ' element has no first child, so ChildNodes(0) is Nothing and reading
                            ' InnerText would throw a NullReferenceException; these elements are
                            ' expected to have content.
                            txtVoluntryCorpus.Text = (XmlChildNode.ChildNodes(0).InnerText)

                        Case "VoluntaryContributions"

                            txtVolContribution.Text = (XmlChildNode.ChildNodes(0).InnerText)

                        Case "AggregateIncomeUs1112"

                            txtPreYrAggrIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)

                        ' Deductions are a nested group. Each child's own InnerText is copied,
                        ' with no first-child step, so an empty child simply gives an empty box.
                        Case "TIDeductions"
                            If XmlChildNode.HasChildNodes Then

                                For iB As Integer = 0 To XmlChildNode.ChildNodes.Count - 1

                                    If Not XmlChildNode.ChildNodes(iB) Is Nothing Then
                                        Select Case XmlChildNode.ChildNodes(iB).Name.Replace(strVar, "")

                                            Case "AmtAppliedtForCharitablePurpose"
                                                txtAppliedAmount.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtAppliedForRelegiousPurposeUs111A"
                                                txtAmtReligiousPurpose.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtAppForCharitablePurposeRepayment"
                                                txtRepaymentOfLoan.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtAppDeemedIncOfSchERSchEC"
                                                txtUtilisedDeemedAmt.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtDeemedForCharitable"
                                                txtDeemedAmount.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "ExercisedBfDueDateFlag"
                                                ' Only an exact, case-sensitive "Y" selects Yes. Any
                                                ' other text, including "y" or an empty value, sets
                                                ' No.
                                                If XmlChildNode.ChildNodes(iB).InnerText = "Y" Then
                                                    cboYesNo.Text = "Yes"
                                                Else
                                                    cboYesNo.Text = "No"
                                                End If

                                            Case "DateOfFurnishing"
                                                ' CDate parses with the current culture, and the
                                                ' result is rewritten as day/month/year, so a value
                                                ' in year-month-day order comes out as dd/MM/yyyy.
                                                ' There is no IsDate check here, so text CDate
                                                ' cannot parse raises an InvalidCastException out of
                                                ' this routine.
                                                mskTI4iva.Text = (Format(CDate(XmlChildNode.ChildNodes(iB).InnerText), "dd/MM/yyyy"))
                                            Case "AmtAccumulatedForCharitable"
                                                txtAccumulatedAmount.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtFulfilledUs11_2"
                                                txtAddAmountReferedtoAccumulatedAmount.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtForCharitableUs111"
                                                txtAmtAppliedAsPer11C.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtForCharitableUs111Number"
                                                txtApprovalNo.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "AmtForCharitableUs111Date"
                                                ' Unlike DateOfFurnishing, this date is checked with
                                                ' IsDate first, so an unparseable value leaves the
                                                ' box as it was instead of throwing.
                                                If IsDate(XmlChildNode.ChildNodes(iB).InnerText) Then
                                                    txtDateofApproval.Text = Format(CDate(XmlChildNode.ChildNodes(iB).InnerText), "dd/MM/yyyy")
                                                End If

                                            Case "TotalDeductions"
                                                txtTotalDeductions.Text = (XmlChildNode.ChildNodes(iB).InnerText)
                                        End Select
                                    End If
                                Next

                            End If
                        ' Additions are walked the same way as deductions, with one more nested
                        ' group inside.
                        Case "TIAdditions"

                            If XmlChildNode.HasChildNodes Then
                                For iB As Integer = 0 To XmlChildNode.ChildNodes.Count - 1
                                    If Not XmlChildNode.ChildNodes(iB) Is Nothing Then
                                        Select Case XmlChildNode.ChildNodes(iB).Name.Replace(strVar, "")
                                            Case "IncChargeableUs11_1"
                                                txtIncChargeableUs11_1.Text = (XmlChildNode.ChildNodes(iB).InnerText)
                                            Case "IncChargeableUs11_1B"
                                                txtChargeableIncome11_1B.Text = (XmlChildNode.ChildNodes(iB).InnerText)
                                            Case "IncChargeableUs11_3"
                                                txtChargeableIncome11_3.Text = (XmlChildNode.ChildNodes(iB).InnerText)

                                            Case "ExemptionUs11_13Dtl"
                                                If XmlChildNode.ChildNodes(iB).HasChildNodes Then
                                                    ' Two levels below the root child: the children of
                                                    ' this detail element are matched by name with the
                                                    ' prefix stripped, and their text is copied. Any
                                                    ' other children are ignored.
                                                    For iA2 As Integer = 0 To XmlChildNode.ChildNodes(iB).ChildNodes.Count - 1
                                                        Select Case XmlChildNode.ChildNodes(iB).ChildNodes(iA2).Name.Replace(strVar, "")
                                                            Case "AnonymousDonationVC"
                                                                txtAnonymousDonation.Text = (XmlChildNode.ChildNodes(iB).ChildNodes(iA2).InnerText)
                                                            Case "OtherThanAD"
                                                                txtOther.Text = (XmlChildNode.ChildNodes(iB).ChildNodes(iA2).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "IncChargeableUs12_2"
                                                txtChargeableIncome12_2.Text = (XmlChildNode.ChildNodes(iB).InnerText)
                                            Case "TotalAdditions"
                                                txtTotalAdditions.Text = (XmlChildNode.ChildNodes(iB).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncChargeableUs11_4"
                            txtChargeableIncome11_4.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "TotalTI"
                            txt7Total.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "TotExemptionUs10_21to23"
                            txtExmpIncomeUS1021.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "ExemptionUs1021"
                            ' Each exemption element appends one grid row: a fixed section label
                            ' in column 0 and the amount in column 1, then the counter moves down.
                            ' Val keeps only the leading number, so "1500" gives 1500, "12abc"
                            ' gives 12 and empty text gives 0. With Option Strict Off the number
                            ' is turned back into text for the cell, which also drops leading
                            ' zeros: "00150" shows as 150.
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(21)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_22B"
                            ' Rows appear in the order the elements occur in the XML, not in a
                            ' fixed order per section. A section repeated in the XML gets one row
                            ' per occurrence.
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(22B)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_23A"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(23A)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_23B"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(23B)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_23Civ"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(23C)(iv)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_23Cv"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(23C)(v)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_23Cvi"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(23C)(vi)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "ExemptionUs10_23Cvia"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 0).Text = "10(23C)(via)"
                            sprExmpIncomeUS1021_Sheet1.Cells(iExmpRowCounter, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter = iExmpRowCounter + 1
                        Case "TotExemptionUs10_23Cto10_47"
                            ' This total goes to a text box. The exemption elements that follow
                            ' fill the second grid with their own counter, so the two grids' row
                            ' positions advance independently.
                            txtExmptIncomeUS1023C.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "ExemptionUs10_23Ciiiab"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23C)(iiiab)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_23Ciiiac"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23C)(iiiac)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_23Ciiiad"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23C)(iiiad)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_23Ciiiae"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23C)(iiiae)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_23CD"
                            ' The label written is fixed text chosen by each case and is not built
                            ' from the element name.
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23D)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_23CDA"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23DA)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_23CFB"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(23FB)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_24"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(24)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_46"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(46)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionUs10_47"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 0).Text = "10(47)"
                            sprExmptIncomeUS1023C_Sheet1.Cells(iExmpRowCounter1, 1).Text = Val(XmlChildNode.ChildNodes(0).InnerText)
                            iExmpRowCounter1 = iExmpRowCounter1 + 1
                        Case "ExemptionOtherthenUs10"
                            txtExmptIncomeUnderAnyClause.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "IncomeChargeable11_3"
                            txtIncChagbleUS113.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "ExemptionUs13_A_B"
                            txtIncChrgbleUS13.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "ExemptionUs13_A"
                            txtIncChrgbleUS13A.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "ExemptionUs13_B"
                            txtIncChrgbleUS13B.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "IncomeFromHP"
                            ' Unlike its neighbours, this reads the element's own InnerText, which
                            ' joins the text of all its descendants. Any nested values would
                            ' therefore be run together into one string.
                            txtHPIncome.Text = (XmlChildNode.InnerText)
                        Case "ProfBusGain"
                            txtProfitGains.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "CapGain"
                            ' Capital gains are read by position, not by name. The first child's
                            ' first child gives short term, the second child's first child gives
                            ' long term, and the third child's full text gives the total. Each
                            ' IsNot Nothing test guards only the final lookup, so the first two
                            ' children are expected to be present.
                            If XmlChildNode.ChildNodes(0).ChildNodes(0) IsNot Nothing Then txtShortTerm.Text = (XmlChildNode.ChildNodes(0).ChildNodes(0).InnerText)
                            If XmlChildNode.ChildNodes(1).ChildNodes(0) IsNot Nothing Then txtLongTerm.Text = (XmlChildNode.ChildNodes(1).ChildNodes(0).InnerText)
                            If XmlChildNode.ChildNodes(2) IsNot Nothing Then txtTotalCapGain.Text = (XmlChildNode.ChildNodes(2).InnerText)
                        Case "IncFromOS"
                            txtIncomFromOtherSources.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "TotIncNotPart7And11Abv"
                            txtGrossIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "CurrentYearLoss"
                            txtCurrentYearLoss.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "GrossIncome"
                            txtIncChargbleTotal.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "GrossTotalIncome"
                            txtGrossTotalIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "IncChargeTaxSplRate111A112"
                            txt111ASpecialRate.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "DeductionsUnder10Aor10AA"
                            txtDeductionCha10AA.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "DeductionsUnderScheduleVIA"
                            txtDeductionChaVIA.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "TotalIncome"
                            txtTotalIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "IncChargeableTaxSplRates"
                            txtSpecialRateIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "NetAgricultureIncomeOrOtherIncomeForRate"
                            txtNetAgriculturalIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "AggregateIncome"
                            txtAggregateIncome.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "DonationsUs115BBC"
                            txtAnonymousDonations.Text = (XmlChildNode.ChildNodes(0).InnerText)
                        Case "IncChrgbleMaxMarginalRates"
                            ' Last recognised element. For every text-box case, a repeated element
                            ' overwrites the same control, so its last occurrence under the root
                            ' wins.
                            txtIncChargeAtMaxMarginalRate.Text = (XmlChildNode.ChildNodes(0).InnerText)

                    End Select

                End If
            Next
        End If


    End Sub
End Class
