' Fills the return form's grids and text boxes from the XML return already loaded in XmlDoc, one
' schedule at a time in a fixed order: special-rate income, exempt income, tax payments, two TDS
' schedules, TCS and pass-through income. Each schedule is located with an XPath search built from
' the strVar prefix and the nsmgr namespace manager. Each child element's name has that prefix
' stripped before it is matched against bare element names. A missing schedule is skipped, except
' that a missing SchedulePTI ends the import before the PTI sheet handler runs. The advance-tax
' and PTI sheet change handlers are called only after their rows are filled, so they see the
' imported values.
Imports System.Xml

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "Import Data"
    ''' <summary>
    ''' Needs XmlDoc, nsmgr and strVar to be set before it is called. It only writes cells and boxes
    ''' named in the XML and never clears them first, so values already on the form stay wherever
    ''' the XML has nothing for them.
    ''' </summary>
    Private Sub ImportScheduleSI_EI_IT_TDS2_TDS3_TCS()
        Dim xmlNode As XmlNode
        Dim tmpXmlNode As XmlNode
        ' These two hold the current pass-through entity's name and PAN while the SchedulePTI loop
        ' runs. They are declared outside the loop, so they keep their values from one details
        ' entry to the next.
        Dim BusinessName As String
        Dim BusinessPAN As String
        ' From here on, any runtime error drops only the statement that failed and execution
        ' continues. Examples are a missing child node, an unparseable date or an out-of-range
        ' cell. A damaged element therefore leaves some cells unset rather than stopping the
        ' import.
        On Error Resume Next

        ' The leading "//" matches the element at any depth, and SelectSingleNode returns only the
        ' first match, so only one ScheduleSI is ever read.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleSI", nsmgr)
        ' The empty Then branch means an absent schedule is passed over and the next schedule is
        ' tried.
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes() Then
                ' j counts the special-rate rows written and is kept apart from i. That way a
                ' TotSplRateIncTax sibling takes no grid row. For example, children
                ' SplCodeRateTax, SplCodeRateTax, TotSplRateIncTax fill rows 0 and 1 only.
                Dim j As Integer = 0
                For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                    tmpXmlNode = xmlNode.ChildNodes.Item(i)
                    If Not tmpXmlNode Is Nothing Then
                        ' Removing the prefix lets the Case labels match whether or not the
                        ' element names carry strVar. Unlisted names are ignored.
                        Select Case tmpXmlNode.Name.Replace(strVar, "")
                            Case "SplCodeRateTax"
                                If tmpXmlNode.HasChildNodes Then
                                    ' The sheet grows one row at a time, only when j has reached
                                    ' the current row count. For example, a two-row sheet gets its
                                    ' third row when j is 2.
                                    If j >= sprIncChargebleIT3_Sheet1.RowCount Then
                                        sprIncChargebleIT3_Sheet1.RowCount += 1
                                    End If
                                    For n As Integer = 0 To tmpXmlNode.ChildNodes.Count - 1
                                        Dim Node As XmlNode = tmpXmlNode.ChildNodes.Item(n)
                                        If Not Node Is Nothing Then
                                            Select Case Node.Name.Replace(strVar, "")
                                                Case "SecCode"
                                                    ' The section code text goes through GetOSText
                                                    ' before it is shown, while the other columns take
                                                    ' the XML text directly.
                                                    sprIncChargebleIT3_Sheet1.Cells(j, 0).Text = GetOSText(Node.InnerText)
                                                Case "SplRatePercent"
                                                    ' Val reads the leading numeric part of the text,
                                                    ' and non-numeric text gives 0. The division by 100
                                                    ' turns a whole percentage into a fraction, so "30"
                                                    ' is stored as 0.3.
                                                    sprIncChargebleIT3_Sheet1.Cells(j, 1).Text = Val(Node.InnerText) / 100
                                                Case "SplRateInc"
                                                    sprIncChargebleIT3_Sheet1.Cells(j, 2).Text = Node.InnerText
                                                Case "SplRateIncTax"
                                                    sprIncChargebleIT3_Sheet1.Cells(j, 3).Text = Node.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' j advances only for entries that have child elements, so an
                                    ' empty SplCodeRateTax takes no row.
                                    j += 1
                                End If
                            Case "TotSplRateIncTax"
                                ' Val yields a Double that is stored as its string form in the
                                ' text box. Text that does not start with a number shows as 0.
                                txtSchdSITotal.Text = Val(tmpXmlNode.InnerText)
                        End Select
                    End If

                Next
            End If
        End If
        ' ScheduleEI is flat: each known child element maps to one text box. If a name repeats,
        ' the later element overwrites the earlier one.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleEI", nsmgr)
        If xmlNode Is Nothing Then
        Else

            If xmlNode.HasChildNodes() Then
                For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                    tmpXmlNode = xmlNode.ChildNodes.Item(i)
                    If Not tmpXmlNode Is Nothing Then
                        Select Case tmpXmlNode.Name.Replace(strVar, "")
                            Case "InterestInc"
                                txtInterestExmptIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "DividendInc"
                                txtDividendExmptIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "LTCGWhereSTTPaid"
                                txtLTCGExmptIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "GrossAgriRecpt"
                                txtGrossAgri.Text = Val(tmpXmlNode.InnerText)
                            Case "ExpIncAgri"
                                txtExpenditureIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "UnabAgriLossPrev8"
                                txtUnabsorbedAgriIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "NetAgriIncOrOthrIncRule7"
                                txtNetAgriIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "Others"
                                txtOtherExemptIncome.Text = Val(tmpXmlNode.InnerText)
                            Case "TotalExemptInc"
                                txtISchEITotal.Text = Val(tmpXmlNode.InnerText)
                        End Select
                    End If
                Next
            End If
        End If


        ' Tax payments are written one row per child of ScheduleIT, using the child's position i
        ' as the row index.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes() Then
                ' The sheet is resized only when there are more than three children; otherwise it
                ' keeps its current row count. Because the row is i, a child that is not
                ' TaxPayment leaves its row untouched. For example, five TaxPayment children give
                ' RowCount 5 and rows 0 to 4.
                If xmlNode.ChildNodes.Count > 3 Then sprAdvanceTax_Sheet1.RowCount = xmlNode.ChildNodes.Count
                For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                    tmpXmlNode = xmlNode.ChildNodes.Item(i)
                    If Not tmpXmlNode Is Nothing Then
                        Select Case tmpXmlNode.Name.Replace(strVar, "")
                            Case "TaxPayment"
                                ' Each TaxPayment's own children are matched by name, so their
                                ' order within the payment does not matter.
                                If tmpXmlNode.HasChildNodes Then
                                    For j As Integer = 0 To tmpXmlNode.ChildNodes.Count - 1
                                        Dim Node As XmlNode = tmpXmlNode.ChildNodes.Item(j)
                                        If Not Node Is Nothing Then
                                            Select Case Node.Name.Replace(strVar, "")
                                                Case "PaymentType"
                                                    sprAdvanceTax_Sheet1.Cells(i, 0).Text = Node.InnerText
                                                Case "BSRCode"
                                                    sprAdvanceTax_Sheet1.Cells(i, 1).Text = Node.InnerText
                                                Case "DateDep"
                                                    ' CDate parses the deposit date, and Format rewrites
                                                    ' it as day/month/four-digit year. If the text
                                                    ' cannot be parsed, the error is passed over and the
                                                    ' cell keeps its old text.
                                                    sprAdvanceTax_Sheet1.Cells(i, 2).Text = Format(CDate(Node.InnerText), "dd/MM/yyyy")
                                                Case "SrlNoOfChaln"
                                                    sprAdvanceTax_Sheet1.Cells(i, 3).Text = Node.InnerText
                                                Case "Amt"
                                                        ' Val makes the amount numeric, so "" or non-numeric
                                                        ' text is shown as 0 rather than left blank.
                                                        sprAdvanceTax_Sheet1.Cells(i, 4).Text = Val(Node.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The handler is called with no sender or event arguments, after every payment row is
            ' written. It sits inside the Else, so it runs whenever ScheduleIT exists, even with
            ' no children, and never when it is absent.
            sprAdvanceTax_Change(Nothing, Nothing)
        End If

        ' ScheduleTDS2 uses the same layout as ScheduleIT: the row is the child position i, and
        ' the sheet is resized only above three children.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS2", nsmgr)
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes() Then
                If xmlNode.ChildNodes.Count > 3 Then sprTDS16A_Sheet1.RowCount = xmlNode.ChildNodes.Count
                For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                    tmpXmlNode = xmlNode.ChildNodes.Item(i)
                    If Not tmpXmlNode Is Nothing Then
                        Select Case tmpXmlNode.Name.Replace(strVar, "")
                            Case "TDSonOthThanSal"
                                If tmpXmlNode.HasChildNodes Then
                                    For j As Integer = 0 To tmpXmlNode.ChildNodes.Count - 1
                                        Dim Node As XmlNode = tmpXmlNode.ChildNodes.Item(j)
                                        If Not Node Is Nothing Then
                                            Select Case Node.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    ' The first two child elements of the deductor
                                                    ' detail go to columns 0 and 1 in document order,
                                                    ' and their names are not checked. If there is only
                                                    ' one child, the second assignment fails and is
                                                    ' skipped.
                                                    sprTDS16A_Sheet1.Cells(i, 0).Text = Node.ChildNodes(0).InnerText
                                                    sprTDS16A_Sheet1.Cells(i, 1).Text = Node.ChildNodes(1).InnerText
                                                Case "UniqueTDSCerNo"
                                                    sprTDS16A_Sheet1.Cells(i, 2).Text = Node.InnerText
                                                Case "DeductedYr"
                                                    sprTDS16A_Sheet1.Cells(i, 3).Text = Node.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    ' All four TDS amounts go through Val, so blank or
                                                    ' non-numeric amounts appear as 0 in columns 4 to 7.
                                                    sprTDS16A_Sheet1.Cells(i, 4).Text = Val(Node.InnerText)
                                                Case "TotTDSOnAmtPaidCY"
                                                    sprTDS16A_Sheet1.Cells(i, 5).Text = Val(Node.InnerText)
                                                Case "ClaimOutOfTotTDSOnAmtPaid"
                                                    sprTDS16A_Sheet1.Cells(i, 6).Text = Val(Node.InnerText)
                                                Case "AmtCarriedFwd"
                                                    sprTDS16A_Sheet1.Cells(i, 7).Text = Val(Node.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next

            End If
        End If

        ' ScheduleTDS3 has the same shape as ScheduleTDS2, with a different entry element and
        ' detail element name.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTDS3", nsmgr)
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes() Then
                If xmlNode.ChildNodes.Count > 3 Then sprTDS26QB_Sheet1.RowCount = xmlNode.ChildNodes.Count
                For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                    tmpXmlNode = xmlNode.ChildNodes.Item(i)
                    If Not tmpXmlNode Is Nothing Then
                        Select Case tmpXmlNode.Name.Replace(strVar, "")
                            Case "TDS3onOthThanSal"
                                If tmpXmlNode.HasChildNodes Then
                                    For j As Integer = 0 To tmpXmlNode.ChildNodes.Count - 1
                                        Dim Node As XmlNode = tmpXmlNode.ChildNodes.Item(j)
                                        If Not Node Is Nothing Then
                                            Select Case Node.Name.Replace(strVar, "")
                                                Case "EmployerOrDeductorOrCollectDetlTds3"
                                                    ' As in TDS2, the first two detail children are
                                                    ' taken by position for columns 0 and 1.
                                                    sprTDS26QB_Sheet1.Cells(i, 0).Text = Node.ChildNodes(0).InnerText
                                                    sprTDS26QB_Sheet1.Cells(i, 1).Text = Node.ChildNodes(1).InnerText
                                                Case "UniqueTDSCerNo"
                                                    sprTDS26QB_Sheet1.Cells(i, 2).Text = Node.InnerText
                                                Case "DeductedYr"
                                                    sprTDS26QB_Sheet1.Cells(i, 3).Text = Node.InnerText
                                                Case "BroughtFwdTDSAmt"
                                                    ' These amounts are set through Value rather than
                                                    ' Text, so the cells hold the Double from Val
                                                    ' instead of its string form.
                                                    sprTDS26QB_Sheet1.Cells(i, 4).Value = Val(Node.InnerText)
                                                Case "TotTDSOnAmtPaidCY"
                                                    sprTDS26QB_Sheet1.Cells(i, 5).Value = Val(Node.InnerText)
                                                Case "ClaimOutOfTotTDSOnAmtPaid"
                                                    sprTDS26QB_Sheet1.Cells(i, 6).Value = Val(Node.InnerText)
                                                Case "AmtCarriedFwd"
                                                    sprTDS26QB_Sheet1.Cells(i, 7).Value = Val(Node.InnerText)

                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next

            End If
        End If


        '----------Schedule TCS------------

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleTCS", nsmgr)
        ' ScheduleTCS follows the same row-per-child rule, with rows indexed by i and resizing
        ' only above three children.
        If xmlNode Is Nothing Then
        Else
            If xmlNode.HasChildNodes() Then
                If xmlNode.ChildNodes.Count > 3 Then sprTCS_Sheet1.RowCount = xmlNode.ChildNodes.Count
                For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                    tmpXmlNode = xmlNode.ChildNodes.Item(i)
                    If Not tmpXmlNode Is Nothing Then
                        Select Case tmpXmlNode.Name.Replace(strVar, "")
                            Case "TCSDetails"
                                If tmpXmlNode.HasChildNodes Then
                                    For j As Integer = 0 To tmpXmlNode.ChildNodes.Count - 1
                                        Dim Node As XmlNode = tmpXmlNode.ChildNodes.Item(j)
                                        If Not Node Is Nothing Then
                                            Select Case Node.Name.Replace(strVar, "")
                                                ' TCS has no certificate-number column, so
                                                ' DeductedYr lands in column 2 and the four amounts
                                                ' in columns 3 to 6, all set through Value.
                                                Case "EmployerOrDeductorOrCollectDetl"
                                                    sprTCS_Sheet1.Cells(i, 0).Text = Node.ChildNodes(0).InnerText
                                                    sprTCS_Sheet1.Cells(i, 1).Text = Node.ChildNodes(1).InnerText
                                                Case "DeductedYr"
                                                    sprTCS_Sheet1.Cells(i, 2).Text = Node.InnerText
                                                Case "BroughtFwdTCSAmt"
                                                    sprTCS_Sheet1.Cells(i, 3).Value = Val(Node.InnerText)
                                                Case "TotalTCS"
                                                    sprTCS_Sheet1.Cells(i, 4).Value = Val(Node.InnerText)
                                                Case "AmtTCSClaimedThisYear"
                                                    sprTCS_Sheet1.Cells(i, 5).Value = Val(Node.InnerText)
                                                Case "AmtCarriedFwd"
                                                    sprTCS_Sheet1.Cells(i, 6).Value = Val(Node.InnerText)

                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        '----------Schedule PTI------------

        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & "SchedulePTI", nsmgr)
        ' Leaving here means sprPTI_Change is not called when there is no SchedulePTI. Every
        ' earlier schedule has already been imported by this point.
        If xmlNode Is Nothing Then
            Exit Sub
        End If
        ' k is the next free PTI row and is shared by all SchedulePTIDtls entries and all income
        ' kinds. One entry can therefore produce several rows, one for each income kind with a
        ' non-zero amount.
        Dim k As Int16 = 0
        If xmlNode.HasChildNodes() Then
            For i As Integer = 0 To xmlNode.ChildNodes.Count - 1
                tmpXmlNode = xmlNode.ChildNodes.Item(i)
                If Not tmpXmlNode Is Nothing Then
                    Select Case tmpXmlNode.Name.Replace(strVar, "")
                        Case "SchedulePTIDtls"
                            If tmpXmlNode.HasChildNodes Then
                                ' This makes sure row k exists before the entry's children are
                                ' read; the income branches below add further rows as needed.
                                If k >= sprPTI_Sheet1.RowCount Then
                                    sprPTI_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To tmpXmlNode.ChildNodes.Count - 1
                                    Dim Node As XmlNode = tmpXmlNode.ChildNodes.Item(j)
                                    If Not Node Is Nothing Then
                                        Select Case Node.Name.Replace(strVar, "")
                                            Case "BusinessName"
                                                ' The name and PAN are used only for income rows
                                                ' that come after them in the same entry. If an
                                                ' entry lacks them, its rows reuse the previous
                                                ' entry's name and PAN.
                                                BusinessName = Node.InnerText
                                            Case "BusinessPAN"
                                                BusinessPAN = Node.InnerText
                                            Case "IncFromHP"
                                                ' The sheet grows when k reaches its last row, which
                                                ' keeps one spare row ahead of k. The growth happens
                                                ' before the amount check, so a zero amount can
                                                ' still add an empty row.
                                                If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                    sprPTI_Sheet1.RowCount += 1
                                                End If
                                                ' A row is written only when the first child's
                                                ' amount is non-zero. The first child's text goes to
                                                ' column 4 and the second child's to column 5, both
                                                ' as raw text. k advances only in that case, so a
                                                ' zero amount leaves the same row free for the next
                                                ' income kind.
                                                If Val(Node.ChildNodes.Item(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                    sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                    sprPTI_Sheet1.Cells(k, 2).Text = "House Property"
                                                    sprPTI_Sheet1.Cells(k, 4).Text = Node.ChildNodes.Item(0).InnerText
                                                    sprPTI_Sheet1.Cells(k, 5).Text = Node.ChildNodes.Item(1).InnerText
                                                    k += 1
                                                End If
                                            ' Each short-term and long-term child is handled like
                                            ' house property, with its own label in column 2 and
                                            ' its first two children as the amounts.
                                            Case "CapitalGainsPTI"
                                                If tmpXmlNode.HasChildNodes Then
                                                    For l As Integer = 0 To Node.ChildNodes.Count - 1
                                                        Dim CGNode As XmlNode = Node.ChildNodes.Item(l)
                                                        If Not Node Is Nothing Then
                                                            Select Case CGNode.Name.Replace(strVar, "")
                                                                Case "ShortTermCG"
                                                                    If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    ' The non-zero test on the first child decides
                                                                    ' whether this capital-gain kind gets a row and
                                                                    ' whether k moves on.
                                                                    If Val(CGNode.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                                        sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                                        sprPTI_Sheet1.Cells(k, 2).Text = "Short Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(k, 4).Text = CGNode.ChildNodes.Item(0).InnerText
                                                                        sprPTI_Sheet1.Cells(k, 5).Text = CGNode.ChildNodes.Item(1).InnerText
                                                                        k += 1
                                                                    End If
                                                                Case "LongTermCG"
                                                                    If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    If Val(CGNode.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                                        sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                                        sprPTI_Sheet1.Cells(k, 2).Text = "Long Term Capital Gain"
                                                                        sprPTI_Sheet1.Cells(k, 4).Text = CGNode.ChildNodes.Item(0).InnerText
                                                                        sprPTI_Sheet1.Cells(k, 5).Text = CGNode.ChildNodes.Item(1).InnerText
                                                                        k += 1
                                                                    End If
                                                            End Select
                                                        End If

                                                    Next

                                                End If
                                            ' Claimed-income children are split by kind. Sec23FBB
                                            ' carries its amount pair directly, while the Section
                                            ' B and C details keep theirs one level deeper.
                                            Case "IncClmdPTI"
                                                If tmpXmlNode.HasChildNodes Then
                                                    For m As Integer = 0 To Node.ChildNodes.Count - 1
                                                        Dim IncNode As XmlNode = Node.ChildNodes.Item(m)
                                                        If Not Node Is Nothing Then
                                                            Select Case IncNode.Name.Replace(strVar, "")
                                                                Case "Sec23FBB"
                                                                    If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    ' This follows the same rule as the other kinds: a
                                                                    ' non-zero first amount writes the row and advances
                                                                    ' k.
                                                                    If Val(IncNode.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                        sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                                        sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                                        sprPTI_Sheet1.Cells(k, 2).Text = "Sec23FBB"
                                                                        sprPTI_Sheet1.Cells(k, 4).Text = IncNode.ChildNodes.Item(0).InnerText
                                                                        sprPTI_Sheet1.Cells(k, 5).Text = IncNode.ChildNodes.Item(1).InnerText
                                                                        k += 1
                                                                    End If
                                                                Case "SecBIncExmptDtl"
                                                                    If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    If IncNode.HasChildNodes Then
                                                                        ' The second child holds the amount pair, and the
                                                                        ' first child's text is put in column 3 as extra
                                                                        ' detail. The row is written only when the pair's
                                                                        ' first amount is non-zero.
                                                                        Dim HomLoanNode As XmlNode = IncNode.ChildNodes(1)
                                                                        If Val(HomLoanNode.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(k, 4).Text = HomLoanNode.ChildNodes.Item(0).InnerText
                                                                            sprPTI_Sheet1.Cells(k, 5).Text = HomLoanNode.ChildNodes.Item(1).InnerText
                                                                            sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                                            sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                                            sprPTI_Sheet1.Cells(k, 2).Text = "SectionBIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(k, 3).Text = IncNode.ChildNodes.Item(0).InnerText
                                                                            k += 1
                                                                        End If
                                                                    End If
                                                                Case "SecCIncExmptDtl"
                                                                    If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                                        sprPTI_Sheet1.RowCount += 1
                                                                    End If
                                                                    If IncNode.HasChildNodes Then
                                                                        ' Section C uses the same layout as Section B: the
                                                                        ' second child holds the amounts and the first
                                                                        ' child's text goes to column 3.
                                                                        Dim OthSrcNode As XmlNode = IncNode.ChildNodes(1)
                                                                        If Val(OthSrcNode.ChildNodes.Item(0).InnerText) <> 0 Then
                                                                            sprPTI_Sheet1.Cells(k, 4).Text = OthSrcNode.ChildNodes.Item(0).InnerText
                                                                            sprPTI_Sheet1.Cells(k, 5).Text = OthSrcNode.ChildNodes.Item(1).InnerText
                                                                            sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                                            sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                                            sprPTI_Sheet1.Cells(k, 2).Text = "SectionCIncomeExmptDetails"
                                                                            sprPTI_Sheet1.Cells(k, 3).Text = IncNode.ChildNodes.Item(0).InnerText
                                                                            k += 1
                                                                        End If
                                                                    End If
                                                            End Select

                                                        End If
                                                    Next
                                                End If
                                            ' Other-sources income sits directly under the details
                                            ' entry and follows the same non-zero rule as house
                                            ' property.
                                            Case "IncOthSrc"
                                                If k >= sprPTI_Sheet1.RowCount - 1 Then
                                                    sprPTI_Sheet1.RowCount += 1
                                                End If
                                                If Val(Node.ChildNodes.Item(0).InnerText) <> 0 Then
                                                    sprPTI_Sheet1.Cells(k, 0).Text = BusinessName
                                                    sprPTI_Sheet1.Cells(k, 1).Text = BusinessPAN
                                                    sprPTI_Sheet1.Cells(k, 2).Text = "Other Sources"
                                                    sprPTI_Sheet1.Cells(k, 4).Text = Node.ChildNodes.Item(0).InnerText
                                                    sprPTI_Sheet1.Cells(k, 5).Text = Node.ChildNodes.Item(1).InnerText
                                                    k += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If

            Next
        End If

        ' The handler is called once, after all PTI rows are written, and only when SchedulePTI
        ' exists, so it works on the complete imported grid.
        sprPTI_Change(Nothing, Nothing)
    End Sub

#End Region

End Class
