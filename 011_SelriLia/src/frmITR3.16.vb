' Copies values from an XML document into this form's spreadsheet grids and text boxes for two
' schedules: a twelve-row loss table and a four-part donation schedule. Both methods find the
' schedule root anywhere in the document with an XPath "//" query built from strVar and
' RootNodeName and resolved through nsmgr. They then walk its children, strip strVar from each
' node name, and choose the target cell or text box by the remaining name. Text is copied as it
' is, except for a filing date, which is reformatted, and a state value, which goes through
' DecodeState. Cells and boxes with no matching element keep whatever they held before the call.
Imports System.Xml

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprBfCfLosses_Sheet1 by turning each child element of the schedule root into a row
    ''' index, then writing that child's detail fields into columns 1 to 6 of that row; column 0 is
    ''' never written here.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XMLNode As XmlNode, xNode As XmlNode, SubXNode As XmlNode
        Dim lngRet As Integer
        ' The "//" prefix matches the root at any depth. A missing root makes the method return
        ' without touching the grid.
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XMLNode Is Nothing Then
            Exit Sub
        End If
        If XMLNode.HasChildNodes = True Then
            For lngLoop As Integer = 0 To XMLNode.ChildNodes.Count - 1
                xNode = XMLNode.ChildNodes(lngLoop)
                If xNode Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar from the qualified name, not only a
                ' leading one, so the Case labels compare against the bare element names.
                Select Case xNode.Name.Replace(strVar, "")
                    ' The twelve names map to rows 0 to 11 in fixed order. For example,
                    ' LossCFFromPrev3rdYearFromAY selects row 5, so its HPLossCF value lands in
                    ' cell (5, 2). A child with any other name leaves lngRet unchanged, so it
                    ' reuses the previous child's row, or row 0 if it is the first.
                    Case "LossCFFromPrev8thYearFromAY"
                        lngRet = 0
                    Case "LossCFFromPrev7thYearFromAY"
                        lngRet = 1
                    Case "LossCFFromPrev6thYearFromAY"
                        lngRet = 2
                    Case "LossCFFromPrev5thYearFromAY"
                        lngRet = 3
                    Case "LossCFFromPrev4thYearFromAY"
                        lngRet = 4
                    Case "LossCFFromPrev3rdYearFromAY"
                        lngRet = 5
                    Case "LossCFFromPrev2ndYearFromAY"
                        lngRet = 6
                    Case "LossCFFromPrevYrToAY"
                        lngRet = 7
                    Case "TotalOfBFLossesEarlierYrs"
                        lngRet = 8
                    Case "AdjTotBFLossInBFLA"
                        lngRet = 9
                    Case "CurrentAYloss"
                        lngRet = 10
                    Case "TotalLossCFSummary"
                        lngRet = 11
                End Select
                ' Only the first child of each row element is examined, and only when it is a
                ' LossSummaryDetail or CarryFwdLossDetail. Any later siblings of that first child
                ' are ignored.
                Select Case xNode.ChildNodes(0).Name.Replace(strVar, "")
                    Case "LossSummaryDetail", "CarryFwdLossDetail"
                        If xNode.ChildNodes(0).HasChildNodes = True Then
                            For lngLoop2 As Integer = 0 To xNode.ChildNodes(0).ChildNodes.Count - 1
                                SubXNode = xNode.ChildNodes(0).ChildNodes(lngLoop2)
                                If SubXNode Is Nothing Then Continue For
                                ' Each detail field goes to a fixed column: date 1, HPLossCF 2,
                                ' BusLossOthThanSpecLossCF 3, STCGLossCF 4, LTCGLossCF 5,
                                ' OthSrcLossRaceHorseCF 6. Names that are not listed are skipped.
                                Select Case SubXNode.Name.Replace(strVar, "")
                                    Case "DateOfFiling"
                                        ' An empty date is skipped so the cell keeps its earlier
                                        ' text instead of failing in CDate.
                                        If SubXNode.InnerText <> "" Then
                                            ' CDate parses the text using the current culture's
                                            ' rules and throws if it cannot. The result is then
                                            ' shown as day/month/year, so a parsed value of 5
                                            ' March 2020 displays as 05/03/2020.
                                            sprBfCfLosses_Sheet1.Cells(lngRet, 1).Text = Format(CDate(SubXNode.InnerText), "dd/MM/yyyy")
                                        End If
                                    Case "HPLossCF"
                                        ' Amounts are copied as raw text, with no numeric check or
                                        ' formatting.
                                        sprBfCfLosses_Sheet1.Cells(lngRet, 2).Text = SubXNode.InnerText()
                                    Case "BusLossOthThanSpecLossCF"
                                        sprBfCfLosses_Sheet1.Cells(lngRet, 3).Text = SubXNode.InnerText()
                                    Case "STCGLossCF"
                                        sprBfCfLosses_Sheet1.Cells(lngRet, 4).Text = SubXNode.InnerText()
                                    Case "LTCGLossCF"
                                        sprBfCfLosses_Sheet1.Cells(lngRet, 5).Text = SubXNode.InnerText()
                                    Case "OthSrcLossRaceHorseCF"
                                        sprBfCfLosses_Sheet1.Cells(lngRet, 6).Text = SubXNode.InnerText()
                                End Select
                            Next
                        End If
                End Select
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills four donee grids (spr80GA to spr80GD) and their paired total text boxes from the four
    ''' donation categories under the schedule root. Two overall totals, also direct children of the
    ''' root, go to their own text boxes.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim XMLNode As XmlNode, xNode As XmlNode
        Dim SubNode As XmlElement
        ' Same lookup as in ImportScheduleCFL: the whole method is a no-op when the root element
        ' is absent.
        XMLNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XMLNode Is Nothing Then
            Exit Sub
        End If
        If XMLNode.HasChildNodes = True Then
            For lngLoop As Integer = 0 To XMLNode.ChildNodes.Count - 1
                xNode = XMLNode.ChildNodes(lngLoop)
                If xNode Is Nothing Then Continue For
                ' The four category branches below share the same shape and differ only in the
                ' grid, the text boxes and the total element names they use.
                Select Case xNode.Name.Replace(strVar, "")
                    Case "Don100Percent"
                        If xNode.HasChildNodes = True Then
                            ' RowCount is raised only when there are more than three children, and
                            ' it is set to the count of all children, totals included. For
                            ' example, five DoneeWithPan elements plus two total elements give
                            ' seven children and seven rows. With three or fewer children the grid
                            ' keeps its existing row count.
                            If xNode.ChildNodes.Count > 3 Then
                                Me.spr80GA_Sheet1.RowCount = xNode.ChildNodes.Count
                            End If
                            ' The row written is lngLoop2, the child's position within the
                            ' category, not a separate donee counter. Donees therefore sit on the
                            ' rows matching their positions, and the positions taken by total
                            ' elements leave blank rows.
                            For lngLoop2 As Integer = 0 To xNode.ChildNodes.Count() - 1
                                Select Case xNode.ChildNodes(lngLoop2).Name.Replace(strVar, "")
                                    Case "DoneeWithPan"
                                        If xNode.ChildNodes(lngLoop2).HasChildNodes = True Then
                                            For lngLoop3 As Integer = 0 To xNode.ChildNodes(lngLoop2).ChildNodes.Count() - 1
                                                ' Each child of a DoneeWithPan element is handled as
                                                ' an element and matched by its stripped name.
                                                SubNode = CType(xNode.ChildNodes(lngLoop2).ChildNodes(lngLoop3), XmlElement)
                                                If SubNode Is Nothing Then Continue For
                                                Select Case SubNode.Name.Replace(strVar, "")
                                                    Case "DoneeWithPanName"
                                                        ' Donee columns in every grid are: name 0, address
                                                        ' parts 1 to 4, PAN 5, donation 6, eligible amount
                                                        ' 7.
                                                        spr80GA_Sheet1.Cells(lngLoop2, 0).Text = SubNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GA_Sheet1.Cells(lngLoop2, 5).Text = SubNode.InnerText
                                                    ' The address children are read by position rather
                                                    ' than by name: child 0 goes to column 1, child 1 to
                                                    ' column 2, child 2 through DecodeState to column 3,
                                                    ' and child 3 to column 4. Their order in the XML
                                                    ' therefore decides the columns.
                                                    Case "AddressDetail"
                                                        spr80GA_Sheet1.Cells(lngLoop2, 1).Text = IIf(SubNode.ChildNodes(0) Is Nothing, 0, SubNode.ChildNodes(0).InnerText)
                                                        spr80GA_Sheet1.Cells(lngLoop2, 2).Text = IIf(SubNode.ChildNodes(1) Is Nothing, 0, SubNode.ChildNodes(1).InnerText)
                                                        spr80GA_Sheet1.Cells(lngLoop2, 3).Text = IIf(SubNode.ChildNodes(2) Is Nothing, "", DecodeState(SubNode.ChildNodes(2).InnerText))
                                                        spr80GA_Sheet1.Cells(lngLoop2, 4).Text = IIf(SubNode.ChildNodes(3) Is Nothing, 0, SubNode.ChildNodes(3).InnerText)
                                                    Case "DonationAmt"
                                                        spr80GA_Sheet1.Cells(lngLoop2, 6).Text = SubNode.InnerText
                                                    Case "EligibleDonationAmt"
                                                        spr80GA_Sheet1.Cells(lngLoop2, 7).Text = SubNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' The totals are plain children of the category element and go
                                    ' to text boxes, not to grid cells.
                                    Case "TotEligibleDon100Percent"
                                        Me.txtElgAmtTotal80GA.Text = xNode.ChildNodes(lngLoop2).InnerText
                                    Case "TotDon100Percent"
                                        Me.txtTotal80GA.Text = xNode.ChildNodes(lngLoop2).InnerText
                                End Select
                            Next
                        End If
                    ' The same layout as the previous category, written to spr80GB_Sheet1 and the
                    ' 80GB text boxes.
                    Case "Don50PercentNoApprReqd"
                        If xNode.HasChildNodes = True Then
                            If xNode.ChildNodes.Count > 3 Then
                                Me.spr80GB_Sheet1.RowCount = xNode.ChildNodes.Count
                            End If
                            For lngLoop2 As Integer = 0 To xNode.ChildNodes.Count() - 1
                                Select Case xNode.ChildNodes(lngLoop2).Name.Replace(strVar, "")
                                    Case "DoneeWithPan"
                                        If xNode.ChildNodes(lngLoop2).HasChildNodes = True Then
                                            For lngLoop3 As Integer = 0 To xNode.ChildNodes(lngLoop2).ChildNodes.Count() - 1
                                                SubNode = CType(xNode.ChildNodes(lngLoop2).ChildNodes(lngLoop3), XmlElement)
                                                If SubNode Is Nothing Then Continue For
                                                Select Case SubNode.Name.Replace(strVar, "")
                                                    Case "DoneeWithPanName"
                                                        spr80GB_Sheet1.Cells(lngLoop2, 0).Text = SubNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GB_Sheet1.Cells(lngLoop2, 5).Text = SubNode.InnerText
                                                    ' Address children are again taken by position 0 to
                                                    ' 3 into columns 1 to 4, with the third passed
                                                    ' through DecodeState.
                                                    Case "AddressDetail"
                                                        spr80GB_Sheet1.Cells(lngLoop2, 1).Text = IIf(SubNode.ChildNodes(0) Is Nothing, 0, SubNode.ChildNodes(0).InnerText)
                                                        spr80GB_Sheet1.Cells(lngLoop2, 2).Text = IIf(SubNode.ChildNodes(1) Is Nothing, 0, SubNode.ChildNodes(1).InnerText)
                                                        spr80GB_Sheet1.Cells(lngLoop2, 3).Text = IIf(SubNode.ChildNodes(0) Is Nothing, "", DecodeState(SubNode.ChildNodes(2).InnerText))
                                                        spr80GB_Sheet1.Cells(lngLoop2, 4).Text = SubNode.ChildNodes(3).InnerText
                                                    Case "DonationAmt"
                                                        spr80GB_Sheet1.Cells(lngLoop2, 6).Text = SubNode.InnerText
                                                    Case "EligibleDonationAmt"
                                                        spr80GB_Sheet1.Cells(lngLoop2, 7).Text = SubNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' The total element names here differ from the category name's
                                    ' wording, so each Case label must match the XML exactly.
                                    Case "TotEligibleDon50Percent"
                                        Me.txtElgAmtTotal80GB.Text = xNode.ChildNodes(lngLoop2).InnerText
                                    Case "TotDon50PercentNoApprReqd"
                                        Me.txtTotal80GB.Text = xNode.ChildNodes(lngLoop2).InnerText
                                End Select
                            Next
                        End If
                    ' The same layout, written to spr80GC_Sheet1 and the 80GC text boxes.
                    Case "Don100PercentApprReqd"
                        If xNode.HasChildNodes = True Then
                            If xNode.ChildNodes.Count > 3 Then
                                Me.spr80GC_Sheet1.RowCount = xNode.ChildNodes.Count
                            End If
                            For lngLoop2 As Integer = 0 To xNode.ChildNodes.Count() - 1
                                Select Case xNode.ChildNodes(lngLoop2).Name.Replace(strVar, "")
                                    Case "DoneeWithPan"
                                        If xNode.ChildNodes(lngLoop2).HasChildNodes = True Then
                                            For lngLoop3 As Integer = 0 To xNode.ChildNodes(lngLoop2).ChildNodes.Count() - 1
                                                SubNode = CType(xNode.ChildNodes(lngLoop2).ChildNodes(lngLoop3), XmlElement)
                                                If SubNode Is Nothing Then Continue For
                                                Select Case SubNode.Name.Replace(strVar, "")
                                                    Case "DoneeWithPanName"
                                                        spr80GC_Sheet1.Cells(lngLoop2, 0).Text = SubNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GC_Sheet1.Cells(lngLoop2, 5).Text = SubNode.InnerText
                                                    Case "AddressDetail"
                                                        spr80GC_Sheet1.Cells(lngLoop2, 1).Text = IIf(SubNode.ChildNodes(0) Is Nothing, 0, SubNode.ChildNodes(0).InnerText)
                                                        spr80GC_Sheet1.Cells(lngLoop2, 2).Text = IIf(SubNode.ChildNodes(1) Is Nothing, 0, SubNode.ChildNodes(1).InnerText)
                                                        spr80GC_Sheet1.Cells(lngLoop2, 3).Text = IIf(SubNode.ChildNodes(2) Is Nothing, "", DecodeState(SubNode.ChildNodes(2).InnerText))
                                                        spr80GC_Sheet1.Cells(lngLoop2, 4).Text = IIf(SubNode.ChildNodes(3) Is Nothing, 0, SubNode.ChildNodes(3).InnerText)
                                                    Case "DonationAmt"
                                                        spr80GC_Sheet1.Cells(lngLoop2, 6).Text = SubNode.InnerText
                                                    Case "EligibleDonationAmt"
                                                        spr80GC_Sheet1.Cells(lngLoop2, 7).Text = SubNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' These totals fill the 80GC text boxes; a category without
                                    ' them leaves those boxes unchanged.
                                    Case "TotEligibleDon100PercentApprReqd"
                                        Me.txtElgAmtTotal80GC.Text = xNode.ChildNodes(lngLoop2).InnerText
                                    Case "TotDon100PercentApprReqd"
                                        Me.txtTotal80GC.Text = xNode.ChildNodes(lngLoop2).InnerText
                                End Select
                            Next
                        End If
                    ' The same layout, written to spr80GD_Sheet1 and the 80GD text boxes.
                    Case "Don50PercentApprReqd"
                        If xNode.HasChildNodes = True Then
                            If xNode.ChildNodes.Count > 3 Then
                                Me.spr80GD_Sheet1.RowCount = xNode.ChildNodes.Count
                            End If
                            For lngLoop2 As Integer = 0 To xNode.ChildNodes.Count() - 1
                                Select Case xNode.ChildNodes(lngLoop2).Name.Replace(strVar, "")
                                    Case "DoneeWithPan"
                                        If xNode.ChildNodes(lngLoop2).HasChildNodes = True Then
                                            For lngLoop3 As Integer = 0 To xNode.ChildNodes(lngLoop2).ChildNodes.Count() - 1
                                                SubNode = CType(xNode.ChildNodes(lngLoop2).ChildNodes(lngLoop3), XmlElement)
                                                If SubNode Is Nothing Then Continue For
                                                Select Case SubNode.Name.Replace(strVar, "")
                                                    Case "DoneeWithPanName"
                                                        spr80GD_Sheet1.Cells(lngLoop2, 0).Text = SubNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GD_Sheet1.Cells(lngLoop2, 5).Text = SubNode.InnerText
                                                    Case "AddressDetail"
                                                        spr80GD_Sheet1.Cells(lngLoop2, 1).Text = IIf(SubNode.ChildNodes(0) Is Nothing, 0, SubNode.ChildNodes(0).InnerText)
                                                        spr80GD_Sheet1.Cells(lngLoop2, 2).Text = IIf(SubNode.ChildNodes(1) Is Nothing, 0, SubNode.ChildNodes(1).InnerText)
                                                        spr80GD_Sheet1.Cells(lngLoop2, 3).Text = IIf(SubNode.ChildNodes(2) Is Nothing, "", DecodeState(SubNode.ChildNodes(2).InnerText))
                                                        spr80GD_Sheet1.Cells(lngLoop2, 4).Text = IIf(SubNode.ChildNodes(3) Is Nothing, 0, SubNode.ChildNodes(3).InnerText)
                                                    Case "DonationAmt"
                                                        spr80GD_Sheet1.Cells(lngLoop2, 6).Text = SubNode.InnerText
                                                    Case "EligibleDonationAmt"
                                                        spr80GD_Sheet1.Cells(lngLoop2, 7).Text = SubNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' These totals fill the 80GD text boxes in the same way.
                                    Case "TotEligibleDon50PercentApprReqd"
                                        Me.txtElgAmtTotal80GD.Text = xNode.ChildNodes(lngLoop2).InnerText
                                    Case "TotDon50PercentApprReqd"
                                        Me.txtTotal80GD.Text = xNode.ChildNodes(lngLoop2).InnerText
                                End Select
                            Next
                        End If
                    ' The two overall totals are taken from direct children of the schedule root
                    ' as their full inner text; they are not summed from the category totals
                    ' above.
                    Case "TotalEligibleDonationsUs80G"
                        Me.txtTotalElgDonation.Text = xNode.InnerText
                    Case "TotalDonationsUs80G"
                        Me.txtTotalDonations.Text = xNode.InnerText
                End Select
            Next
        End If
    End Sub

End Class
