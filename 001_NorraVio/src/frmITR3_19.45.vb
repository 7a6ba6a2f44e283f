' Loads the SPI, SI, IF, EI, IT, TDS1, TDS2, TDS3, TCS and PTI schedule sections of an XML return
' document into this form's spreadsheet grids and text boxes. Each section is found with a "//"
' XPath search built from the prefix text strVar plus the schedule element name. Each child
' element name has strVar removed before a Select Case maps it to a grid cell or a text box. The
' sections are processed one after another in a fixed order, and a missing section is simply
' skipped, except that a missing SchedulePTI ends the routine before the two closing
' change-handler calls. The RowIndex counter is shared between Schedule IF and Schedule PTI, and
' the business name and PAN captured in PTI are reused across the rows written after them.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO.StringReader
Imports FarPoint.Win.Spread
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes an already loaded document, the prefix text that element names are built with, and a
    ''' namespace manager passed to every SelectSingleNode call. All grids and text boxes are
    ''' written in place. Nothing here clears existing cell contents before writing, so cells the
    ''' XML does not mention keep whatever they already held.
    ''' </summary>
    Private Sub ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(ByRef XmlDoc As XmlDocument, strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' Hold the business name and PAN read from a SchedulePTIDtls entry. They are copied into
        ' every PTI row written after them and stay in effect until the next BusinessName or
        ' BusinessPAN element replaces them.
        Dim BusName As String, BusPAN As String
        ' Under On Error Resume Next, a runtime error skips only the failing statement and the
        ' import carries on. Examples are reading InnerText of a child that is absent, or a
        ' DateDep text that CDate cannot parse. A failed cell write leaves that cell as it was.
        On Error Resume Next

        Dim i As Integer, RowIndex As Integer


        'Schedule SPI
        Dim NodeEle As System.Xml.XmlNode = Nothing
        ' The "//" XPath returns the first ScheduleSPI element anywhere in the document, and only
        ' that one element is read.
        Dim ChildNode As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSPI", nsmgr)
        Dim tchildNode As System.Xml.XmlNode
        ' Every section below follows this pattern: an absent section does nothing (the empty If
        ' branch only routes control past it), and a present one is walked child by child.
        If ChildNode Is Nothing Then
        Else
            If ChildNode.HasChildNodes = True Then
                ' The grid is resized to the child count only when there are more than three
                ' children. For example, 5 children set 5 rows, while 2 children leave the current
                ' row count unchanged.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprMinorIncome_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If

                ' The target row is the child's position i within ScheduleSPI, not a count of
                ' SpecifiedPerson entries. Any other child element therefore still uses up a row
                ' index.
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)

                    'Populate Grid Value
                    If Not (NodeEle Is Nothing) Then
                        ' Removing strVar from the element name leaves the bare name that the Case
                        ' labels compare against. The same step is repeated at every level below.
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "SpecifiedPerson"
                                If NodeEle.HasChildNodes = True Then
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        tchildNode = NodeEle.ChildNodes(j)
                                        ' Keeps at least one spare row below the row being filled.
                                        ' With RowCount 3 and i = 2, the test 2 >= 2 adds a fourth
                                        ' row; later fields of the same person then see 2 >= 3 and
                                        ' add nothing.
                                        If i >= sprMinorIncome_Sheet1.RowCount - 1 Then sprMinorIncome_Sheet1.RowCount += 1
                                        If Not (tchildNode Is Nothing) Then
                                            ' Fields are matched by name, so their order inside
                                            ' SpecifiedPerson does not matter, and names not
                                            ' listed here are ignored.
                                            Select Case tchildNode.Name.Replace(strVar, "")
                                                Case "SpecifiedPersonName"
                                                    sprMinorIncome_Sheet1.Cells(i, 0).Text = tchildNode.InnerText
                                                Case "PANofSpecPerson"
                                                    sprMinorIncome_Sheet1.Cells(i, 1).Text = tchildNode.InnerText
                                                Case "ReltnShip"
                                                    sprMinorIncome_Sheet1.Cells(i, 2).Text = tchildNode.InnerText
                                                Case "AmtIncluded"
                                                    sprMinorIncome_Sheet1.Cells(i, 3).Text = tchildNode.InnerText
                                                Case "HeadIncIncluded"
                                                    ' The head-of-income column is assigned through
                                                    ' Value instead of Text, as are the flag and head
                                                    ' columns in later sections, so the raw code from
                                                    ' the XML is stored as the cell's value.
                                                    sprMinorIncome_Sheet1.Cells(i, 4).Value = tchildNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If

                        End Select
                    End If
                Next
            End If
        End If

        'Schedule SI
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        ' Schedule SI rows are numbered apart from their XML position. RowIndex1 advances only
        ' after a SplCodeRateTax element that has children, so the total and other siblings take
        ' no row.
        If ChildNode Is Nothing Then
        Else
            Dim RowIndex1 As Integer = 0
            If ChildNode.HasChildNodes = True Then
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)

                    'Populate Grid Value
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "SplCodeRateTax"
                                If NodeEle.HasChildNodes Then
                                    ' Grows the grid by exactly one row when the next row would
                                    ' fall past the end. Unlike the RowCount - 1 tests in SPI and
                                    ' EI, no spare row is kept: with RowCount 2, RowIndex1 = 2
                                    ' adds a third row and RowIndex1 = 1 adds none.
                                    If RowIndex1 >= sprIncChargebleIT3_Sheet1.RowCount Then sprIncChargebleIT3_Sheet1.RowCount += 1

                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        tchildNode = NodeEle.ChildNodes(j)
                                        If Not (tchildNode Is Nothing) Then
                                            Select Case tchildNode.Name.Replace(strVar, "")
                                                Case "SecCode"
                                                    sprIncChargebleIT3_Sheet1.Cells(RowIndex1, 0).Value = tchildNode.InnerText
                                                Case "SplRatePercent"
                                                    ' The percent is stored as a fraction: Val("18") /
                                                    ' 100 gives 0.18, Val("7.5") / 100 gives 0.075, and
                                                    ' non-numeric text gives 0. Option Strict Off lets
                                                    ' the resulting Double be assigned to Text as a
                                                    ' string.
                                                    sprIncChargebleIT3_Sheet1.Cells(RowIndex1, 1).Text = Val(tchildNode.InnerText) / 100
                                                Case "SplRateInc"
                                                    sprIncChargebleIT3_Sheet1.Cells(RowIndex1, 2).Text = tchildNode.InnerText
                                                Case "SplRateIncTax"
                                                    sprIncChargebleIT3_Sheet1.Cells(RowIndex1, 3).Text = tchildNode.InnerText
                                                Case "SplTaxIncome"
                                                    sprIncChargebleIT3_Sheet1.Cells(RowIndex1, 4).Text = tchildNode.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' Moves to the next row only once all fields of this rate
                                    ' entry have been written.
                                    RowIndex1 += 1
                                End If
                            Case "TotSplRateIncTax"
                                ' The total is copied from the section as given, not summed from
                                ' the grid rows.
                                txtSITotInc.Text = NodeEle.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule IF
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIF", nsmgr)
        ' RowIndex is reset here even when ScheduleIF is missing. It is not reset again before
        ' Schedule PTI, which continues from whatever value this section leaves.
        RowIndex = 0
        If ChildNode Is Nothing Then
        Else
            If ChildNode.HasChildNodes = True Then
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)

                    'Populate Grid Value
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "PartnerFirmDetails"
                                If NodeEle.HasChildNodes = True Then
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        tchildNode = NodeEle.ChildNodes(j)
                                        If Not (tchildNode Is Nothing) Then
                                            ' This test sits inside the field loop, but RowIndex
                                            ' changes only after that loop, so in practice only
                                            ' the first field of each firm can grow the grid. No
                                            ' spare row is kept.
                                            If RowIndex >= sprSchIFPartenerDetail_Sheet1.RowCount Then sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                            Select Case tchildNode.Name.Replace(strVar, "")
                                                Case "FirmName"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 0).Text = tchildNode.InnerText
                                                Case "FirmPAN"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 1).Text = tchildNode.InnerText
                                                Case "IsLiableToAudit"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 2).Text = tchildNode.InnerText
                                                Case "Sec92EFirmFlag"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 3).Text = tchildNode.InnerText
                                                Case "ProfitSharePercent"
                                                    ' The profit-share percent becomes a fraction the
                                                    ' same way as in SI: Val("25") / 100 writes 0.25.
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 4).Text = Val(tchildNode.InnerText) / 100
                                                Case "ProfitShareAmt"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 5).Text = tchildNode.InnerText
                                                Case "FirmCapBalOn31Mar"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(RowIndex, 6).Text = tchildNode.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' RowIndex counts the PartnerFirmDetails entries that had
                                    ' children. After three such firms it is 3, and
                                    ' txtNumberOfFirms shows 3.
                                    RowIndex += 1
                                    txtNumberOfFirms.Text = RowIndex
                                End If
                            Case "TotalProfitShareAmt"
                                txtTotalAmtOfShare.Text = NodeEle.InnerText
                            Case "TotalFirmCapBalOn31Mar"
                                txtCapitalBalance.Text = NodeEle.InnerText

                        End Select
                    End If
                Next
            End If
            ' Written again after the loop so the box shows the final count, or 0 when ScheduleIF
            ' exists but holds no PartnerFirmDetails entry with children.
            txtNumberOfFirms.Text = RowIndex
        End If

        'Shedule EI

        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        ' Schedule EI mixes single values, copied straight to text boxes, with three repeated
        ' groups (ExcNetAgriInc, OthersInc, IncNotChrgblAsPerDTAA) whose entries become rows in
        ' their own grids.
        If ChildNode Is Nothing Then
        Else


            If ChildNode.HasChildNodes = True Then
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)

                    'Populate Grid Value
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "InterestInc"
                                txtInterestExmptIncome.Text = NodeEle.InnerText
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = NodeEle.InnerText
                            Case "GrossAgriRecpt"
                                txtNetAgriIncome.Text = NodeEle.InnerText
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = NodeEle.InnerText
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = NodeEle.InnerText
                            Case "NetAgriIncOrOthrIncRule7"
                                txtGrossAgri.Text = NodeEle.InnerText
                            ' Each child of ExcNetAgriInc is one land entry. Its position j is the
                            ' row, and its own children fill columns 0 to 4 by name. The entries
                            ' themselves are not tested for Nothing before use.
                            Case "ExcNetAgriInc"
                                Dim AgriNode As System.Xml.XmlNode
                                If NodeEle.HasChildNodes Then
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        AgriNode = NodeEle.ChildNodes(j)
                                        ' This uses the same spare-row rule as SPI: with RowCount
                                        ' 2 and j = 1, the test 1 >= 1 adds a third row.
                                        If j >= sprEIagri_Sheet1.RowCount - 1 Then sprEIagri_Sheet1.RowCount += 1

                                        ' The two flag columns (3 and 4) are set through Value,
                                        ' and the district, pin and measurement columns through
                                        ' Text.
                                        For k = 0 To AgriNode.ChildNodes.Count - 1
                                            Select Case AgriNode.ChildNodes(k).Name.Replace(strVar, "")
                                                Case "NameOfDistrict"
                                                    sprEIagri_Sheet1.Cells(j, 0).Text = AgriNode.ChildNodes(k).InnerText
                                                Case "PinCode"
                                                    sprEIagri_Sheet1.Cells(j, 1).Text = AgriNode.ChildNodes(k).InnerText
                                                Case "MeasurementOfLand"
                                                    sprEIagri_Sheet1.Cells(j, 2).Text = AgriNode.ChildNodes(k).InnerText
                                                Case "AgriLandOwnedFlag"
                                                    sprEIagri_Sheet1.Cells(j, 3).Value = AgriNode.ChildNodes(k).InnerText
                                                Case "AgriLandIrrigatedFlag"
                                                    sprEIagri_Sheet1.Cells(j, 4).Value = AgriNode.ChildNodes(k).InnerText
                                            End Select
                                        Next
                                    Next
                                End If
                            ' Unlike ExcNetAgriInc, there is no HasChildNodes test here. An empty
                            ' OthersInc gives a loop from 0 to -1, which makes no passes, so the
                            ' outcome is the same.
                            Case "OthersInc"
                                Dim OtherNode As System.Xml.XmlNode
                                For j = 0 To NodeEle.ChildNodes.Count - 1
                                    OtherNode = NodeEle.ChildNodes(j)
                                    ' The other-exempt grid keeps one spare row below row j, by
                                    ' the same RowCount - 1 test.
                                    If j >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then sprOtherExemptDetails_Sheet1.RowCount += 1

                                    For k = 0 To OtherNode.ChildNodes.Count - 1
                                        Select Case OtherNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "NatureDesc"
                                                sprOtherExemptDetails_Sheet1.Cells(j, 0).Value = OtherNode.ChildNodes(k).InnerText
                                            Case "OthAmount"
                                                sprOtherExemptDetails_Sheet1.Cells(j, 1).Text = OtherNode.ChildNodes(k).InnerText
                                            Case "OthNatOfInc"
                                                sprOtherExemptDetails_Sheet1.Cells(j, 2).Text = OtherNode.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                Next
                            Case "Others"
                                txtOtherExemptIncome.Text = NodeEle.InnerText

                            ' Each DTAA entry maps amount, nature, country name, country code,
                            ' article, head of income and TRC flag to columns 0 to 6, with the
                            ' last two set through Value.
                            Case "IncNotChrgblAsPerDTAA"
                                Dim IncNotChrgblAsPerDTAAomeNode As System.Xml.XmlNode
                                For j = 0 To NodeEle.ChildNodes.Count - 1
                                    IncNotChrgblAsPerDTAAomeNode = NodeEle.ChildNodes(j)
                                    ' The DTAA grid is grown by the same spare-row rule, with its
                                    ' row taken from the entry's position j.
                                    If j >= sprEmtDTAA_Sheet1.RowCount - 1 Then sprEmtDTAA_Sheet1.RowCount += 1

                                    For k = 0 To IncNotChrgblAsPerDTAAomeNode.ChildNodes.Count - 1
                                        Select Case IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "AmountOfIncome"
                                                sprEmtDTAA_Sheet1.Cells(j, 0).Text = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                            Case "NatureOfIncome"
                                                sprEmtDTAA_Sheet1.Cells(j, 1).Text = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                            Case "CountryName"
                                                sprEmtDTAA_Sheet1.Cells(j, 2).Text = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                            Case "CountryCode"
                                                sprEmtDTAA_Sheet1.Cells(j, 3).Text = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                            Case "ArticleOfDTAA"
                                                sprEmtDTAA_Sheet1.Cells(j, 4).Text = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                            Case "HeadOfIncome"
                                                sprEmtDTAA_Sheet1.Cells(j, 5).Value = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                            Case "TRCFlag"
                                                sprEmtDTAA_Sheet1.Cells(j, 6).Value = IncNotChrgblAsPerDTAAomeNode.ChildNodes(k).InnerText
                                        End Select
                                    Next
                                Next
                            ' These text boxes take their figures from the section's own elements;
                            ' nothing here recomputes them from the grids.
                            Case "IncNotChrgblToTax"
                                txtExemptDTAA.Text = NodeEle.InnerText
                            Case "PassThrIncNotChrgblTax"
                                txtExemptPass.Text = NodeEle.InnerText
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = NodeEle.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule IT
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If ChildNode Is Nothing Then
        Else

            If ChildNode.HasChildNodes = True Then
                ' The advance-tax grid is resized by the same more-than-three rule as SPI. There
                ' is no per-row grow test in this section, so the row count comes only from this
                ' resize or from what the grid already had.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprAdvanceTax_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                ' The row is the child's position i, so TaxPayment entries land on rows matching
                ' their order among all children of ScheduleIT.
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "TaxPayment"
                                If NodeEle.HasChildNodes Then
                                    Dim NodeSEle As System.Xml.XmlNode
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        NodeSEle = NodeEle.ChildNodes(j)
                                        If Not (NodeSEle Is Nothing) Then
                                            Select Case NodeSEle.Name.Replace(strVar, "")
                                                Case "PaymentType"
                                                    sprAdvanceTax_Sheet1.Cells(i, 0).Text = NodeSEle.InnerText
                                                Case "BSRCode"
                                                    sprAdvanceTax_Sheet1.Cells(i, 1).Text = NodeSEle.InnerText
                                                Case "DateDep"
                                                    ' CDate parses the XML text by the current culture's
                                                    ' rules, and Format rewrites it as a two-digit day
                                                    ' and month followed by a four-digit year, separated
                                                    ' by slashes. Text that CDate cannot parse raises an
                                                    ' error that On Error Resume Next absorbs, so the
                                                    ' cell keeps its old content.
                                                    sprAdvanceTax_Sheet1.Cells(i, 2).Text = Format(CDate(NodeSEle.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    sprAdvanceTax_Sheet1.Cells(i, 3).Text = NodeSEle.InnerText
                                                Case "Amt"
                                                    sprAdvanceTax_Sheet1.Cells(i, 4).Text = NodeSEle.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule TDS1
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS1", nsmgr)
        If ChildNode Is Nothing Then
        Else

            If ChildNode.HasChildNodes = True Then
                ' The salary TDS grid is sized by the same more-than-three rule, and each
                ' TDSonSalary entry writes to row i, its position in ScheduleTDS1.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprTDS16_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "TDSonSalary"
                                If NodeEle.HasChildNodes = True Then
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        tchildNode = NodeEle.ChildNodes(j)

                                        If Not (tchildNode Is Nothing) Then
                                            Select Case tchildNode.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The deductor detail is read by position, not by
                                                    ' name. Its first child goes to column 0 and its
                                                    ' second to column 1, so swapping their order in the
                                                    ' XML swaps the columns.
                                                    sprTDS16_Sheet1.Cells(i, 0).Text = tchildNode.ChildNodes(0).InnerText
                                                    sprTDS16_Sheet1.Cells(i, 1).Text = tchildNode.ChildNodes(1).InnerText
                                                Case "IncChrgSal"
                                                    sprTDS16_Sheet1.Cells(i, 2).Text = tchildNode.InnerText
                                                Case "TotalTDSSal"
                                                    sprTDS16_Sheet1.Cells(i, 3).Text = tchildNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule TDS2
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If ChildNode Is Nothing Then
        Else

            If ChildNode.HasChildNodes = True Then
                ' Same sizing rule for the non-salary TDS grid. Rows follow child position, and
                ' the TotalTDSonOthThanSals sibling also uses up a position without writing a row.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprTDS16A_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "TDSOthThanSalaryDtls"
                                If NodeEle.HasChildNodes = True Then
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        tchildNode = NodeEle.ChildNodes(j)

                                        If Not (tchildNode Is Nothing) Then
                                            Select Case tchildNode.Name.Replace(strVar, "")
                                                Case "TDSCreditName"
                                                    ' Only the first child of TDSCreditName is checked.
                                                    ' "S" shows as "S - Self" and "O" as "O - Other
                                                    ' PAN". Any other value, including lower case such
                                                    ' as "s" under the default binary comparison, blanks
                                                    ' the cell.
                                                    If tchildNode.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS16A_Sheet1.Cells(i, 0).Text = "S - Self"
                                                    ElseIf tchildNode.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS16A_Sheet1.Cells(i, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS16A_Sheet1.Cells(i, 0).Text = ""
                                                    End If

                                                Case "PANofOtherPerson"
                                                    sprTDS16A_Sheet1.Cells(i, 1).Text = tchildNode.InnerText
                                                Case "TANOfDeductor"
                                                    sprTDS16A_Sheet1.Cells(i, 2).Text = tchildNode.InnerText
                                                Case "DeductedYr"
                                                    sprTDS16A_Sheet1.Cells(i, 3).Text = tchildNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS16A_Sheet1.Cells(i, 4).Text = tchildNode.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    ' The nested credit details fill columns 5 to 11 by
                                                    ' element name, so their order inside
                                                    ' TaxDeductCreditDtls does not matter.
                                                    For k = 0 To tchildNode.ChildNodes.Count - 1
                                                        Select Case tchildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(i, 5).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS16A_Sheet1.Cells(i, 6).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxDeductedTDS"
                                                                sprTDS16A_Sheet1.Cells(i, 7).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS16A_Sheet1.Cells(i, 8).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS16A_Sheet1.Cells(i, 9).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedTDS"
                                                                sprTDS16A_Sheet1.Cells(i, 10).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS16A_Sheet1.Cells(i, 11).Text = tchildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                Case "GrossAmount"
                                                    sprTDS16A_Sheet1.Cells(i, 12).Text = tchildNode.InnerText
                                                Case "HeadOfIncome"
                                                    ' Head of income is set through Value, as in the
                                                    ' other grids, while every other column here uses
                                                    ' Text.
                                                    sprTDS16A_Sheet1.Cells(i, 13).Value = tchildNode.InnerText
                                                Case "AmtCarriedFwd"
                                                    sprTDS16A_Sheet1.Cells(i, 14).Text = tchildNode.InnerText

                                            End Select

                                        End If
                                    Next
                                End If

                            ' The section total goes to its own text box and is not derived from
                            ' the grid.
                            Case "TotalTDSonOthThanSals"
                                txtTDS16A.Text = NodeEle.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule TDS3
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        If ChildNode Is Nothing Then
        Else

            If ChildNode.HasChildNodes = True Then
                ' Schedule TDS3 is read exactly like TDS2, with the same column layout, except
                ' that column 2 holds PANOfBuyerTenant in place of the deductor TAN.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprTDS26QB_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "TDS3onOthThanSalDtls"
                                If NodeEle.HasChildNodes = True Then
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        tchildNode = NodeEle.ChildNodes(j)
                                        If Not (tchildNode Is Nothing) Then
                                            Select Case tchildNode.Name.Replace(strVar, "")
                                                Case "TDSCreditName"
                                                    ' The same S/O mapping as TDS2 applies, and any
                                                    ' other first-child value blanks column 0.
                                                    If tchildNode.ChildNodes(0).InnerText = "S" Then
                                                        sprTDS26QB_Sheet1.Cells(i, 0).Text = "S - Self"
                                                    ElseIf tchildNode.ChildNodes(0).InnerText = "O" Then
                                                        sprTDS26QB_Sheet1.Cells(i, 0).Text = "O - Other PAN"
                                                    Else
                                                        sprTDS26QB_Sheet1.Cells(i, 0).Text = ""
                                                    End If
                                                Case "PANofOtherPerson"
                                                    sprTDS26QB_Sheet1.Cells(i, 1).Text = tchildNode.InnerText
                                                Case "PANOfBuyerTenant"
                                                    sprTDS26QB_Sheet1.Cells(i, 2).Text = tchildNode.InnerText
                                                Case "DeductedYr"
                                                    sprTDS26QB_Sheet1.Cells(i, 3).Text = tchildNode.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS26QB_Sheet1.Cells(i, 4).Text = tchildNode.InnerText
                                                Case "TaxDeductCreditDtls"
                                                    For k = 0 To tchildNode.ChildNodes.Count - 1
                                                        Select Case tchildNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "TaxDeductedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(i, 5).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxDeductedIncome"
                                                                sprTDS26QB_Sheet1.Cells(i, 6).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxDeductedTDS"
                                                                sprTDS26QB_Sheet1.Cells(i, 7).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedOwnHands"
                                                                sprTDS26QB_Sheet1.Cells(i, 8).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedIncome"
                                                                sprTDS26QB_Sheet1.Cells(i, 9).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedTDS"
                                                                sprTDS26QB_Sheet1.Cells(i, 10).Text = tchildNode.ChildNodes(k).InnerText
                                                            Case "TaxClaimedSpouseOthPrsnPAN"
                                                                sprTDS26QB_Sheet1.Cells(i, 11).Text = tchildNode.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                Case "GrossAmount"
                                                    sprTDS26QB_Sheet1.Cells(i, 12).Text = tchildNode.InnerText
                                                Case "HeadOfIncome"
                                                    sprTDS26QB_Sheet1.Cells(i, 13).Value = tchildNode.InnerText
                                                Case "AmtCarriedFwd"
                                                    sprTDS26QB_Sheet1.Cells(i, 14).Text = tchildNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If

                            ' This total is copied from its element into txtSellerTDS.
                            Case "TotalTDS3OnOthThanSal"
                                txtSellerTDS.Text = NodeEle.InnerText
                        End Select
                    End If
                Next
            End If
            ' The grid's change handler is invoked directly once TDS3 has been loaded, with a new
            ' plain Object as sender and a ChangeEventArgs built on a new SpreadView over
            ' sprTDS26QB for cell (0, 0). Because the call sits inside the Else, it runs whenever
            ' ScheduleTDS3 exists, even if that element has no children.
            Call sprTDS26QB_Change(New Object, New ChangeEventArgs(New SpreadView(sprTDS26QB), 0, 0))
        End If

        'Schedule TCS
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        If ChildNode Is Nothing Then
        Else

            If ChildNode.HasChildNodes = True Then
                If ChildNode.ChildNodes.Count > 3 Then
                    ' The TCS grid follows the same more-than-three sizing rule and position-based
                    ' rows as the TDS1 grid.
                    sprTCS_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i = 0 To ChildNode.ChildNodes.Count - 1
                    NodeEle = ChildNode.ChildNodes(i)
                    If Not (NodeEle Is Nothing) Then
                        Select Case NodeEle.Name.Replace(strVar, "")
                            Case "TCS"
                                If NodeEle.HasChildNodes = True Then
                                    Dim TDSNodeEle As System.Xml.XmlNode
                                    For j = 0 To NodeEle.ChildNodes.Count - 1
                                        TDSNodeEle = NodeEle.ChildNodes(j)
                                        If Not (TDSNodeEle Is Nothing) Then
                                            Select Case TDSNodeEle.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' As in TDS1, the collector detail is read by
                                                    ' position: the first child goes to column 0 and the
                                                    ' second to column 1.
                                                    sprTCS_Sheet1.Cells(i, 0).Text = TDSNodeEle.ChildNodes(0).InnerText
                                                    sprTCS_Sheet1.Cells(i, 1).Text = TDSNodeEle.ChildNodes(1).InnerText
                                                Case "DeductedYr"
                                                    sprTCS_Sheet1.Cells(i, 2).Text = TDSNodeEle.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTCS_Sheet1.Cells(i, 3).Text = TDSNodeEle.InnerText
                                                Case "TotalTCS"
                                                    sprTCS_Sheet1.Cells(i, 4).Text = TDSNodeEle.InnerText
                                                Case "AmtTCSClaimedThisYear"
                                                    sprTCS_Sheet1.Cells(i, 5).Text = TDSNodeEle.InnerText
                                                Case "AmtCarriedFwd"
                                                    sprTCS_Sheet1.Cells(i, 6).Text = TDSNodeEle.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'schedule PTI
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        ' A missing SchedulePTI leaves the routine here. In that case neither of the two
        ' change-handler calls at the end runs, although every earlier section has already been
        ' loaded.
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        ' Each SchedulePTIDtls entry yields one row per listed income line whose first value is
        ' non-zero: house property, short-term and long-term capital gains, Sec23FBB, section B
        ' and C exempt details, and other sources. Each row is labelled in column 2 and carries
        ' the current business name and PAN.
        If ChildNode.HasChildNodes = True Then
            For i = 0 To ChildNode.ChildNodes.Count - 1
                NodeEle = ChildNode.ChildNodes(i)
                If Not (NodeEle Is Nothing) Then
                    Select Case NodeEle.Name.Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            If NodeEle.HasChildNodes Then
                                ' RowIndex still holds the firm count left by Schedule IF, or 0 if
                                ' that section was missing or had no firms, so PTI rows start at
                                ' that index rather than at 0. This entry-level test keeps no
                                ' spare row.
                                If RowIndex >= sprPTI_Sheet1.RowCount Then sprPTI_Sheet1.RowCount += 1
                                For j = 0 To NodeEle.ChildNodes.Count - 1
                                    Dim NodeSEle As System.Xml.XmlNode
                                    NodeSEle = NodeEle.ChildNodes(j)
                                    If Not (NodeSEle Is Nothing) Then
                                        Select Case NodeSEle.Name.Replace(strVar, "")
                                            ' BusinessName and BusinessPAN must come before the
                                            ' income elements of the same entry to appear on that
                                            ' entry's rows. Otherwise those rows get the previous
                                            ' entry's values, or Nothing for the first entry.
                                            Case "BusinessName"
                                                BusName = NodeSEle.InnerText
                                            Case "BusinessPAN"
                                                BusPAN = NodeSEle.InnerText
                                            ' The spare-row test runs before the non-zero check,
                                            ' so a row can be added even when nothing is written.
                                            ' If the first child's amount is Val 0 (for example
                                            ' "0" or "abc"), no cells are set and RowIndex stays
                                            ' put. Otherwise the first child goes to column 4 and
                                            ' the second to column 5.
                                            Case "IncFromHP"
                                                If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                If Val(NodeSEle.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                    sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                    sprPTI_Sheet1.Cells(RowIndex, 2).Text = "House Property"
                                                    sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSEle.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSEle.ChildNodes(1).InnerText
                                                    RowIndex += 1
                                                End If
                                            Case "CapitalGainsPTI"
                                                ' CapitalGainsPTI is a container: its ShortTermCG
                                                ' and LongTermCG children each produce their own row
                                                ' with the same non-zero rule. The guard tests the
                                                ' entry node, not this container.
                                                If NodeEle.HasChildNodes Then
                                                    For k = 0 To NodeSEle.ChildNodes.Count - 1
                                                        Dim NodeSSEle As System.Xml.XmlNode
                                                        NodeSSEle = NodeSEle.ChildNodes(k)

                                                        If Not (NodeSEle Is Nothing) Then
                                                            Select Case NodeSSEle.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    ' For a short-term gain of "5000" followed by a
                                                                    ' second value, the row gets the name, PAN, "Short
                                                                    ' Term Capital Gain", 5000 in column 4 and the
                                                                    ' second value in column 5, then RowIndex moves on
                                                                    ' by one.
                                                                    If Val(NodeSSEle.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                                        sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                                        sprPTI_Sheet1.Cells(RowIndex, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSSEle.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSSEle.ChildNodes(1).InnerText
                                                                        RowIndex += 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(NodeSSEle.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                                        sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                                        sprPTI_Sheet1.Cells(RowIndex, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSSEle.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSSEle.ChildNodes(1).InnerText
                                                                        RowIndex += 1
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            Case "IncClmdPTI"
                                                ' IncClmdPTI is another container. Sec23FBB follows
                                                ' the simple two-value pattern, while the section B
                                                ' and C details nest their amounts one level deeper.
                                                If NodeEle.HasChildNodes Then
                                                    For k = 0 To NodeSEle.ChildNodes.Count - 1
                                                        Dim NodeSSEle As System.Xml.XmlNode
                                                        NodeSSEle = NodeSEle.ChildNodes(k)

                                                        If Not (NodeSEle Is Nothing) Then
                                                            Select Case NodeSSEle.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If Val(NodeSSEle.ChildNodes(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                                        sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                                        sprPTI_Sheet1.Cells(RowIndex, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSSEle.ChildNodes(0).InnerText
                                                                        sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSSEle.ChildNodes(1).InnerText
                                                                        RowIndex += 1
                                                                    End If
                                                                ' The spare-row test runs before HasChildNodes is
                                                                ' checked, so an empty detail element can still add
                                                                ' a row without filling it.
                                                                Case "SecBIncExmptDtl"
                                                                    If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If NodeSSEle.HasChildNodes Then
                                                                        ' For section B and C details, the detail's second
                                                                        ' child holds the two amounts for columns 4 and 5,
                                                                        ' and the non-zero test reads the first of those.
                                                                        ' NodeSSSEle is late-bound here because it is
                                                                        ' declared without a type under Option Strict Off.
                                                                        Dim NodeSSSEle = NodeSSEle.ChildNodes(1)
                                                                        If Val(NodeSSSEle.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSSSEle.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSSSEle.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                                            sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                                            sprPTI_Sheet1.Cells(RowIndex, 2).Text = "SectionBIncomeExmptDetails"
                                                                            ' Only these two detail kinds fill column 3, which
                                                                            ' takes the detail's own first child. The other PTI
                                                                            ' rows leave column 3 untouched.
                                                                            sprPTI_Sheet1.Cells(RowIndex, 3).Text = NodeSSEle.ChildNodes(0).InnerText
                                                                            RowIndex += 1
                                                                        End If
                                                                    End If
                                                                ' Section C details use exactly the same layout and
                                                                ' rules as section B, and only the label in column 2
                                                                ' differs.
                                                                Case "SecCIncExmptDtl"
                                                                    If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                                    If NodeSSEle.HasChildNodes Then
                                                                        Dim NodeSSSEle = NodeSSEle.ChildNodes(1)
                                                                        If Val(NodeSSSEle.ChildNodes(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSSSEle.ChildNodes(0).InnerText
                                                                            sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSSSEle.ChildNodes(1).InnerText
                                                                            sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                                            sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                                            sprPTI_Sheet1.Cells(RowIndex, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(RowIndex, 3).Text = NodeSSEle.ChildNodes(0).InnerText
                                                                            RowIndex += 1
                                                                        End If
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Other-sources income sits directly under the entry,
                                            ' like house property, and follows the same non-zero
                                            ' rule and column layout.
                                            Case "IncOthSrc"
                                                If RowIndex >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                If Val(NodeSEle.ChildNodes(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(RowIndex, 0).Text = BusName
                                                    sprPTI_Sheet1.Cells(RowIndex, 1).Text = BusPAN
                                                    sprPTI_Sheet1.Cells(RowIndex, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(RowIndex, 4).Text = NodeSEle.ChildNodes(0).InnerText
                                                    sprPTI_Sheet1.Cells(RowIndex, 5).Text = NodeSEle.ChildNodes(1).InnerText
                                                    RowIndex += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The two handlers are called with Nothing for both sender and event arguments, only after
        ' every grid has been filled.
        Call sprPTI_Change(Nothing, Nothing)
        ' The other-exempt grid was filled in the EI section, but its handler runs only on this
        ' path, after SchedulePTI has been found.
        Call sprOtherExemptDetails_Change(Nothing, Nothing)
    End Sub
End Class
