' Two routines on the form take an already loaded XML return and copy one schedule's values into
' the form's grid sheets and text boxes. Each routine receives a prefix string that is placed
' before the root element name in the XPath query and removed from every element name before
' matching. Each finds the first matching root element anywhere in the document, returns quietly
' if there is none, and walks the child elements by position, choosing what to do from the
' stripped name. ImportScheduleCFL fills one row per loss year in the brought-forward and
' carried-forward loss sheet. ImportSchedule80G fills four donation sheets and their total boxes.
' Neither routine clears a control first, so a cell or box keeps its earlier text wherever the XML
' has no matching element.
Imports System.Xml
Partial Public Class frmITR2
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the loss schedule into sprBfCfLosses_Sheet1, one row per year element, with filing
    ''' date and loss heads in columns 1 to 5. Column 0 is never written here. Element order under
    ''' the root does not matter, because each child's name picks its row.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XmlNode As XmlNode
        ' Declared once for the whole loop and never reset per child. A child whose name matches
        ' no case below writes into the row chosen by the previous child, or into row 0 if it is
        ' the first child.
        Dim intYr As Integer

        ' The prefix is joined directly to the root name. For example, "ns:" and "ScheduleCFL"
        ' give "//ns:ScheduleCFL", so nsmgr must have that prefix registered or the query fails.
        ' The "//" matches at any depth, and only the first match is used.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode Is Nothing Then
            Exit Sub
        End If
        ' A root element with no children leaves the sheet untouched.
        If XmlNode.HasChildNodes Then
            For i As Integer = 0 To XmlNode.ChildNodes.Count - 1
                Dim xNode As XmlNode = XmlNode.ChildNodes(i)
                If xNode IsNot Nothing Then
                    ' The prefix is stripped so the cases can use bare local names. Rows run from
                    ' oldest to newest: the eighth previous year goes to row 0 and the previous
                    ' year to row 7. The summary lines follow: earlier-year total in row 8, BFLA
                    ' adjustment in row 9, current year in row 10 and overall total in row 11.
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            intYr = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            intYr = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            intYr = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            intYr = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            intYr = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            intYr = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            intYr = 6
                        Case "LossCFFromPrevYrToAY"
                            intYr = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            intYr = 8
                        Case "AdjTotBFLossInBFLA"
                            intYr = 9
                        Case "CurrentAYloss"
                            intYr = 10
                        Case "TotalLossCFSummary"
                            intYr = 11
                    End Select

                    ' Only the first child of each year element is examined, so each year element
                    ' is expected to hold exactly one wrapper child. Later siblings of that
                    ' wrapper are ignored.
                    Dim strTag As String = xNode.ChildNodes(0).Name.Replace(strVar, "")
                    ' Both wrapper names share the same column layout, so one block fills the
                    ' summary rows and the year rows alike. Any other wrapper name leaves the row
                    ' unchanged.
                    If strTag = "LossSummaryDetail" OrElse strTag = "CarryFwdLossDetail" Then
                        If xNode.ChildNodes(0).HasChildNodes Then
                            ' Loops over the detail fields by position. Field order is free,
                            ' because each field's name picks its column.
                            For j As Integer = 0 To xNode.ChildNodes(0).ChildNodes.Count - 1
                                Dim xNode2 As XmlNode = xNode.ChildNodes(0).ChildNodes(j)
                                If xNode2 IsNot Nothing Then
                                    Select Case xNode2.Name.Replace(strVar, "")
                                        Case "DateOfFiling"
                                            ' An empty date is skipped rather than passed to
                                            ' CDate, which would fail on an empty string. A value
                                            ' such as "2019-07-31" is parsed by CDate and shown as
                                            ' "31/07/2019".
                                            If xNode2.InnerText <> "" Then
                                                sprBfCfLosses_Sheet1.Cells(intYr, 1).Text = Format(CDate(xNode2.InnerText), "dd/MM/yyyy")
                                            End If
                                        Case "HPLossCF"
                                            ' Loss amounts go into the cell as raw text without
                                            ' numeric conversion or formatting. An empty element
                                            ' therefore blanks the cell rather than leaving its
                                            ' old value.
                                            sprBfCfLosses_Sheet1.Cells(intYr, 2).Text = xNode2.InnerText
                                        Case "STCGLossCF"
                                            sprBfCfLosses_Sheet1.Cells(intYr, 3).Text = xNode2.InnerText
                                        Case "LTCGLossCF"
                                            sprBfCfLosses_Sheet1.Cells(intYr, 4).Text = xNode2.InnerText
                                        Case "OthSrcLossRaceHorseCF"
                                            sprBfCfLosses_Sheet1.Cells(intYr, 5).Text = xNode2.InnerText
                                    End Select
                                End If
                            Next
                        End If
                    End If

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies the donation schedule into four grid sheets, one for each donation category, and into
    ''' their total text boxes, then writes the two grand totals. Every category is handled by the
    ''' same nested walk, differing only in the sheet and text boxes it targets.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XmlNode As XmlNode

        ' Same lookup as the loss import. For example, the prefix "ns:" with the root name
        ' "Schedule80G" queries "//ns:Schedule80G", and only the first match is used.
        XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode Is Nothing Then
            Exit Sub
        End If
        If XmlNode.HasChildNodes Then
            For i As Integer = 0 To XmlNode.ChildNodes.Count - 1
                Dim xNode As XmlNode = XmlNode.ChildNodes(i)
                If xNode IsNot Nothing Then

                    ' Category elements are matched by stripped name in any order. A category that
                    ' is absent leaves its sheet and boxes as they were.
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If xNode.HasChildNodes Then
                                ' The grid row is the child's position j within the category, and
                                ' total elements take up positions too. Above three children,
                                ' RowCount is set to the child count so every position has a row.
                                ' For example, 3 donees followed by 2 totals gives 5 children and
                                ' 5 rows, with donees in rows 0 to 2 and rows 3 and 4 unused. At
                                ' three or fewer the existing row count is kept.
                                If xNode.ChildNodes.Count > 3 Then
                                    spr80GA_Sheet1.RowCount = xNode.ChildNodes.Count
                                End If
                                For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                    ' Each child is either a donee entry or one of the two
                                    ' category totals. Unrecognised names are skipped but still
                                    ' use up a row index.
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If xNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                    ' Each field of one donee goes into row j of the
                                                    ' 80GA sheet.
                                                    Dim xNode2 As XmlElement = xNode.ChildNodes(j).ChildNodes(k)
                                                    If xNode2 IsNot Nothing Then
                                                        Select Case xNode2.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                ' Column layout shared by all four sheets: 0 name, 1
                                                                ' to 4 address parts, 5 PAN, 6 donation amount, 7
                                                                ' eligible amount.
                                                                spr80GA_Sheet1.Cells(j, 0).Text = xNode2.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(j, 5).Text = xNode2.InnerText
                                                            Case "AddressDetail"
                                                                ' The address is a nested element whose parts are
                                                                ' matched by name, so their order inside
                                                                ' AddressDetail does not matter.
                                                                Dim xNode1 As XmlElement = xNode2
                                                                For x As Integer = 0 To xNode1.ChildNodes.Count - 1
                                                                    Select Case xNode1.ChildNodes(x).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            ' The address line goes to column 1, city or town to
                                                                            ' column 2, state to column 3 and pin code to column
                                                                            ' 4.
                                                                            spr80GA_Sheet1.Cells(j, 1).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GA_Sheet1.Cells(j, 2).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "StateCode"
                                                                            ' The state cell gets the text returned by
                                                                            ' TPITRMod1.DecodeState for the state code, not the
                                                                            ' raw code.
                                                                            spr80GA_Sheet1.Cells(j, 3).Text = IIf(xNode1.ChildNodes(x) Is Nothing, "", TPITRMod1.DecodeState(xNode1.ChildNodes(x).InnerText))
                                                                        Case "PinCode"
                                                                            spr80GA_Sheet1.Cells(j, 4).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                    End Select

                                                                Next

                                                            Case "DonationAmt"
                                                                ' Amounts are copied as text, as in the loss import,
                                                                ' with no numeric parsing.
                                                                spr80GA_Sheet1.Cells(j, 6).Text = xNode2.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 7).Text = xNode2.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon100Percent"
                                            ' Category totals go into text boxes, not grid cells,
                                            ' and are copied without checking them against the
                                            ' rows.
                                            txtElgAmtTotal80GA.Text = xNode.ChildNodes(j).InnerText
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = xNode.ChildNodes(j).InnerText
                                    End Select

                                Next
                            End If
                        ' Same walk as the first category, writing into spr80GB_Sheet1 and the
                        ' 80GB total boxes. The total element names differ from the first
                        ' category's and are matched exactly as listed.
                        Case "Don50PercentNoApprReqd"
                            If xNode.HasChildNodes Then
                                ' The same rule as the first sheet applies: rows grow to the child
                                ' count only when there are more than three children.
                                If xNode.ChildNodes.Count > 3 Then
                                    spr80GB_Sheet1.RowCount = xNode.ChildNodes.Count
                                End If
                                For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If xNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim xNode2 As XmlElement = xNode.ChildNodes(j).ChildNodes(k)
                                                    If xNode2 IsNot Nothing Then
                                                        Select Case xNode2.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                ' Donee fields go into the 80GB sheet at row j,
                                                                ' using the shared column layout.
                                                                spr80GB_Sheet1.Cells(j, 0).Text = xNode2.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(j, 5).Text = xNode2.InnerText
                                                            Case "AddressDetail"
                                                                Dim xNode1 As XmlElement = xNode2
                                                                For x As Integer = 0 To xNode1.ChildNodes.Count - 1
                                                                    Select Case xNode1.ChildNodes(x).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GB_Sheet1.Cells(j, 1).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GB_Sheet1.Cells(j, 2).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "StateCode"
                                                                            ' The state code is passed through
                                                                            ' TPITRMod1.DecodeState, as in the first category.
                                                                            spr80GB_Sheet1.Cells(j, 3).Text = IIf(xNode1.ChildNodes(x) Is Nothing, "", TPITRMod1.DecodeState(xNode1.ChildNodes(x).InnerText))
                                                                        Case "PinCode"
                                                                            spr80GB_Sheet1.Cells(j, 4).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                    End Select

                                                                Next

                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 6).Text = xNode2.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 7).Text = xNode2.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon50Percent"
                                            ' The eligible total for this category comes from
                                            ' TotEligibleDon50Percent, a name without the
                                            ' NoApprReqd suffix that the gross total element
                                            ' carries.
                                            txtElgAmtTotal80GB.Text = xNode.ChildNodes(j).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = xNode.ChildNodes(j).InnerText
                                    End Select

                                Next
                            End If

                        ' Same walk again, writing into spr80GC_Sheet1 and the 80GC total boxes.
                        Case "Don100PercentApprReqd"
                            If xNode.HasChildNodes Then
                                ' Row count follows the same rule: set to the child count only
                                ' above three children.
                                If xNode.ChildNodes.Count > 3 Then
                                    spr80GC_Sheet1.RowCount = xNode.ChildNodes.Count
                                End If
                                For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If xNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim xNode2 As XmlElement = xNode.ChildNodes(j).ChildNodes(k)
                                                    If xNode2 IsNot Nothing Then
                                                        Select Case xNode2.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                ' Donee fields go into the 80GC sheet at row j,
                                                                ' using the shared column layout.
                                                                spr80GC_Sheet1.Cells(j, 0).Text = xNode2.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(j, 5).Text = xNode2.InnerText
                                                            Case "AddressDetail"
                                                                Dim xNode1 As XmlElement = xNode2
                                                                For x As Integer = 0 To xNode1.ChildNodes.Count - 1
                                                                    Select Case xNode1.ChildNodes(x).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GC_Sheet1.Cells(j, 1).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GC_Sheet1.Cells(j, 2).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "StateCode"
                                                                            ' The state code is passed through
                                                                            ' TPITRMod1.DecodeState here as well.
                                                                            spr80GC_Sheet1.Cells(j, 3).Text = IIf(xNode1.ChildNodes(x) Is Nothing, "", TPITRMod1.DecodeState(xNode1.ChildNodes(x).InnerText))
                                                                        Case "PinCode"
                                                                            spr80GC_Sheet1.Cells(j, 4).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                    End Select

                                                                Next

                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 6).Text = xNode2.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 7).Text = xNode2.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon100PercentApprReqd"
                                            ' Both total element names for this category end in
                                            ' ApprReqd and must match exactly to fill the boxes.
                                            txtElgAmtTotal80GC.Text = xNode.ChildNodes(j).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = xNode.ChildNodes(j).InnerText
                                    End Select

                                Next
                            End If
                        ' The last category uses the same walk, writing into spr80GD_Sheet1 and
                        ' the 80GD total boxes.
                        Case "Don50PercentApprReqd"
                            If xNode.HasChildNodes Then
                                If xNode.ChildNodes.Count > 3 Then
                                    ' Row count follows the same rule: set to the child count only
                                    ' above three children.
                                    spr80GD_Sheet1.RowCount = xNode.ChildNodes.Count
                                End If
                                For j As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Select Case xNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If xNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To xNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim xNode2 As XmlElement = xNode.ChildNodes(j).ChildNodes(k)
                                                    If xNode2 IsNot Nothing Then
                                                        Select Case xNode2.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                ' Donee fields go into the 80GD sheet at row j,
                                                                ' using the shared column layout.
                                                                spr80GD_Sheet1.Cells(j, 0).Text = xNode2.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(j, 5).Text = xNode2.InnerText
                                                            Case "AddressDetail"
                                                                Dim xNode1 As XmlElement = xNode2
                                                                For x As Integer = 0 To xNode1.ChildNodes.Count - 1
                                                                    Select Case xNode1.ChildNodes(x).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GD_Sheet1.Cells(j, 1).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GD_Sheet1.Cells(j, 2).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                        Case "StateCode"
                                                                            ' The state code is passed through
                                                                            ' TPITRMod1.DecodeState here as well.
                                                                            spr80GD_Sheet1.Cells(j, 3).Text = IIf(xNode1.ChildNodes(x) Is Nothing, "", TPITRMod1.DecodeState(xNode1.ChildNodes(x).InnerText))
                                                                        Case "PinCode"
                                                                            spr80GD_Sheet1.Cells(j, 4).Text = IIf(xNode1.ChildNodes(x) Is Nothing, 0, xNode1.ChildNodes(x).InnerText)
                                                                    End Select

                                                                Next

                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 6).Text = xNode2.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 7).Text = xNode2.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon50PercentApprReqd"
                                            ' Category totals are copied as text into their boxes,
                                            ' without checking them against the rows above.
                                            txtElgAmtTotal80GD.Text = xNode.ChildNodes(j).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = xNode.ChildNodes(j).InnerText
                                    End Select

                                Next
                            End If

                        ' The grand totals are direct children of the schedule root, not of a
                        ' category, so they are read from xNode itself.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = xNode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = xNode.InnerText
                    End Select
                End If
            Next
        End If

    End Sub


End Class
