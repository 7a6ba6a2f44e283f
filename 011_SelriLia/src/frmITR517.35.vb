' Copies the schedules of an income-tax return XML, held in the form's XmlDoc, into text boxes and
' Spread sheets on the form. Each schedule is located with an XPath query built from the prefix in
' strVar and resolved through nsmgr, so XmlDoc, strVar and nsmgr must all be set up before the
' import runs. The schedules are read in a fixed order: SI, EI, IT, TDS2, TDS3, TCS and then PTI.
' Apart from an absent PTI schedule ending the import, each schedule is handled on its own. After
' the advance-tax and PTI sheets are filled, their Change handlers are called directly with
' Nothing arguments.
Imports System.Math
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType

Imports Microsoft.Office.Interop

Imports Microsoft.Win32

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each schedule element is walked child by child, and the code branches on the child's name.
    ''' Rows are placed either by the child's position or by a counter that rises only when a row is
    ''' used. Sheets are never cleared here, so rows that are not written keep whatever they held
    ''' before.
    ''' </summary>
    Private Sub ImportScheduleSI_EI_IT_TDS2_TDS3_TCS()

        ' With Resume Next, a failing statement, such as a missing child node or an unparsable
        ' date, is abandoned and execution resumes at the statement after it. When the failing
        ' statement is an If condition, that next statement is the first line inside the If block.
        On Error Resume Next

        ' These node variables are shared by every schedule below. Each section overwrites them
        ' with its own query results.
        Dim subNode As XmlNode
        Dim TempNode As XmlNode
        Dim subNode1 As XmlNode

        ' Schedule SI
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        ' A missing ScheduleSI leaves txtSchdSITotal and the IT3 sheet exactly as they were.
        If TempNode Is Nothing = False Then
            If TempNode.HasChildNodes = True Then
                ' k is the IT3 sheet row for the next SplCodeRateTax entry that has children. It
                ' is separate from j, so other siblings such as TotSplRateIncTax never take a row.
                Dim k As Integer = 0
                For j As Integer = 0 To TempNode.ChildNodes.Count - 1
                    subNode = TempNode.ChildNodes(j)
                    If subNode Is Nothing = False Then
                        ' Replace strips the strVar prefix from the qualified element name, so the
                        ' Case labels can be bare local names.
                        Select Case subNode.Name.Replace(strVar, "")

                            Case "TotSplRateIncTax"
                                ' Val reads the leading number in the text and returns 0 for empty
                                ' or non-numeric text. The resulting Double is turned back into
                                ' text, so an element holding 0150 shows as 150.
                                txtSchdSITotal.Text = Val(subNode.InnerText)

                            Case "SplCodeRateTax"
                                If subNode.HasChildNodes = True Then
                                    ' The sheet grows by one row only when k has reached the
                                    ' current row count. Rows that already exist are reused and
                                    ' overwritten from the top.
                                    If k >= sprIncChargebleIT3_Sheet1.RowCount Then
                                        sprIncChargebleIT3_Sheet1.RowCount += 1
                                    End If
                                    For J2 As Integer = 0 To subNode.ChildNodes.Count - 1
                                        subNode1 = subNode.ChildNodes(J2)
                                        If subNode1 Is Nothing = False Then
                                            ' Children are matched by name, so their order inside
                                            ' an entry does not affect which column they fill.
                                            Select Case subNode1.Name.Replace(strVar, "")
                                                Case "SecCode"
                                                    ' The section code is shown as returned by
                                                    ' GetOSText, not as the raw element text.
                                                    sprIncChargebleIT3_Sheet1.Cells(k, 0).Text = GetOSText(subNode1.InnerText)
                                                Case "SplRatePercent"
                                                    ' The rate is stored as a fraction, so an element
                                                    ' text of 30 is shown as 0.3 in column 1.
                                                    sprIncChargebleIT3_Sheet1.Cells(k, 1).Text = Val(subNode1.InnerText) / 100
                                                Case "SplRateInc"
                                                    ' Income and tax are copied as raw text without Val,
                                                    ' so non-numeric text passes through unchanged.
                                                    sprIncChargebleIT3_Sheet1.Cells(k, 2).Text = subNode1.InnerText
                                                Case "SplRateIncTax"
                                                    sprIncChargebleIT3_Sheet1.Cells(k, 3).Text = subNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' k advances once per entry that has children, even if none of
                                    ' them matched a known name, which leaves that row blank.
                                    k += 1
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        Dim ii As Integer = 0

        ' Schedule EI
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        ' When ScheduleEI is missing, every exempt-income box and the exempt sheet keep their
        ' previous values.
        If TempNode Is Nothing = False Then
            If TempNode.HasChildNodes = True Then
                For j As Integer = 0 To TempNode.ChildNodes.Count - 1
                    subNode = TempNode.ChildNodes(j)

                    If subNode Is Nothing = False Then
                        ' Each recognised child sets one text box through Val. Unrecognised names
                        ' are ignored.
                        Select Case subNode.Name.Replace(strVar, "")

                            Case "InterestInc"
                                txtInterestExmptIncome.Text = Val(subNode.InnerText)
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = Val(subNode.InnerText)
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = Val(subNode.InnerText)
                            Case "GrossAgriRecpt"
                                txtGrossAgri.Text = Val(subNode.InnerText)
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = Val(subNode.InnerText)
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = Val(subNode.InnerText)
                            Case "NetAgriIncOrOthrIncRule7"
                                txtNetAgriIncome.Text = Val(subNode.InnerText)
                            Case "OthersInc"
                                ' OthersInc holds one child per sheet row. Row i is the child's
                                ' position inside OthersInc.
                                If subNode.HasChildNodes Then
                                    ' The row count is set only when there are two or more
                                    ' children. A single entry goes into row 0 of the sheet as it
                                    ' stands. A child count lower than the current row count
                                    ' shrinks the sheet.
                                    If subNode.ChildNodes.Count > 1 Then
                                        sprExempt_Sheet1.RowCount = subNode.ChildNodes.Count
                                    End If
                                    For i As Short = 0 To subNode.ChildNodes.Count - 1
                                        If subNode.ChildNodes(i) Is Nothing = False Then
                                            ' The two cells are taken by position: the first
                                            ' grandchild's text goes to column 0 and the second's
                                            ' to column 1, whatever their names.
                                            sprExempt_Sheet1.Cells(i, 0).Text = subNode.ChildNodes(i).ChildNodes(0).InnerText
                                            sprExempt_Sheet1.Cells(i, 1).Text = subNode.ChildNodes(i).ChildNodes(1).InnerText
                                        End If
                                    Next
                                End If
                            Case "Others"
                                txtOtherExemptIncome.Text = Val(subNode.InnerText)
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = Val(subNode.InnerText)

                        End Select
                    End If
                Next
            End If
        End If

        'Schedule Advance AND Self Assessment Tax
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        ' When ScheduleIT is missing, the advance-tax sheet is untouched and its Change handler is
        ' not called.
        If TempNode Is Nothing = False Then
            If TempNode.HasChildNodes = True Then
                ' With three or fewer children the existing row count is kept. With more, the
                ' count becomes the total number of ScheduleIT children, and that total includes
                ' any children that are not TaxPayment.
                If TempNode.ChildNodes.Count > 3 Then
                    Me.sprAdvanceTax_Sheet1.RowCount = TempNode.ChildNodes.Count
                End If
                ' The row index i is the child's position among all ScheduleIT children. Each
                ' TaxPayment lands in the row matching its position, and any other sibling leaves
                ' its row untouched.
                For i As Integer = 0 To TempNode.ChildNodes.Count - 1
                    subNode = TempNode.ChildNodes(i)
                    If subNode Is Nothing = False Then
                        Select Case subNode.Name.Replace(strVar, "")
                            Case "TaxPayment"
                                If subNode.HasChildNodes = True Then
                                    For j As Integer = 0 To subNode.ChildNodes.Count - 1
                                        subNode1 = subNode.ChildNodes(j)
                                        If subNode1 Is Nothing = False Then
                                            ' The fields of one payment are matched by name, so
                                            ' their order inside TaxPayment does not matter.
                                            Select Case subNode1.Name.Replace(strVar, "")
                                                Case "PaymentType"
                                                    Me.sprAdvanceTax_Sheet1.Cells(i, 0).Text = subNode1.InnerText
                                                Case "BSRCode"
                                                    Me.sprAdvanceTax_Sheet1.Cells(i, 1).Text = subNode1.InnerText
                                                Case "DateDep"
                                                    ' CDate parses the element text and the date is
                                                    ' rewritten day-first with slashes. If parsing
                                                    ' throws, Resume Next skips the assignment and the
                                                    ' cell keeps its old text.
                                                    Me.sprAdvanceTax_Sheet1.Cells(i, 2).Text = Format(CDate(subNode1.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    Me.sprAdvanceTax_Sheet1.Cells(i, 3).Text = subNode1.InnerText
                                                Case "Amt"
                                                    ' Only the amount goes through Val. The type, code
                                                    ' and serial number are copied as raw text, so
                                                    ' leading zeros in them survive.
                                                    Me.sprAdvanceTax_Sheet1.Cells(i, 4).Text = Val(subNode1.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If

                        End Select
                    End If
                Next
            End If
            ' The handler runs whenever the ScheduleIT element exists, even one with no children.
            ' Both its sender and its event arguments are Nothing, so it must not depend on them.
            Call sprAdvanceTax_Change(Nothing, Nothing)
        End If

        'Schedule TDS2
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If TempNode Is Nothing = False Then
            If TempNode.HasChildNodes = True Then
                ' The sizing rule is the same as for the advance-tax sheet: more than three
                ' children resize the sheet to the total child count, otherwise the existing rows
                ' are used.
                If TempNode.ChildNodes.Count > 3 Then
                    Me.sprTDS16A_Sheet1.RowCount = TempNode.ChildNodes.Count
                End If
                ' Row i follows the child's position under ScheduleTDS2, not a count of
                ' TDSonOthThanSal entries.
                For i As Integer = 0 To TempNode.ChildNodes.Count - 1
                    subNode = TempNode.ChildNodes(i)
                    If subNode Is Nothing = False Then
                        Select Case subNode.Name.Replace(strVar, "")
                            Case "TDSonOthThanSal"
                                If subNode.HasChildNodes = True Then
                                    For j As Integer = 0 To subNode.ChildNodes.Count - 1
                                        subNode1 = subNode.ChildNodes(j)
                                        If subNode1 Is Nothing = False Then
                                            Select Case subNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The deductor details are read by position: the
                                                    ' first child's text goes to column 0 and the
                                                    ' second's to column 1.
                                                    Me.sprTDS16A_Sheet1.Cells(i, 0).Text = subNode1.ChildNodes(0).InnerText
                                                    Me.sprTDS16A_Sheet1.Cells(i, 1).Text = subNode1.ChildNodes(1).InnerText
                                                Case "UniqueTDSCerNo"
                                                    Me.sprTDS16A_Sheet1.Cells(i, 2).Text = subNode1.InnerText
                                                Case "DeductedYr"
                                                    Me.sprTDS16A_Sheet1.Cells(i, 3).Text = subNode1.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    ' The four amounts go through Val and are assigned
                                                    ' to Text here. The TDS3 and TCS sheets below assign
                                                    ' the number to Value instead.
                                                    Me.sprTDS16A_Sheet1.Cells(i, 4).Text = Val(subNode1.InnerText)
                                                Case "TotTDSOnAmtPaidCY"
                                                    Me.sprTDS16A_Sheet1.Cells(i, 5).Text = Val(subNode1.InnerText)
                                                Case "ClaimOutOfTotTDSOnAmtPaid"
                                                    Me.sprTDS16A_Sheet1.Cells(i, 6).Text = Val(subNode1.InnerText)
                                                Case "AmtCarriedFwd"
                                                    Me.sprTDS16A_Sheet1.Cells(i, 7).Text = Val(subNode1.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule TDS3
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        If TempNode Is Nothing = False Then
            If TempNode.HasChildNodes = True Then
                ' The sizing and row-by-position rules are the same as for the TDS2 sheet.
                If TempNode.ChildNodes.Count > 3 Then
                    Me.sprTDS26QB_Sheet1.RowCount = TempNode.ChildNodes.Count
                End If
                For i As Integer = 0 To TempNode.ChildNodes.Count - 1
                    subNode = TempNode.ChildNodes(i)
                    If subNode Is Nothing = False Then
                        Select Case subNode.Name.Replace(strVar, "")
                            ' TDS3 uses its own names for the entry and its deductor details but
                            ' keeps the TDS2 column layout, with columns 0 to 7.
                            Case "TDS3onOthThanSal"
                                If subNode.HasChildNodes = True Then
                                    For j As Integer = 0 To subNode.ChildNodes.Count - 1
                                        subNode1 = subNode.ChildNodes(j)
                                        If subNode1 Is Nothing = False Then
                                            Select Case subNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 0).Text = subNode1.ChildNodes(0).InnerText
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 1).Text = subNode1.ChildNodes(1).InnerText
                                                Case "UniqueTDSCerNo"
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 2).Text = subNode1.InnerText
                                                Case "DeductedYr"
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 3).Text = subNode1.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    ' Value receives the Double from Val directly, so
                                                    ' the cell holds a number rather than text. An empty
                                                    ' element stores 0.
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 4).Value = Val(subNode1.InnerText)
                                                Case "TotTDSOnAmtPaidCY"
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 5).Value = Val(subNode1.InnerText)
                                                Case "ClaimOutOfTotTDSOnAmtPaid"
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 6).Value = Val(subNode1.InnerText)
                                                Case "AmtCarriedFwd"
                                                    Me.sprTDS26QB_Sheet1.Cells(i, 7).Value = Val(subNode1.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule TCS
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        If TempNode Is Nothing = False Then
            If TempNode.HasChildNodes = True Then
                ' The sizing and row-by-position rules are the same as for the TDS sheets above.
                If TempNode.ChildNodes.Count > 3 Then
                    Me.sprTCS_Sheet1.RowCount = TempNode.ChildNodes.Count
                End If
                For i As Integer = 0 To TempNode.ChildNodes.Count - 1
                    subNode = TempNode.ChildNodes(i)
                    If subNode Is Nothing = False Then
                        Select Case subNode.Name.Replace(strVar, "")
                            ' A TCS entry has no certificate number, so its layout is one column
                            ' shorter than the TDS sheets. Deductor details go in columns 0 and 1,
                            ' the year in 2, and the amounts in 3 to 6.
                            Case "TCSDetails"
                                If subNode.HasChildNodes = True Then
                                    For j As Integer = 0 To subNode.ChildNodes.Count - 1
                                        subNode1 = subNode.ChildNodes(j)
                                        If subNode1 Is Nothing = False Then
                                            Select Case subNode1.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    Me.sprTCS_Sheet1.Cells(i, 0).Text = subNode1.ChildNodes(0).InnerText
                                                    Me.sprTCS_Sheet1.Cells(i, 1).Text = subNode1.ChildNodes(1).InnerText
                                                Case "DeductedYr"
                                                    Me.sprTCS_Sheet1.Cells(i, 2).Text = subNode1.InnerText
                                                Case "BroughtFwdTCSAmt"
                                                    Me.sprTCS_Sheet1.Cells(i, 3).Value = Val(subNode1.InnerText)
                                                Case "TotalTCS"
                                                    Me.sprTCS_Sheet1.Cells(i, 4).Value = Val(subNode1.InnerText)
                                                Case "AmtTCSClaimedThisYear"
                                                    Me.sprTCS_Sheet1.Cells(i, 5).Value = Val(subNode1.InnerText)
                                                Case "AmtCarriedFwd"
                                                    Me.sprTCS_Sheet1.Cells(i, 6).Value = Val(subNode1.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'Schedule SchedulePTI
        TempNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        ' Without a SchedulePTI element the method returns here, after the earlier schedules are
        ' loaded, and sprPTI_Change is not called.
        If TempNode Is Nothing = True Then Exit Sub


        ' Y is the next PTI sheet row to write and rises only when a row is actually written. One
        ' SchedulePTIDtls entry can therefore yield several rows, one for each income item with a
        ' non-zero amount.
        Dim Y As Short = 0
        If TempNode.HasChildNodes = True Then
            For i As Integer = 0 To TempNode.ChildNodes.Count - 1
                subNode = TempNode.ChildNodes(i)
                If subNode Is Nothing = False Then
                    Select Case subNode.Name.Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            ' Bname and BPan are set when BusinessName and BusinessPAN are met.
                            ' Rows are written as each income element is met, so the name and PAN
                            ' must come before the income elements in the entry to appear on its
                            ' rows.
                            Dim Bname As String
                            Dim BPan As String
                            If subNode.HasChildNodes = True Then
                                ' A new entry adds one row only when Y has already reached the row
                                ' count.
                                If Y >= Me.sprPTI_Sheet1.RowCount Then
                                    Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                End If

                                For rr As Integer = 0 To subNode.ChildNodes.Count - 1

                                    Dim ptiDtls As XmlNode = subNode.ChildNodes(rr)
                                    If ptiDtls Is Nothing = False Then
                                        Select Case ptiDtls.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                Bname = ptiDtls.InnerText
                                            Case "BusinessPAN"
                                                BPan = ptiDtls.InnerText
                                            Case "IncFromHP"
                                                ' Before each possible row, the sheet grows by one
                                                ' when Y is at or past its last row, keeping one
                                                ' spare row beyond Y. For example, with 4 rows and Y
                                                ' = 3 the count becomes 5. This growth happens even
                                                ' when the amount turns out to be zero and no row is
                                                ' written.
                                                If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                ' A row is written only when the first child's value
                                                ' is non-zero. Val gives 0 for empty or non-numeric
                                                ' text, so such items are skipped and Y stays put.
                                                If Val(ptiDtls.ChildNodes(0).InnerText) <> 0 Then
                                                    Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                    Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                    Me.sprPTI_Sheet1.Cells(Y, 2).Text = "House Property"
                                                    ' Columns 4 and 5 take the raw text of the item's
                                                    ' first and second children. Column 3 stays empty
                                                    ' for this item.
                                                    Me.sprPTI_Sheet1.Cells(Y, 4).Text = ptiDtls.ChildNodes(0).InnerText
                                                    Me.sprPTI_Sheet1.Cells(Y, 5).Text = ptiDtls.ChildNodes(1).InnerText
                                                    Y += 1
                                                End If
                                            ' The capital-gains element holds ShortTermCG and
                                            ' LongTermCG children. Each gives its own row, with
                                            ' the same non-zero rule and column layout as house
                                            ' property.
                                            Case "CapitalGainsPTI"
                                                ' This test checks the enclosing entry, which is
                                                ' already known to have children. The loop itself is
                                                ' bounded by ptiDtls's own child count.
                                                If subNode.HasChildNodes = True Then
                                                    For kk As Integer = 0 To ptiDtls.ChildNodes.Count - 1
                                                        Dim CGDtls As XmlNode = ptiDtls.ChildNodes(kk)
                                                        If ptiDtls Is Nothing = False Then
                                                            Select Case CGDtls.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                                    If Val(CGDtls.ChildNodes(0).InnerText) <> 0 Then
                                                                        Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                                        Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                                        Me.sprPTI_Sheet1.Cells(Y, 2).Text = "Short Term Capital Gain"
                                                                        Me.sprPTI_Sheet1.Cells(Y, 4).Text = CGDtls.ChildNodes(0).InnerText
                                                                        Me.sprPTI_Sheet1.Cells(Y, 5).Text = CGDtls.ChildNodes(1).InnerText
                                                                        Y += 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                                    If Val(CGDtls.ChildNodes(0).InnerText) <> 0 Then
                                                                        Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                                        Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                                        Me.sprPTI_Sheet1.Cells(Y, 2).Text = "Long Term Capital Gain"
                                                                        Me.sprPTI_Sheet1.Cells(Y, 4).Text = CGDtls.ChildNodes(0).InnerText
                                                                        Me.sprPTI_Sheet1.Cells(Y, 5).Text = CGDtls.ChildNodes(1).InnerText
                                                                        Y += 1
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Among the exempt-income claims, Sec23FBB uses the
                                            ' same two-child layout as the other items. The SecB
                                            ' and SecC details keep their amounts one level
                                            ' deeper.
                                            Case "IncClmdPTI"
                                                If subNode.HasChildNodes = True Then
                                                    For kk As Integer = 0 To ptiDtls.ChildNodes.Count - 1
                                                        Dim ExmtDtls As XmlNode = ptiDtls.ChildNodes(kk)
                                                        If ptiDtls Is Nothing = False Then
                                                            Select Case ExmtDtls.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                                    If Val(ExmtDtls.ChildNodes(0).InnerText) <> 0 Then
                                                                        Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                                        Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                                        Me.sprPTI_Sheet1.Cells(Y, 2).Text = "Sec23FBB"
                                                                        Me.sprPTI_Sheet1.Cells(Y, 4).Text = ExmtDtls.ChildNodes(0).InnerText
                                                                        Me.sprPTI_Sheet1.Cells(Y, 5).Text = ExmtDtls.ChildNodes(1).InnerText
                                                                        Y += 1
                                                                    End If
                                                                Case "SecBIncExmptDtl"
                                                                    If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                                    If ExmtDtls.HasChildNodes = True Then
                                                                        ' For these items the amount pair is the second
                                                                        ' child. Say the children are A and P, and P holds x
                                                                        ' and y: column 3 gets A's text, columns 4 and 5 get
                                                                        ' x and y, and the row is written only when x is
                                                                        ' non-zero.
                                                                        Dim ExmtDtlsChild1 As XmlNode = ExmtDtls.ChildNodes(1)
                                                                        If Val(ExmtDtlsChild1.ChildNodes(0).InnerText) <> 0 Then
                                                                            Me.sprPTI_Sheet1.Cells(Y, 4).Text = ExmtDtlsChild1.ChildNodes(0).InnerText
                                                                            Me.sprPTI_Sheet1.Cells(Y, 5).Text = ExmtDtlsChild1.ChildNodes(1).InnerText
                                                                            Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                                            Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                                            Me.sprPTI_Sheet1.Cells(Y, 2).Text = "SectionBIncomeExmptDetails"
                                                                            ' Column 3 is filled only for the SecB and SecC
                                                                            ' items.
                                                                            Me.sprPTI_Sheet1.Cells(Y, 3).Text = ExmtDtls.ChildNodes(0).InnerText
                                                                            Y += 1
                                                                        End If
                                                                    End If
                                                                ' The handling matches the SecB item; only the label
                                                                ' in column 2 differs.
                                                                Case "SecCIncExmptDtl"
                                                                    If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                                    If ExmtDtls.HasChildNodes = True Then
                                                                        Dim ExmtDtlsChild1 As XmlNode = ExmtDtls.ChildNodes(1)
                                                                        If Val(ExmtDtlsChild1.ChildNodes(0).InnerText) <> 0 Then
                                                                            Me.sprPTI_Sheet1.Cells(Y, 4).Text = ExmtDtlsChild1.ChildNodes(0).InnerText
                                                                            Me.sprPTI_Sheet1.Cells(Y, 5).Text = ExmtDtlsChild1.ChildNodes(1).InnerText
                                                                            Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                                            Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                                            Me.sprPTI_Sheet1.Cells(Y, 2).Text = "SectionCIncomeExmptDetails"
                                                                            Me.sprPTI_Sheet1.Cells(Y, 3).Text = ExmtDtls.ChildNodes(0).InnerText
                                                                            Y += 1
                                                                        End If
                                                                    End If
                                                            End Select
                                                        End If
                                                    Next
                                                End If
                                            ' Income from other sources uses the same first-child
                                            ' and second-child layout as house property.
                                            Case "IncOthSrc"
                                                If Y >= Me.sprPTI_Sheet1.RowCount - 1 Then Me.sprPTI_Sheet1.RowCount = Me.sprPTI_Sheet1.RowCount + 1
                                                If Val(ptiDtls.ChildNodes(0).InnerText) <> 0 Then
                                                    Me.sprPTI_Sheet1.Cells(Y, 0).Text = Bname
                                                    Me.sprPTI_Sheet1.Cells(Y, 1).Text = BPan
                                                    Me.sprPTI_Sheet1.Cells(Y, 2).Text = "Other Sources"
                                                    Me.sprPTI_Sheet1.Cells(Y, 4).Text = ptiDtls.ChildNodes(0).InnerText
                                                    Me.sprPTI_Sheet1.Cells(Y, 5).Text = ptiDtls.ChildNodes(1).InnerText
                                                    Y += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The handler is called once, after every PTI entry is read, with Nothing for both
        ' arguments, so it runs over the finished sheet.
        Call sprPTI_Change(Nothing, Nothing)
    End Sub
End Class
