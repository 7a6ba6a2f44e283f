' Reads a return document and loads its schedules into this form: SPI, SI, IF, EI, IT, TDS1, TDS2,
' TDS3, TCS and PTI are handled one after another, and each is found with an XPath "//" search on
' strVar plus the schedule name, using the shared namespace manager. Each section walks the
' schedule's child elements and strips strVar from their names. It copies the text of recognised
' elements into fixed columns of a grid sheet or into text boxes, adding rows to the sheet as they
' are needed. The sections share their loop variables and rowCounter, so the number of partner
' firms counted in the IF section becomes the first row written in the PTI grid. The business name
' and PAN read in a PTI entry are copied onto the income rows that follow it. Runtime errors are
' skipped one statement at a time, and the method ends by running the PTI grid's change handler
' unless SchedulePTI is absent.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' strVar is put in front of each schedule name in the XPath and removed from every element
    ''' name before matching, so the Case labels use bare names. Any namespace prefix in strVar must
    ''' be defined in nsmgr for the searches to resolve. Under On Error Resume Next a failing
    ''' statement is skipped and the import carries on. A missing or malformed element therefore
    ''' leaves its cell or text box as it was instead of ending the method.
    ''' </summary>
    Private Sub ImportSchedule_SPI_SI_IF_EI_IT_TDS1_TDS2_TDS3_TCS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        'import from SPI to PTI
        On Error Resume Next
        ' Holds the current schedule element; each section reassigns it, so no section depends on
        ' the one before it for its schedule node.
        Dim XmlNode As Xml.XmlNode
        ' Holds one child of the current schedule (an entry or a total) while its fields are
        ' matched.
        Dim TmpNode As Xml.XmlNode
        Dim x As Integer
        Dim i As Integer
        ' gname and gpan keep the business name and PAN of the current SchedulePTI entry and are
        ' written into each income row produced after them.
        Dim gname As String, gpan As String
        ' rowIndex numbers rows of the SI grid only. rowCounter numbers partner firms in the IF
        ' section and is then reused, without a reset, as the next free row of the PTI grid.
        Dim rowCounter As Integer, rowIndex As Integer
        ' Bare element name of the current SI child, with strVar removed.
        Dim strNodeName As String

        ' The "//" search returns the first ScheduleSPI anywhere in the document; when there is
        ' none, the grid is left as it is.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSPI", nsmgr)
        ' make sure we have a node to work with
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'resize row count
                If XmlNode.ChildNodes.Count > 3 Then
                    ' The sheet is resized to the child count only when there are more than three
                    ' children. With three or fewer, the sheet keeps whatever row count it already
                    ' has. Rows are addressed by the child's position i, so every child uses a row
                    ' index, including children that are not SpecifiedPerson.
                    Me.sprMinorIncome_Sheet1.RowCount = XmlNode.ChildNodes.Count
                End If
                'looping through child nodes
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    ' ChildNodes also contains comment nodes; their names match no Case, so they
                    ' are skipped but still use up an index i.
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, so a prefixed
                        ' SpecifiedPerson element compares equal to the bare label.
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "SpecifiedPerson"
                                If TmpNode.HasChildNodes Then
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        ' Keeps one spare row below the row being written. For
                                        ' example, with RowCount 5 and i = 4, 4 >= 4 holds and
                                        ' RowCount becomes 6. The test repeats for each field, but
                                        ' after one growth it is false (4 >= 5) for the rest of
                                        ' that person.
                                        If i >= Me.sprMinorIncome_Sheet1.RowCount - 1 Then
                                            Me.sprMinorIncome_Sheet1.RowCount += 1
                                        End If
                                        If Not TmpNode1 Is Nothing Then
                                            ' Fields are matched by name, not by position, so the
                                            ' order of a person's children does not affect which
                                            ' column each one lands in.
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "SpecifiedPersonName"
                                                    ' Columns 0 to 4 hold name, PAN, relationship,
                                                    ' nature of income and amount included, each copied
                                                    ' as raw text.
                                                    Me.sprMinorIncome_Sheet1.Cells.Get(i, 0).Text = TmpNode1.InnerText
                                                Case "PANofSpecPerson"
                                                    Me.sprMinorIncome_Sheet1.Cells.Get(i, 1).Text = TmpNode1.InnerText
                                                Case "ReltnShip"
                                                    Me.sprMinorIncome_Sheet1.Cells.Get(i, 2).Text = TmpNode1.InnerText
                                                Case "NatureOfInc"
                                                    Me.sprMinorIncome_Sheet1.Cells.Get(i, 3).Text = TmpNode1.InnerText
                                                Case "AmtIncluded"
                                                    Me.sprMinorIncome_Sheet1.Cells.Get(i, 4).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        'end spi
        'start si
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        ' The SI section starts here; it has no up-front resize and grows the sheet one entry at a
        ' time instead.
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes
                rowIndex = 0
                ' Unlike SPI, rows here are numbered by rowIndex, which advances only for
                ' SplCodeRateTax entries that have children. A total or any other child therefore
                ' leaves no blank row.
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        strNodeName = TmpNode.Name.Replace(strVar, "")
                        Select Case strNodeName
                            Case "SplCodeRateTax"
                                If TmpNode.HasChildNodes Then
                                    ' Adds a row only when rowIndex has reached the row count, so
                                    ' no spare row is kept. For example, with RowCount 2, the
                                    ' third entry has rowIndex 2, the test is true, and RowCount
                                    ' becomes 3.
                                    If rowIndex >= Me.sprIncChargebleIT3_Sheet1.RowCount Then
                                        Me.sprIncChargebleIT3_Sheet1.RowCount += 1
                                    End If

                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "SecCode"
                                                    ' The section code is passed through
                                                    ' TPITRMod1.GetOSText, and its return value is what
                                                    ' the cell shows.
                                                    Me.sprIncChargebleIT3_Sheet1.Cells.Get(rowIndex, 0).Text = TPITRMod1.GetOSText(TmpNode1.InnerText)
                                                Case "SplRatePercent"
                                                    ' The percentage is stored divided by 100, so "30"
                                                    ' becomes 0.3. Val reads only the leading numeric
                                                    ' part of the text and gives 0 when there is none,
                                                    ' so a blank rate shows 0.
                                                    Me.sprIncChargebleIT3_Sheet1.Cells.Get(rowIndex, 1).Text = Val(TmpNode1.InnerText) / 100
                                                Case "SplRateInc"
                                                    ' The same income amount is written to both column 2
                                                    ' and column 4 of the row.
                                                    Me.sprIncChargebleIT3_Sheet1.Cells.Get(rowIndex, 2).Text = TmpNode1.InnerText
                                                    Me.sprIncChargebleIT3_Sheet1.Cells.Get(rowIndex, 4).Text = TmpNode1.InnerText
                                                Case "SplRateIncTax"
                                                    ' The tax amount goes to column 3, between the two
                                                    ' copies of the income amount.
                                                    Me.sprIncChargebleIT3_Sheet1.Cells.Get(rowIndex, 3).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' Advances after the entry's fields are processed, even when
                                    ' none of its children matched, so each entry with children
                                    ' takes one row.
                                    rowIndex = rowIndex + 1
                                End If
                            Case "TotSplRateIncTax"
                                ' The schedule total goes to a text box and takes no grid row.
                                Me.txtSchdSITotal.Text = TmpNode.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        'IF start
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIF", nsmgr)
        ' Reset before the lookup, so rowCounter is 0 when ScheduleIF is missing. When ScheduleIF
        ' is present, the value left afterwards is the number of firm entries, and the PTI section
        ' starts writing at that row.
        rowCounter = 0
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes

                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            ' Each PartnerFirmDetails element with children becomes one row of the
                            ' partner grid.
                            Case "PartnerFirmDetails"
                                If TmpNode.HasChildNodes Then
                                    'looping through child nodes
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            ' The growth test sits inside the field loop but can
                                            ' fire only on a firm's first field. After one row is
                                            ' added, rowCounter is below RowCount for the
                                            ' remaining fields.
                                            If rowCounter >= Me.sprSchIFPartenerDetail_Sheet1.RowCount Then
                                                Me.sprSchIFPartenerDetail_Sheet1.RowCount += 1
                                            End If
                                            ' Firm fields are matched by name, so their order
                                            ' inside the element does not matter.
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "FirmName"
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 0).Text = TmpNode1.InnerText
                                                Case "FirmPAN"
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 1).Text = TmpNode1.InnerText
                                                Case "IsLiableToAudit"
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 2).Text = TmpNode1.InnerText
                                                Case "Sec92EFirmFlag"
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 3).Text = TmpNode1.InnerText
                                                Case "ProfitSharePercent"
                                                    ' The profit share percentage is divided by 100, so
                                                    ' "25" is stored as 0.25, the same way as the SI
                                                    ' rate.
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 4).Text = Val(TmpNode1.InnerText) / 100
                                                Case "ProfitShareAmt"
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNode1.InnerText
                                                Case "FirmCapBalOn31Mar"
                                                    Me.sprSchIFPartenerDetail_Sheet1.Cells.Get(rowCounter, 6).Text = TmpNode1.InnerText

                                            End Select
                                        End If
                                    Next
                                    ' The firm count advances after each firm with children and is
                                    ' shown right away, so the text box matches the rows filled so
                                    ' far.
                                    rowCounter = rowCounter + 1
                                    txtNumberOfFirms.Text = rowCounter
                                End If
                            Case "TotalProfitShareAmt"
                                ' The totals go to text boxes and do not move rowCounter.
                                txtTotalAmtOfShare.Text = TmpNode.InnerText
                            Case "TotalFirmCapBalOn31Mar"
                                txtCapitalBalance.Text = TmpNode.InnerText
                        End Select
                    End If
                Next
            End If
            ' Written again after the loop, so a ScheduleIF element with no children shows 0
            ' firms.
            txtNumberOfFirms.Text = rowCounter
        End If

        'EI Start
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        ' The EI section is flat: each recognised child goes straight to one text box as raw text,
        ' unrecognised children are ignored, and no grid or row counter is involved.
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes

                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "InterestInc"
                                ' InnerText is copied without numeric conversion, so the box shows
                                ' exactly what the document holds.
                                txtInterestExmptIncome.Text = TmpNode.InnerText
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = TmpNode.InnerText
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = TmpNode.InnerText
                            Case "GrossAgriRecpt"
                                txtNetAgriIncome.Text = TmpNode.InnerText
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = TmpNode.InnerText
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = TmpNode.InnerText
                            Case "NetAgriIncOrOthrIncRule7"
                                txtGrossAgri.Text = TmpNode.InnerText
                            Case "Others"
                                txtOtherExemptIncome.Text = TmpNode.InnerText
                            Case "TotalExemptInc"
                                ' The document's own total is shown as given; nothing here adds up
                                ' the fields above.
                                txtISchEITotal.Text = TmpNode.InnerText

                        End Select
                    End If
                Next
            End If
        End If
        'end ei

        'it import
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        ' The IT section fills the advance tax grid from TaxPayment entries.
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes
                If XmlNode.ChildNodes.Count > 3 Then
                    ' Sized the same way as the SPI grid: the row count is set only when there are
                    ' more than three children, and rows are addressed by the child's position i.
                    Me.sprAdvanceTax_Sheet1.RowCount = XmlNode.ChildNodes.Count
                End If
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "TaxPayment"

                                If TmpNode.HasChildNodes Then
                                    'looping through child nodes
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "PaymentType"
                                                    ' Payment type, BSR code, deposit date, challan
                                                    ' serial number and amount fill columns 0 to 4 of
                                                    ' row i.
                                                    Me.sprAdvanceTax_Sheet1.Cells.Get(i, 0).Text = TmpNode1.InnerText
                                                Case "BSRCode"
                                                    Me.sprAdvanceTax_Sheet1.Cells.Get(i, 1).Text = TmpNode1.InnerText
                                                Case "DateDep"
                                                    ' CDate parses the text using the current culture,
                                                    ' and Format rewrites it as day/month/year, so
                                                    ' "2016-03-15" becomes "15/03/2016". Text that CDate
                                                    ' cannot parse raises an error, the assignment is
                                                    ' skipped, and the cell keeps its previous text.
                                                    Me.sprAdvanceTax_Sheet1.Cells.Get(i, 2).Text = Format(CDate(TmpNode1.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    Me.sprAdvanceTax_Sheet1.Cells.Get(i, 3).Text = TmpNode1.InnerText
                                                Case "Amt"
                                                    Me.sprAdvanceTax_Sheet1.Cells.Get(i, 4).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                            ' Other children match nothing and write nothing, but they still use
                            ' up their row index i.
                            Case Else


                        End Select
                    End If
                Next
            End If
        End If
        'tds1
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS1", nsmgr)
        ' The TDS1 section fills the salary TDS grid from TDSonSalary entries, using the same
        ' position-based rows as IT.
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes
                If XmlNode.ChildNodes.Count > 3 Then
                    ' The resize rule is the same: the row count is set to the child count only
                    ' when there are more than three children.
                    Me.sprTDS16_Sheet1.RowCount = XmlNode.ChildNodes.Count
                End If
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "TDSonSalary"
                                If TmpNode.HasChildNodes Then
                                    'looping through child nodes
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The deductor details element is read by position:
                                                    ' its first child goes to column 0 and its second to
                                                    ' column 1. If the second child is missing, Item(1)
                                                    ' returns Nothing, the InnerText access raises, and
                                                    ' the statement is skipped, leaving column 1
                                                    ' unchanged.
                                                    Me.sprTDS16_Sheet1.Cells.Get(i, 0).Text = TmpNode1.ChildNodes.Item(0).InnerText
                                                    Me.sprTDS16_Sheet1.Cells.Get(i, 1).Text = TmpNode1.ChildNodes.Item(1).InnerText
                                                Case "IncChrgSal"
                                                    ' Income chargeable under salaries and the TDS total
                                                    ' go to columns 2 and 3.
                                                    Me.sprTDS16_Sheet1.Cells.Get(i, 2).Text = TmpNode1.InnerText
                                                Case "TotalTDSSal"
                                                    Me.sprTDS16_Sheet1.Cells.Get(i, 3).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'tds2
        x = 0
        ' The TDS2 section fills a nine-column grid from TDSonOthThanSal entries, again with rows
        ' addressed by position i.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes
                If XmlNode.ChildNodes.Count > 3 Then
                    ' The resize rule is the same as for the other TDS grids.
                    Me.sprTDS16A_Sheet1.RowCount = XmlNode.ChildNodes.Count
                End If
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "TDSonOthThanSal"
                                If TmpNode.HasChildNodes Then
                                    'looping through child nodes
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The first two children of the deductor details
                                                    ' element fill columns 0 and 1 by position.
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 0).Text = TmpNode1.ChildNodes.Item(0).InnerText
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 1).Text = TmpNode1.ChildNodes.Item(1).InnerText
                                                Case "UniqueTDSCerNo"
                                                    ' Certificate number, year, brought-forward amount,
                                                    ' current-year TDS, the amounts claimed by self and
                                                    ' by spouse, and the carried-forward amount fill
                                                    ' columns 2 to 8, matched by name.
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 2).Text = TmpNode1.InnerText
                                                Case "DeductedYr"
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 3).Text = TmpNode1.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 4).Text = TmpNode1.InnerText
                                                Case "TotTDSOnAmtPaidCY"
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 5).Text = TmpNode1.InnerText
                                                Case "AmtClaimedOnOwnHands"
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 6).Text = TmpNode1.InnerText
                                                Case "AmtClaimedBySpouse"
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 7).Text = TmpNode1.InnerText
                                                Case "AmtCarriedFwd"
                                                    Me.sprTDS16A_Sheet1.Cells.Get(i, 8).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If

                Next

            End If
        End If

        'tds3
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        ' The TDS3 section uses the same nine-column layout as TDS2 on a different sheet. Its
        ' entry element is TDS3onOthThanSal, and its detail element carries a Tds3 suffix.
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes
                If XmlNode.ChildNodes.Count > 3 Then
                    ' The sheet is sized the same way as the TDS2 grid.
                    Me.sprTDS26QB_Sheet1.RowCount = XmlNode.ChildNodes.Count
                End If
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "TDS3onOthThanSal"

                                If TmpNode.HasChildNodes Then
                                    'looping through child nodes
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    ' Columns 0 and 1 again come from the first and
                                                    ' second children of the detail element.
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 0).Text = IIf(TmpNode1.ChildNodes.Item(0) Is Nothing, 0, TmpNode1.ChildNodes.Item(0).InnerText)
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 1).Text = IIf(TmpNode1.ChildNodes.Item(1) Is Nothing, 0, TmpNode1.ChildNodes.Item(1).InnerText)
                                                Case "UniqueTDSCerNo"
                                                    ' The remaining fields map to columns 2 to 8 in the
                                                    ' same order as TDS2.
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 2).Text = TmpNode1.InnerText
                                                Case "DeductedYr"
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 3).Text = TmpNode1.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 4).Text = TmpNode1.InnerText
                                                Case "TotTDSOnAmtPaidCY"
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 5).Text = TmpNode1.InnerText
                                                Case "AmtClaimedOnOwnHands"
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 6).Text = TmpNode1.InnerText
                                                Case "AmtClaimedBySpouse"
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 7).Text = TmpNode1.InnerText
                                                Case "AmtCarriedFwd"
                                                    Me.sprTDS26QB_Sheet1.Cells.Get(i, 8).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If

                Next

            End If
        End If

        'tcs
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        ' The TCS section fills a seven-column grid from TCS entries, with rows addressed by
        ' position i.
        If Not XmlNode Is Nothing Then
            If XmlNode.HasChildNodes Then
                'looping through child nodes
                If XmlNode.ChildNodes.Count > 3 Then
                    ' The same more-than-three rule decides whether the row count is set up front.
                    Me.sprTCS_Sheet1.RowCount = XmlNode.ChildNodes.Count
                End If
                For i = 0 To XmlNode.ChildNodes.Count - 1
                    TmpNode = XmlNode.ChildNodes(i)
                    If Not TmpNode Is Nothing Then
                        Select Case TmpNode.Name.Replace(strVar, "")
                            Case "TCS"
                                If TmpNode.HasChildNodes Then
                                    'looping through child nodes
                                    Dim TmpNode1 As Xml.XmlNode
                                    For x = 0 To TmpNode.ChildNodes.Count - 1
                                        TmpNode1 = TmpNode.ChildNodes(x)
                                        If Not TmpNode1 Is Nothing Then
                                            Select Case TmpNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The collector details element gives columns 0 and
                                                    ' 1 by position, like the TDS grids.
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 0).Text = TmpNode1.ChildNodes.Item(0).InnerText
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 1).Text = TmpNode1.ChildNodes.Item(1).InnerText
                                                Case "DeductedYr"
                                                    ' Year, brought-forward amount, total TCS, amount
                                                    ' claimed this year and carried-forward amount fill
                                                    ' columns 2 to 6.
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 2).Text = TmpNode1.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 3).Text = TmpNode1.InnerText
                                                Case "TotalTCS"
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 4).Text = TmpNode1.InnerText
                                                Case "AmtTCSClaimedThisYear"
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 5).Text = TmpNode1.InnerText
                                                Case "AmtCarriedFwd"
                                                    Me.sprTCS_Sheet1.Cells.Get(i, 6).Text = TmpNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                End If

                        End Select
                    End If
                Next
            End If
        End If


        ' When SchedulePTI is missing, the method returns here, so the change handler call at the
        ' end does not run.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        If XmlNode Is Nothing Then Exit Sub
        If XmlNode.HasChildNodes Then
            'looping through child nodes
            For i = 0 To XmlNode.ChildNodes.Count - 1
                TmpNode = XmlNode.ChildNodes(i)
                If Not TmpNode Is Nothing Then
                    Select Case TmpNode.Name.Replace(strVar, "")
                        ' Each SchedulePTIDtls element is one business and produces zero or more
                        ' grid rows: one for each income head whose first value is nonzero.
                        Case "SchedulePTIDtls"
                            If TmpNode.HasChildNodes Then
                                ' Makes sure a row exists at rowCounter before any field of this
                                ' business is read. rowCounter may already be past zero from the
                                ' IF section or from earlier businesses.
                                If rowCounter >= Me.sprPTI_Sheet1.RowCount Then
                                    Me.sprPTI_Sheet1.RowCount += 1
                                End If
                                'look for the child nodes and comments
                                Dim TmpNode1 As Xml.XmlNode
                                Dim TmpNode2 As Xml.XmlNode
                                ' Children are handled in document order, which matters because
                                ' the name and PAN are read into variables that later rows copy.
                                For x = 0 To TmpNode.ChildNodes.Count - 1
                                    TmpNode1 = TmpNode.ChildNodes(x)
                                    If Not TmpNode1 Is Nothing Then
                                        Select Case TmpNode1.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                ' gname and gpan are not cleared between businesses.
                                                ' BusinessName and BusinessPAN must therefore come
                                                ' before the income elements to appear in their
                                                ' rows, and an entry that lacks them reuses the
                                                ' previous business's values.
                                                gname = TmpNode1.InnerText
                                            Case "BusinessPAN"
                                                gpan = TmpNode1.InnerText

                                            Case "IncFromHP"
                                                ' Keeps one spare row after the one about to be
                                                ' written. For example, with RowCount 4 and
                                                ' rowCounter 3, 3 >= 3 holds and RowCount becomes 5.
                                                If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                    Me.sprPTI_Sheet1.RowCount += 1
                                                End If
                                                ' The head is written only when Val of the first
                                                ' child is nonzero. "0", empty text or non-numeric
                                                ' text gives 0, so no row is written and rowCounter
                                                ' stays where it is. The next head then writes to
                                                ' that same row index.
                                                If Val(TmpNode1.ChildNodes.Item(0).InnerText) <> 0 Then
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                    ' Column 2 holds a fixed label naming the income
                                                    ' head. Column 3 is filled only for the Section B
                                                    ' and C rows further down.
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "House Property"
                                                    ' The first and second children of the head go to
                                                    ' columns 4 and 5. For example, with first child
                                                    ' "12000", column 4 shows 12000, column 5 shows the
                                                    ' second child's text, and rowCounter moves on by
                                                    ' one.
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNode1.ChildNodes.Item(0).InnerText
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNode1.ChildNodes.Item(1).InnerText

                                                    rowCounter = rowCounter + 1

                                                End If

                                            Case "CapitalGainsPTI"
                                                If TmpNode.HasChildNodes Then
                                                    ' Each ShortTermCG or LongTermCG grandchild of
                                                    ' CapitalGainsPTI becomes its own row with its own
                                                    ' label; other grandchildren are ignored.
                                                    For y = 0 To TmpNode1.ChildNodes.Count - 1
                                                        TmpNode2 = TmpNode1.ChildNodes(y)
                                                        If Not TmpNode1 Is Nothing Then
                                                            Select Case TmpNode2.Name.Replace(strVar, "")

                                                                Case "ShortTermCG"
                                                                    ' The spare-row check runs before the zero test, so
                                                                    ' the sheet can grow even when no row is written.
                                                                    If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                                        Me.sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    ' Uses the same nonzero test as the house property
                                                                    ' head, applied to the grandchild's first child.
                                                                    If Val(TmpNode2.ChildNodes.Item(0).InnerText) <> 0 Then

                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "Short Term Capital Gain"
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNode2.ChildNodes.Item(0).InnerText
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNode2.ChildNodes.Item(1).InnerText
                                                                        rowCounter = rowCounter + 1


                                                                    End If
                                                                Case "LongTermCG"
                                                                    If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                                        Me.sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    ' Long-term gains follow the same rule and column
                                                                    ' layout as short-term gains, with a different
                                                                    ' label.
                                                                    If Val(TmpNode2.ChildNodes.Item(0).InnerText) <> 0 Then


                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "Long Term Capital Gain"
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNode2.ChildNodes.Item(0).InnerText
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNode2.ChildNodes.Item(1).InnerText
                                                                        rowCounter = rowCounter + 1

                                                                    End If

                                                            End Select
                                                        End If
                                                    Next
                                                End If

                                            Case "IncClmdPTI"
                                                If TmpNode.HasChildNodes Then
                                                    ' The IncClmdPTI grandchildren handled are Sec23FBB,
                                                    ' SecBIncExmptDtl and SecCIncExmptDtl. Each produces
                                                    ' at most one row.
                                                    For y = 0 To TmpNode1.ChildNodes.Count - 1
                                                        TmpNode2 = TmpNode1.ChildNodes(y)
                                                        If Not TmpNode1 Is Nothing Then
                                                            Select Case TmpNode2.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"

                                                                    If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                                        Me.sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    ' Sec23FBB uses the same first-child and
                                                                    ' second-child layout as the other heads, labelled
                                                                    ' with its element name.
                                                                    If Val(TmpNode2.ChildNodes.Item(0).InnerText) <> 0 Then


                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "Sec23FBB"
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNode2.ChildNodes.Item(0).InnerText
                                                                        Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNode2.ChildNodes.Item(1).InnerText
                                                                        rowCounter = rowCounter + 1

                                                                    End If


                                                                Case "SecBIncExmptDtl"

                                                                    If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                                        Me.sprPTI_Sheet1.RowCount += 1
                                                                    End If

                                                                    If TmpNode2.HasChildNodes Then
                                                                        Dim TmpNodeSecB1 As Xml.XmlNode
                                                                        ' For Section B, the amount pair sits in the second
                                                                        ' child of the element, not the first. That child's
                                                                        ' first and second children fill columns 4 and 5,
                                                                        ' and the nonzero test applies to its first child.
                                                                        TmpNodeSecB1 = TmpNode2.ChildNodes(1)
                                                                        If Val(TmpNodeSecB1.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNodeSecB1.ChildNodes.Item(0).InnerText
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNodeSecB1.ChildNodes.Item(1).InnerText
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "SectionBIncomeExmptDetails"
                                                                            ' The first child of the Section B element is copied
                                                                            ' as text into column 3, the only heads that fill
                                                                            ' that column.
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 3).Text = TmpNode2.ChildNodes.Item(0).InnerText
                                                                            rowCounter = rowCounter + 1
                                                                        End If

                                                                    End If

                                                                Case "SecCIncExmptDtl"

                                                                    If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                                        Me.sprPTI_Sheet1.RowCount += 1
                                                                    End If


                                                                    If TmpNode2.HasChildNodes Then
                                                                        Dim TmpNodeSecC As Xml.XmlNode
                                                                        ' Section C is laid out like Section B: the amounts
                                                                        ' come from the second child, and the first child's
                                                                        ' text goes to column 3.
                                                                        TmpNodeSecC = TmpNode2.ChildNodes(1)
                                                                        If Val(TmpNodeSecC.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNodeSecC.ChildNodes.Item(0).InnerText
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNodeSecC.ChildNodes.Item(1).InnerText
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "SectionCIncomeExmptDetails"
                                                                            Me.sprPTI_Sheet1.Cells.Get(rowCounter, 3).Text = TmpNode2.ChildNodes.Item(0).InnerText
                                                                            rowCounter = rowCounter + 1
                                                                        End If
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If


                                            Case "IncOthSrc"

                                                ' Income from other sources is handled like house
                                                ' property income, labelled "Other Sources".
                                                If rowCounter >= Me.sprPTI_Sheet1.RowCount - 1 Then
                                                    Me.sprPTI_Sheet1.RowCount += 1
                                                End If


                                                ' As with the other heads, a zero or non-numeric
                                                ' first value writes nothing and leaves rowCounter
                                                ' for the next business.
                                                If Val(TmpNode1.ChildNodes.Item(0).InnerText) <> 0 Then

                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 0).Text = gname
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 1).Text = gpan
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 2).Text = "Other Sources"
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 4).Text = TmpNode1.ChildNodes.Item(0).InnerText
                                                    Me.sprPTI_Sheet1.Cells.Get(rowCounter, 5).Text = TmpNode1.ChildNodes.Item(1).InnerText
                                                    rowCounter = rowCounter + 1


                                                End If
                                        End Select
                                    End If
                                Next

                            End If
                    End Select
                End If
            Next
        End If
        ' Runs the PTI sheet's change handler directly, once, after all rows are filled. It passes
        ' Nothing for both sender and event arguments, so that handler must not depend on either.
        Call sprPTI_Change(Nothing, Nothing)
    End Sub

End Class
