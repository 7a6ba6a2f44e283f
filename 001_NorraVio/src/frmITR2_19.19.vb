' Loads income-tax return schedules from an XML document into this form's grids and text boxes.
' Each block finds one schedule element by XPath and walks its children. It strips the namespace
' prefix from each child name and uses a Select Case on the name to pick the target cell or text
' box. Repeating groups become rows, either at the child's own position or at a separate counter
' that grows the sheet as it goes. Scalar totals go straight into text boxes. After some
' schedules, the grid's change handler is called by hand so its work runs on the imported data; a
' missing SchedulePTI ends the method before the last two of these calls.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the schedule grids in a fixed order (SPI, SI, EI, IT, TDS1, TDS2, TDS3, TCS, TR1,
    ''' PTI). strVar is prepended to every schedule name in the XPath and removed from every child
    ''' name, so it must match the prefix the document's elements carry and that nsmgr resolves. A
    ''' schedule that is absent is skipped, except SchedulePTI, whose absence exits the method.
    ''' Neither ByRef argument is reassigned here.
    ''' </summary>
    Private Sub ImportScheduleSPI_SI_EI_IT_TDS_1_2_3_TR1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' These two hold the most recent BusinessName and BusinessPAN read in SchedulePTI. They
        ' are declared at method level, so a later detail that lacks its own name or PAN reuses
        ' the previous detail's values.
        Dim strBusinessName As String = Nothing
        Dim strBusinessPAN As String = Nothing
        Dim strscheduletext As String = ""
        Dim xndSchedParent As XmlNode
        Dim xndSchedule As XmlNode
        ' i, j and intMajor are shared by every section below. j is a row counter in ScheduleSI
        ' and SchedulePTI but a plain loop index in ScheduleEI, so it is reset to 0 before each
        ' counter use.
        Dim i As Integer, intMajor As Integer
        Dim j As Integer
        strscheduletext = "ScheduleSPI"
        ' "//" makes SelectSingleNode search the whole document and return the first match in
        ' document order, or Nothing when there is none. The prefix in strVar is resolved through
        ' nsmgr.
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        ' AndAlso short-circuits, so HasChildNodes is never read on Nothing. An empty schedule
        ' element is treated the same as a missing one.
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar from the qualified name, not only the
                ' leading one. What remains is the local name that the Case labels compare against
                ' exactly.
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "SpecifiedPerson"
                        If xndSchedule.HasChildNodes Then
                            ' The grid is resized only when the schedule has more than three
                            ' children; with three or fewer it keeps its current row count. The
                            ' new count is the total number of children, whatever their names, and
                            ' assigning it can also reduce the row count.
                            If xndSchedParent.ChildNodes.Count > 3 Then
                                sprMinorIncome_Sheet1.RowCount = xndSchedParent.ChildNodes.Count
                            End If
                            For i = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndConversionII As XmlNode = xndSchedule.ChildNodes(i)
                                If xndConversionII Is Nothing Then Continue For
                                Dim strTemp As String = xndConversionII.Name.Replace(strVar, "")
                                Select Case strTemp
                                    Case "SpecifiedPersonName"
                                        ' The row index is intMajor, the child's position under
                                        ' ScheduleSPI. The third SpecifiedPerson child therefore
                                        ' lands in row 2, and any child with another name still
                                        ' uses up its row index.
                                        sprMinorIncome_Sheet1.Cells(intMajor, 0).Text = xndConversionII.InnerText
                                    Case "PANofSpecPerson"
                                        sprMinorIncome_Sheet1.Cells(intMajor, 1).Text = xndConversionII.InnerText
                                    Case "ReltnShip"
                                        sprMinorIncome_Sheet1.Cells(intMajor, 2).Text = xndConversionII.InnerText
                                    Case "AmtIncluded"
                                        sprMinorIncome_Sheet1.Cells(intMajor, 3).Text = xndConversionII.InnerText
                                    Case "HeadIncIncluded"
                                        ' This column is set through Value rather than Text, so
                                        ' the raw element text becomes the cell's value instead of
                                        ' passing through the cell's text handling.
                                        sprMinorIncome_Sheet1.Cells(intMajor, 4).Value = xndConversionII.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        strscheduletext = "ScheduleSI"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        If xndSchedParent IsNot Nothing Then
            If xndSchedParent.HasChildNodes Then
                ' j counts only the rows actually written. Children that are not SplCodeRateTax,
                ' such as the total, therefore leave no gaps in the grid.
                j = 0
                For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                    xndSchedule = xndSchedParent.ChildNodes(intMajor)
                    If xndSchedule Is Nothing Then Continue For
                    Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                    Select Case strSchedTrim
                        Case "SplCodeRateTax"
                            If xndSchedule.HasChildNodes Then
                                ' The sheet grows by one row only when j has reached RowCount. For
                                ' example, with RowCount 2, the third entry (j = 2) raises it to 3
                                ' before any of its cells are written.
                                If j >= sprIncChargebleIT3_Sheet1.RowCount Then
                                    sprIncChargebleIT3_Sheet1.RowCount += 1
                                End If
                                For i = 0 To xndSchedule.ChildNodes.Count - 1
                                    Dim xndConversionII As XmlNode = xndSchedule.ChildNodes(i)
                                    If xndConversionII Is Nothing Then Continue For
                                    Dim strTemp As String = xndConversionII.Name.Replace(strVar, "")
                                    Select Case strTemp
                                        Case "SecCode"
                                            sprIncChargebleIT3_Sheet1.Cells(j, 0).Value = xndConversionII.InnerText
                                        Case "SplRatePercent"
                                            ' The percentage text is divided by 100 before
                                            ' display. For example, "30" gives Val = 30 and 0.3 in
                                            ' the cell. Val returns 0 for text with no leading
                                            ' number, which shows as 0.
                                            sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = Val(xndConversionII.InnerText) / 100
                                        Case "SplRateInc"
                                            sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = xndConversionII.InnerText
                                        Case "SplRateIncTax"
                                            sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = xndConversionII.InnerText
                                        Case "SplTaxIncome"
                                            sprIncChargebleIT3_Sheet1.Cells(j, 4).Text = xndConversionII.InnerText
                                    End Select
                                Next
                                ' j advances only for SplCodeRateTax entries that have children,
                                ' so an empty entry consumes no row.
                                j += 1
                            End If
                        Case "TotSplRateIncTax"
                    End Select
                Next
            End If
            ' Calls the sheet's change handler directly, with a view of sprIncChargebleIT3 and
            ' cell (0, 0). Whatever that handler does after an edit then runs once over all
            ' imported rows. It runs whenever ScheduleSI exists, even if it has no children.
            sprIncChargebleIT3_Change(New Object, New ChangeEventArgs(New SpreadView(sprIncChargebleIT3), 0, 0))
        End If
        strscheduletext = "ScheduleEI"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        ' In ScheduleEI the direct children are mostly single values copied into text boxes. Three
        ' named groups, ExcNetAgriInc, OthersInc and IncNotChrgblAsPerDTAA, hold repeating records
        ' that fill grids.
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "InterestInc"
                        ' Each scalar element's InnerText is copied as-is into its text box. No
                        ' numeric conversion or validation happens here.
                        txtInterestExmptIncome.Text = xndSchedule.InnerText
                    Case "DividendInc"
                        txtDividendExmptIncome.Text = xndSchedule.InnerText
                    Case "GrossAgriRecpt"
                        txtNetAgriIncome.Text = xndSchedule.InnerText
                    Case "ExpIncAgri"
                        txtExpenditureIncome.Text = xndSchedule.InnerText
                    Case "UnabAgriLossPrev8"
                        txtUnabsorbedAgriIncome.Text = xndSchedule.InnerText
                    Case "NetAgriIncOrOthrIncRule7"
                        txtGrossAgri.Text = xndSchedule.InnerText
                    Case "ExcNetAgriInc"
                        If xndSchedule.HasChildNodes Then
                            ' Each child of ExcNetAgriInc is one land record, and its position i
                            ' is used directly as the grid row.
                            For i = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndeiagri As XmlNode = xndSchedule.ChildNodes(i)
                                ' The test uses RowCount - 1, so the sheet grows as soon as i
                                ' reaches the last existing row, leaving a spare row at the end.
                                ' For example, with RowCount 3, record i = 2 gives 2 >= 2 and
                                ' RowCount becomes 4.
                                If i >= sprEIagri_Sheet1.RowCount - 1 Then
                                    sprEIagri_Sheet1.RowCount += 1
                                End If
                                ' j is reused here as the field index inside one record. That
                                ' overwrites the ScheduleSI counter, which is no longer needed at
                                ' this point.
                                For j = 0 To xndeiagri.ChildNodes.Count - 1
                                    Dim strNodeName As String = xndeiagri.ChildNodes(j).Name.Replace(strVar, "")
                                    Select Case strNodeName
                                        Case "NameOfDistrict"
                                            sprEIagri_Sheet1.Cells(i, 0).Text = xndeiagri.ChildNodes(j).InnerText
                                        Case "PinCode"
                                            sprEIagri_Sheet1.Cells(i, 1).Text = xndeiagri.ChildNodes(j).InnerText
                                        Case "MeasurementOfLand"
                                            sprEIagri_Sheet1.Cells(i, 2).Text = xndeiagri.ChildNodes(j).InnerText
                                        Case "AgriLandOwnedFlag"
                                            ' The two flag columns are set through Value, so the
                                            ' element text is handed to the cell as its value
                                            ' rather than parsed as typed text.
                                            sprEIagri_Sheet1.Cells(i, 3).Value = xndeiagri.ChildNodes(j).InnerText
                                        Case "AgriLandIrrigatedFlag"
                                            sprEIagri_Sheet1.Cells(i, 4).Value = xndeiagri.ChildNodes(j).InnerText
                                    End Select
                                Next
                            Next
                        End If
                    Case "OthersInc"
                        ' There is no HasChildNodes check here. An OthersInc element without
                        ' children gives a zero-iteration loop and adds no rows.
                        For i = 0 To xndSchedule.ChildNodes.Count - 1
                            Dim xndOther As XmlNode = xndSchedule.ChildNodes(i)
                            ' Same spare-row rule as the agricultural grid: the sheet grows once i
                            ' reaches RowCount - 1.
                            If i >= sprOtherExemptDetails_Sheet1.RowCount - 1 Then
                                sprOtherExemptDetails_Sheet1.RowCount += 1
                            End If
                            For j = 0 To xndOther.ChildNodes.Count - 1
                                Dim strNodeName As String = xndOther.ChildNodes(j).Name.Replace(strVar, "")
                                Select Case strNodeName
                                    Case "NatureDesc"
                                        sprOtherExemptDetails_Sheet1.Cells(i, 0).Value = xndOther.ChildNodes(j).InnerText
                                    Case "OthAmount"
                                        sprOtherExemptDetails_Sheet1.Cells(i, 1).Text = xndOther.ChildNodes(j).InnerText
                                    Case "OthNatOfInc"
                                        sprOtherExemptDetails_Sheet1.Cells(i, 2).Text = xndOther.ChildNodes(j).InnerText
                                End Select
                            Next
                        Next
                    Case "Others"
                        txtOtherExemptIncome.Text = xndSchedule.InnerText
                    Case "IncNotChrgblAsPerDTAA"
                        ' Each DTAA record becomes row i, using the same grow-before-write rule.
                        ' Unknown child names inside a record are ignored by the inner Select
                        ' Case.
                        For i = 0 To xndSchedule.ChildNodes.Count - 1
                            Dim xndeiagri As XmlNode = xndSchedule.ChildNodes(i)
                            If i >= sprEmtDTAA_Sheet1.RowCount - 1 Then
                                sprEmtDTAA_Sheet1.RowCount += 1
                            End If
                            For j = 0 To xndeiagri.ChildNodes.Count - 1
                                Dim strNodeName As String = xndeiagri.ChildNodes(j).Name.Replace(strVar, "")
                                Select Case strNodeName
                                    Case "AmountOfIncome"
                                        sprEmtDTAA_Sheet1.Cells(i, 0).Text = xndeiagri.ChildNodes(j).InnerText
                                    Case "NatureOfIncome"
                                        sprEmtDTAA_Sheet1.Cells(i, 1).Text = xndeiagri.ChildNodes(j).InnerText
                                    Case "CountryName"
                                        sprEmtDTAA_Sheet1.Cells(i, 2).Text = xndeiagri.ChildNodes(j).InnerText
                                    Case "CountryCode"
                                        sprEmtDTAA_Sheet1.Cells(i, 3).Text = xndeiagri.ChildNodes(j).InnerText
                                    Case "ArticleOfDTAA"
                                        sprEmtDTAA_Sheet1.Cells(i, 4).Text = xndeiagri.ChildNodes(j).InnerText
                                    Case "HeadOfIncome"
                                        ' HeadOfIncome and TRCFlag use Value, like the other
                                        ' choice-style columns in this method.
                                        sprEmtDTAA_Sheet1.Cells(i, 5).Value = xndeiagri.ChildNodes(j).InnerText
                                    Case "TRCFlag"
                                        sprEmtDTAA_Sheet1.Cells(i, 6).Value = xndeiagri.ChildNodes(j).InnerText
                                End Select
                            Next
                        Next
                    Case "IncNotChrgblToTax"
                        ' The DTAA total and the pass-through total come from the XML as given;
                        ' nothing here checks them against the grid contents.
                        txtExemptDTAA.Text = xndSchedule.InnerText
                    Case "PassThrIncNotChrgblTax"
                        txtExemptPass.Text = xndSchedule.InnerText
                    Case "TotalExemptInc"
                        txtISchEITotal.Text = xndSchedule.InnerText
                End Select
            Next
        End If
        strscheduletext = "ScheduleIT"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            ' As with ScheduleSPI, the grid is resized to the full child count only above three
            ' children, and each TaxPayment child writes to row intMajor.
            If xndSchedParent.ChildNodes.Count > 3 Then
                sprAdvanceTax_Sheet1.RowCount = xndSchedParent.ChildNodes.Count
            End If
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "TaxPayment"
                        If xndSchedule.HasChildNodes Then
                            ' The inner loop uses its own block-scoped k, so i and j are left
                            ' untouched in this and the following TDS and TCS sections.
                            For k As Integer = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndAdvanceNode As XmlNode = xndSchedule.ChildNodes(k)
                                If xndAdvanceNode Is Nothing Then Continue For
                                Dim strName As String = xndAdvanceNode.Name.Replace(strVar, "")
                                Select Case strName
                                    Case "PaymentType"
                                        sprAdvanceTax_Sheet1.Cells(intMajor, 0).Text = xndAdvanceNode.InnerText
                                    Case "BSRCode"
                                        sprAdvanceTax_Sheet1.Cells(intMajor, 1).Text = xndAdvanceNode.InnerText
                                    Case "DateDep"
                                        ' CDate parses the text using the current culture's date
                                        ' rules and throws when it cannot parse it. The result is
                                        ' displayed as two-digit day, two-digit month and
                                        ' four-digit year, separated by slashes.
                                        sprAdvanceTax_Sheet1.Cells(intMajor, 2).Text = Format(CDate(xndAdvanceNode.InnerText), "dd/MM/yyyy")
                                    Case "SrlNoOfChaln"
                                        sprAdvanceTax_Sheet1.Cells(intMajor, 3).Text = xndAdvanceNode.InnerText
                                    Case "Amt"
                                        sprAdvanceTax_Sheet1.Cells(intMajor, 4).Text = xndAdvanceNode.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        strscheduletext = "ScheduleTDS1"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            ' The TDS on salary grid uses the same rule: resize to the child count above three
            ' children, and one row per child position.
            If xndSchedParent.ChildNodes.Count > 3 Then
                sprTDS16_Sheet1.RowCount = xndSchedParent.ChildNodes.Count
            End If
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "TDSonSalary"
                        If xndSchedule.HasChildNodes Then
                            For k As Integer = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndTDSNode As XmlNode = xndSchedule.ChildNodes(k)
                                If xndTDSNode Is Nothing Then Continue For
                                Dim strName As String = xndTDSNode.Name.Replace(strVar, "")
                                Select Case strName
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        ' The first two children of the deductor details go into
                                        ' columns 0 and 1 in document order, so their order in the
                                        ' XML decides which column each lands in.
                                        sprTDS16_Sheet1.Cells(intMajor, 0).Text = IIf(xndTDSNode.ChildNodes(0) Is Nothing, 0, xndTDSNode.ChildNodes(0).InnerText)
                                        sprTDS16_Sheet1.Cells(intMajor, 1).Text = IIf(xndTDSNode.ChildNodes(1) Is Nothing, 0, xndTDSNode.ChildNodes(1).InnerText)
                                    Case "IncChrgSal"
                                        sprTDS16_Sheet1.Cells(intMajor, 2).Text = xndTDSNode.InnerText
                                    Case "TotalTDSSal"
                                        sprTDS16_Sheet1.Cells(intMajor, 3).Text = xndTDSNode.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        strscheduletext = "ScheduleTDS2"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        ' TDS2 rows are placed at intMajor. The TotalTDSonOthThanSals sibling still counts toward
        ' the child count used to size the grid.
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            If xndSchedParent.ChildNodes.Count > 3 Then
                sprTDS16A_Sheet1.RowCount = xndSchedParent.ChildNodes.Count
            End If
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "TDSOthThanSalaryDtls"
                        If xndSchedule.HasChildNodes Then
                            For k As Integer = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndTDS16A As XmlNode = xndSchedule.ChildNodes(k)
                                If xndTDS16A Is Nothing Then Continue For
                                Dim strName As String = xndTDS16A.Name.Replace(strVar, "")
                                Select Case strName
                                    Case "TDSCreditName"
                                        ' Only the first child of TDSCreditName is read. The code
                                        ' "S" or "O" becomes a fixed display label, and any other
                                        ' value leaves the column blank.
                                        If xndTDS16A.ChildNodes(0).InnerText = "S" Then
                                            sprTDS16A_Sheet1.Cells(intMajor, 0).Text = "S - Self"
                                        ElseIf xndTDS16A.ChildNodes(0).InnerText = "O" Then
                                            sprTDS16A_Sheet1.Cells(intMajor, 0).Text = "O - Other PAN"
                                        Else
                                            sprTDS16A_Sheet1.Cells(intMajor, 0).Text = ""
                                        End If
                                    Case "PANofOtherPerson"
                                        sprTDS16A_Sheet1.Cells(intMajor, 1).Text = xndTDS16A.InnerText
                                    Case "TANOfDeductor"
                                        sprTDS16A_Sheet1.Cells(intMajor, 2).Text = xndTDS16A.InnerText
                                    Case "DeductedYr"
                                        sprTDS16A_Sheet1.Cells(intMajor, 3).Text = xndTDS16A.InnerText
                                    Case "BroughtFwdTDSAmt"
                                        sprTDS16A_Sheet1.Cells(intMajor, 4).Text = xndTDS16A.InnerText
                                    Case "TaxDeductCreditDtls"
                                        ' TaxDeductCreditDtls is not a single value. Each of its
                                        ' named children fills its own column from 5 to 11 in the
                                        ' same row.
                                        For l As Integer = 0 To xndTDS16A.ChildNodes.Count - 1
                                            Dim strchildName As String = xndTDS16A.ChildNodes(l).Name.Replace(strVar, "")
                                            Select Case strchildName
                                                Case "TaxDeductedOwnHands"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 5).Text = xndTDS16A.ChildNodes(l).InnerText
                                                Case "TaxDeductedIncome"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 6).Text = xndTDS16A.ChildNodes(l).InnerText
                                                Case "TaxDeductedTDS"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 7).Text = xndTDS16A.ChildNodes(l).InnerText
                                                Case "TaxClaimedOwnHands"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 8).Text = xndTDS16A.ChildNodes(l).InnerText
                                                Case "TaxClaimedIncome"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 9).Text = xndTDS16A.ChildNodes(l).InnerText
                                                Case "TaxClaimedTDS"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 10).Text = xndTDS16A.ChildNodes(l).InnerText
                                                Case "TaxClaimedSpouseOthPrsnPAN"
                                                    sprTDS16A_Sheet1.Cells(intMajor, 11).Text = xndTDS16A.ChildNodes(l).InnerText
                                            End Select
                                        Next
                                    Case "GrossAmount"
                                        ' Columns 12 to 14 follow the nested block; HeadOfIncome
                                        ' is set through Value like the other choice-style
                                        ' columns.
                                        sprTDS16A_Sheet1.Cells(intMajor, 12).Text = xndTDS16A.InnerText
                                    Case "HeadOfIncome"
                                        sprTDS16A_Sheet1.Cells(intMajor, 13).Value = xndTDS16A.InnerText
                                    Case "AmtCarriedFwd"
                                        sprTDS16A_Sheet1.Cells(intMajor, 14).Text = xndTDS16A.InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDSonOthThanSals"
                        ' The total is a sibling of the detail entries, so it goes to a text box
                        ' instead of a grid row.
                        txtTDS16A.Text = xndSchedule.InnerText
                End Select
            Next
        End If
        strscheduletext = "ScheduleTDS3"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        ' TDS3 mirrors the TDS2 layout column for column, except that column 2 takes
        ' PANOfBuyerTenant instead of TANOfDeductor.
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            If xndSchedParent.ChildNodes.Count > 3 Then
                sprTDS26QB_Sheet1.RowCount = xndSchedParent.ChildNodes.Count
            End If
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "TDS3onOthThanSalDtls"
                        If xndSchedule.HasChildNodes Then
                            For k As Integer = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndTDS26qb As XmlNode = xndSchedule.ChildNodes(k)
                                If xndTDS26qb Is Nothing Then Continue For
                                Dim strName As String = xndTDS26qb.Name.Replace(strVar, "")
                                Select Case strName
                                    Case "TDSCreditName"
                                        ' Same mapping as in TDS2: the first child's "S" or "O"
                                        ' becomes a display label, and anything else gives a blank
                                        ' cell.
                                        If xndTDS26qb.ChildNodes(0).InnerText = "S" Then
                                            sprTDS26QB_Sheet1.Cells(intMajor, 0).Text = "S - Self"
                                        ElseIf xndTDS26qb.ChildNodes(0).InnerText = "O" Then
                                            sprTDS26QB_Sheet1.Cells(intMajor, 0).Text = "O - Other PAN"
                                        Else
                                            sprTDS26QB_Sheet1.Cells(intMajor, 0).Text = ""
                                        End If
                                    Case "PANofOtherPerson"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 1).Text = xndTDS26qb.InnerText
                                    Case "PANOfBuyerTenant"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 2).Text = xndTDS26qb.InnerText
                                    Case "DeductedYr"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 3).Text = xndTDS26qb.InnerText
                                    Case "BroughtFwdTDSAmt"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 4).Text = xndTDS26qb.InnerText
                                    Case "TaxDeductCreditDtls"
                                        For l As Integer = 0 To xndTDS26qb.ChildNodes.Count - 1
                                            Dim strchildName As String = xndTDS26qb.ChildNodes(l).Name.Replace(strVar, "")
                                            Select Case strchildName
                                                Case "TaxDeductedOwnHands"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 5).Text = xndTDS26qb.ChildNodes(l).InnerText
                                                Case "TaxDeductedIncome"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 6).Text = xndTDS26qb.ChildNodes(l).InnerText
                                                Case "TaxDeductedTDS"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 7).Text = xndTDS26qb.ChildNodes(l).InnerText
                                                Case "TaxClaimedOwnHands"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 8).Text = xndTDS26qb.ChildNodes(l).InnerText
                                                Case "TaxClaimedIncome"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 9).Text = xndTDS26qb.ChildNodes(l).InnerText
                                                Case "TaxClaimedTDS"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 10).Text = xndTDS26qb.ChildNodes(l).InnerText
                                                Case "TaxClaimedSpouseOthPrsnPAN"
                                                    sprTDS26QB_Sheet1.Cells(intMajor, 11).Text = xndTDS26qb.ChildNodes(l).InnerText
                                            End Select
                                        Next
                                    Case "GrossAmount"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 12).Text = xndTDS26qb.InnerText
                                    Case "HeadOfIncome"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 13).Value = xndTDS26qb.InnerText
                                    Case "AmtCarriedFwd"
                                        sprTDS26QB_Sheet1.Cells(intMajor, 14).Text = xndTDS26qb.InnerText
                                End Select
                            Next
                        End If
                    Case "TotalTDS3OnOthThanSal"
                        ' As in TDS2, the schedule's total goes to a text box rather than a grid
                        ' row.
                        txtSellerTDS.Text = xndSchedule.InnerText
                End Select
            Next
        End If
        strscheduletext = "ScheduleTCS"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        If xndSchedParent IsNot Nothing AndAlso xndSchedParent.HasChildNodes Then
            If xndSchedParent.ChildNodes.Count > 3 Then
                ' TCS grid sizing and row placement follow the same intMajor rules as ScheduleIT
                ' and the TDS grids.
                sprTCS_Sheet1.RowCount = xndSchedParent.ChildNodes.Count
            End If
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "TCS"
                        If xndSchedule.HasChildNodes Then
                            For k As Integer = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndTCSOthers As XmlNode = xndSchedule.ChildNodes(k)
                                If xndTCSOthers Is Nothing Then Continue For
                                Dim strName As String = xndTCSOthers.Name.Replace(strVar, "")
                                Select Case strName
                                    Case "EmployerOrDeductorOrCollectDetl"
                                        ' The first two children of the collector details fill
                                        ' columns 0 and 1 in document order. This block reads them
                                        ' without the null test used in TDS1.
                                        sprTCS_Sheet1.Cells(intMajor, 0).Text = xndTCSOthers.ChildNodes(0).InnerText
                                        sprTCS_Sheet1.Cells(intMajor, 1).Text = xndTCSOthers.ChildNodes(1).InnerText
                                    Case "TotalTCS"
                                        sprTCS_Sheet1.Cells(intMajor, 2).Text = xndTCSOthers.InnerText
                                    Case "AmtTCSClaimedThisYear"
                                        sprTCS_Sheet1.Cells(intMajor, 3).Text = xndTCSOthers.InnerText
                                    Case "AmtClaimedBySpouse"
                                        sprTCS_Sheet1.Cells(intMajor, 4).Text = xndTCSOthers.InnerText
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        strscheduletext = "ScheduleTR1"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        If xndSchedParent IsNot Nothing Then
            If xndSchedParent.HasChildNodes Then
                ' intRow is declared inside this block and counts only the ScheduleTR rows
                ' written. The scalar totals that share the parent therefore take no grid row.
                Dim intRow As Integer = 0
                For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                    xndSchedule = xndSchedParent.ChildNodes(intMajor)
                    If xndSchedule Is Nothing Then Continue For
                    Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                    Select Case strSchedTrim
                        Case "ScheduleTR"
                            If xndSchedule.HasChildNodes Then
                                ' Grows the grid by one row when intRow reaches RowCount. No spare
                                ' row is kept here, unlike the EI grids.
                                If intRow >= sprITR2SchdTR_Sheet1.RowCount Then
                                    sprITR2SchdTR_Sheet1.RowCount += 1
                                End If
                                For i = 0 To xndSchedule.ChildNodes.Count - 1
                                    Dim xndConversionII As XmlNode = xndSchedule.ChildNodes(i)
                                    If xndConversionII Is Nothing Then Continue For
                                    Dim strTemp As String = xndConversionII.Name.Replace(strVar, "")
                                    Select Case strTemp
                                        Case "CountryName"
                                            sprITR2SchdTR_Sheet1.Cells(intRow, 0).Text = xndConversionII.InnerText
                                        Case "CountryCode"
                                            sprITR2SchdTR_Sheet1.Cells(intRow, 1).Text = xndConversionII.InnerText
                                        Case "TaxIdentificationNo"
                                            sprITR2SchdTR_Sheet1.Cells(intRow, 2).Text = xndConversionII.InnerText
                                        Case "TaxPaidOutsideIndia"
                                            sprITR2SchdTR_Sheet1.Cells(intRow, 3).Text = xndConversionII.InnerText
                                        Case "TaxReliefOutsideIndia"
                                            sprITR2SchdTR_Sheet1.Cells(intRow, 4).Text = xndConversionII.InnerText
                                        Case "ReliefClaimedUsSection"
                                            sprITR2SchdTR_Sheet1.Cells(intRow, 5).Text = xndConversionII.InnerText
                                    End Select
                                Next
                                ' intRow advances only for ScheduleTR entries that have children.
                                intRow += 1
                            End If
                        Case "TotalTaxPaidOutsideIndia"
                            txtTotTaxOnFSI.Text = xndSchedule.InnerText
                        Case "TotalTaxReliefOutsideIndia"
                            txtTxReliefUS90A.Text = xndSchedule.InnerText
                        Case "TaxReliefOutsideIndiaDTAA"
                            txtTotIncDTAAppl.Text = xndSchedule.InnerText
                        Case "TaxReliefOutsideIndiaNotDTAA"
                            txtTotIncDTANotAppl.Text = xndSchedule.InnerText
                        Case "TaxPaidOutsideIndFlg"
                            ' The flag text is assigned to the combo box's Text property, so the
                            ' combo shows whatever text the XML supplies.
                            cboTR.Text = xndSchedule.InnerText
                        Case "AmtTaxRefunded"
                            txtTotalTaxRefund.Text = xndSchedule.InnerText
                        Case "AssmtYrTaxRelief"
                            txtTaxReliefAY.Text = xndSchedule.InnerText
                    End Select
                Next
            End If
            ' As with ScheduleSI, the grid's change handler is run once with cell (0, 0) so its
            ' edit-time work covers the imported rows. It runs whenever ScheduleTR1 exists.
            sprITR2SchdTR_Change(New Object, New ChangeEventArgs(New SpreadView(sprITR2SchdTR), 0, 0))
        End If

        strscheduletext = "SchedulePTI"
        xndSchedParent = XmlDoc.SelectSingleNode("//" & strVar & strscheduletext, nsmgr)
        ' A missing SchedulePTI leaves the method here. The two change-handler calls at the end
        ' are then skipped, including the one for the other-exempt grid that ScheduleEI may have
        ' filled.
        If xndSchedParent Is Nothing Then Exit Sub
        ' j is now the next free SchedulePTI row. It is shared across all details and income
        ' types, so the rows stack in document order.
        j = 0
        If xndSchedParent.HasChildNodes Then
            For intMajor = 0 To xndSchedParent.ChildNodes.Count - 1
                xndSchedule = xndSchedParent.ChildNodes(intMajor)
                If xndSchedule Is Nothing Then Continue For
                Dim strSchedTrim As String = xndSchedule.Name.Replace(strVar, "")
                Select Case strSchedTrim
                    Case "SchedulePTIDtls"
                        If xndSchedule.HasChildNodes Then
                            ' Before a detail is read, the sheet gets one more row if j has
                            ' already reached RowCount.
                            If j >= sprPTI_Sheet1.RowCount Then sprPTI_Sheet1.RowCount += 1
                            For i = 0 To xndSchedule.ChildNodes.Count - 1
                                Dim xndFilingOfRTN As XmlNode = xndSchedule.ChildNodes(i)
                                If xndFilingOfRTN Is Nothing Then Continue For
                                Dim strTemp As String = xndFilingOfRTN.Name.Replace(strVar, "")
                                Select Case strTemp
                                    Case "BusinessName"
                                        ' The name and PAN are only remembered here and written
                                        ' when an income row is produced. They must therefore come
                                        ' before the income elements of the same detail, or that
                                        ' row shows the previous detail's values.
                                        strBusinessName = xndFilingOfRTN.InnerText
                                    Case "BusinessPAN"
                                        strBusinessPAN = xndFilingOfRTN.InnerText
                                    Case "IncFromHP"
                                        ' From here on the sheet grows when j reaches RowCount -
                                        ' 1, keeping one spare row. Growth happens before the zero
                                        ' test, so a zero amount can still add an empty row.
                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                        ' A row is written only when the first child's numeric
                                        ' value is not zero. Val turns non-numeric text into 0, so
                                        ' such an entry is skipped and j does not advance.
                                        If Val(xndFilingOfRTN.ChildNodes(0).InnerText) <> 0 Then
                                            sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                            sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                            sprPTI_Sheet1.Cells(j, 2).Text = "House Property"
                                            ' Columns 4 and 5 take the first and second child in
                                            ' document order. Column 3 is left unset for house
                                            ' property, capital gains, section 23FBB and
                                            ' other-sources rows.
                                            sprPTI_Sheet1.Cells(j, 4).Text = xndFilingOfRTN.ChildNodes(0).InnerText
                                            sprPTI_Sheet1.Cells(j, 5).Text = xndFilingOfRTN.ChildNodes(1).InnerText
                                            j += 1
                                        End If
                                    Case "CapitalGainsPTI"
                                        If xndSchedule.HasChildNodes Then
                                            ' Each child of CapitalGainsPTI is checked by name.
                                            ' Short-term and long-term gains each produce their
                                            ' own row when their first value is non-zero.
                                            For k As Integer = 0 To xndFilingOfRTN.ChildNodes.Count - 1
                                                Dim xndITR2 As XmlNode = xndFilingOfRTN.ChildNodes(k)
                                                If xndFilingOfRTN Is Nothing Then Continue For
                                                Dim strchildName As String = xndITR2.Name.Replace(strVar, "")
                                                Select Case strchildName
                                                    Case "ShortTermCG"
                                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                        If Val(xndITR2.ChildNodes(0).InnerText) <> 0 Then
                                                            sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                                            sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                                            sprPTI_Sheet1.Cells(j, 2).Text = "Short Term Capital Gain"
                                                            ' The amounts come from children 0 and 1 of the gain
                                                            ' element, the same two-column pattern used for
                                                            ' house property.
                                                            sprPTI_Sheet1.Cells(j, 4).Text = xndITR2.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(j, 5).Text = xndITR2.ChildNodes(1).InnerText
                                                            j += 1
                                                        End If
                                                    Case "LongTermCG"
                                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                        If Val(xndITR2.ChildNodes(0).InnerText) <> 0 Then
                                                            sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                                            sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                                            sprPTI_Sheet1.Cells(j, 2).Text = "Long Term Capital Gain"
                                                            sprPTI_Sheet1.Cells(j, 4).Text = xndITR2.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(j, 5).Text = xndITR2.ChildNodes(1).InnerText
                                                            j += 1
                                                        End If
                                                End Select
                                            Next
                                        End If
                                    Case "IncClmdPTI"
                                        If xndSchedule.HasChildNodes Then
                                            ' IncClmdPTI holds three kinds of child: a section
                                            ' 23FBB amount, which follows the two-value pattern,
                                            ' and two exempt-income details, which have a nested
                                            ' layout.
                                            For k As Integer = 0 To xndFilingOfRTN.ChildNodes.Count - 1
                                                Dim xndAna1 As XmlNode = xndFilingOfRTN.ChildNodes(k)
                                                If xndFilingOfRTN Is Nothing Then Continue For
                                                Dim strchildName As String = xndAna1.Name.Replace(strVar, "")
                                                Select Case strchildName
                                                    Case "Sec23FBB"
                                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                        If Val(xndAna1.ChildNodes(0).InnerText) <> 0 Then
                                                            sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                                            sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                                            sprPTI_Sheet1.Cells(j, 2).Text = "Sec23FBB"
                                                            sprPTI_Sheet1.Cells(j, 4).Text = xndAna1.ChildNodes(0).InnerText
                                                            sprPTI_Sheet1.Cells(j, 5).Text = xndAna1.ChildNodes(1).InnerText
                                                            j += 1
                                                        End If
                                                    Case "SecBIncExmptDtl"
                                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                        If xndAna1.HasChildNodes Then
                                                            ' In the exempt-income details, child 0 is a
                                                            ' descriptive value that goes to column 3. Child 1
                                                            ' is a node whose own first two children supply the
                                                            ' amounts for columns 4 and 5, and the zero test is
                                                            ' made on its first child.
                                                            Dim xndincexmpt As XmlNode = xndAna1.ChildNodes(1)
                                                            If Val(xndincexmpt.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(j, 4).Text = xndincexmpt.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(j, 5).Text = xndincexmpt.ChildNodes(1).InnerText
                                                                sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                                                sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                                                sprPTI_Sheet1.Cells(j, 2).Text = "SectionBIncomeExmptDetails"
                                                                sprPTI_Sheet1.Cells(j, 3).Text = xndAna1.ChildNodes(0).InnerText
                                                                j += 1
                                                            End If
                                                        End If
                                                    ' Same layout and zero test as the section B
                                                    ' details, with a different label in column 2.
                                                    Case "SecCIncExmptDtl"
                                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                                        If xndAna1.HasChildNodes Then
                                                            Dim xndincexmpt As XmlNode = xndAna1.ChildNodes(1)
                                                            If Val(xndincexmpt.ChildNodes(0).InnerText) <> 0 Then
                                                                sprPTI_Sheet1.Cells(j, 4).Text = xndincexmpt.ChildNodes(0).InnerText
                                                                sprPTI_Sheet1.Cells(j, 5).Text = xndincexmpt.ChildNodes(1).InnerText
                                                                sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                                                sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                                                sprPTI_Sheet1.Cells(j, 2).Text = "SectionCIncomeExmptDetails"
                                                                sprPTI_Sheet1.Cells(j, 3).Text = xndAna1.ChildNodes(0).InnerText
                                                                j += 1
                                                            End If
                                                        End If
                                                End Select
                                            Next
                                        End If
                                    Case "IncOthSrc"
                                        If j >= sprPTI_Sheet1.RowCount - 1 Then sprPTI_Sheet1.RowCount += 1
                                        ' Other-sources income follows the house property pattern:
                                        ' a row is written only when the first child is non-zero,
                                        ' with the amounts from children 0 and 1.
                                        If Val(xndFilingOfRTN.ChildNodes(0).InnerText) <> 0 Then
                                            sprPTI_Sheet1.Cells(j, 0).Text = strBusinessName
                                            sprPTI_Sheet1.Cells(j, 1).Text = strBusinessPAN
                                            sprPTI_Sheet1.Cells(j, 2).Text = "Other Sources"
                                            sprPTI_Sheet1.Cells(j, 4).Text = xndFilingOfRTN.ChildNodes(0).InnerText
                                            sprPTI_Sheet1.Cells(j, 5).Text = xndFilingOfRTN.ChildNodes(1).InnerText
                                            j += 1
                                        End If
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
        ' These two handlers are called with Nothing for both arguments, unlike the earlier calls
        ' that build a ChangeEventArgs. They run only when SchedulePTI exists.
        sprPTI_Change(Nothing, Nothing)
        sprOtherExemptDetails_Change(Nothing, Nothing)
    End Sub

End Class
