' Loads a tax-return XML document into the form's grids and text boxes, one schedule at a time:
' SPI, SI, IF, EI, IT, TDS1, TDS2, TDS3 and TCS. The one method here finds each schedule element
' with an XPath search and walks its direct children. It strips the caller's prefix from each
' child's name and matches it against a fixed list, copying the inner text into a fixed sheet
' column or text box. Repeating entries become spreadsheet rows, indexed either by the child's
' position or by a running counter, while single values go straight to text boxes. Errors are
' resumed past, so a malformed or missing value leaves its target unchanged and the import carries
' on.
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is added in front of every element name in the XPath queries and removed from node
    ''' names before matching, so it must be the same prefix the document's elements carry and that
    ''' nsmgr can resolve. The ByRef parameters are only read. The sections run in a fixed order and
    ''' reuse ChildNode and ChildNode1, and each section reassigns them before reading them.
    ''' </summary>
    Private Sub ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' Every runtime error, such as a failed CDate or a property read on a missing child node,
        ' sends execution to the next statement. One bad value therefore skips only that
        ' assignment, and the rest of the schedules are still imported.
        On Error Resume Next
        Dim ChildNode As Xml.XmlNode
        Dim ChildNode1 As Xml.XmlNode
        'SPI
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSPI", nsmgr)
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                ' The grid is sized to the child count only when that count is above three. With
                ' five children RowCount becomes 5; with two, the sheet keeps the RowCount it
                ' already had.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprMinorIncome_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                ' The row index is i, the child's position within ScheduleSPI, not a count of
                ' SpecifiedPerson entries. A child of any other kind at position k leaves row k
                ' untouched.
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        ' Replace removes the prefix wherever it occurs in the name, not only at
                        ' the start, and then the local name is matched.
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            ' Only SpecifiedPerson children are read, and each one fills one row
                            ' from its own children.
                            Case "SpecifiedPerson"
                                If ChildNode1.HasChildNodes Then
                                    Dim ChildNode2 As Xml.XmlNode
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        ' This check runs once per field and adds one row whenever
                                        ' row i is the last row or beyond. For example, with
                                        ' RowCount 3 and i = 2, the first field raises it to 4 and
                                        ' later fields of that person add nothing.
                                        If i >= sprMinorIncome_Sheet1.RowCount - 1 Then
                                            sprMinorIncome_Sheet1.RowCount += 1
                                        End If
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "SpecifiedPersonName"
                                                    sprMinorIncome_Sheet1.Cells(i, 0).Text = ChildNode2.InnerText
                                                Case "PANofSpecPerson"
                                                    sprMinorIncome_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                                                Case "ReltnShip"
                                                    sprMinorIncome_Sheet1.Cells(i, 2).Text = ChildNode2.InnerText
                                                Case "NatureOfInc"
                                                    sprMinorIncome_Sheet1.Cells(i, 3).Text = ChildNode2.InnerText
                                                Case "AmtIncluded"
                                                    sprMinorIncome_Sheet1.Cells(i, 4).Text = ChildNode2.InnerText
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
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                Dim ChildNode2 As Xml.XmlNode
                ' c counts only the SplCodeRateTax entries that have children. Rows in this grid
                ' are therefore packed without gaps, whatever other siblings, such as the total,
                ' come between them.
                Dim c As Integer = 0
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            Case "SplCodeRateTax"
                                If ChildNode1.HasChildNodes Then
                                    ' Before an entry is filled, the sheet gets one more row if c
                                    ' has reached its end. For example, a third entry (c = 2) on a
                                    ' two-row sheet raises RowCount to 3.
                                    If c >= sprIncChargebleIT3_Sheet1.RowCount Then
                                        sprIncChargebleIT3_Sheet1.RowCount += 1
                                    End If
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "SecCode"
                                                    ' The section code goes through GetOSText before
                                                    ' display instead of being shown as raw text.
                                                    sprIncChargebleIT3_Sheet1.Cells(c, 0).Text = GetOSText(ChildNode2.InnerText)
                                                Case "SplRatePercent"
                                                    ' Val reads the leading number and the division
                                                    ' scales it down, so the text "30" is shown as 0.3.
                                                    ' Text with no leading number gives 0.
                                                    sprIncChargebleIT3_Sheet1.Cells(c, 1).Text = Val(ChildNode2.InnerText) / 100
                                                Case "SplRateInc"
                                                    sprIncChargebleIT3_Sheet1.Cells(c, 2).Text = ChildNode2.InnerText
                                                Case "SplRateIncTax"
                                                    sprIncChargebleIT3_Sheet1.Cells(c, 3).Text = ChildNode2.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' c moves on only after all of an entry's fields are written,
                                    ' so the next entry lands on the following row.
                                    c += 1
                                End If
                            ' The schedule total goes to a text box, not to a grid row.
                            Case "TotSplRateIncTax"
                                txtSchdSITotal.Text = ChildNode1.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        'SI(F)
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIF", nsmgr)
        ' iCnt counts PartnerFirmDetails entries that have children, and its value is the firm
        ' count shown on the form. It is declared outside the If, so it starts at 0 even when
        ' ScheduleIF is absent.
        Dim iCnt As Integer = 0
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                Dim ChildNode2 As Xml.XmlNode
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            ' Each PartnerFirmDetails child holds one firm, and its fields are
                            ' matched by name, so their order inside the entry does not matter.
                            Case "PartnerFirmDetails"
                                If ChildNode1.HasChildNodes Then
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        If ChildNode2 IsNot Nothing Then
                                            ' The row check sits inside the field loop. Once a row
                                            ' has been added, iCnt is within range, so at most one
                                            ' row is added per firm.
                                            If iCnt >= sprSchIFPartenerDetail_Sheet1.RowCount Then
                                                sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                            End If
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "FirmName"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(iCnt, 0).Text = ChildNode2.InnerText
                                                Case "FirmPAN"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(iCnt, 1).Text = ChildNode2.InnerText
                                                Case "IsLiableToAudit"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(iCnt, 2).Text = ChildNode2.InnerText
                                                Case "ProfitSharePercent"
                                                    ' This uses the same scaling as the SI rate: Val,
                                                    ' then division by 100, so "25" is shown as 0.25.
                                                    sprSchIFPartenerDetail_Sheet1.Cells(iCnt, 3).Text = Val(ChildNode2.InnerText) / 100
                                                Case "ProfitShareAmt"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(iCnt, 4).Text = ChildNode2.InnerText
                                                Case "FirmCapBalOn31Mar"
                                                    sprSchIFPartenerDetail_Sheet1.Cells(iCnt, 5).Text = ChildNode2.InnerText
                                            End Select
                                        End If
                                    Next
                                    iCnt += 1
                                    ' Updating the box inside the loop keeps it current after each
                                    ' firm. The assignment after the loop also covers a ScheduleIF
                                    ' with no children, where it writes 0.
                                    txtNumberOfFirms.Text = iCnt
                                End If
                            ' The totals are single values, so they go to text boxes and do not
                            ' affect iCnt.
                            Case "TotalProfitShareAmt"
                                txtTotalAmtOfShare.Text = ChildNode1.InnerText
                            Case "TotalFirmCapBalOn31Mar"
                                txtCapitalBalance.Text = ChildNode1.InnerText
                        End Select
                    End If
                Next
            End If
            txtNumberOfFirms.Text = iCnt
        End If

        'Schedule EI
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        ' ScheduleEI holds single values only, so each recognised child maps straight to one text
        ' box and no grid is touched. If an element repeats, the later one overwrites the earlier
        ' value.
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            Case "InterestInc"
                                txtInterestExmptIncome.Text = ChildNode1.InnerText
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = ChildNode1.InnerText
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = ChildNode1.InnerText
                            Case "GrossAgriRecpt"
                                txtNetAgriIncome.Text = ChildNode1.InnerText
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = ChildNode1.InnerText
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = ChildNode1.InnerText
                            Case "NetAgriIncOrOthrIncRule7"
                                txtGrossAgri.Text = ChildNode1.InnerText
                            Case "ShareOfProfitFirmAOP"
                                txtShareProfitFirm.Text = ChildNode1.InnerText
                            Case "Others"
                                txtOtherExemptIncome.Text = ChildNode1.InnerText
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = ChildNode1.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        'Advance Tax
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                ' The sizing rule is the same as for SPI: only more than three children resize the
                ' grid.
                If ChildNode.ChildNodes.Count > 3 Then
                    sprAdvanceTax_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                ' As in SPI, rows follow the child position i. This section has no step that adds
                ' rows, so entries beyond the sheet's current rows depend on the resizing above.
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            ' Each TaxPayment child describes one payment, and its fields are
                            ' placed into columns by name.
                            Case "TaxPayment"
                                If ChildNode1.HasChildNodes Then
                                    Dim ChildNode2 As Xml.XmlNode
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "PaymentType"
                                                    sprAdvanceTax_Sheet1.Cells(i, 0).Text = ChildNode2.InnerText
                                                Case "BSRCode"
                                                    sprAdvanceTax_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                                                Case "DateDep"
                                                    ' CDate parses the text using the current culture,
                                                    ' and Format rewrites it day first. Text that CDate
                                                    ' cannot parse raises an error that is resumed past,
                                                    ' so the cell keeps its previous text.
                                                    sprAdvanceTax_Sheet1.Cells(i, 2).Text = Format(CDate(ChildNode2.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    sprAdvanceTax_Sheet1.Cells(i, 3).Text = ChildNode2.InnerText
                                                Case "Amt"
                                                    sprAdvanceTax_Sheet1.Cells(i, 4).Text = ChildNode2.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'TDS1
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS1", nsmgr)
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                If ChildNode.ChildNodes.Count > 3 Then
                    sprTDS16_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            ' Each TDSonSalary child fills one row at position i with four
                            ' columns: two from the deductor block and two from the salary
                            ' amounts.
                            Case "TDSonSalary"
                                If ChildNode1.HasChildNodes Then
                                    Dim ChildNode2 As Xml.XmlNode
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The deductor block's first and second children
                                                    ' fill columns 0 and 1 by position, not by name. If
                                                    ' the second child is missing, reading its InnerText
                                                    ' raises an error, the statement is skipped and
                                                    ' column 1 keeps its previous text.
                                                    sprTDS16_Sheet1.Cells(i, 0).Text = ChildNode2.ChildNodes(0).InnerText
                                                    sprTDS16_Sheet1.Cells(i, 1).Text = ChildNode2.ChildNodes(1).InnerText
                                                Case "IncChrgSal"
                                                    sprTDS16_Sheet1.Cells(i, 2).Text = ChildNode2.InnerText
                                                Case "TotalTDSSal"
                                                    sprTDS16_Sheet1.Cells(i, 3).Text = ChildNode2.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'TDS2
        iCnt = 0
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                If ChildNode.ChildNodes.Count > 3 Then
                    ' The sizing rule is the same as in the earlier sections.
                    sprTDS16A_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            ' TDSonOthThanSal entries fill nine columns, and their fields are
                            ' placed by name, so their order inside the entry does not matter.
                            Case "TDSonOthThanSal"
                                If ChildNode1.HasChildNodes Then
                                    Dim ChildNode2 As Xml.XmlNode
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    sprTDS16A_Sheet1.Cells(i, 0).Text = ChildNode2.ChildNodes(0).InnerText
                                                    sprTDS16A_Sheet1.Cells(i, 1).Text = ChildNode2.ChildNodes(1).InnerText
                                                Case "UniqueTDSCerNo"
                                                    sprTDS16A_Sheet1.Cells(i, 2).Text = ChildNode2.InnerText
                                                Case "DeductedYr"
                                                    sprTDS16A_Sheet1.Cells(i, 3).Text = ChildNode2.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS16A_Sheet1.Cells(i, 4).Text = ChildNode2.InnerText
                                                Case "TotTDSOnAmtPaidCY"
                                                    sprTDS16A_Sheet1.Cells(i, 5).Text = ChildNode2.InnerText
                                                Case "AmtClaimedOnOwnHands"
                                                    sprTDS16A_Sheet1.Cells(i, 6).Text = ChildNode2.InnerText
                                                Case "AmtClaimedBySpouse"
                                                    sprTDS16A_Sheet1.Cells(i, 7).Text = ChildNode2.InnerText
                                                Case "AmtCarriedFwd"
                                                    sprTDS16A_Sheet1.Cells(i, 8).Text = ChildNode2.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'TDS3
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        If ChildNode IsNot Nothing Then
            If ChildNode.HasChildNodes Then
                If ChildNode.ChildNodes.Count > 3 Then
                    ' The sizing rule is the same as in the earlier sections.
                    sprTDS26QB_Sheet1.RowCount = ChildNode.ChildNodes.Count
                End If
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode1 = ChildNode.ChildNodes(i)
                    If ChildNode1 IsNot Nothing Then
                        Select Case ChildNode1.Name.Replace(strVar, "")
                            ' TDS3 matches a different entry name and a Tds3-suffixed deductor
                            ' block. Otherwise it fills the same nine columns in the same order as
                            ' TDS2, again at row i.
                            Case "TDS3onOthThanSal"
                                If ChildNode1.HasChildNodes Then
                                    Dim ChildNode2 As Xml.XmlNode
                                    For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                        ChildNode2 = ChildNode1.ChildNodes(j)
                                        If ChildNode2 IsNot Nothing Then
                                            Select Case ChildNode2.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    sprTDS26QB_Sheet1.Cells(i, 0).Text = IIf(ChildNode2.ChildNodes(0) Is Nothing, 0, ChildNode2.ChildNodes(0).InnerText)
                                                    sprTDS26QB_Sheet1.Cells(i, 1).Text = IIf(ChildNode2.ChildNodes(1) Is Nothing, 0, ChildNode2.ChildNodes(1).InnerText)
                                                Case "UniqueTDSCerNo"
                                                    sprTDS26QB_Sheet1.Cells(i, 2).Text = ChildNode2.InnerText
                                                Case "DeductedYr"
                                                    sprTDS26QB_Sheet1.Cells(i, 3).Text = ChildNode2.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    sprTDS26QB_Sheet1.Cells(i, 4).Text = ChildNode2.InnerText
                                                Case "TotTDSOnAmtPaidCY"
                                                    sprTDS26QB_Sheet1.Cells(i, 5).Text = ChildNode2.InnerText
                                                Case "AmtClaimedOnOwnHands"
                                                    sprTDS26QB_Sheet1.Cells(i, 6).Text = ChildNode2.InnerText
                                                Case "AmtClaimedBySpouse"
                                                    sprTDS26QB_Sheet1.Cells(i, 7).Text = ChildNode2.InnerText
                                                Case "AmtCarriedFwd"
                                                    sprTDS26QB_Sheet1.Cells(i, 8).Text = ChildNode2.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'TCS
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        ' A missing ScheduleTCS ends the method. Because this is the last section, that has the
        ' same effect as the If guards used above.
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            If ChildNode.ChildNodes.Count > 3 Then
                sprTCS_Sheet1.RowCount = ChildNode.ChildNodes.Count
            End If
            ' TCS rows use the child position i as the row index, like the other TDS grids.
            For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode1 = ChildNode.ChildNodes(i)
                If ChildNode1 IsNot Nothing Then
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        ' TCS entries fill seven columns. Its deductor block is read by position,
                        ' exactly as in TDS1 and TDS2.
                        Case "TCS"
                            If ChildNode1.HasChildNodes Then
                                Dim ChildNode2 As Xml.XmlNode
                                For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                    ChildNode2 = ChildNode1.ChildNodes(j)
                                    If ChildNode2 IsNot Nothing Then
                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                            Case "EmployerOrDeductorOrCollectDetl"
                                                sprTCS_Sheet1.Cells(i, 0).Text = ChildNode2.ChildNodes(0).InnerText
                                                sprTCS_Sheet1.Cells(i, 1).Text = ChildNode2.ChildNodes(1).InnerText
                                            Case "DeductedYr"
                                                sprTCS_Sheet1.Cells(i, 2).Text = ChildNode2.InnerText
                                            Case "BroughtFwdTDSAmt"
                                                sprTCS_Sheet1.Cells(i, 3).Text = ChildNode2.InnerText
                                            ' Both the total collected and the amount claimed this
                                            ' year are copied as raw text, without conversion.
                                            Case "TotalTCS"
                                                sprTCS_Sheet1.Cells(i, 4).Text = ChildNode2.InnerText
                                            Case "AmtTCSClaimedThisYear"
                                                sprTCS_Sheet1.Cells(i, 5).Text = ChildNode2.InnerText
                                            Case "AmtCarriedFwd"
                                                sprTCS_Sheet1.Cells(i, 6).Text = ChildNode2.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
