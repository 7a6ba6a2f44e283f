' Fills the return form's grids and text boxes from a loaded XML return by reading schedules SPI,
' SI, IF, EI, IT, TDS1, TDS2, TDS3, TCS and PTI, one after another. Each schedule is found with a
' descendant XPath search whose element names carry the caller's prefix strVar, which the
' namespace manager resolves. Child names are matched only after that prefix is stripped.
' Repeating records become spreadsheet rows and single totals go to text boxes. The partner-firm
' counter from Schedule IF carries on as the PTI row index. When Schedule PTI exists, the PTI
' sheet's change handler runs once at the end.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Xml.Serialization
Imports System.EventArgs

Partial Public Class frmITR416

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports every handled schedule in one pass. XmlDoc and nsmgr are passed ByRef but are only
    ''' read here. strVar must be the same prefix that appears in the element names, because it is
    ''' both added to each XPath query and removed with Replace before each Select Case. A schedule
    ''' absent from the document is skipped, except that an absent SchedulePTI ends the method
    ''' early. Elements with no matching Case are ignored.
    ''' </summary>
    Private Sub ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)

        Dim xmlNode As XmlNode
        Dim xmlChildNode As XmlNode
        Dim xmlItemNode As XmlNode
        Dim xmlSubNode As XmlNode
        ' Next free row in the Schedule SI grid. It moves on only for SplCodeRateTax entries that
        ' have children, so those rows stay contiguous whatever other siblings appear.
        Dim intCount As Integer = 0
        ' Hold the business name and PAN of the current PTI detail block. They are not cleared
        ' between blocks, so a block that lacks either element reuses the previous block's value
        ' in its rows.
        Dim strIndividual, strFirmPANPTI As String
        'The below code written for Schedule 'SPI'
        On Error Resume Next

        ' With On Error Resume Next active, a runtime failure below skips only the failing
        ' statement and the import carries on. Such failures include reading InnerText from a
        ' missing child, an unparsable date or a bad conversion. A bad field therefore leaves its
        ' cell or box unchanged instead of stopping the import. SelectSingleNode with "//" returns
        ' the first matching element anywhere in the document, or Nothing when there is none.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSPI", nsmgr)

        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                ' The grid is resized to the number of ScheduleSPI children only when there are
                ' more than three. With three or fewer children, the grid's existing row count is
                ' kept.
                If xmlNode.ChildNodes.Count > 3 Then
                    sprMinorIncome_Sheet1.RowCount = xmlNode.ChildNodes.Count
                End If
                ' A SpecifiedPerson's row is its index i among all ScheduleSPI children, not a
                ' separate counter. Any other kind of child still uses up an index, and its row
                ' stays blank.
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    ' Replace removes every occurrence of strVar from the qualified name, so the
                    ' Cases compare bare element names. A node whose prefix differs from strVar
                    ' keeps that prefix and matches no Case.
                    Select Case xmlChildNode.Name.Replace(strVar, "")

                        Case "SpecifiedPerson"
                            If xmlChildNode.HasChildNodes Then
                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    ' This keeps a spare row below the one being written. For
                                    ' example, 5 children set RowCount to 5. At i = 4 the test 4
                                    ' >= 4 adds a row, making 6. For that person's later fields
                                    ' the test 4 >= 5 is false, so no more rows are added.
                                    If i >= (sprMinorIncome_Sheet1.RowCount - 1) Then
                                        sprMinorIncome_Sheet1.RowCount += 1
                                    End If
                                    If xmlItemNode Is Nothing Then
                                        ' Jumping to the label just before Next works like
                                        ' Continue For for the inner loop.
                                        GoTo nextitem
                                    End If
                                    ' Each known field goes to a fixed column from 0 to 4 on row
                                    ' i. A field that repeats inside one person overwrites the
                                    ' same cell with the later value.
                                    Select Case xmlItemNode.Name.Replace(strVar, "")

                                        Case "SpecifiedPersonName"
                                            sprMinorIncome_Sheet1.Cells(i, 0).Text = xmlItemNode.InnerText
                                        Case "PANofSpecPerson"
                                            sprMinorIncome_Sheet1.Cells(i, 1).Text = xmlItemNode.InnerText
                                        Case "ReltnShip"
                                            sprMinorIncome_Sheet1.Cells(i, 2).Text = xmlItemNode.InnerText
                                        Case "NatureOfInc"
                                            sprMinorIncome_Sheet1.Cells(i, 3).Text = xmlItemNode.InnerText
                                        Case "AmtIncluded"
                                            sprMinorIncome_Sheet1.Cells(i, 4).Text = xmlItemNode.InnerText
                                    End Select
nextitem:
                                Next
                            End If
                    End Select
                Next
            End If
        End If

        '*********** The below code written for Schedule 'SI'

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)

        ' Schedule SI is read in the same way, but its rows come from intCount rather than from
        ' the child index.
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                intCount = 0
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        Case "SplCodeRateTax"
                            If xmlChildNode.HasChildNodes Then
                                ' SI grows the grid only when the next row index reaches RowCount,
                                ' and it checks once per entry rather than once per field. For
                                ' example, with 2 rows and intCount = 2, the third entry adds the
                                ' row at index 2 before its fields are written.
                                If intCount >= (sprIncChargebleIT3_Sheet1.RowCount) Then
                                    sprIncChargebleIT3_Sheet1.RowCount += 1
                                End If
                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    If xmlItemNode Is Nothing Then
                                        GoTo NextItem1
                                    End If
                                    Select Case xmlItemNode.Name.Replace(strVar, "")
                                        Case "SecCode"
                                            ' The section code goes through GetOSText before it is
                                            ' shown, rather than being shown as raw XML text.
                                            sprIncChargebleIT3_Sheet1.Cells(intCount, 0).Text = GetOSText(xmlItemNode.InnerText)
                                        Case "SplRatePercent"
                                            ' The stored percentage becomes a fraction: Val("30")
                                            ' / 100 gives 0.3, which becomes the cell text. Val
                                            ' reads the leading numeric characters and gives 0
                                            ' when there are none.
                                            sprIncChargebleIT3_Sheet1.Cells(intCount, 1).Text = Val(xmlItemNode.InnerText) / 100
                                        Case "SplRateInc"
                                            sprIncChargebleIT3_Sheet1.Cells(intCount, 2).Text = xmlItemNode.InnerText
                                        Case "SplRateIncTax"
                                            sprIncChargebleIT3_Sheet1.Cells(intCount, 3).Text = xmlItemNode.InnerText
                                    End Select
NextItem1:
                                Next
                                ' The row advances only after a SplCodeRateTax entry with
                                ' children, so TotSplRateIncTax and other siblings never use up a
                                ' grid row.
                                intCount = intCount + 1
                            End If
                        Case "TotSplRateIncTax"
                            ' The schedule total is copied from the XML to its text box. It is not
                            ' summed from the grid.
                            txtSchdSITotal.Text = xmlChildNode.InnerText
                    End Select
                Next
            End If
        End If
        '*******************Below Code written for Schedule IF *****************************

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIF", nsmgr)
        ' ind counts partner firms here. It is not reset before Schedule PTI, where it continues
        ' as that grid's row index.
        Dim ind As Integer = 0
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then

                For i = 0 To xmlNode.ChildNodes.Count - 1

                    xmlChildNode = xmlNode.ChildNodes(i)

                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If

                    Select Case xmlChildNode.Name.Replace(strVar, "")

                        ' Each PartnerFirmDetails block with children becomes one row at index
                        ' ind. The two totals that follow are sibling elements and go to text
                        ' boxes.
                        Case "PartnerFirmDetails"

                            If xmlChildNode.HasChildNodes Then

                                For j = 0 To xmlChildNode.ChildNodes.Count - 1

                                    xmlItemNode = xmlChildNode.ChildNodes(j)

                                    If xmlItemNode Is Nothing Then
                                    Else
                                        ' This is checked for every field, but only the first
                                        ' field of a new firm can add a row. After one row is
                                        ' added, ind is below RowCount again.
                                        If ind >= (sprSchIFPartenerDetail_Sheet1.RowCount) Then
                                            sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                        End If

                                        Select Case xmlItemNode.Name.Replace(strVar, "")
                                            Case "FirmName"
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 0).Text = xmlItemNode.InnerText

                                            Case "FirmPAN"
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 1).Text = xmlItemNode.InnerText

                                            Case "IsLiableToAudit"
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 2).Text = xmlItemNode.InnerText

                                            Case "Sec92EFirmFlag"
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 3).Text = xmlItemNode.InnerText

                                            Case "ProfitSharePercent"
                                                ' The same percent-to-fraction conversion as
                                                ' Schedule SI: "25" becomes 0.25.
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 4).Text = Val(xmlItemNode.InnerText) / 100

                                            Case "ProfitShareAmt"
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 5).Text = xmlItemNode.InnerText

                                            Case "FirmCapBalOn31Mar"
                                                sprSchIFPartenerDetail_Sheet1.Cells(ind, 6).Text = xmlItemNode.InnerText

                                        End Select
                                    End If
                                Next
                                ' The text box is refreshed after each firm, so it shows the
                                ' number of firm rows written so far.
                                ind = ind + 1
                                txtNumberOfFirms.Text = ind
                            End If

                        ' Both totals are taken from the XML as given. They are not worked out
                        ' from the grid rows.
                        Case "TotalProfitShareAmt"
                            txtTotalAmtOfShare.Text = xmlChildNode.InnerText
                        Case "TotalFirmCapBalOn31Mar"
                            txtCapitalBalance.Text = xmlChildNode.InnerText
                    End Select
                Next
            End If
            ' The count is written once more after the loop. When ScheduleIF has no children, this
            ' shows 0.
            txtNumberOfFirms.Text = ind
        End If
        '******************** The below Code written for Schedule ei ************************

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)

        If xmlNode Is Nothing Then
        Else

            If xmlNode.HasChildNodes Then

                For i = 0 To xmlNode.ChildNodes.Count - 1

                    xmlChildNode = xmlNode.ChildNodes(i)

                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If

                    ' Schedule EI holds only single values. Each one is copied as text to its own
                    ' box with no numeric conversion.
                    Select Case xmlChildNode.Name.Replace(strVar, "")

                        Case "InterestInc"
                            txtInterestExmptIncome.Text = xmlChildNode.InnerText
                        Case "DividendInc"
                            txtDividendExmptIncome.Text = xmlChildNode.InnerText
                        Case "LTCGWhereSTTPaid"
                            txtLTCGExmptIncome.Text = xmlChildNode.InnerText
                        Case "GrossAgriRecpt"
                            txtNetAgriIncome.Text = xmlChildNode.InnerText
                        Case "ExpIncAgri"
                            txtExpenditureIncome.Text = xmlChildNode.InnerText
                        Case "UnabAgriLossPrev8"
                            txtUnabsorbedAgriIncome.Text = xmlChildNode.InnerText
                        Case "NetAgriIncOrOthrIncRule7"
                            txtGrossAgri.Text = xmlChildNode.InnerText
                        Case "Others"
                            txtOtherExemptIncome.Text = xmlChildNode.InnerText
                        Case "TotalExemptInc"
                            txtISchEITotal.Text = xmlChildNode.InnerText

                    End Select
                Next
            End If
        End If
        '******************************The below Code is executed to import Schedule IT *****************

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)

        ' Each TaxPayment child becomes one grid row, with its payment fields in columns 0 to 4.
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                If xmlNode.ChildNodes.Count > 3 Then
                    ' This uses the same sizing rule as SPI, and the row is the TaxPayment's
                    ' position i among the ScheduleIT children. Unlike SPI, there is no growth
                    ' check per field, so the rows available depend on this initial sizing.
                    sprAdvanceTax_Sheet1.RowCount = xmlNode.ChildNodes.Count
                End If
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If xmlChildNode.HasChildNodes Then
                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    If xmlItemNode Is Nothing Then
                                        GoTo NextItem2
                                    End If
                                    Select Case xmlItemNode.Name.Replace(strVar, "")
                                        Case "PaymentType"
                                            sprAdvanceTax_Sheet1.Cells(i, 0).Text = xmlItemNode.InnerText

                                        Case "BSRCode"
                                            sprAdvanceTax_Sheet1.Cells(i, 1).Text = xmlItemNode.InnerText
                                        Case "DateDep"
                                            ' CDate parses the XML text by the current culture's
                                            ' rules, and Format rewrites it as
                                            ' day/month/four-digit year. If parsing fails, the
                                            ' statement is skipped and the cell keeps its old
                                            ' text.
                                            sprAdvanceTax_Sheet1.Cells(i, 2).Text = Format(CDate(xmlItemNode.InnerText), "dd/MM/yyyy")
                                        Case "SrlNoOfChaln"
                                            sprAdvanceTax_Sheet1.Cells(i, 3).Text = xmlItemNode.InnerText
                                        Case "Amt"
                                            sprAdvanceTax_Sheet1.Cells(i, 4).Text = xmlItemNode.InnerText
                                    End Select
NextItem2:
                                Next

                            End If
                    End Select
                Next
            End If
        End If
        '*************************The below Code is executed to import Schedule TDS*******************
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS1", nsmgr)

        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                If xmlNode.ChildNodes.Count > 3 Then
                    ' TDS1 follows the same child-index row rule as Schedule IT. Only TDSonSalary
                    ' children write rows.
                    sprTDS16_Sheet1.RowCount = xmlNode.ChildNodes.Count
                End If
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        ' Columns 2 and 3 take the IncChrgSal and TotalTDSSal values. Columns 0
                        ' and 1 come from the deductor detail below.
                        Case "TDSonSalary"
                            If xmlChildNode.HasChildNodes Then

                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    If xmlItemNode Is Nothing Then
                                        GoTo NextItem5
                                    End If
                                    Select Case xmlItemNode.Name.Replace(strVar, "")

                                        ' The deductor detail's first two child elements go to
                                        ' columns 0 and 1 by position, not by name, so their order
                                        ' in the XML decides which column each lands in. If the
                                        ' detail has fewer than two children, ChildNodes gives
                                        ' Nothing for the missing index. Reading its InnerText
                                        ' then raises an error that is skipped, and that cell
                                        ' keeps its old text.
                                        Case "EmployerOrDeductorOrCollectDetl"
                                            sprTDS16_Sheet1.Cells(i, 0).Text = xmlItemNode.ChildNodes(0).InnerText
                                            sprTDS16_Sheet1.Cells(i, 1).Text = xmlItemNode.ChildNodes(1).InnerText
                                        Case "IncChrgSal"
                                            sprTDS16_Sheet1.Cells(i, 2).Text = xmlItemNode.InnerText
                                        Case "TotalTDSSal"
                                            sprTDS16_Sheet1.Cells(i, 3).Text = xmlItemNode.InnerText
                                    End Select
NextItem5:
                                Next
                            End If
                    End Select
                Next
            End If
        End If

        intCount = 0
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)

        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                If xmlNode.ChildNodes.Count > 3 Then
                    ' TDS2 uses the child index i as its row, like TDS1. Its nine columns run from
                    ' the deductor details through the amount carried forward.
                    sprTDS16A_Sheet1.RowCount = xmlNode.ChildNodes.Count
                End If
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        Case "TDSonOthThanSal"
                            If xmlChildNode.HasChildNodes Then

                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    If xmlItemNode Is Nothing Then
                                        GoTo nextitem6
                                    End If
                                    ' A field that appears twice in one entry overwrites its cell
                                    ' with the later value.
                                    Select Case xmlItemNode.Name.Replace(strVar, "")
                                        Case "EmployerOrDeductorOrCollectDetl"
                                            sprTDS16A_Sheet1.Cells(i, 0).Text = xmlItemNode.ChildNodes(0).InnerText
                                            sprTDS16A_Sheet1.Cells(i, 1).Text = xmlItemNode.ChildNodes(1).InnerText

                                        Case "UniqueTDSCerNo"
                                            sprTDS16A_Sheet1.Cells(i, 2).Text = xmlItemNode.InnerText

                                        Case "DeductedYr"
                                            sprTDS16A_Sheet1.Cells(i, 3).Text = xmlItemNode.InnerText

                                        Case "BroughtFwdTDSAmt"
                                            sprTDS16A_Sheet1.Cells(i, 4).Text = xmlItemNode.InnerText

                                        Case "TotTDSOnAmtPaidCY"
                                            sprTDS16A_Sheet1.Cells(i, 5).Text = xmlItemNode.InnerText

                                        Case "AmtClaimedOnOwnHands"
                                            sprTDS16A_Sheet1.Cells(i, 6).Text = xmlItemNode.InnerText

                                        Case "AmtClaimedBySpouse"
                                            sprTDS16A_Sheet1.Cells(i, 7).Text = xmlItemNode.InnerText

                                        Case "AmtCarriedFwd"
                                            sprTDS16A_Sheet1.Cells(i, 8).Text = xmlItemNode.InnerText

                                    End Select
nextitem6:
                                Next

                            End If
                    End Select
                Next
            End If
        End If

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)

        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                If xmlNode.ChildNodes.Count > 3 Then
                    ' TDS3 repeats the TDS2 column layout. Its entry and detail elements have
                    ' their own names, TDS3onOthThanSal and EmployerOrDeductorOrCollectDetlTds3,
                    ' so they never match the TDS2 Cases.
                    sprTDS26QB_Sheet1.RowCount = xmlNode.ChildNodes.Count
                End If
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        Case "TDS3onOthThanSal"
                            If xmlChildNode.HasChildNodes Then

                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    If xmlItemNode Is Nothing Then
                                        GoTo nextitem9
                                    End If
                                    Select Case xmlItemNode.Name.Replace(strVar, "")
                                        Case "EmployerOrDeductorOrCollectDetlTds3"
                                            ' The first two children of the TDS3 detail fill
                                            ' columns 0 and 1 by position, as in TDS1 and TDS2.
                                            sprTDS26QB_Sheet1.Cells(i, 0).Text = IIf(xmlItemNode.ChildNodes(0) Is Nothing, 0, xmlItemNode.ChildNodes(0).InnerText)
                                            sprTDS26QB_Sheet1.Cells(i, 1).Text = IIf(xmlItemNode.ChildNodes(1) Is Nothing, 0, xmlItemNode.ChildNodes(1).InnerText)
                                        Case "UniqueTDSCerNo"
                                            sprTDS26QB_Sheet1.Cells(i, 2).Text = xmlItemNode.InnerText
                                        Case "DeductedYr"
                                            sprTDS26QB_Sheet1.Cells(i, 3).Text = xmlItemNode.InnerText

                                        Case "BroughtFwdTDSAmt"
                                            sprTDS26QB_Sheet1.Cells(i, 4).Text = xmlItemNode.InnerText

                                        Case "TotTDSOnAmtPaidCY"
                                            sprTDS26QB_Sheet1.Cells(i, 5).Text = xmlItemNode.InnerText

                                        Case "AmtClaimedOnOwnHands"
                                            sprTDS26QB_Sheet1.Cells(i, 6).Text = xmlItemNode.InnerText

                                        Case "AmtClaimedBySpouse"
                                            sprTDS26QB_Sheet1.Cells(i, 7).Text = xmlItemNode.InnerText

                                        Case "AmtCarriedFwd"
                                            sprTDS26QB_Sheet1.Cells(i, 8).Text = xmlItemNode.InnerText
                                    End Select
nextitem9:
                                Next

                            End If
                    End Select
                Next
            End If
        End If
        '*************************The below Code is executed to import Schedule TCS*******************
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)

        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes Then
                If xmlNode.ChildNodes.Count > 3 Then
                    ' TCS uses the same row rule as the TDS grids. Its grid has seven columns and
                    ' reuses the TDS detail and carry-forward element names.
                    sprTCS_Sheet1.RowCount = xmlNode.ChildNodes.Count
                End If
                For i = 0 To xmlNode.ChildNodes.Count - 1
                    xmlChildNode = xmlNode.ChildNodes(i)
                    If xmlChildNode Is Nothing Then
                        Continue For
                    End If
                    Select Case xmlChildNode.Name.Replace(strVar, "")
                        Case "TCS"
                            If xmlChildNode.HasChildNodes Then

                                For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                    xmlItemNode = xmlChildNode.ChildNodes(j)
                                    If xmlItemNode Is Nothing Then
                                        GoTo nextitem10
                                    End If
                                    Select Case xmlItemNode.Name.Replace(strVar, "")

                                        Case "EmployerOrDeductorOrCollectDetl"
                                            sprTCS_Sheet1.Cells(i, 0).Text = xmlItemNode.ChildNodes(0).InnerText
                                            sprTCS_Sheet1.Cells(i, 1).Text = xmlItemNode.ChildNodes(1).InnerText
                                        Case "DeductedYr"
                                            sprTCS_Sheet1.Cells(i, 2).Text = xmlItemNode.InnerText
                                        Case "BroughtFwdTDSAmt"
                                            sprTCS_Sheet1.Cells(i, 3).Text = xmlItemNode.InnerText
                                        Case "TotalTCS"
                                            sprTCS_Sheet1.Cells(i, 4).Text = xmlItemNode.InnerText
                                        Case "AmtTCSClaimedThisYear"
                                            sprTCS_Sheet1.Cells(i, 5).Text = xmlItemNode.InnerText
                                        Case "AmtCarriedFwd"
                                            sprTCS_Sheet1.Cells(i, 6).Text = xmlItemNode.InnerText
                                    End Select
nextitem10:
                                Next
                            End If
                    End Select
                Next
            End If
        End If

        '*********************************The below Code is executed to import Schedule pti**********

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)

        If xmlNode Is Nothing Then
            ' With no SchedulePTI the method returns here, so the sprPTI_Change call at the end
            ' does not run for such documents.
            Exit Sub
        End If

        ' PTI writes rows at ind instead of the child index. A detail block without children adds
        ' nothing.
        If xmlNode.HasChildNodes Then

            For i = 0 To xmlNode.ChildNodes.Count - 1

                xmlChildNode = xmlNode.ChildNodes(i)

                If xmlChildNode Is Nothing Then
                    GoTo nextitem11
                End If
                Select Case xmlChildNode.Name.Replace(strVar, "")

                    ' One SchedulePTIDtls block can give several grid rows, one for each income
                    ' kind with a non-zero amount. Each row is tagged with the block's business
                    ' name and PAN.
                    Case "SchedulePTIDtls"

                        If xmlChildNode.HasChildNodes Then

                            ' This growth check runs once per block and compares against RowCount.
                            ' The checks inside compare against RowCount - 1 and so keep a spare
                            ' row. For example, with 4 rows and ind = 3, the test 3 >= 3 adds a
                            ' fifth row before any write.
                            If ind >= (sprPTI_Sheet1.RowCount) Then
                                sprPTI_Sheet1.RowCount += 1
                            End If

                            For j = 0 To xmlChildNode.ChildNodes.Count - 1
                                xmlItemNode = xmlChildNode.ChildNodes(j)

                                If xmlItemNode Is Nothing Then
                                    GoTo NextItem7
                                End If

                                Select Case xmlItemNode.Name.Replace(strVar, "")

                                    ' The name and PAN are only stored here. They reach the grid
                                    ' when an income row is written, so they label the rows only
                                    ' if they come before the income elements in the block.
                                    Case "BusinessName"
                                        strIndividual = xmlItemNode.InnerText
                                    Case "BusinessPAN"
                                        strFirmPANPTI = xmlItemNode.InnerText
                                    Case "IncFromHP"

                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                            sprPTI_Sheet1.RowCount += 1
                                        End If

                                        ' The first child is read as the amount. A row is written,
                                        ' and ind advances, only when its Val is non-zero, so a
                                        ' zero income leaves the same row free for the next kind.
                                        ' For example, "0" writes nothing. "1500" fills columns 0,
                                        ' 1, 2, 4 and 5 and moves ind on by one.
                                        If Val(xmlItemNode.ChildNodes(0).InnerText) <> 0 Then

                                            sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                            sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                            ' Column 2 holds a fixed label for the income kind.
                                            ' Column 3 is written only for the Section B and C
                                            ' exempt-income rows.
                                            sprPTI_Sheet1.Cells(ind, 2).Text = "House Property"
                                            sprPTI_Sheet1.Cells(ind, 4).Text = xmlItemNode.ChildNodes(0).InnerText
                                            sprPTI_Sheet1.Cells(ind, 5).Text = xmlItemNode.ChildNodes(1).InnerText

                                            ind = ind + 1
                                        End If

                                    Case "CapitalGainsPTI"

                                        If xmlChildNode.HasChildNodes Then

                                            ' This walks the ShortTermCG and LongTermCG children
                                            ' of CapitalGainsPTI. Each is handled like IncFromHP,
                                            ' with its own label.
                                            For k = 0 To xmlItemNode.ChildNodes.Count - 1
                                                xmlSubNode = xmlItemNode.ChildNodes(k)

                                                If xmlItemNode Is Nothing Then
                                                    GoTo NextItem7
                                                End If

                                                Select Case xmlSubNode.Name.Replace(strVar, "")

                                                    Case "ShortTermCG"
                                                        ' The growth check compares against RowCount - 1, so
                                                        ' a spare row stays below the next write, as in the
                                                        ' other PTI kinds.
                                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If

                                                        ' The same non-zero rule as IncFromHP applies. The
                                                        ' gain element holds its own amount pair as its
                                                        ' first and second children.
                                                        If Val(xmlSubNode.ChildNodes(0).InnerText) <> 0 Then

                                                            sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                                            sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                                            sprPTI_Sheet1.Cells(ind, 2).Text = "Short Term Capital Gain"
                                                            sprPTI_Sheet1.Cells(ind, 4).Text = xmlSubNode.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(ind, 5).Text = xmlSubNode.ChildNodes(1).InnerText
                                                            ind = ind + 1

                                                        End If
                                                    Case "LongTermCG"
                                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If

                                                        If Val(xmlSubNode.ChildNodes(0).InnerText) <> 0 Then

                                                            sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                                            sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                                            sprPTI_Sheet1.Cells(ind, 2).Text = "Long Term Capital Gain"
                                                            sprPTI_Sheet1.Cells(ind, 4).Text = xmlSubNode.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(ind, 5).Text = xmlSubNode.ChildNodes(1).InnerText
                                                            ind = ind + 1

                                                        End If
                                                End Select

                                            Next
                                        End If
                                    Case "IncClmdPTI"

                                        If xmlChildNode.HasChildNodes Then
                                            ' This walks the exempt-income breakdown. Sec23FBB
                                            ' holds a flat amount pair, while the Section B and C
                                            ' entries nest their amounts one level deeper.
                                            For k = 0 To xmlItemNode.ChildNodes.Count - 1
                                                xmlSubNode = xmlItemNode.ChildNodes(k)

                                                If xmlItemNode Is Nothing Then
                                                    GoTo NextItem7
                                                End If

                                                Select Case xmlSubNode.Name.Replace(strVar, "")

                                                    Case "Sec23FBB"

                                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If

                                                        If Val(xmlSubNode.ChildNodes(0).InnerText) <> 0 Then

                                                            sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                                            sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                                            sprPTI_Sheet1.Cells(ind, 2).Text = "Sec23FBB"
                                                            sprPTI_Sheet1.Cells(ind, 4).Text = xmlSubNode.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(ind, 5).Text = xmlSubNode.ChildNodes(1).InnerText
                                                            ind = ind + 1

                                                        End If
                                                    Case "SecBIncExmptDtl"


                                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If
                                                        If xmlSubNode.HasChildNodes Then

                                                            Dim xmlChildNode1 As XmlNode

                                                            ' For Section B the amount pair sits under the
                                                            ' second child. The first child's text goes to
                                                            ' column 3 on the same row.
                                                            xmlChildNode1 = xmlSubNode.ChildNodes(1)

                                                            ' Again, only a non-zero first amount produces a row
                                                            ' and advances ind.
                                                            If Val(xmlChildNode1.ChildNodes(0).InnerText) <> 0 Then

                                                                sprPTI_Sheet1.Cells(ind, 4).Text = xmlChildNode1.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(ind, 5).Text = xmlChildNode1.ChildNodes(1).InnerText

                                                                sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                                                sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                                                sprPTI_Sheet1.Cells(ind, 2).Text = "SectionBIncomeExmptDetails"
                                                                sprPTI_Sheet1.Cells(ind, 3).Text = xmlSubNode.ChildNodes(0).InnerText
                                                                ind = ind + 1
                                                            End If

                                                        End If
                                                    ' Section C follows Section B exactly, except for
                                                    ' its label in column 2.
                                                    Case "SecCIncExmptDtl"
                                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                                            sprPTI_Sheet1.RowCount += 1
                                                        End If

                                                        If xmlSubNode.HasChildNodes Then
                                                            Dim xmlChildNode2 As XmlNode

                                                            xmlChildNode2 = xmlSubNode.ChildNodes(1)


                                                            If Val(xmlChildNode2.ChildNodes(0).InnerText) <> 0 Then

                                                                sprPTI_Sheet1.Cells(ind, 4).Text = xmlChildNode2.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(ind, 5).Text = xmlChildNode2.ChildNodes(1).InnerText


                                                                sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                                                sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                                                sprPTI_Sheet1.Cells(ind, 2).Text = "SectionCIncomeExmptDetails"
                                                                sprPTI_Sheet1.Cells(ind, 3).Text = xmlSubNode.ChildNodes(0).InnerText
                                                                ind = ind + 1
                                                            End If

                                                        End If

                                                End Select


                                            Next

                                        End If
                                    Case "IncOthSrc"
                                        ' Income from other sources is a flat amount pair directly
                                        ' under the item, like IncFromHP.
                                        If ind >= (sprPTI_Sheet1.RowCount - 1) Then
                                            sprPTI_Sheet1.RowCount += 1
                                        End If
                                        If Val(xmlItemNode.ChildNodes(0).InnerText) <> 0 Then

                                            sprPTI_Sheet1.Cells(ind, 0).Text = strIndividual
                                            sprPTI_Sheet1.Cells(ind, 1).Text = strFirmPANPTI
                                            sprPTI_Sheet1.Cells(ind, 2).Text = "Other Sources"
                                            sprPTI_Sheet1.Cells(ind, 4).Text = xmlItemNode.ChildNodes(0).InnerText
                                            sprPTI_Sheet1.Cells(ind, 5).Text = xmlItemNode.ChildNodes(1).InnerText
                                            ind = ind + 1

                                        End If
                                End Select
NextItem7:
                            Next
                        End If
                End Select
nextitem11:
            Next
        End If
        ' Runs the PTI sheet's change handler once after all PTI rows are written, passing Nothing
        ' for both the sender and the event arguments.
        sprPTI_Change(Nothing, Nothing)

    End Sub

End Class
