' Loads the schedule sections of an imported return XML into this form's spreadsheet grids and
' text boxes. A single routine visits ten sections in a fixed order: SPI, SI, EI, IT, TDS1, TDS2,
' TDS3, TCS, TR1 and PTI. It finds each one with an XPath search built from a namespace prefix. It
' then walks the section's children, compares each element name with the prefix removed, and
' copies inner text into fixed cell columns or named controls. After the SI, TDS3, TCS and TR1
' sections it calls that grid's change handler directly, and it calls two more handlers at the
' end. A missing section is skipped, except PTI, whose absence ends the routine before those last
' two handler calls.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports Microsoft.Office.Interop
Imports System.Xml

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of every schedule name in the XPath query and is stripped from every
    ''' element name before matching, so nsmgr must resolve whatever prefix strVar carries. For
    ''' example, with strVar "p:" the query becomes "//p:ScheduleSI" and a child named "p:SecCode"
    ''' is matched as "SecCode". Cells are written by row index and never cleared first, so rows
    ''' that the import does not reach keep their earlier text. Unknown element names are ignored,
    ''' and a repeated element overwrites the cell written by its earlier twin.
    ''' </summary>
    Private Sub ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        Dim strID As String = ""
        Dim IncomeChild As XmlNode
        Dim strIncomechild As String
        Dim strChild As XmlNode
        Dim tmpChildNode As XmlNode
        Dim subChild As XmlNode
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim strSecCode As String
        Dim k1 As Integer
        Dim sBusinessName As String = Nothing
        Dim sBusinessPAN As String = Nothing
        strID = "ScheduleSPI"
        ' The "//" axis searches the whole document and returns the first matching element in
        ' document order, or Nothing when the section is absent. Every later section is located
        ' the same way.
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        ' An absent section leaves the grid untouched and control falls through to the next
        ' section.
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' Here i is the child's position under ScheduleSPI and is used directly as the
                ' grid row. Any sibling that is not SpecifiedPerson therefore still uses up a row
                ' index. For example, if child 0 is some other element, the first person lands in
                ' row 1.
                For i = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(i)
                    If Not tmpChildNode Is Nothing Then
                        ' Replace removes every occurrence of strVar in the name, not only a
                        ' leading one.
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "SpecifiedPerson"
                                If tmpChildNode.HasChildNodes Then
                                    ' The row count is set to the total number of ScheduleSPI
                                    ' children, not only the SpecifiedPerson ones, and only when
                                    ' there are more than three. With three or fewer children the
                                    ' sheet keeps its existing row count.
                                    If IncomeChild.ChildNodes.Count > 3 Then sprMinorIncome_Sheet1.RowCount = IncomeChild.ChildNodes.Count
                                    For j = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(j)
                                        If Not strChild Is Nothing Then
                                            ' Each recognised child goes to a fixed column from 0
                                            ' to 4 of row i. Children may appear in any order
                                            ' because each is matched by name.
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "SpecifiedPersonName"
                                                    sprMinorIncome_Sheet1.Cells(i, 0).Text = strChild.InnerText
                                                Case "PANofSpecPerson"
                                                    sprMinorIncome_Sheet1.Cells(i, 1).Text = strChild.InnerText
                                                Case "ReltnShip"
                                                    sprMinorIncome_Sheet1.Cells(i, 2).Text = strChild.InnerText
                                                Case "NatureOfInc"
                                                    sprMinorIncome_Sheet1.Cells(i, 3).Text = strChild.InnerText
                                                Case "AmtIncluded"
                                                    sprMinorIncome_Sheet1.Cells(i, 4).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        '---------------------------------Income Tax At Special Rate=Schedule SI-------------------------------------'
        strID = "ScheduleSI"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' Unlike SPI, i is reset and used as a separate row counter, while j is only the
                ' loop position. This way SplCodeRateTax entries fill consecutive rows even when
                ' other siblings such as the total sit between them.
                i = 0
                For j = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(j)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "SplCodeRateTax"
                                If tmpChildNode.HasChildNodes Then
                                    ' The sheet grows one row at a time, and only when the counter
                                    ' reaches the end. For example, with RowCount 3 the fourth
                                    ' entry (i = 3) raises RowCount to 4, while earlier entries
                                    ' reuse the existing rows.
                                    If i >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount += 1
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then

                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "SecCode"
                                                    ' The section code goes through GetOSText before
                                                    ' display instead of being copied raw.
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = GetOSText(strChild.InnerText)
                                                Case "SplRatePercent"
                                                    ' The rate is converted from a whole-number percent
                                                    ' to a fraction before display. Val("30") / 100
                                                    ' gives 0.3, shown as "0.3". Val reads only the
                                                    ' leading numeric part, so non-numeric text becomes
                                                    ' 0.
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = CStr(Val(strChild.InnerText) / 100)
                                                Case "SplRateInc"
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = strChild.InnerText
                                                Case "SplRateIncTax"
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = strChild.InnerText
                                                Case "SplTaxIncome"
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The counter advances only for entries that had children, so
                                    ' an empty SplCodeRateTax element takes no row.
                                    i += 1
                                End If
                            Case "TotSplRateIncTax"
                                ' The section total is copied as written in the XML and is not
                                ' recomputed from the rows here.
                                txtSIincTot.Text = tmpChildNode.InnerText
                        End Select
                    End If
                Next
            End If
            ' The sheet's change handler is invoked directly with a synthetic event for cell 0,0,
            ' so its processing runs over the imported rows. It sits in the Else branch, so it
            ' runs whenever ScheduleSI exists, even with no children, and is skipped when the
            ' section is missing.
            sprIncChargebleIT3_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0))
        End If

        '---------------------------------Exempt Income (Schedule EI)=ScheduleEI------------------------------------'
        strID = "ScheduleEI"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' Most EI children are single values copied straight into a text box. OthersInc is
                ' the one repeating group.
                For i = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(i)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "InterestInc"
                                txtInterestExmptIncome.Text = tmpChildNode.InnerText
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = tmpChildNode.InnerText
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = tmpChildNode.InnerText
                            Case "GrossAgriRecpt"
                                txtNetAgriIncome.Text = tmpChildNode.InnerText
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = tmpChildNode.InnerText
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = tmpChildNode.InnerText
                            Case "NetAgriIncOrOthrIncRule7"
                                txtGrossAgri.Text = tmpChildNode.InnerText
                            Case "OthersInc"
                                ' Each child of OthersInc becomes one row of
                                ' sprOtherExemptDetails, indexed by its position j.
                                Dim spr As XmlNode
                                For j = 0 To tmpChildNode.ChildNodes.Count - 1
                                    spr = tmpChildNode.ChildNodes(j)
                                    ' The sheet grows when j reaches the last existing row, which
                                    ' keeps one spare row after the filled ones. For example, with
                                    ' RowCount 2, j = 1 raises it to 3. With RowCount 3, j = 0 and
                                    ' j = 1 add nothing.
                                    If j >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1
                                    ' The grandchildren are matched by name into column 0 (nature
                                    ' of income) and column 1 (amount).
                                    For k = 0 To spr.ChildNodes.Count - 1
                                        strSecCode = spr.ChildNodes(k).Name.Replace(strVar, "")
                                        Select Case strSecCode
                                            Case "OthNatOfInc"
                                                sprOtherExemptDetails_Sheet1.Cells(j, 0).Text = spr.ChildNodes(k).InnerText
                                            Case "OthAmount"
                                                sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = spr.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                Next
                            ' Others is a single value kept apart from the OthersInc rows.
                            Case "Others"
                                txtOtherExemptIncome.Text = tmpChildNode.InnerText
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = tmpChildNode.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        ''---------------------------------Payment of taxes(Schedule IT)------------------------------------'
        strID = "ScheduleIT"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' Same sizing rule as SPI: the row count becomes the total number of ScheduleIT
                ' children when it exceeds three. Otherwise the current row count is kept.
                If IncomeChild.ChildNodes.Count > 3 Then sprAdvanceTax_Sheet1.RowCount = IncomeChild.ChildNodes.Count

                ' Row j is the child's position under ScheduleIT, so non-payment siblings also use
                ' up a row index.
                For j = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(j)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "TaxPayment"
                                If tmpChildNode.HasChildNodes Then
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "PaymentType"
                                                    sprAdvanceTax_Sheet1.Cells(j, 0).Text = strChild.InnerText
                                                Case "BSRCode"
                                                    sprAdvanceTax_Sheet1.Cells(j, 1).Text = strChild.InnerText
                                                Case "DateDep"
                                                    ' The deposit date text is parsed by CDate under the
                                                    ' current culture and rewritten as day/month/year.
                                                    ' Text that CDate cannot parse raises an
                                                    ' InvalidCastException, which stops the rest of the
                                                    ' import.
                                                    sprAdvanceTax_Sheet1.Cells(j, 2).Text = Format(CDate(strChild.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    sprAdvanceTax_Sheet1.Cells(j, 3).Text = strChild.InnerText
                                                Case "Amt"
                                                    sprAdvanceTax_Sheet1.Cells(j, 4).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        '----------------------------Tax deducted at source...(TDS1)----------------'
        strID = "ScheduleTDS1"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' TDS1 uses the same rule: the total child count sizes the sheet only when it is
                ' above three, and the child position j is the row.
                If IncomeChild.ChildNodes.Count > 3 Then sprTDS16_Sheet1.RowCount = IncomeChild.ChildNodes.Count
                For j = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(j)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "TDSonSalary"
                                If tmpChildNode.HasChildNodes Then
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' Columns 0 and 1 take the first and second children
                                                    ' of the deductor detail node by position, not by
                                                    ' name, so their order in the XML decides which
                                                    ' column each lands in.
                                                    sprTDS16_Sheet1.Cells(j, 0).Text = IIf(strChild.ChildNodes(0) Is Nothing, 0, strChild.ChildNodes(0).InnerText)
                                                    sprTDS16_Sheet1.Cells(j, 1).Text = IIf(strChild.ChildNodes(1) Is Nothing, 0, strChild.ChildNodes(1).InnerText)
                                                Case "IncChrgSal"
                                                    sprTDS16_Sheet1.Cells(j, 2).Text = strChild.InnerText
                                                Case "TotalTDSSal"
                                                    sprTDS16_Sheet1.Cells(j, 3).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        '----------------------------Details of Tax Deducted at Source on income other than salary (TDS2)------------------'
        strID = "ScheduleTDS2"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' TDS2 follows the TDS1 pattern but fills fifteen columns, 0 to 14, per
                ' TDSonOthThanSal entry.
                If IncomeChild.ChildNodes.Count > 3 Then sprTDS16A_Sheet1.RowCount = IncomeChild.ChildNodes.Count
                For j = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(j)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "TDSonOthThanSal"
                                If tmpChildNode.HasChildNodes Then
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "TDSCreditName"
                                                    ' The one-letter credit code in the first child is
                                                    ' turned into the display text the grid shows: "S"
                                                    ' becomes "S - Self" and "O" becomes "O - Other
                                                    ' PAN". Any other value blanks the cell.
                                                    If strChild.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS16A_Sheet1.Cells(j, 0).Text = "S - Self"
                                                    ElseIf strChild.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS16A_Sheet1.Cells(j, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS16A_Sheet1.Cells(j, 0).Text = ""
                                                    End If
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' Deductor details are taken by position again: the
                                                    ' first child goes to column 1 and the second to
                                                    ' column 2.
                                                    sprTDS16A_Sheet1.Cells(j, 1).Text = IIf(strChild.ChildNodes(0) Is Nothing, 0, strChild.ChildNodes(0).InnerText)
                                                    sprTDS16A_Sheet1.Cells(j, 2).Text = IIf(strChild.ChildNodes(1) Is Nothing, 0, strChild.ChildNodes(1).InnerText)
                                                Case "UniqueTDSCerNo"
                                                    sprTDS16A_Sheet1.Cells(j, 3).Text = strChild.InnerText
                                                Case "DeductedYr"
                                                    sprTDS16A_Sheet1.Cells(j, 4).Text = strChild.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS16A_Sheet1.Cells(j, 5).Text = strChild.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    ' The nested credit block is flattened into columns
                                                    ' 6 to 13 of the same row, each grandchild matched
                                                    ' by name. k1 is used so the outer k loop over the
                                                    ' entry's children is not disturbed.
                                                    For k1 = 0 To strChild.ChildNodes.Count - 1
                                                        strSecCode = strChild.ChildNodes(k1).Name.Replace(strVar, "")
                                                        Select Case strSecCode
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(j, 6).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS16A_Sheet1.Cells(j, 7).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxDeductedTDS"
                                                                sprTDS16A_Sheet1.Cells(j, 8).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxDeductedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(j, 9).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(j, 10).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS16A_Sheet1.Cells(j, 11).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedTDS"
                                                                sprTDS16A_Sheet1.Cells(j, 12).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(j, 13).Text = strChild.ChildNodes(k1).InnerText
                                                        End Select
                                                    Next
                                                Case "AmtCarriedFwd"
                                                    ' The carried-forward amount closes the row in the
                                                    ' last column, 14.
                                                    sprTDS16A_Sheet1.Cells(j, 14).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        '----------------------------Details of Tax Deducted at Source...(TDS3)-----------------------'
        strID = "ScheduleTDS3"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' TDS3 repeats the TDS2 column layout on sprTDS26QB. The row element is
                ' TDS3onOthThanSal and the deductor element is
                ' EmployerOrDeductorOrCollectDetlTds3.
                If IncomeChild.ChildNodes.Count > 3 Then sprTDS26QB_Sheet1.RowCount = IncomeChild.ChildNodes.Count
                For j = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(j)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "TDS3onOthThanSal"
                                If tmpChildNode.HasChildNodes Then
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "TDSCreditName"
                                                    ' The first child's "S" or "O" code is turned into
                                                    ' the same display text as in TDS2, and any other
                                                    ' value gives an empty cell.
                                                    If strChild.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS26QB_Sheet1.Cells(j, 0).Text = "S - Self"
                                                    ElseIf strChild.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS26QB_Sheet1.Cells(j, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS26QB_Sheet1.Cells(j, 0).Text = ""
                                                    End If
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    ' As in TDS2, the first two children of the deductor
                                                    ' node fill columns 1 and 2 in document order.
                                                    sprTDS26QB_Sheet1.Cells(j, 1).Text = IIf(strChild.ChildNodes(0) Is Nothing, 0, strChild.ChildNodes(0).InnerText)
                                                    sprTDS26QB_Sheet1.Cells(j, 2).Text = IIf(strChild.ChildNodes(1) Is Nothing, 0, strChild.ChildNodes(1).InnerText)
                                                Case "UniqueTDSCerNo"
                                                    sprTDS26QB_Sheet1.Cells(j, 3).Text = strChild.InnerText
                                                Case "DeductedYr"
                                                    sprTDS26QB_Sheet1.Cells(j, 4).Text = strChild.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS26QB_Sheet1.Cells(j, 5).Text = strChild.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    ' Credit detail grandchildren map by name to columns
                                                    ' 6 to 13, matching the TDS2 layout.
                                                    For k1 = 0 To strChild.ChildNodes.Count - 1
                                                        strSecCode = strChild.ChildNodes(k1).Name.Replace(strVar, "")
                                                        Select Case strSecCode
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(j, 6).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS26QB_Sheet1.Cells(j, 7).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxDeductedTDS"
                                                                sprTDS26QB_Sheet1.Cells(j, 8).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxDeductedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(j, 9).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(j, 10).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS26QB_Sheet1.Cells(j, 11).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedTDS"
                                                                sprTDS26QB_Sheet1.Cells(j, 12).Text = strChild.ChildNodes(k1).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(j, 13).Text = strChild.ChildNodes(k1).InnerText
                                                        End Select
                                                    Next
                                                Case "AmtCarriedFwd"
                                                    sprTDS26QB_Sheet1.Cells(j, 14).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The TDS3 change handler is invoked after the fill with a synthetic cell 0,0 event.
            ' This happens only when ScheduleTDS3 exists.
            sprTDS26QB_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0))
        End If

        '----------------------------Details of Tax Collected at Source...(TCS)-----------------------'
        strID = "ScheduleTCS"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' TCS uses the same sizing rule of the total child count when it is above three,
                ' with the child position as the row.
                If IncomeChild.ChildNodes.Count > 3 Then sprTCS_Sheet1.RowCount = IncomeChild.ChildNodes.Count
                For j = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(j)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "TCS"
                                If tmpChildNode.HasChildNodes Then
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' Collector details are read only by position, so
                                                    ' the first two children fill columns 0 and 1
                                                    ' whatever their names.
                                                    sprTCS_Sheet1.Cells(j, 0).Text = strChild.ChildNodes(0).InnerText
                                                    sprTCS_Sheet1.Cells(j, 1).Text = strChild.ChildNodes(1).InnerText
                                                Case "TotalTCS"
                                                    ' The totals fill columns 2 to 4 by element name.
                                                    sprTCS_Sheet1.Cells(j, 2).Text = strChild.InnerText
                                                Case "AmtTCSClaimedThisYear"
                                                    sprTCS_Sheet1.Cells(j, 3).Text = strChild.InnerText
                                                Case "AmtClaimedBySpouse"
                                                    sprTCS_Sheet1.Cells(j, 4).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The TCS change handler is called once after all rows are written, and only when the
            ' section exists.
            sprTCS_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0))
        End If

        '-----------------------Tax relief-------------------------------'
        strID = "ScheduleTR1"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        If IncomeChild Is Nothing Then
        Else
            If IncomeChild.HasChildNodes = True Then
                ' j1 counts filled ScheduleTR rows on its own, like the SI counter. This keeps the
                ' relief rows consecutive even though the summary fields are siblings in the same
                ' node list.
                Dim j1 As Integer = 0
                For i = 0 To IncomeChild.ChildNodes.Count - 1
                    tmpChildNode = IncomeChild.ChildNodes(i)
                    If Not tmpChildNode Is Nothing Then
                        strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                        Select Case strIncomechild
                            Case "ScheduleTR"
                                If tmpChildNode.HasChildNodes Then
                                    ' The sheet grows by one row only when j1 has reached the
                                    ' current row count.
                                    If j1 >= sprITR2SchdTR_Sheet1.RowCount Then sprITR2SchdTR_Sheet1.RowCount += 1
                                    For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                        strChild = tmpChildNode.ChildNodes(k)
                                        If Not strChild Is Nothing Then
                                            strSecCode = strChild.Name.Replace(strVar, "")
                                            Select Case strSecCode
                                                ' Country and relief fields map by name to columns 0
                                                ' to 5 of row j1.
                                                Case "CountryName"
                                                    sprITR2SchdTR_Sheet1.Cells(j1, 0).Text = strChild.InnerText
                                                Case "CountryCode"
                                                    sprITR2SchdTR_Sheet1.Cells(j1, 1).Text = strChild.InnerText
                                                Case "TaxIdentificationNo"
                                                    sprITR2SchdTR_Sheet1.Cells(j1, 2).Text = strChild.InnerText
                                                Case "TaxPaidOutsideIndia"
                                                    sprITR2SchdTR_Sheet1.Cells(j1, 3).Text = strChild.InnerText
                                                Case "TaxReliefOutsideIndia"
                                                    sprITR2SchdTR_Sheet1.Cells(j1, 4).Text = strChild.InnerText
                                                Case "ReliefClaimedUsSection"
                                                    sprITR2SchdTR_Sheet1.Cells(j1, 5).Text = strChild.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The counter moves on only after an entry that had children.
                                    j1 += 1
                                End If
                            ' The remaining TR1 children are single summary values copied into
                            ' text boxes as written, without recomputation.
                            Case "TotalTaxPaidOutsideIndia"
                                txtTotTaxOnFSI.Text = tmpChildNode.InnerText
                            Case "TotalTaxReliefOutsideIndia"
                                txtTxReliefUS90A.Text = tmpChildNode.InnerText
                            Case "TaxReliefOutsideIndiaDTAA"
                                txtTotIncDTAAppl.Text = tmpChildNode.InnerText
                            Case "TaxReliefOutsideIndiaNotDTAA"
                                txtTotIncDTANotAppl.Text = tmpChildNode.InnerText
                            Case "TaxPaidOutsideIndFlg"
                                ' The flag text is assigned to the combo box's Text as given in
                                ' the XML.
                                cboTR.Text = tmpChildNode.InnerText
                            Case "AmtTaxRefunded"
                                txtTotalTaxRefund.Text = tmpChildNode.InnerText
                            Case "AssmtYrTaxRelief"
                                txtTaxReliefAY.Text = tmpChildNode.InnerText
                        End Select
                    End If
                Next
            End If
            ' The relief grid's change handler runs after the fill whenever ScheduleTR1 exists.
            sprITR2SchdTR_Change(New Object, New FarPoint.Win.Spread.ChangeEventArgs(New FarPoint.Win.Spread.SpreadView(sprITR2SchdTR), 0, 0))
        End If

        '---------------------------------Pass through income (Schedule PTI)------------------------------------'
        strID = "SchedulePTI"
        IncomeChild = XmlDoc.SelectSingleNode("//" & strVar & strID, nsmgr)
        ' This Exit Sub returns before the two handler calls at the end, so without a SchedulePTI
        ' section neither sprPTI_Change nor sprOtherExemptDetails_Change runs.
        If IncomeChild Is Nothing Then Exit Sub
        ' j is reused as a single PTI row counter across all SchedulePTIDtls entities. Each entity
        ' can add several rows, one per income type with a non-zero amount.
        j = 0
        If IncomeChild.HasChildNodes = True Then
            For i = 0 To IncomeChild.ChildNodes.Count - 1
                tmpChildNode = IncomeChild.ChildNodes(i)
                If Not tmpChildNode Is Nothing Then
                    strIncomechild = tmpChildNode.Name.Replace(strVar, "")
                    Select Case strIncomechild
                        Case "SchedulePTIDtls"
                            If tmpChildNode.HasChildNodes Then
                                ' This makes sure the current row exists before the entity's
                                ' children are read. The per-type checks below grow the sheet
                                ' further.
                                If j >= sprPTI_Sheet1.RowCount Then sprPTI_Sheet1.RowCount += 1

                                For k = 0 To tmpChildNode.ChildNodes.Count - 1
                                    strChild = tmpChildNode.ChildNodes(k)
                                    If Not strChild Is Nothing Then
                                        strSecCode = strChild.Name.Replace(strVar, "")
                                        Select Case strSecCode
                                            Case "BusinessName"
                                                ' The name and PAN are only stored here and written
                                                ' into every row this entity produces later. They
                                                ' are declared at method level and never reset, so
                                                ' they must come before the income elements in
                                                ' document order. An entity without them reuses the
                                                ' previous entity's values.
                                                sBusinessName = strChild.InnerText
                                            Case "BusinessPAN"
                                                sBusinessPAN = strChild.InnerText
                                            Case "IncFromHP"
                                                ' Growing when j reaches the last row keeps a spare
                                                ' row after the one being written.
                                                If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                ' A row is written only when the first child's
                                                ' amount is non-zero by Val. For example, "0" is
                                                ' skipped, "1500" fills row j, and "1,500" reads as
                                                ' 1 because Val stops at the comma.
                                                If Val(strChild.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                    sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                    sprPTI_Sheet1.Cells(j, 2).Text = "House Property"
                                                    ' Column 4 takes the first child and column 5 the
                                                    ' second, both by position. Column 3 stays empty for
                                                    ' this income type.
                                                    sprPTI_Sheet1.Cells(j, 4).Text = strChild.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(j, 5).Text = strChild.ChildNodes(1).InnerText
                                                    ' The row counter advances only when a row was
                                                    ' actually written, so skipped zero amounts leave no
                                                    ' gaps.
                                                    j += 1
                                                End If
                                            Case "CapitalGainsPTI"
                                                ' The test is on the entity node, which the
                                                ' enclosing check already found to have children, so
                                                ' every child of CapitalGainsPTI is walked.
                                                If tmpChildNode.HasChildNodes Then
                                                    For k1 = 0 To strChild.ChildNodes.Count - 1
                                                        subChild = strChild.ChildNodes(k1)
                                                        If Not strChild Is Nothing Then
                                                            strSecCode = subChild.Name.Replace(strVar, "")
                                                            Select Case strSecCode
                                                                ' Short-term and long-term gains each give their own
                                                                ' row under the same non-zero rule, with the type
                                                                ' label in column 2.
                                                                Case "ShortTermCG"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(subChild.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = subChild.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = subChild.ChildNodes(1).InnerText
                                                                        j += 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(subChild.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = subChild.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = subChild.ChildNodes(1).InnerText
                                                                        j += 1
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            Case "IncClmdPTI"
                                                If tmpChildNode.HasChildNodes Then
                                                    For k1 = 0 To strChild.ChildNodes.Count - 1
                                                        subChild = strChild.ChildNodes(k1)
                                                        If Not strChild Is Nothing Then
                                                            strSecCode = subChild.Name.Replace(strVar, "")
                                                            Select Case strSecCode
                                                                ' Sec23FBB follows the same
                                                                ' one-row-per-non-zero-amount pattern, with its
                                                                ' element name used as the label.
                                                                Case "Sec23FBB"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(subChild.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                                        sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                                        sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(j, 4).Text = subChild.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(j, 5).Text = subChild.ChildNodes(1).InnerText
                                                                        j += 1
                                                                    End If
                                                                ' Here the amounts sit one level deeper. The first
                                                                ' child fills column 3, and the second child's first
                                                                ' two children supply columns 4 and 5. The non-zero
                                                                ' test uses that nested first amount.
                                                                Case "SecBIncExmptDtl"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If subChild.HasChildNodes Then
                                                                        ' The second child is taken by position, so element
                                                                        ' order inside SecBIncExmptDtl matters.
                                                                        Dim childSecB As XmlNode = subChild.ChildNodes(1)
                                                                        If Val(childSecB.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(j, 4).Text = childSecB.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 5).Text = childSecB.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                                            sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                                            sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(j, 3).Text = subChild.ChildNodes(0).InnerText
                                                                            j += 1
                                                                        End If
                                                                    End If
                                                                ' SecCIncExmptDtl has the same shape and column
                                                                ' mapping as SecBIncExmptDtl, with a different
                                                                ' label.
                                                                Case "SecCIncExmptDtl"
                                                                    If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If subChild.HasChildNodes Then
                                                                        Dim childSecB As XmlNode = subChild.ChildNodes(1)
                                                                        If Val(childSecB.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(j, 4).Text = childSecB.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 5).Text = childSecB.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                                            sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                                            sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(j, 3).Text = subChild.ChildNodes(0).InnerText
                                                                            j += 1
                                                                        End If
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Other-sources income uses the direct-child layout of
                                            ' the house-property case: first child amount, second
                                            ' child in column 5.
                                            Case "IncOthSrc"
                                                If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                If Val(strChild.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(j, 0).Text = sBusinessName
                                                    sprPTI_Sheet1.Cells(j, 1).Text = sBusinessPAN
                                                    sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(j, 4).Text = strChild.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(j, 5).Text = strChild.ChildNodes(1).InnerText
                                                    j += 1
                                                End If

                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' Both handlers are called with Nothing for sender and event arguments, so they must cope
        ' with null arguments. They are reached only when SchedulePTI exists.
        sprPTI_Change(Nothing, Nothing)
        ' This is the handler for the grid filled in the EI section, but it runs here at the end
        ' and not right after that section.
        sprOtherExemptDetails_Change(Nothing, Nothing)
    End Sub
End Class
