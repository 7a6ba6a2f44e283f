' Reads one set of schedules from a loaded return XML document into this form's FarPoint
' spreadsheet sheets and text boxes. It runs through the schedules in a fixed order: SPI, SI, IF,
' EI, IT, TDS1, TDS2, TDS3, TCS and last PTI. For each schedule it finds the first matching
' element, walks its children and then their children, and matches each element by its name with
' the strVar text removed. Simple totals go into text boxes, and repeating entries become sheet
' rows. Some sheets use the child's position as the row, and others use a counter that grows the
' sheet as needed. Errors do not stop the import, and the method ends by running the change
' handlers of the PTI and other-exempt sheets.
Imports System.Xml
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread


Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called with an already loaded document and a namespace manager that resolves the prefix
    ''' carried in strVar. strVar is added in front of every schedule name in the XPath query and
    ''' removed from every child element name before the Select Case, so every match below compares
    ''' bare element names such as "SpecifiedPerson". Nothing is returned; the results exist only in
    ''' the form's controls.
    ''' </summary>
    Private Sub ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        'ScheduleSPI
        On Error Resume Next

        ' On Error Resume Next is in force for the whole method. A statement that throws, such as
        ' reading ChildNodes(1) of an element that has one child or a CDate on bad text, is
        ' skipped and the next statement runs. The affected cell or box then keeps its earlier
        ' text, and the rest of the import goes on.
        Dim XMLNode As XmlNode
        ' The "//" query returns the first ScheduleSPI element anywhere in the document. Later
        ' elements with the same name are ignored. If none exists, the result is Nothing and the
        ' whole SPI block is skipped.
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSPI", nsmgr)

        Dim XMLChilNode As XmlNode
        ' j and K are shared by every schedule block below. Each For loop resets them, so no block
        ' depends on the values left by an earlier block.
        Dim j As Integer, K As Integer
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                ' The sheet is resized to the child count only when there are more than three
                ' children, so a sheet's designed row count is kept for small schedules. For
                ' example, 5 children set RowCount to 5, while 2 children leave RowCount
                ' unchanged.
                If XMLNode.ChildNodes.Count > 3 Then
                    sprMinorIncome_Sheet1.RowCount = XMLNode.ChildNodes.Count
                End If
                ' In this block the sheet row is j, the child's position under ScheduleSPI, and
                ' not a count of SpecifiedPerson entries. Any other kind of child placed before
                ' them shifts the rows down and leaves gaps.
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        ' String.Replace removes strVar wherever it occurs in the name, not only
                        ' at the start, and then the remaining text is compared exactly.
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "SpecifiedPerson"
                                If XMLChilNode.HasChildNodes Then
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        Dim CXMLNode As XmlNode
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        ' Checked for every grandchild, this keeps one spare row
                                        ' beyond row j. For example, with RowCount 5 and j = 4,
                                        ' the test 4 >= 4 raises RowCount to 6. For the next
                                        ' grandchild, the test 4 >= 5 fails, so only one row is
                                        ' added per entry.
                                        If j >= sprMinorIncome_Sheet1.RowCount - 1 Then
                                            sprMinorIncome_Sheet1.RowCount += 1
                                        End If
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "SpecifiedPersonName"
                                                    ' Each field is placed by its element name, not by
                                                    ' its position, so the fields may appear in any
                                                    ' order inside SpecifiedPerson. Columns 0 to 4
                                                    ' receive name, PAN, relationship, nature of income
                                                    ' and amount.
                                                    sprMinorIncome_Sheet1.Cells(j, 0).Text = CXMLNode.InnerText
                                                Case "PANofSpecPerson"
                                                    sprMinorIncome_Sheet1.Cells(j, 1).Text = CXMLNode.InnerText
                                                Case "ReltnShip"
                                                    sprMinorIncome_Sheet1.Cells(j, 2).Text = CXMLNode.InnerText
                                                Case "NatureOfInc"
                                                    sprMinorIncome_Sheet1.Cells(j, 3).Text = CXMLNode.InnerText
                                                Case "AmtIncluded"
                                                    sprMinorIncome_Sheet1.Cells(j, 4).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If


        ' The SI block reuses XMLNode and XMLChilNode. A missing ScheduleSI leaves the SI sheet
        ' and txtSITotInc untouched.
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        ' In this block, i is the next SI sheet row. Unlike the SPI block, it counts only
        ' SplCodeRateTax entries that have children, so other sibling elements never leave gaps.
        Dim i As Integer
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                i = 0
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "SplCodeRateTax"
                                If XMLChilNode.HasChildNodes Then
                                    ' The sheet is never resized up front here. A row is appended
                                    ' only when i reaches the current RowCount, so the sheet grows
                                    ' one row at a time as entries arrive.
                                    If i >= sprIncChargebleIT3_Sheet1.RowCount Then
                                        sprIncChargebleIT3_Sheet1.RowCount += 1
                                    End If
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        Dim CXMLNode As XmlNode
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "SecCode"
                                                    ' The section code text passes through GetOSText
                                                    ' before display. The stored value is whatever that
                                                    ' helper returns for the XML text.
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 0).Text = GetOSText(CXMLNode.InnerText)
                                                Case "SplRatePercent"
                                                    ' Val reads the leading number of the text, and a
                                                    ' non-numeric value gives 0. The value is then
                                                    ' divided by 100, so "30" shows as 0.3 and "12.5" as
                                                    ' 0.125. The Double result is turned into text when
                                                    ' it is assigned to the cell.
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 1).Text = Val(CXMLNode.InnerText) / 100
                                                Case "SplRateInc"
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 2).Text = CXMLNode.InnerText
                                                Case "SplRateIncTax"
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 3).Text = CXMLNode.InnerText
                                                Case "SplTaxIncome"
                                                    sprIncChargebleIT3_Sheet1.Cells(i, 4).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The row counter moves on only after all fields of the entry
                                    ' are written, so each SplCodeRateTax entry fills exactly one
                                    ' row.
                                    i += 1
                                End If
                            Case "TotSplRateIncTax"
                                ' The total is copied as given in the XML. It is not recomputed
                                ' from the rows above.
                                txtSITotInc.Text = XMLChilNode.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        ' The IF block looks up its schedule in the same way, and the same Nothing check skips it
        ' when absent.
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIF", nsmgr)
        ' i is reset before the Nothing check. It then counts PartnerFirmDetails entries, which
        ' become rows of the partner-firm sheet.
        i = 0
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "PartnerFirmDetails"
                                If XMLChilNode.HasChildNodes Then
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        Dim CXMLNode As XmlNode
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            ' This growth test runs for every field of the entry.
                                            ' It can fire only on the first field, because after
                                            ' one append i is less than RowCount for the rest of
                                            ' the entry.
                                            If i >= sprSchIFPartenerDetail_Sheet1.RowCount Then
                                                sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                            End If
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "FirmName"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 0).Text = CXMLNode.InnerText
                                                Case "FirmPAN"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 1).Text = CXMLNode.InnerText
                                                Case "IsLiableToAudit"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 2).Text = CXMLNode.InnerText
                                                Case "Sec92EFirmFlag"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 3).Text = CXMLNode.InnerText
                                                Case "ProfitSharePercent"
                                                    ' The share percentage is stored as a fraction, as
                                                    ' in the SI rate: "50" becomes 0.5, and text that is
                                                    ' not a number becomes 0.
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 4).Text = (Val(CXMLNode.InnerText) / 100)
                                                Case "ProfitShareAmt"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 5).Text = CXMLNode.InnerText
                                                Case "FirmCapBalOn31Mar"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(i, 6).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The firm count box is refreshed after each firm, so it
                                    ' always shows the number of entries read so far.
                                    i = i + 1
                                    txtNumberOfFirms.Text = i
                                End If
                            Case "TotalProfitShareAmt"
                                txtTotalAmtOfShare.Text = XMLChilNode.InnerText
                            Case "TotalFirmCapBalOn31Mar"
                                txtCapitalBalance.Text = XMLChilNode.InnerText
                        End Select
                    End If
                Next
            End If
            ' This line sets the box again after the loop. It therefore also covers a ScheduleIF
            ' with no children: i is still 0 and the box shows 0. When ScheduleIF is absent, the
            ' box is not touched.
            txtNumberOfFirms.Text = i
        End If

        'ScheduleEI
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        ' ScheduleEI fills single-value text boxes, apart from OthersInc, which fills rows of the
        ' other-exempt sheet.
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "InterestInc"
                                ' Each scalar is copied as text, with no number check. The box
                                ' names do not always match the element names; for example,
                                ' GrossAgriRecpt goes into txtNetAgriIncome. The mapping here is
                                ' the one the rest of the form sees.
                                txtInterestExmptIncome.Text = XMLChilNode.InnerText
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = XMLChilNode.InnerText
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = XMLChilNode.InnerText
                            Case "GrossAgriRecpt"
                                txtNetAgriIncome.Text = XMLChilNode.InnerText
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = XMLChilNode.InnerText
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = XMLChilNode.InnerText
                            Case "NetAgriIncOrOthrIncRule7"
                                txtGrossAgri.Text = XMLChilNode.InnerText
                            Case "OthersInc"
                                Dim CXMLNode As XmlNode
                                Dim J1 As Integer
                                ' Each child of OthersInc becomes row K of the other-exempt sheet,
                                ' with nature in column 0 and amount in column 1. This block never
                                ' changes the sheet's RowCount, so the rows must already exist.
                                ' Unlike the other loops, it writes no Nothing check for the
                                ' child.
                                For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                    CXMLNode = XMLChilNode.ChildNodes(K)
                                    For J1 = 0 To CXMLNode.ChildNodes.Count - 1
                                        Select Case CXMLNode.ChildNodes(J1).Name.Replace(strVar, "")
                                            Case "OthNatOfInc"
                                                sprOtherExemptDetails_Sheet1.Cells(K, 0).Text = CXMLNode.ChildNodes(J1).InnerText
                                            Case "OthAmount"
                                                sprOtherExemptDetails_Sheet1.Cells(K, 1).Text = CXMLNode.ChildNodes(J1).InnerText
                                        End Select
                                    Next
                                Next
                            ' Others is a single total that goes into its own text box. It is
                            ' separate from the OthersInc detail rows, and neither one is derived
                            ' from the other here.
                            Case "Others"
                                txtOtherExemptIncome.Text = XMLChilNode.InnerText
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = XMLChilNode.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        'ScheduleIT
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                If XMLNode.ChildNodes.Count > 3 Then
                    ' This is the same resize rule as in SPI: the advance-tax sheet gets one row
                    ' per child only when there are more than three children.
                    sprAdvanceTax_Sheet1.RowCount = XMLNode.ChildNodes.Count
                End If
                ' The row is the child's position j, and no spare row is added. A TaxPayment entry
                ' whose j is at or past RowCount, which can only happen with three or fewer
                ' children, writes outside the sheet.
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "TaxPayment"
                                If XMLChilNode.HasChildNodes Then
                                    Dim CXMLNode As XmlNode
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "PaymentType"
                                                    sprAdvanceTax_Sheet1.Cells(j, 0).Text = CXMLNode.InnerText
                                                Case "BSRCode"
                                                    sprAdvanceTax_Sheet1.Cells(j, 1).Text = CXMLNode.InnerText
                                                Case "DateDep"
                                                    ' The deposit date is parsed with CDate, which uses
                                                    ' the current culture's rules, and is shown as
                                                    ' day/month/four-digit year. If the text cannot be
                                                    ' parsed, the error handler skips the assignment and
                                                    ' the cell keeps its previous text.
                                                    sprAdvanceTax_Sheet1.Cells(j, 2).Text = Format(CDate(CXMLNode.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    sprAdvanceTax_Sheet1.Cells(j, 3).Text = CXMLNode.InnerText
                                                Case "Amt"
                                                    sprAdvanceTax_Sheet1.Cells(j, 4).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'ScheduleTDS1
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS1", nsmgr)
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                ' The TDS1, TDS2, TDS3 and TCS blocks all follow the IT pattern. Each resizes to
                ' the child count above three and uses the child position j as the row.
                If XMLNode.ChildNodes.Count > 3 Then
                    sprTDS16_Sheet1.RowCount = XMLNode.ChildNodes.Count
                End If
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "TDSonSalary"
                                If XMLChilNode.HasChildNodes Then
                                    Dim CXMLNode As XmlNode
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' Columns 0 and 1 take the first and second child of
                                                    ' the detail element by position, not by name. The
                                                    ' XML must keep that child order for the values to
                                                    ' land in the right columns.
                                                    sprTDS16_Sheet1.Cells(j, 0).Text = CXMLNode.ChildNodes(0).InnerText
                                                    sprTDS16_Sheet1.Cells(j, 1).Text = CXMLNode.ChildNodes(1).InnerText
                                                Case "IncChrgSal"
                                                    sprTDS16_Sheet1.Cells(j, 2).Text = CXMLNode.InnerText
                                                Case "TotalTDSSal"
                                                    sprTDS16_Sheet1.Cells(j, 3).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        'ScheduleTDS2
        Dim intRow As Integer  'To Import Properly 
        ' intRow is reset here, but no TDS block uses it. It is the row counter for the
        ' SchedulePTI block at the end of the method.
        intRow = 0
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                If XMLNode.ChildNodes.Count > 3 Then
                    sprTDS16A_Sheet1.RowCount = XMLNode.ChildNodes.Count
                End If
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "TDSonOthThanSal"
                                If XMLChilNode.HasChildNodes Then
                                    Dim CXMLNode As XmlNode
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "TDSCreditName"
                                                    ' The one-letter code in the first child is expanded
                                                    ' into the sheet's display label. Any other value,
                                                    ' including a missing code, clears the cell.
                                                    If CXMLNode.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS16A_Sheet1.Cells(j, 0).Text = "S - Self"
                                                    ElseIf CXMLNode.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS16A_Sheet1.Cells(j, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS16A_Sheet1.Cells(j, 0).Text = ""
                                                    End If
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' This also works by position: the first child goes
                                                    ' to column 1 and the second to column 2.
                                                    sprTDS16A_Sheet1.Cells(j, 1).Text = IIf(CXMLNode.ChildNodes(0) Is Nothing, 0, CXMLNode.ChildNodes(0).InnerText)
                                                    sprTDS16A_Sheet1.Cells(j, 2).Text = IIf(CXMLNode.ChildNodes(1) Is Nothing, 0, CXMLNode.ChildNodes(1).InnerText)
                                                Case "UniqueTDSCerNo"
                                                    sprTDS16A_Sheet1.Cells(j, 3).Text = CXMLNode.InnerText
                                                Case "DeductedYr"
                                                    sprTDS16A_Sheet1.Cells(j, 4).Text = CXMLNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS16A_Sheet1.Cells(j, 5).Text = CXMLNode.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    ' The credit details are matched by name. Their
                                                    ' eight fields map in a fixed order to columns 6 to
                                                    ' 13, with the four deducted amounts first and then
                                                    ' the four claimed amounts.
                                                    For L As Integer = 0 To CXMLNode.ChildNodes.Count - 1
                                                        Select Case CXMLNode.ChildNodes(L).Name.Replace(strVar, "")
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(j, 6).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS16A_Sheet1.Cells(j, 7).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxDeductedTDS"
                                                                sprTDS16A_Sheet1.Cells(j, 8).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxDeductedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(j, 9).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(j, 10).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS16A_Sheet1.Cells(j, 11).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedTDS"
                                                                sprTDS16A_Sheet1.Cells(j, 12).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(j, 13).Text = CXMLNode.ChildNodes(L).InnerText
                                                        End Select
                                                    Next
                                                Case "AmtCarriedFwd"
                                                    sprTDS16A_Sheet1.Cells(j, 14).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'ScheduleTDS3
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        ' TDS3 has the same column layout as TDS2. Only the entry name (TDS3onOthThanSal) and the
        ' detail element name (with the Tds3 suffix) differ.
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                If XMLNode.ChildNodes.Count > 3 Then
                    sprTDS26QB_Sheet1.RowCount = XMLNode.ChildNodes.Count
                End If
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "TDS3onOthThanSal"
                                If XMLChilNode.HasChildNodes Then
                                    Dim CXMLNode As XmlNode
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "TDSCreditName"
                                                    If CXMLNode.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS26QB_Sheet1.Cells(j, 0).Text = "S - Self"
                                                    ElseIf CXMLNode.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS26QB_Sheet1.Cells(j, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS26QB_Sheet1.Cells(j, 0).Text = ""
                                                    End If
                                                ' This case must use the suffixed name. The plain
                                                ' EmployerOrDeductorOrCollectDetl element would not
                                                ' match inside a TDS3 entry.
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    sprTDS26QB_Sheet1.Cells(j, 1).Text = IIf(CXMLNode.ChildNodes(0) Is Nothing, 0, CXMLNode.ChildNodes(0).InnerText)
                                                    sprTDS26QB_Sheet1.Cells(j, 2).Text = IIf(CXMLNode.ChildNodes(1) Is Nothing, 0, CXMLNode.ChildNodes(1).InnerText)
                                                Case "UniqueTDSCerNo"
                                                    sprTDS26QB_Sheet1.Cells(j, 3).Text = CXMLNode.InnerText
                                                Case "DeductedYr"
                                                    sprTDS26QB_Sheet1.Cells(j, 4).Text = CXMLNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS26QB_Sheet1.Cells(j, 5).Text = CXMLNode.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    For L As Integer = 0 To CXMLNode.ChildNodes.Count - 1
                                                        Select Case CXMLNode.ChildNodes(L).Name.Replace(strVar, "")
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(j, 6).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS26QB_Sheet1.Cells(j, 7).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxDeductedTDS"
                                                                sprTDS26QB_Sheet1.Cells(j, 8).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxDeductedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(j, 9).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(j, 10).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS26QB_Sheet1.Cells(j, 11).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedTDS"
                                                                sprTDS26QB_Sheet1.Cells(j, 12).Text = CXMLNode.ChildNodes(L).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(j, 13).Text = CXMLNode.ChildNodes(L).InnerText
                                                        End Select
                                                    Next
                                                Case "AmtCarriedFwd"
                                                    sprTDS26QB_Sheet1.Cells(j, 14).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        'ScheduleTCS
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        If Not XMLNode Is Nothing Then
            If XMLNode.HasChildNodes Then
                If XMLNode.ChildNodes.Count > 3 Then
                    ' The TCS block uses the same resize-and-position rule. It has seven columns,
                    ' 0 to 6.
                    sprTCS_Sheet1.RowCount = XMLNode.ChildNodes.Count
                End If
                For j = 0 To XMLNode.ChildNodes.Count - 1
                    XMLChilNode = XMLNode.ChildNodes(j)
                    If Not XMLChilNode Is Nothing Then
                        Select Case XMLChilNode.Name.Replace(strVar, "")
                            Case "TCS"
                                If XMLChilNode.HasChildNodes Then
                                    Dim CXMLNode As XmlNode
                                    For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                        CXMLNode = XMLChilNode.ChildNodes(K)
                                        If Not CXMLNode Is Nothing Then
                                            Select Case CXMLNode.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The first two children of the detail element are
                                                    ' again taken by position, into columns 0 and 1.
                                                    sprTCS_Sheet1.Cells(j, 0).Text = CXMLNode.ChildNodes(0).InnerText
                                                    sprTCS_Sheet1.Cells(j, 1).Text = CXMLNode.ChildNodes(1).InnerText
                                                Case "DeductedYr"
                                                    sprTCS_Sheet1.Cells(j, 2).Text = CXMLNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTCS_Sheet1.Cells(j, 3).Text = CXMLNode.InnerText
                                                Case "TotalTCS"
                                                    sprTCS_Sheet1.Cells(j, 4).Text = CXMLNode.InnerText
                                                Case "AmtTCSClaimedThisYear"
                                                    sprTCS_Sheet1.Cells(j, 5).Text = CXMLNode.InnerText
                                                Case "AmtCarriedFwd"
                                                    sprTCS_Sheet1.Cells(j, 6).Text = CXMLNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'SchedulePTI
        Dim strBUName As String
        Dim strBUPAN As String
        ' The PTI block comes last, and it is the only block that ends the method when its
        ' schedule is missing.
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        If XMLNode Is Nothing Then
            ' Leaving here also skips the two change-handler calls at the end of the method. Those
            ' handlers therefore run only when a SchedulePTI element exists.
            Exit Sub
        End If

        If XMLNode.HasChildNodes Then
            For j = 0 To XMLNode.ChildNodes.Count - 1
                XMLChilNode = XMLNode.ChildNodes(j)
                If Not XMLChilNode Is Nothing Then
                    Select Case XMLChilNode.Name.Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            If XMLChilNode.HasChildNodes Then
                                ' Before each PTI entry, a row is added if intRow has reached
                                ' RowCount, so there is room for the entry's first income row.
                                If intRow >= sprPTI_Sheet1.RowCount Then
                                    sprPTI_Sheet1.RowCount += 1
                                End If
                                For K = 0 To XMLChilNode.ChildNodes.Count - 1
                                    Dim CXMLNode As XmlNode = XMLChilNode.ChildNodes(K)
                                    If Not CXMLNode Is Nothing Then
                                        Select Case CXMLNode.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                ' The business name and PAN are held in local
                                                ' variables, not written at once. They go into every
                                                ' income row that follows, so they must come before
                                                ' the income elements in each entry. An entry that
                                                ' lacks them reuses the values from the previous
                                                ' entry.
                                                strBUName = CXMLNode.InnerText
                                            Case "BusinessPAN"
                                                strBUPAN = CXMLNode.InnerText
                                            Case "IncFromHP"
                                                ' Each income kind keeps one spare row past intRow,
                                                ' using the same test as the SPI block. With
                                                ' RowCount 3 and intRow 2, the test 2 >= 2 raises
                                                ' RowCount to 4.
                                                If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                ' A row is written, and intRow advanced, only when
                                                ' the first child's amount is not zero by Val. Zero
                                                ' or non-numeric amounts take no row, but the spare
                                                ' row added above stays. Columns 4 and 5 receive the
                                                ' first and second child's text.
                                                If Val(CXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                    sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                    sprPTI_Sheet1.Cells(intRow, 2).Text = "House Property"
                                                    sprPTI_Sheet1.Cells(intRow, 4).Text = CXMLNode.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(intRow, 5).Text = CXMLNode.ChildNodes(1).InnerText
                                                    intRow += 1
                                                End If
                                            Case "CapitalGainsPTI"
                                                ' The capital gains child is read as short-term and
                                                ' long-term parts. Each part that is not zero
                                                ' becomes its own row, labelled by type in column 2.
                                                If XMLChilNode.HasChildNodes Then
                                                    For L As Integer = 0 To CXMLNode.ChildNodes.Count - 1
                                                        Dim CLXMLNode As XmlNode = CXMLNode.ChildNodes(L)
                                                        If Not CXMLNode Is Nothing Then
                                                            Select Case CLXMLNode.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    ' This uses the same spare-row test and nonzero
                                                                    ' filter as house property, applied to the
                                                                    ' ShortTermCG element's first child.
                                                                    If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(CLXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                                        sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                                        sprPTI_Sheet1.Cells(intRow, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(intRow, 4).Text = CLXMLNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(intRow, 5).Text = CLXMLNode.ChildNodes(1).InnerText
                                                                        intRow += 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(CLXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                                        sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                                        sprPTI_Sheet1.Cells(intRow, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(intRow, 4).Text = CLXMLNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(intRow, 5).Text = CLXMLNode.ChildNodes(1).InnerText
                                                                        intRow += 1
                                                                    End If

                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "IncClmdPTI"
                                                ' The claimed-income children each produce at most
                                                ' one row. The rows follow the same rules as above,
                                                ' with different labels in column 2.
                                                If XMLChilNode.HasChildNodes Then
                                                    For L As Integer = 0 To CXMLNode.ChildNodes.Count - 1
                                                        Dim CLXMLNode As XmlNode = CXMLNode.ChildNodes(L)
                                                        If Not CXMLNode Is Nothing Then
                                                            Select Case CLXMLNode.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(CLXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                                        sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                                        sprPTI_Sheet1.Cells(intRow, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(intRow, 4).Text = CLXMLNode.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(intRow, 5).Text = CLXMLNode.ChildNodes(1).InnerText
                                                                        intRow += 1
                                                                    End If

                                                                Case "SecBIncExmptDtl"
                                                                    If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If CLXMLNode.HasChildNodes Then
                                                                        ' For the section B and C detail elements, the
                                                                        ' amount pair is read from the second child, and the
                                                                        ' first child's text goes into column 3. Column 3 is
                                                                        ' used only by these two kinds.
                                                                        Dim CLNXMLNode As XmlNode = CLXMLNode.ChildNodes(1)
                                                                        If Val(CLNXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(intRow, 4).Text = CLNXMLNode.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(intRow, 5).Text = CLNXMLNode.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                                            sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                                            sprPTI_Sheet1.Cells(intRow, 2).Text = "SectionBIncomeExmptDetails"
                                                                            ' Column 3 is filled last, after the amounts, name,
                                                                            ' PAN and label. The order of these writes does not
                                                                            ' change the row's content.
                                                                            sprPTI_Sheet1.Cells(intRow, 3).Text = CLXMLNode.ChildNodes(0).InnerText
                                                                            intRow += 1
                                                                        End If
                                                                    End If

                                                                Case "SecCIncExmptDtl"
                                                                    If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If CLXMLNode.HasChildNodes Then
                                                                        Dim CLNXMLNode As XmlNode = CLXMLNode.ChildNodes(1)
                                                                        If Val(CLNXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(intRow, 4).Text = CLNXMLNode.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(intRow, 5).Text = CLNXMLNode.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                                            sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                                            sprPTI_Sheet1.Cells(intRow, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(intRow, 3).Text = CLXMLNode.ChildNodes(0).InnerText
                                                                            intRow += 1
                                                                        End If
                                                                    End If

                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Other-sources income follows the house-property
                                            ' pattern. Its amount pair is the element's own first
                                            ' two children.
                                            Case "IncOthSrc"
                                                If intRow >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                If Val(CXMLNode.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(intRow, 0).Text = strBUName
                                                    sprPTI_Sheet1.Cells(intRow, 1).Text = strBUPAN
                                                    sprPTI_Sheet1.Cells(intRow, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(intRow, 4).Text = CXMLNode.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(intRow, 5).Text = CXMLNode.ChildNodes(1).InnerText
                                                    intRow += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The PTI sheet's change handler is called directly, with Nothing for sender and event
        ' arguments, so its code runs once over the imported rows. Any change to that handler must
        ' keep accepting Nothing arguments.
        sprPTI_Change(Nothing, Nothing)
        ' The other-exempt sheet's handler is run in the same way, after the EI rows were filled
        ' earlier in the method.
        sprOtherExemptDetails_Change(Nothing, Nothing)
    End Sub

End Class
