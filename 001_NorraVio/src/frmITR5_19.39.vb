' Fills the return form's grids and text boxes from a loaded XML return document, one schedule at
' a time: SI, IF, EI, IT, TDS2, TDS3, TCS and finally PTI. Each block finds its schedule element,
' walks the child elements in document order, and matches each tag name after stripping the strVar
' prefix. Values go into grid cells by fixed column position. Several blocks then call the grid's
' change handler directly so totals derived from the rows are refreshed. The method relies on the
' class-level XmlDoc, nsmgr and strVar being set before it runs, and PTI must stay last because a
' missing PTI element ends the method early.
Imports System.Xml
Imports NorraVio.clsXMLFunctions
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Math

Partial Public Class frmITR5_19
    Inherits Form

    ''' <summary>
    ''' Reads every supported schedule from XmlDoc into the form. Rows are located either by a
    ''' running counter that advances per repeated element (SI, IF, PTI), by the child's index
    ''' inside its parent (EI lists), or by the child's position in the schedule element (IT, TDS2,
    ''' TDS3, TCS). Nothing is cleared first, so cells that the XML does not touch keep whatever
    ''' they held before the import.
    ''' </summary>
    Private Sub ImportScheduleSI_EI_IT_TDS2_TDS3_TCS()

        ' With Resume Next, any runtime error is skipped and execution goes on with the following
        ' statement. This covers a bad date, a missing positional child, or an out-of-range cell.
        ' That field is simply left unfilled and the rest of the import continues; no error
        ' reaches the caller.
        On Error Resume Next
        Dim objNode As XmlNode
        Dim objChildNode As XmlNode
        Dim i As Integer
        ' The leading double slash makes the query search the whole document. SelectSingleNode
        ' returns only the first match, so if a schedule element appears twice, only its first
        ' occurrence is imported. nsmgr resolves the prefix held in strVar.
        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then
                ' Counts imported SplCodeRateTax entries and doubles as the target row, so entries
                ' land in rows 0, 1, 2 and so on regardless of other sibling elements in between.
                Dim rowSI As Integer = 0
                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                      Continue For
                    ' Node names carry the strVar prefix, so the prefix is removed before the
                    ' Select Case. This lets the same literal tag names match whatever prefix the
                    ' document uses.
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If objChildNode.HasChildNodes Then
                                Dim objChildNode1 As XmlNode
                                ' Grows the grid by exactly one row when the counter reaches the
                                ' current row count. For example, with RowCount 2, the third entry
                                ' (rowSI = 2) raises RowCount to 3 before any cell in that row is
                                ' written.
                                If rowSI >= sprIncChargebleIT3_Sheet1.RowCount Then
                                    sprIncChargebleIT3_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildNode1 = objChildNode.ChildNodes(j)
                                    If objChildNode1 Is Nothing Then _
                                        Continue For
                                    Select Case objChildNode1.Name.Replace(strVar, "")
                                        Case "SecCode"
                                            sprIncChargebleIT3_Sheet1.Cells(rowSI, 0).Value = objChildNode1.InnerText
                                        Case "SplRatePercent"
                                            ' The XML holds the rate as a whole percentage, but
                                            ' the cell takes a fraction. For example, "30" becomes
                                            ' 0.3. Val reads only the leading number, so
                                            ' non-numeric text yields 0.
                                            sprIncChargebleIT3_Sheet1.Cells(rowSI, 1).Text = Val(objChildNode1.InnerText) / 100
                                        Case "SplRateInc"
                                            sprIncChargebleIT3_Sheet1.Cells(rowSI, 2).Text = objChildNode1.InnerText
                                        Case "SplRateIncTax"
                                            sprIncChargebleIT3_Sheet1.Cells(rowSI, 3).Text = objChildNode1.InnerText
                                    End Select
                                Next
                                ' The row advances only for SplCodeRateTax elements that have
                                ' children. An empty element consumes no row.
                                rowSI += 1
                            End If
                        Case "TotSplRateIncTax"
                            ' Val turns the total into a number, so non-numeric or empty text
                            ' shows as 0 rather than being copied verbatim.
                            txtSchdSITotal.Text = Val(objChildNode.InnerText)
                    End Select
                Next
            End If
        End If

        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIF", nsmgr)
        ' Declared outside the If so the count can still be written to the text box after the
        ' loop, including 0 when the schedule has no firm entries.
        Dim NumberOfFirm As Integer = 0
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then

                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                          Continue For
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "PartnerFirmDetails"
                            If objChildNode.HasChildNodes Then
                                Dim objChildNode1 As XmlNode
                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildNode1 = objChildNode.ChildNodes(j)
                                    If objChildNode1 Is Nothing Then _
                                        Continue For
                                    ' The check runs for every child of a firm, but it can only
                                    ' add a row once per firm. After the first growth, RowCount
                                    ' exceeds NumberOfFirm until the counter advances at the end
                                    ' of the firm.
                                    If NumberOfFirm >= sprSchIFPartenerDetail_Sheet1.RowCount Then
                                        sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                    End If
                                    Select Case objChildNode1.Name.Replace(strVar, "")
                                        Case "FirmName"
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 0).Text = objChildNode1.InnerText
                                        Case "FirmPAN"
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 1).Text = objChildNode1.InnerText
                                        Case "IsLiableToAudit"
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 2).Text = objChildNode1.InnerText
                                        Case "Sec92EFirmFlag"
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 3).Text = objChildNode1.InnerText
                                        Case "ProfitSharePercent"
                                            ' The profit share is stored as a fraction of one. For
                                            ' example, "25" is shown as 0.25.
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 4).Text = Val(objChildNode1.InnerText) / 100
                                        Case "ProfitShareAmt"
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 5).Text = objChildNode1.InnerText
                                        Case "FirmCapBalOn31Mar"
                                            sprSchIFPartenerDetail_Sheet1.Cells(NumberOfFirm, 6).Text = objChildNode1.InnerText
                                    End Select
                                Next
                                NumberOfFirm += 1
                                ' The counter is incremented after all of the firm's fields are
                                ' written, so the next firm starts on a fresh row. The text box
                                ' tracks the running count.
                                txtNumberOfFirms.Text = NumberOfFirm
                            End If
                        Case "TotalProfitShareAmt"
                            txtTotalAmtOfShare.Text = objChildNode.InnerText
                        Case "TotalFirmCapBalOn31Mar"
                            txtCapitalBalance.Text = objChildNode.InnerText
                    End Select
                Next

            End If
            ' Writes the final firm count once more after the loop, so the box also shows 0 when
            ' the schedule element exists but is empty.
            txtNumberOfFirms.Text = NumberOfFirm
        End If

        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then

                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                        Continue For
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "InterestInc"
                            ' Scalar EI fields are copied as raw text, without Val, so the box
                            ' shows exactly what the XML contains.
                            txtInterestExmptIncome.Text = objChildNode.InnerText
                        Case "DividendInc"
                            txtDividendExmptIncome.Text = objChildNode.InnerText
                        Case "GrossAgriRecpt"
                            txtGrossAgri.Text = objChildNode.InnerText
                        Case "ExpIncAgri"
                            txtExpenditureIncome.Text = objChildNode.InnerText
                        Case "UnabAgriLossPrev8"
                            txtUnabsorbedAgriIncome.Text = objChildNode.InnerText
                        Case "NetAgriIncRelateToRule7"
                            txtNetAgriIncRelateToRule7.Text = objChildNode.InnerText
                        Case "NetAgriIncOrOthrIncRule7"
                            txtNetAgriIncome.Text = objChildNode.InnerText
                        Case "ExcNetAgriInc"
                            If objChildNode.HasChildNodes Then
                                Dim objChildNode1 As XmlNode
                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildNode1 = objChildNode.ChildNodes(j)
                                    ' The row is the child's index j within ExcNetAgriInc. The
                                    ' grid is grown while j reaches its last row, which keeps one
                                    ' spare empty row after the data. For example, with RowCount
                                    ' 3, j = 2 raises it to 4, leaving row 3 blank.
                                    If j >= sprEIagri_Sheet1.RowCount - 1 Then
                                        sprEIagri_Sheet1.RowCount += 1
                                    End If
                                    For k As Integer = 0 To objChildNode1.ChildNodes.Count - 1
                                        Select Case objChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "NameOfDistrict"
                                                sprEIagri_Sheet1.Cells(j, 0).Text = objChildNode1.ChildNodes(k).InnerText
                                            Case "PinCode"
                                                sprEIagri_Sheet1.Cells(j, 1).Text = objChildNode1.ChildNodes(k).InnerText
                                            Case "MeasurementOfLand"
                                                sprEIagri_Sheet1.Cells(j, 2).Text = objChildNode1.ChildNodes(k).InnerText
                                            Case "AgriLandOwnedFlag"
                                                ' The flag columns are set through Value rather than
                                                ' Text, presumably so a cell type with fixed choices
                                                ' can match the stored code.
                                                sprEIagri_Sheet1.Cells(j, 3).Value = objChildNode1.ChildNodes(k).InnerText
                                            Case "AgriLandIrrigatedFlag"
                                                sprEIagri_Sheet1.Cells(j, 4).Value = objChildNode1.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                Next
                            End If
                        ' No HasChildNodes test is needed here: with no children, the loop simply
                        ' runs zero times.
                        Case "OthersInc"
                            Dim objChildNode1 As XmlNode
                            For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                objChildNode1 = objChildNode.ChildNodes(j)
                                ' Uses the same one-spare-row rule as the agriculture list, with j
                                ' as the row index.
                                If j >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then
                                    sprOtherExemptDetails_Sheet1.RowCount += 1
                                End If
                                For k As Integer = 0 To objChildNode1.ChildNodes.Count - 1
                                    Select Case objChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "OthNatOfInc"
                                            sprOtherExemptDetails_Sheet1.Cells(j, 0).Text = objChildNode1.ChildNodes(k).InnerText
                                        Case "OthAmount"
                                            sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = objChildNode1.ChildNodes(k).InnerText
                                    End Select
                                Next
                            Next
                        ' Others is a single total, distinct from the repeating OthersInc list
                        ' above, and goes straight to its text box.
                        Case "Others"
                            txtOtherExemptIncome.Text = objChildNode.InnerText
                        Case "IncNotChrgblAsPerDTAA"
                            Dim objChildNode1 As XmlNode
                            For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                objChildNode1 = objChildNode.ChildNodes(j)
                                ' Each IncNotChrgblAsPerDTAA child becomes row j, with one spare
                                ' row kept below the last entry.
                                If j >= sprEmtDTAA_Sheet1.RowCount - 1 Then
                                    sprEmtDTAA_Sheet1.RowCount += 1
                                End If
                                For k As Integer = 0 To objChildNode1.ChildNodes.Count - 1
                                    Select Case objChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "AmountOfIncome"
                                            sprEmtDTAA_Sheet1.Cells(j, 0).Text = objChildNode1.ChildNodes(k).InnerText
                                        Case "NatureOfIncome"
                                            sprEmtDTAA_Sheet1.Cells(j, 1).Text = objChildNode1.ChildNodes(k).InnerText
                                        Case "CountryName"
                                            sprEmtDTAA_Sheet1.Cells(j, 2).Text = objChildNode1.ChildNodes(k).InnerText
                                        Case "CountryCode"
                                            sprEmtDTAA_Sheet1.Cells(j, 3).Text = objChildNode1.ChildNodes(k).InnerText
                                        Case "ArticleOfDTAA"
                                            sprEmtDTAA_Sheet1.Cells(j, 4).Text = objChildNode1.ChildNodes(k).InnerText
                                        Case "HeadOfIncome"
                                            sprEmtDTAA_Sheet1.Cells(j, 5).Value = objChildNode1.ChildNodes(k).InnerText
                                        Case "TRCFlag"
                                            sprEmtDTAA_Sheet1.Cells(j, 6).Value = objChildNode1.ChildNodes(k).InnerText
                                    End Select
                                Next
                            Next
                            ' Runs the DTAA grid's change handler directly with no sender or event
                            ' data, so any figures it derives from the rows are recomputed after
                            ' the import. The handler must therefore accept Nothing for both
                            ' arguments.
                            sprEmtDTAA_Change(Nothing, Nothing)
                        Case "IncNotChrgblToTax"
                            txtExemptDTAA.Text = objChildNode.InnerText
                        Case "PassThrIncNotChrgblTax"
                            txtExemptPass.Text = objChildNode.InnerText
                        Case "TotalExemptInc"
                            txtISchEITotal.Text = objChildNode.InnerText
                    End Select
                Next
            End If
        End If

        ''Adv_Tds

        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then
                ' Below four children, the grid keeps its existing row count. Above that, it is
                ' sized to the child count, because rows are addressed by child position i.
                If objNode.ChildNodes.Count > 3 Then
                    sprAdvanceTax_Sheet1.RowCount = objNode.ChildNodes.Count
                End If

                ' Here the row is the child's position within ScheduleIT, not a counter. Any
                ' non-TaxPayment child, such as a total element, leaves its row untouched.
                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                          Continue For
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If objChildNode.HasChildNodes Then
                                Dim objChildnode1 As XmlNode

                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildnode1 = objChildNode.ChildNodes(j)
                                    If objChildnode1 Is Nothing Then _
                                        Continue For
                                    Select Case objChildnode1.Name.Replace(strVar, "")
                                        Case "PaymentType"
                                            sprAdvanceTax_Sheet1.Cells(i, 0).Text = objChildnode1.InnerText

                                        Case "BSRCode"
                                            sprAdvanceTax_Sheet1.Cells(i, 1).Text = objChildnode1.InnerText

                                        Case "DateDep"
                                            ' CDate parses the deposit date and Format rewrites it
                                            ' as day/month/year. If the text cannot be parsed, the
                                            ' error is skipped and the cell keeps its previous
                                            ' content.
                                            sprAdvanceTax_Sheet1.Cells(i, 2).Text = Format(CDate(objChildnode1.InnerText), "dd/MM/yyyy")
                                        Case "SrlNoOfChaln"
                                            sprAdvanceTax_Sheet1.Cells(i, 3).Text = objChildnode1.InnerText
                                        Case "Amt"
                                            ' Val stores the amount as a number, so "1500" and
                                            ' "1500.00" both display as 1500.
                                            sprAdvanceTax_Sheet1.Cells(i, 4).Text = Val(objChildnode1.InnerText)
                                    End Select
                                Next

                            End If
                    End Select
                Next

            End If
            ' The handler runs whenever the ScheduleIT element exists, even if it is empty.
            ' Nothing is passed for both arguments.
            sprAdvanceTax_Change(Nothing, Nothing)
        End If


        'TDS2
        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then

                ' Uses the same sizing rule as the advance tax grid: more than three children
                ' resizes the grid to the child count, because i addresses the row.
                If objNode.ChildNodes.Count > 3 Then
                    sprTDS16A_Sheet1.RowCount = objNode.ChildNodes.Count
                End If
                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                        Continue For
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "TDSOthThanSalaryDtls"
                            If objChildNode.HasChildNodes Then
                                Dim objChildNode1 As XmlNode

                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildNode1 = objChildNode.ChildNodes(j)
                                    If objChildNode1 Is Nothing Then _
                                        Continue For
                                    Select Case objChildNode1.Name.Replace(strVar, "")
                                        Case "TDSCreditName"
                                            ' TDSCreditName holds a single code, read from its
                                            ' first child (the text node). "S" and "O" are
                                            ' expanded to the display strings the grid uses; any
                                            ' other code blanks the cell.
                                            If objChildNode1.ChildNodes(0).InnerText = "S" Then
                                                sprTDS16A_Sheet1.Cells(i, 0).Text = "S - Self"
                                            ElseIf objChildNode1.ChildNodes(0).InnerText = "O" Then
                                                sprTDS16A_Sheet1.Cells(i, 0).Text = "O - Other PAN"
                                            Else
                                                sprTDS16A_Sheet1.Cells(i, 0).Text = ""
                                            End If
                                        Case "PANofOtherPerson"
                                            sprTDS16A_Sheet1.Cells(i, 1).Text = objChildNode1.InnerText
                                        Case "TANOfDeductor"
                                            sprTDS16A_Sheet1.Cells(i, 2).Text = objChildNode1.InnerText
                                        Case "DeductedYr"
                                            sprTDS16A_Sheet1.Cells(i, 3).Text = objChildNode1.InnerText
                                        Case "BroughtFwdTDSAmt"
                                            sprTDS16A_Sheet1.Cells(i, 4).Text = objChildNode1.InnerText
                                        Case "TaxDeductCreditDtls"
                                            ' The nested credit details fill columns 5 to 11 by
                                            ' tag name. Tags not listed here are ignored.
                                            For k As Integer = 0 To objChildNode1.ChildNodes.Count - 1

                                                Select Case objChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "TaxDeductedOwnHands"
                                                        sprTDS16A_Sheet1.Cells(i, 5).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxDeductedIncome"
                                                        sprTDS16A_Sheet1.Cells(i, 6).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxDeductedTDS"
                                                        sprTDS16A_Sheet1.Cells(i, 7).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedOwnHands"
                                                        sprTDS16A_Sheet1.Cells(i, 8).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedIncome"
                                                        sprTDS16A_Sheet1.Cells(i, 9).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedTDS"
                                                        sprTDS16A_Sheet1.Cells(i, 10).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedSpouseOthPrsnPAN"
                                                        sprTDS16A_Sheet1.Cells(i, 11).Text = objChildNode1.ChildNodes(k).InnerText
                                                End Select

                                            Next
                                        Case "GrossAmount"
                                            sprTDS16A_Sheet1.Cells(i, 12).Text = objChildNode1.InnerText
                                        Case "HeadOfIncome"
                                            ' Head of income is set through Value, like the other
                                            ' coded columns.
                                            sprTDS16A_Sheet1.Cells(i, 13).Value = objChildNode1.InnerText
                                        Case "AmtCarriedFwd"
                                            sprTDS16A_Sheet1.Cells(i, 14).Text = objChildNode1.InnerText

                                    End Select
                                Next
                            End If
                        ' The schedule total is copied as text and is not recomputed from the rows
                        ' here.
                        Case "TotalTDSonOthThanSals"
                            txtTotalTDS2.Text = objChildNode.InnerText
                    End Select
                Next
            End If
        End If

        'TDS3
        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then
                If objNode.ChildNodes.Count > 3 Then
                    ' Uses the same positional sizing as TDS2: rows follow the child index i, and
                    ' the grid is resized only above three children.
                    sprTDS26QB_Sheet1.RowCount = objNode.ChildNodes.Count
                End If
                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                        Continue For
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "TDS3onOthThanSalDtls"
                            If objChildNode.HasChildNodes Then

                                Dim objChildNode1 As XmlNode
                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildNode1 = objChildNode.ChildNodes(j)
                                    If objChildNode1 Is Nothing Then _
                                        Continue For
                                    Select Case objChildNode1.Name.Replace(strVar, "")
                                        Case "TDSCreditName"
                                            ' Uses the same S/O expansion as TDS2. The first child
                                            ' of TDSCreditName carries the code.
                                            If objChildNode1.ChildNodes(0).InnerText = "S" Then
                                                sprTDS26QB_Sheet1.Cells(i, 0).Text = "S - Self"
                                            ElseIf objChildNode1.ChildNodes(0).InnerText = "O" Then
                                                sprTDS26QB_Sheet1.Cells(i, 0).Text = "O - Other PAN"
                                            Else
                                                sprTDS26QB_Sheet1.Cells(i, 0).Text = ""
                                            End If
                                        Case "PANofOtherPerson"
                                            sprTDS26QB_Sheet1.Cells(i, 1).Text = objChildNode1.InnerText
                                        Case "PANOfBuyerTenant"
                                            sprTDS26QB_Sheet1.Cells(i, 2).Text = objChildNode1.InnerText
                                        Case "DeductedYr"
                                            sprTDS26QB_Sheet1.Cells(i, 3).Text = objChildNode1.InnerText
                                        Case "BroughtFwdTDSAmt"
                                            sprTDS26QB_Sheet1.Cells(i, 4).Text = objChildNode1.InnerText
                                        Case "TaxDeductCreditDtls"
                                            For k As Integer = 0 To objChildNode1.ChildNodes.Count - 1
                                                Select Case objChildNode1.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "TaxDeductedOwnHands"
                                                        sprTDS26QB_Sheet1.Cells(i, 5).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxDeductedIncome"
                                                        sprTDS26QB_Sheet1.Cells(i, 6).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxDeductedTDS"
                                                        sprTDS26QB_Sheet1.Cells(i, 7).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedOwnHands"
                                                        sprTDS26QB_Sheet1.Cells(i, 8).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedIncome"
                                                        sprTDS26QB_Sheet1.Cells(i, 9).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedTDS"
                                                        sprTDS26QB_Sheet1.Cells(i, 10).Text = objChildNode1.ChildNodes(k).InnerText
                                                    Case "TaxClaimedSpouseOthPrsnPAN"
                                                        sprTDS26QB_Sheet1.Cells(i, 11).Text = objChildNode1.ChildNodes(k).InnerText
                                                End Select
                                            Next
                                        Case "GrossAmount"
                                            sprTDS26QB_Sheet1.Cells(i, 12).Text = objChildNode1.InnerText
                                        Case "HeadOfIncome"
                                            sprTDS26QB_Sheet1.Cells(i, 13).Value = objChildNode1.InnerText
                                        Case "AmtCarriedFwd"
                                            sprTDS26QB_Sheet1.Cells(i, 14).Text = objChildNode1.InnerText
                                    End Select
                                Next
                            End If
                        Case "TotalTDS3OnOthThanSal"
                            txtTotalTDS3.Text = objChildNode.InnerText
                    End Select
                Next
            End If
            ' Unlike the other handler calls, this one receives a real event-argument object for
            ' cell (0,0) on a fresh view of the TDS3 grid, so a handler that reads its arguments
            ' finds non-null values.
            sprTDS26QB_Change(New Object(), New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        End If

        'TCS
        objNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        If objNode IsNot Nothing Then
            If objNode.HasChildNodes Then
                ' Sizes the TCS grid the same way, since rows are taken from the child position i.
                If objNode.ChildNodes.Count > 3 Then
                    sprTCS_Sheet1.RowCount = objNode.ChildNodes.Count
                End If
                For i = 0 To objNode.ChildNodes.Count - 1
                    objChildNode = objNode.ChildNodes(i)
                    If objChildNode Is Nothing Then _
                        Continue For
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "TCSDetails"
                            If objChildNode.HasChildNodes Then

                                Dim objChildnode1 As XmlNode

                                For j As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    objChildnode1 = objChildNode.ChildNodes(j)
                                    If objChildnode1 Is Nothing Then _
                                       Continue For

                                    Select Case objChildnode1.Name.Replace(strVar, "")
                                        Case "EmployerOrDeductorOrCollectDetl"
                                            ' The collector details are read by position, not by
                                            ' tag: the first child fills column 0 and the second
                                            ' fills column 1. If a child is missing, the error is
                                            ' skipped and that cell stays unchanged.
                                            sprTCS_Sheet1.Cells(i, 0).Text = objChildnode1.ChildNodes(0).InnerText
                                            sprTCS_Sheet1.Cells(i, 1).Text = objChildnode1.ChildNodes(1).InnerText

                                        Case "DeductedYr"
                                            sprTCS_Sheet1.Cells(i, 2).Text = objChildnode1.InnerText

                                        Case "BroughtFwdTCSAmt"
                                            ' The TCS amounts are stored as numbers through Val,
                                            ' so empty or non-numeric text becomes 0.
                                            sprTCS_Sheet1.Cells(i, 3).Value = Val(objChildnode1.InnerText)
                                        Case "TotalTCS"
                                            sprTCS_Sheet1.Cells(i, 4).Value = Val(objChildnode1.InnerText)
                                        Case "AmtTCSClaimedThisYear"
                                            sprTCS_Sheet1.Cells(i, 5).Value = Val(objChildnode1.InnerText)
                                        Case "AmtCarriedFwd"
                                            sprTCS_Sheet1.Cells(i, 6).Value = Val(objChildnode1.InnerText)
                                    End Select
                                Next
                            End If
                    End Select
                Next

            End If
        End If


        'Import Schedule PTI
        objNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        ' If there is no PTI schedule, the method ends here and the PTI change handler below is
        ' never called. Any schedule handled after this point would also be skipped.
        If objNode Is Nothing Then
            Exit Sub
        End If
        ' Shared row counter for all PTI details. Each detail can produce several rows, one for
        ' each income item with a non-zero amount.
        Dim Row As Integer = 0
        If objNode.HasChildNodes Then
            For i = 0 To objNode.ChildNodes.Count - 1
                objChildNode = objNode.ChildNodes(i)
                If objChildNode Is Nothing Then _
               Continue For
                Select Case objChildNode.Name.Replace(strVar, "")
                    Case "SchedulePTIDtls"
                        If objChildNode.HasChildNodes Then
                            ' Name and PAN are captured from tags that must come before the income
                            ' tags in the detail. As locals inside the loop, they keep their last
                            ' values, so a detail without these tags reuses the previous detail's
                            ' name and PAN.
                            Dim sName, sPAN As String
                            ' Makes sure the current row exists before the detail is read. For
                            ' example, with RowCount 0 and Row 0, one row is added.
                            If Row >= sprPTI_Sheet1.RowCount Then
                                sprPTI_Sheet1.RowCount += 1
                            End If
                            For k As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                Dim objchildNode1 As XmlNode = objChildNode.ChildNodes(k)
                                If objchildNode1 Is Nothing Then _
                              Continue For
                                Select Case objchildNode1.Name.Replace(strVar, "")
                                    Case "BusinessName"
                                        sName = objchildNode1.InnerText
                                    Case "BusinessPAN"
                                        sPAN = objchildNode1.InnerText
                                    Case "IncFromHP"
                                        ' Each income case grows the grid when Row reaches its
                                        ' last row, keeping one spare row. This happens before the
                                        ' zero test, so a skipped zero amount can still add an
                                        ' empty row.
                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                            sprPTI_Sheet1.RowCount += 1
                                        End If
                                        ' The amount and the second figure are read by position,
                                        ' as the first and second children. An amount whose Val is
                                        ' 0, including non-numeric text, produces no row and does
                                        ' not advance Row.
                                        If Val(objchildNode1.ChildNodes(0).InnerText) <> 0 Then
                                            sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                            sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                            sprPTI_Sheet1.Cells(Row, 2).Text = "House Property"
                                            sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode1.ChildNodes(0).InnerText
                                            sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode1.ChildNodes(1).InnerText
                                            Row += 1
                                        End If
                                    Case "CapitalGainsPTI"
                                        If objChildNode.HasChildNodes Then
                                            ' Walks the capital-gains children and writes one row
                                            ' each for the short-term and long-term entries whose
                                            ' first figure is non-zero.
                                            For k1 As Integer = 0 To objchildNode1.ChildNodes.Count - 1
                                                Dim objchildNode2 As XmlNode = objchildNode1.ChildNodes(k1)
                                                If objchildNode1 Is Nothing Then _
                                              Continue For
                                                Select Case objchildNode2.Name.Replace(strVar, "")
                                                    Case "ShortTermCG"
                                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If
                                                        ' Same positional rule as house property: the first
                                                        ' child is the amount, the second fills column 5,
                                                        ' and the row is labelled with the gain type.
                                                        If Val(objchildNode2.ChildNodes(0).InnerText) <> 0 Then
                                                            sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                                            sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                                            sprPTI_Sheet1.Cells(Row, 2).Text = "Short Term Capital Gain"
                                                            sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode2.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode2.ChildNodes(1).InnerText
                                                            Row += 1
                                                        End If
                                                    Case "LongTermCG"
                                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If
                                                        If Val(objchildNode2.ChildNodes(0).InnerText) <> 0 Then
                                                            sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                                            sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                                            sprPTI_Sheet1.Cells(Row, 2).Text = "Long Term Capital Gain"
                                                            sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode2.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode2.ChildNodes(1).InnerText
                                                            Row += 1
                                                        End If

                                                End Select

                                            Next
                                        End If
                                    Case "IncClmdPTI"
                                        If objChildNode.HasChildNodes Then
                                            For k1 As Integer = 0 To objchildNode1.ChildNodes.Count - 1
                                                Dim objchildNode2 As XmlNode = objchildNode1.ChildNodes(k1)
                                                If objchildNode1 Is Nothing Then _
                                                    Continue For
                                                Select Case objchildNode2.Name.Replace(strVar, "")
                                                    ' Each claimed-income entry is handled like the
                                                    ' other income items, labelled with the tag name
                                                    ' itself.
                                                    Case "Sec23FBB"

                                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If
                                                        If Val(objchildNode2.ChildNodes(0).InnerText) <> 0 Then
                                                            sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                                            sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                                            sprPTI_Sheet1.Cells(Row, 2).Text = "Sec23FBB"
                                                            sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode2.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode2.ChildNodes(1).InnerText
                                                            Row += 1

                                                        End If
                                                    Case "SecBIncExmptDtl"

                                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If

                                                        If objchildNode2.HasChildNodes Then
                                                            ' For the section B details, the first child fills
                                                            ' column 3 and the second child holds the figures.
                                                            ' The first and second children of that node go to
                                                            ' columns 4 and 5, and the zero test is applied to
                                                            ' the first.
                                                            Dim objchildNode3 As XmlNode = objchildNode2.ChildNodes(1)
                                                            If Val(objchildNode3.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode3.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode3.ChildNodes(1).InnerText
                                                                sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                                                sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                                                sprPTI_Sheet1.Cells(Row, 2).Text = "SectionBIncomeExmptDetails"
                                                                sprPTI_Sheet1.Cells(Row, 3).Text = objchildNode2.ChildNodes(0).InnerText
                                                                Row += 1
                                                            End If
                                                        End If
                                                    Case "SecCIncExmptDtl"


                                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If

                                                        If objchildNode2.HasChildNodes Then
                                                            Dim objchildNode3 As XmlNode = objchildNode2.ChildNodes(1)
                                                            ' Uses the same nested layout as section B: column 3
                                                            ' comes from the first child, and the amounts come
                                                            ' from the first two children of the second child.
                                                            If Val(objchildNode3.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode3.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode3.ChildNodes(1).InnerText
                                                                sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                                                sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                                                sprPTI_Sheet1.Cells(Row, 2).Text = "SectionCIncomeExmptDetails"
                                                                sprPTI_Sheet1.Cells(Row, 3).Text = objchildNode2.ChildNodes(0).InnerText
                                                                Row += 1
                                                            End If
                                                        End If

                                                End Select

                                            Next
                                        End If

                                    Case "IncOthSrc"
                                        If Row >= sprPTI_Sheet1.RowCount - 1 Then
                                            sprPTI_Sheet1.RowCount += 1
                                        End If

                                        ' Other-source income follows the house-property pattern:
                                        ' the first two children give the amount columns, and a
                                        ' zero amount adds no row.
                                        If Val(objchildNode1.ChildNodes(0).InnerText) <> 0 Then
                                            sprPTI_Sheet1.Cells(Row, 0).Text = sName
                                            sprPTI_Sheet1.Cells(Row, 1).Text = sPAN
                                            sprPTI_Sheet1.Cells(Row, 2).Text = "Other Sources"
                                            sprPTI_Sheet1.Cells(Row, 4).Text = objchildNode1.ChildNodes(0).InnerText
                                            sprPTI_Sheet1.Cells(Row, 5).Text = objchildNode1.ChildNodes(1).InnerText
                                            Row += 1
                                        End If

                                End Select
                            Next

                        End If

                End Select
            Next

        End If
        ' Refreshes the PTI grid's derived values after all rows are written. This is reached only
        ' when the PTI schedule exists, and Nothing is passed for both arguments.
        sprPTI_Change(Nothing, Nothing)
    End Sub
End Class
