' Copies the long-term capital gain section of an imported return XML into the form's FarPoint
' Spread grids. The main sheet, sprLTCG_Sheet1, gets figures at fixed row numbers. The numbered
' sprDeduct sheets get repeating detail rows, either directly or through ImportCGDeduction.
' ImportLongTermCapGain23 finds the section node by XPath, walks its direct children and branches
' on each child's name with the strVar prefix removed, going one to three levels deep into nested
' elements. Most figures go to column 4, but two kinds of repeating block advance their own column
' counters, so later blocks fill column 5 and onward. After every child is read, the btnLTCG click
' handlers run in a fixed order against the filled sheets.
Imports System.Xml
Partial Public Class frmITR416
    Inherits Form

#Region "Import Longterm Capital Gain"

    ''' <summary>
    ''' XmlDoc must already be loaded, and nsmgr must resolve whatever prefix strVar carries,
    ''' because strVar is both glued into the XPath and stripped from every element name before
    ''' matching. Neither the document nor the namespace manager is reassigned here, even though
    ''' both are passed ByRef. The method gives no result; its whole effect is the cells it writes
    ''' and the handlers it invokes at the end.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as reading InnerText from a child position the XML lacks, skips
        ' only the failing statement. That cell keeps its old content, and the import carries on
        ' with the next line rather than aborting the whole section.
        On Error Resume Next
        ' This is the fixed column for every single-occurrence figure. Nothing in this method
        ' changes it.
        Dim LTCGCol As Integer = 4
        ' This column counter is used only for the Proviso112Applicable details. It starts at 4
        ' and moves right by one after each details block that has children, so successive blocks
        ' sit side by side in columns 4, 5 and onward.
        Dim LTCGCol1 As Integer = LTCGCol
        ' This column counter is used only for the NRIOnSec112and115 details. It works like
        ' LTCGCol1, but the two are kept separate so that one kind of block does not shift the
        ' columns of the other.
        Dim LTCGCol2 As Integer = LTCGCol
        ' This is the next free row in sprDeduct8. It starts at 0 on each call and is never reset
        ' inside the loop, so UnutilizedCg and UnutilizedCgConst entries are stacked one after the
        ' other on the same sheet.
        Dim i As Short
        ' This is the next free row in sprDeduct9, used only by the NRICgDTAA entries. It starts
        ' at 0 on each call.
        Dim Row As Short
        Dim NodeList As XmlNode
        Dim nd As XmlNode

        ' Because of the leading "//", the XPath matches the first element with this prefixed name
        ' anywhere in the document, whatever its depth. For example, if strVar is "x:" and
        ' RootNodeName is "LTCG", it looks for "//x:LTCG". The prefix must be declared in nsmgr
        ' for the lookup to work.
        NodeList = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, the method returns here, before the click handlers at the
        ' end are invoked. The sheets are left exactly as they were.
        If (NodeList Is Nothing) Then Exit Sub
        ' A section that is present but empty skips the loop. Execution still reaches the handler
        ' calls below, unlike the missing-node case above.
        If NodeList.HasChildNodes Then
            With NodeList
                '
                '/////Main Node
                '
                For intNode = 0 To .ChildNodes.Count - 1
                    ' Each direct child is one top-level part of the section. Children are handled
                    ' in document order, which matters wherever a later element reads or
                    ' zero-fills a cell that an earlier one may have set.
                    nd = .ChildNodes(intNode)
                    If Not nd Is Nothing Then
                        ' Replace removes every occurrence of strVar from the name, not just a
                        ' leading one. For example, with strVar "x:", the name "x:SaleofLandBuild"
                        ' becomes "SaleofLandBuild". Children whose bare names match no Case are
                        ' ignored.
                        Select Case nd.Name.Replace(strVar, "")
                            'Longterm Capital Gain
                            Case "SaleofLandBuild"
                                ' This block fills sprLTCG_Sheet1 rows 2 to 12 in column 4. Row 5
                                ' is never written here. Its exemption details go to sprDeduct1.
                                If nd.HasChildNodes Then
                                    Dim ndLTCG119 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG119 = nd.ChildNodes(j)
                                        If Not ndLTCG119 Is Nothing Then
                                            Select Case ndLTCG119.Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    ' CStr(Val(...)) normalises the figure before
                                                    ' display. For example, "2500.50" becomes "2500.5"
                                                    ' and "00150" becomes "150". An empty or non-numeric
                                                    ' text becomes "0", because Val stops at the first
                                                    ' character it cannot read as a number.
                                                    sprLTCG_Sheet1.Cells(2, LTCGCol).Text = CStr(Val(ndLTCG119.InnerText))
                                                Case "PropertyValuation"
                                                    sprLTCG_Sheet1.Cells(3, LTCGCol).Text = CStr(Val(ndLTCG119.InnerText))
                                                Case "FullConsideration50C"
                                                    sprLTCG_Sheet1.Cells(4, LTCGCol).Text = CStr(Val(ndLTCG119.InnerText))
                                                Case "DeductSec48"
                                                    ' The four DeductSec48 children are read by
                                                    ' position, not by name, into rows 6 to 9. Their
                                                    ' element order in the XML therefore decides which
                                                    ' row each value lands in. The first child is copied
                                                    ' verbatim, while the other three pass through Val.
                                                    sprLTCG_Sheet1.Cells(6, LTCGCol).Text = CStr(ndLTCG119.ChildNodes(0).InnerText)
                                                    sprLTCG_Sheet1.Cells(7, LTCGCol).Text = CStr(Val(ndLTCG119.ChildNodes(1).InnerText))
                                                    sprLTCG_Sheet1.Cells(8, LTCGCol).Text = CStr(Val(ndLTCG119.ChildNodes(2).InnerText))
                                                    sprLTCG_Sheet1.Cells(9, LTCGCol).Text = CStr(Val(ndLTCG119.ChildNodes(3).InnerText))
                                                Case "BalanceCG"
                                                    sprLTCG_Sheet1.Cells(10, LTCGCol).Text = CStr(Val(ndLTCG119.InnerText))
                                                Case "ExemptionOrDednUs54"
                                                    If ndLTCG119.HasChildNodes Then
                                                        Dim ndLTCG119E54 As XmlNode
                                                        ' k is the child's position among all of the
                                                        ' exemption node's children, counting
                                                        ' ExemptionGrandTotal as well as the details
                                                        ' elements. That position is what ImportCGDeduction
                                                        ' receives.
                                                        For k = 0 To ndLTCG119.ChildNodes.Count - 1
                                                            ndLTCG119E54 = ndLTCG119.ChildNodes(k)
                                                            Select Case ndLTCG119E54.Name.Replace(strVar, "")
                                                                Case "ExemptionOrDednUs54Dtls"
                                                                    ' Each details element is handed to
                                                                    ' ImportCGDeduction together with the sheet
                                                                    ' dedicated to this block, sprDeduct1. The same
                                                                    ' helper is reused for every block that has
                                                                    ' exemption details, with a different sheet each
                                                                    ' time.
                                                                    ImportCGDeduction(sprDeduct1_Sheet1, k, strVar, ndLTCG119E54)
                                                                Case "ExemptionGrandTotal"
                                                                    ' The exemption total cell becomes a button whose
                                                                    ' caption shows the total. This pattern repeats for
                                                                    ' every block's ExemptionGrandTotal, each in its own
                                                                    ' row.
                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    ' An empty total gives the button the caption
                                                                    ' "Details" instead of a number. The cell's Value
                                                                    ' below still becomes 0, because Val("") is 0.
                                                                    If ndLTCG119E54.InnerText = "" Then
                                                                        DeductionCell.Text = "Details"
                                                                    Else
                                                                        DeductionCell.Text = CStr(Val(ndLTCG119E54.InnerText))
                                                                    End If
                                                                    ' Value holds the numeric total as a Double,
                                                                    ' separate from the caption text. For example,
                                                                    ' "1200" gives Value 1200 and caption "1200". The
                                                                    ' value is set before the cell type is replaced.
                                                                    sprLTCG_Sheet1.Cells(11, LTCGCol).Value = Val(ndLTCG119E54.InnerText)
                                                                    sprLTCG_Sheet1.Cells(11, LTCGCol).CellType = DeductionCell
                                                            End Select
                                                        Next
                                                    End If
                                                Case "CapgainonAssets"
                                                    ' If no ExemptionGrandTotal came before this
                                                    ' element, row 11 is still blank. It is set to 0 so
                                                    ' that the exemption row holds a number rather than
                                                    ' staying empty. A later ExemptionGrandTotal would
                                                    ' overwrite that 0.
                                                    If sprLTCG_Sheet1.Cells(11, LTCGCol).Text = "" Then
                                                        sprLTCG_Sheet1.Cells(11, LTCGCol).Value = CInt(0)
                                                    End If
                                                    sprLTCG_Sheet1.Cells(12, LTCGCol).Text = CStr(Val(ndLTCG119.InnerText))
                                            End Select
                                        End If
                                    Next
                                End If
                            ' This block fills rows 14 to 18 of column 4. Its exemption details go
                            ' to sprDeduct2, and its total becomes a button cell in row 17.
                            Case "SlumpSaleInLtcg"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG119A As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG119A = nd.ChildNodes(j)
                                        If Not ndLTCG119A Is Nothing Then
                                            Select Case ndLTCG119A.Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprLTCG_Sheet1.Cells(14, LTCGCol).Text = CStr(Val(ndLTCG119A.InnerText))
                                                Case "NetWorthOfDivision"
                                                    sprLTCG_Sheet1.Cells(15, LTCGCol).Text = CStr(Val(ndLTCG119A.InnerText))
                                                Case "SlumpBalance"
                                                    ' Unlike FullConsideration and NetWorthOfDivision
                                                    ' above, this balance is copied as raw text without
                                                    ' passing through Val.
                                                    sprLTCG_Sheet1.Cells(16, LTCGCol).Text = CStr(ndLTCG119A.InnerText)
                                                Case "ExemptionOrDednUs54"
                                                    If ndLTCG119A.HasChildNodes Then
                                                        Dim ndLTCG119E54A As XmlNode
                                                        For k = 0 To ndLTCG119A.ChildNodes.Count - 1
                                                            ndLTCG119E54A = ndLTCG119A.ChildNodes(k)
                                                            Select Case ndLTCG119E54A.Name.Replace(strVar, "")
                                                                Case "ExemptionOrDednUs54Dtls"
                                                                    ' The position m or k among the exemption node's
                                                                    ' children is passed on, just as in the other
                                                                    ' blocks.
                                                                    ImportCGDeduction(sprDeduct2_Sheet1, k, strVar, ndLTCG119E54A)
                                                                Case "ExemptionGrandTotal"
                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    If ndLTCG119E54A.InnerText = "" Then
                                                                        DeductionCell.Text = "Details"
                                                                    Else
                                                                        DeductionCell.Text = CStr(Val(ndLTCG119E54A.InnerText))
                                                                    End If
                                                                    sprLTCG_Sheet1.Cells(17, LTCGCol).Value = Val(ndLTCG119E54A.InnerText)
                                                                    sprLTCG_Sheet1.Cells(17, LTCGCol).CellType = DeductionCell
                                                            End Select
                                                        Next
                                                    End If
                                                Case "CapgainonAssets"
                                                    ' This gain is copied as raw text. Row 17 is not
                                                    ' zero-filled beforehand, unlike the matching step
                                                    ' in the land and building block.
                                                    sprLTCG_Sheet1.Cells(18, LTCGCol).Text = CStr(ndLTCG119A.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            ' This block fills rows 20 to 28 of column 4. Every figure in it is
                            ' copied as raw text, with no Val normalisation, except for the
                            ' exemption total.
                            Case "SaleofBondsDebntr"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG120 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG120 = nd.ChildNodes(j)
                                        If Not ndLTCG120 Is Nothing Then
                                            Select Case ndLTCG120.Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprLTCG_Sheet1.Cells(20, LTCGCol).Text = CStr(ndLTCG120.InnerText)
                                                Case "DeductSec48"
                                                    ' The values are read by position into rows 22 to
                                                    ' 25, so the XML order of the four DeductSec48
                                                    ' children decides their rows. Row 21 is never
                                                    ' written.
                                                    sprLTCG_Sheet1.Cells(22, LTCGCol).Text = CStr(ndLTCG120.ChildNodes(0).InnerText)
                                                    sprLTCG_Sheet1.Cells(23, LTCGCol).Text = CStr(ndLTCG120.ChildNodes(1).InnerText)
                                                    sprLTCG_Sheet1.Cells(24, LTCGCol).Text = CStr(ndLTCG120.ChildNodes(2).InnerText)
                                                    sprLTCG_Sheet1.Cells(25, LTCGCol).Text = CStr(ndLTCG120.ChildNodes(3).InnerText)
                                                Case "BalanceCG"
                                                    sprLTCG_Sheet1.Cells(26, LTCGCol).Text = CStr(ndLTCG120.InnerText)
                                                Case "ExemptionOrDednUs54"
                                                    If ndLTCG120.HasChildNodes Then
                                                        Dim ndLTCG120E54 As XmlNode
                                                        For k = 0 To ndLTCG120.ChildNodes.Count - 1
                                                            ndLTCG120E54 = ndLTCG120.ChildNodes(k)
                                                            Select Case ndLTCG120E54.Name.Replace(strVar, "")
                                                                Case "ExemptionOrDednUs54Dtls"

                                                                Case "ExemptionGrandTotal"
                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    If ndLTCG120E54.InnerText = "" Then
                                                                        DeductionCell.Text = "Details"
                                                                    Else
                                                                        DeductionCell.Text = CStr(Val(ndLTCG120E54.InnerText))
                                                                    End If
                                                                    sprLTCG_Sheet1.Cells(27, LTCGCol).Value = Val(ndLTCG120E54.InnerText)
                                                                    sprLTCG_Sheet1.Cells(27, LTCGCol).CellType = DeductionCell
                                                            End Select
                                                        Next
                                                    End If
                                                Case "CapgainonAssets"
                                                    ' If no exemption total came before this element,
                                                    ' row 27 is zero-filled before the gain is written
                                                    ' to row 28.
                                                    If sprLTCG_Sheet1.Cells(27, LTCGCol).Text = "" Then
                                                        sprLTCG_Sheet1.Cells(27, LTCGCol).Value = CInt(0)
                                                    End If
                                                    sprLTCG_Sheet1.Cells(28, LTCGCol).Text = CStr(ndLTCG120.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            ' Each Proviso112Applicable element may hold a section code plus a
                            ' details block. Because LTCGCol1 persists across elements, a second
                            ' Proviso112Applicable element fills column 5 once the first element's
                            ' details have moved the counter on.
                            Case "Proviso112Applicable"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG120Prov As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG120Prov = nd.ChildNodes(j)
                                        If Not ndLTCG120Prov Is Nothing Then
                                            Select Case ndLTCG120Prov.Name.Replace(strVar, "")
                                                Case "Proviso112SectionCode"
                                                    ' Only the two section codes listed below are turned
                                                    ' into descriptive text for row 29. Any other code,
                                                    ' including an empty one, clears the cell.
                                                    Select Case ndLTCG120Prov.InnerText
                                                        Case "22"
                                                            ' The code is written to the column for the current
                                                            ' block. It lines up with its details only if it
                                                            ' comes before Proviso112Applicabledtls within the
                                                            ' same parent, because the details then advance the
                                                            ' column.
                                                            sprLTCG_Sheet1.Cells(29, LTCGCol1).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                        Case "5ACA1b"
                                                            sprLTCG_Sheet1.Cells(29, LTCGCol1).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                        Case Else
                                                            sprLTCG_Sheet1.Cells(29, LTCGCol1).Text = ""
                                                    End Select
                                                ' The details block fills rows 30 to 38 of the
                                                ' current LTCGCol1 column. Row 31 is never written.
                                                Case "Proviso112Applicabledtls"
                                                    If ndLTCG120Prov.HasChildNodes Then
                                                        Dim ndLTCG120ProvDtls As XmlNode
                                                        For k = 0 To ndLTCG120Prov.ChildNodes.Count - 1
                                                            ndLTCG120ProvDtls = ndLTCG120Prov.ChildNodes(k)
                                                            Select Case ndLTCG120ProvDtls.Name.Replace(strVar, "")
                                                                Case "FullConsideration"
                                                                    ' This sets Value, not Text, to the raw InnerText
                                                                    ' string. No Val conversion is applied here.
                                                                    sprLTCG_Sheet1.Cells(30, LTCGCol1).Value = ndLTCG120ProvDtls.InnerText
                                                                Case "DeductSec48"
                                                                    sprLTCG_Sheet1.Cells(32, LTCGCol1).Text = CStr(ndLTCG120ProvDtls.ChildNodes(0).InnerText)
                                                                    sprLTCG_Sheet1.Cells(33, LTCGCol1).Text = CStr(ndLTCG120ProvDtls.ChildNodes(1).InnerText)
                                                                    sprLTCG_Sheet1.Cells(34, LTCGCol1).Text = CStr(ndLTCG120ProvDtls.ChildNodes(2).InnerText)
                                                                    sprLTCG_Sheet1.Cells(35, LTCGCol1).Text = CStr(ndLTCG120ProvDtls.ChildNodes(3).InnerText)
                                                                Case "BalanceCG"
                                                                    sprLTCG_Sheet1.Cells(36, LTCGCol1).Text = CStr(ndLTCG120ProvDtls.InnerText)
                                                                Case "ExemptionOrDednUs54"
                                                                    If ndLTCG120ProvDtls.HasChildNodes Then
                                                                        Dim ndLTCG120Prov54 As XmlNode
                                                                        For m = 0 To ndLTCG120ProvDtls.ChildNodes.Count - 1
                                                                            ndLTCG120Prov54 = ndLTCG120ProvDtls.ChildNodes(m)
                                                                            Select Case ndLTCG120Prov54.Name.Replace(strVar, "")
                                                                                Case "ExemptionOrDednUs54Dtls"
                                                                                    ' The deduction sheet is chosen by the current
                                                                                    ' column: column 4 uses sprDeduct31 and column 5
                                                                                    ' uses sprDeduct32. Only these two columns have a
                                                                                    ' deduction sheet of their own here.
                                                                                    Select Case LTCGCol1
                                                                                        Case 4
                                                                                            ImportCGDeduction(sprDeduct31_Sheet1, m, strVar, ndLTCG120Prov54)
                                                                                        Case 5
                                                                                            ImportCGDeduction(sprDeduct32_Sheet1, m, strVar, ndLTCG120Prov54)
                                                                                    End Select
                                                                                Case "ExemptionGrandTotal"
                                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                    If ndLTCG120Prov54.InnerText = "" Then
                                                                                        DeductionCell.Text = "Details"
                                                                                    Else
                                                                                        DeductionCell.Text = CStr(Val(ndLTCG120Prov54.InnerText))
                                                                                    End If
                                                                                    sprLTCG_Sheet1.Cells(37, LTCGCol1).Value = Val(ndLTCG120Prov54.InnerText)
                                                                                    sprLTCG_Sheet1.Cells(37, LTCGCol1).CellType = DeductionCell
                                                                            End Select
                                                                        Next
                                                                    End If
                                                                Case "CapgainonAssets"
                                                                    ' If row 37 is still blank when the gain arrives, it
                                                                    ' is zero-filled first, as in the other blocks.
                                                                    If sprLTCG_Sheet1.Cells(37, LTCGCol1).Text = "" Then
                                                                        sprLTCG_Sheet1.Cells(37, LTCGCol1).Value = CInt(0)
                                                                    End If
                                                                    sprLTCG_Sheet1.Cells(38, LTCGCol1).Text = CStr(ndLTCG120ProvDtls.InnerText)
                                                            End Select
                                                        Next
                                                        ' The counter advances only after a details block
                                                        ' that had children. For example, with two non-empty
                                                        ' blocks, the first fills column 4 and the second
                                                        ' column 5, leaving LTCGCol1 at 6. An empty details
                                                        ' element does not move it.
                                                        LTCGCol1 += 1
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                            ' This block fills rows 41 to 45 of column 4. Its exemption details go
                            ' to sprDeduct4, and its total becomes a button in row 42.
                            Case "NRIProvisoSec48"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG123 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG123 = nd.ChildNodes(j)
                                        If Not ndLTCG123 Is Nothing Then
                                            Select Case ndLTCG123.Name.Replace(strVar, "")
                                                Case "LTCGWithoutBenefit"
                                                    ' This sets Value to the raw text string rather than
                                                    ' to a number.
                                                    sprLTCG_Sheet1.Cells(41, LTCGCol).Value = CStr(ndLTCG123.InnerText)
                                                Case "ExemptionOrDednUs54"
                                                    If ndLTCG123.HasChildNodes Then
                                                        Dim ndLTCG123E54 As XmlNode
                                                        For k = 0 To ndLTCG123.ChildNodes.Count - 1
                                                            ndLTCG123E54 = ndLTCG123.ChildNodes(k)
                                                            Select Case ndLTCG123E54.Name.Replace(strVar, "")
                                                                Case "ExemptionOrDednUs54Dtls"
                                                                    ImportCGDeduction(sprDeduct4_Sheet1, k, strVar, ndLTCG123E54)

                                                                Case "ExemptionGrandTotal"
                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    If ndLTCG123E54.InnerText = "" Then
                                                                        DeductionCell.Text = "Details"
                                                                    Else
                                                                        DeductionCell.Text = CStr(Val(ndLTCG123E54.InnerText))
                                                                    End If
                                                                    sprLTCG_Sheet1.Cells(42, LTCGCol).Value = Val(ndLTCG123E54.InnerText)
                                                                    sprLTCG_Sheet1.Cells(42, LTCGCol).CellType = DeductionCell
                                                            End Select
                                                        Next
                                                    End If
                                                Case "BalanceCG"
                                                    ' In this block, BalanceCG is the step that
                                                    ' zero-fills the exemption row 42 when no total was
                                                    ' imported before it. Only then is the balance
                                                    ' written to row 43.
                                                    If sprLTCG_Sheet1.Cells(42, LTCGCol).Text = "" Then
                                                        sprLTCG_Sheet1.Cells(42, LTCGCol).Value = CInt(0)
                                                    End If
                                                    sprLTCG_Sheet1.Cells(43, LTCGCol).Text = CStr(ndLTCG123.InnerText)
                                                ' The listed and unlisted security figures are
                                                ' copied verbatim into rows 44 and 45 of column 4.
                                                Case "LTCGOnListedSecurity"
                                                    sprLTCG_Sheet1.Cells(44, LTCGCol).Text = CStr(ndLTCG123.InnerText)
                                                Case "LTCGOnUnlistedSecurity"
                                                    sprLTCG_Sheet1.Cells(45, LTCGCol).Text = CStr(ndLTCG123.InnerText)

                                            End Select
                                        End If
                                    Next
                                End If
                            ' Each NRIOnSec112and115Dtls child is one column of figures, starting
                            ' at column 4 and advancing through LTCGCol2. Within a column, the
                            ' rows run from 44 to 54.
                            Case "NRIOnSec112and115"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG125 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG125 = nd.ChildNodes(j)
                                        If Not ndLTCG125 Is Nothing Then
                                            Select Case ndLTCG125.Name.Replace(strVar, "")
                                                Case "NRIOnSec112and115Dtls"
                                                    If ndLTCG125.HasChildNodes Then
                                                        Dim ndLTCG125E54 As XmlNode
                                                        For k = 0 To ndLTCG125.ChildNodes.Count - 1
                                                            ndLTCG125E54 = ndLTCG125.ChildNodes(k)
                                                            Select Case ndLTCG125E54.Name.Replace(strVar, "")
                                                                ' The section code is stored as raw text. It is not
                                                                ' translated the way the Proviso112 codes are.
                                                                Case "SectionCode"
                                                                    sprLTCG_Sheet1.Cells(44, LTCGCol2).Text = CStr(ndLTCG125E54.InnerText)
                                                                Case "FullConsideration"
                                                                    sprLTCG_Sheet1.Cells(45, LTCGCol2).Text = CStr(ndLTCG125E54.InnerText)
                                                                Case "DeductSec48"
                                                                    ' The DeductSec48 values are read by position into
                                                                    ' rows 47 to 50 of the current column.
                                                                    sprLTCG_Sheet1.Cells(47, LTCGCol2).Text = CStr(ndLTCG125E54.ChildNodes(0).InnerText)
                                                                    sprLTCG_Sheet1.Cells(48, LTCGCol2).Text = CStr(ndLTCG125E54.ChildNodes(1).InnerText)
                                                                    sprLTCG_Sheet1.Cells(49, LTCGCol2).Text = CStr(ndLTCG125E54.ChildNodes(2).InnerText)
                                                                    sprLTCG_Sheet1.Cells(50, LTCGCol2).Text = CStr(ndLTCG125E54.ChildNodes(3).InnerText)
                                                                Case "BalanceCG"
                                                                    ' This sets Value to the raw text string rather than
                                                                    ' to a number.
                                                                    sprLTCG_Sheet1.Cells(51, LTCGCol2).Value = CStr(ndLTCG125E54.InnerText)
                                                                Case "ExemptionOrDednUs54"
                                                                    If ndLTCG125E54.HasChildNodes Then
                                                                        Dim ndLTCG125E544 As XmlNode
                                                                        For m = 0 To ndLTCG125E54.ChildNodes.Count - 1
                                                                            ndLTCG125E544 = ndLTCG125E54.ChildNodes(m)
                                                                            Select Case ndLTCG125E544.Name.Replace(strVar, "")
                                                                                Case "ExemptionOrDednUs54Dtls"
                                                                                    ' The deduction sheet follows the column: column 4
                                                                                    ' uses sprDeduct51 and column 5 uses sprDeduct52.
                                                                                    ' Other columns have no matching case here.
                                                                                    Select Case LTCGCol2
                                                                                        Case 4
                                                                                            ImportCGDeduction(sprDeduct51_Sheet1, m, strVar, ndLTCG125E544)
                                                                                        Case 5
                                                                                            ImportCGDeduction(sprDeduct52_Sheet1, m, strVar, ndLTCG125E544)
                                                                                    End Select
                                                                                Case "ExemptionGrandTotal"
                                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                    If ndLTCG125E544.InnerText = "" Then
                                                                                        DeductionCell.Text = "Details"
                                                                                    Else
                                                                                        DeductionCell.Text = CStr(Val(ndLTCG125E544.InnerText))
                                                                                    End If
                                                                                    ' The numeric total goes in row 52 of the current
                                                                                    ' column, and the button caption is set just above.
                                                                                    sprLTCG_Sheet1.Cells(52, LTCGCol2).Value = Val(ndLTCG125E544.InnerText)
                                                                                    sprLTCG_Sheet1.Cells(52, LTCGCol2).CellType = DeductionCell
                                                                            End Select
                                                                        Next
                                                                    End If
                                                                Case "CapgainonAssets"
                                                                    If sprLTCG_Sheet1.Cells(53, LTCGCol2).Text = "" Then
                                                                        sprLTCG_Sheet1.Cells(53, LTCGCol2).Value = CInt(0)
                                                                    End If
                                                                    sprLTCG_Sheet1.Cells(54, LTCGCol2).Text = CStr(ndLTCG125E54.InnerText)
                                                            End Select
                                                        Next
                                                        ' The counter advances after each non-empty details
                                                        ' block, so the next block's figures land one column
                                                        ' to the right.
                                                        LTCGCol2 += 1
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                            ' Six figures are copied verbatim by element name into rows 56 to 61
                            ' of column 4. There is no nested exemption handling in this block.
                            Case "NRISaleofForeignAsset"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG126 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG126 = nd.ChildNodes(j)
                                        If Not ndLTCG126 Is Nothing Then
                                            Select Case ndLTCG126.Name.Replace(strVar, "")
                                                Case "SaleonSpecAsset"
                                                    sprLTCG_Sheet1.Cells(56, LTCGCol).Text = CStr(ndLTCG126.InnerText)
                                                Case "DednSpecAssetus115"
                                                    sprLTCG_Sheet1.Cells(57, LTCGCol).Text = CStr(ndLTCG126.InnerText)
                                                Case "BalonSpeciAsset"
                                                    sprLTCG_Sheet1.Cells(58, LTCGCol).Text = CStr(ndLTCG126.InnerText)
                                                Case "SaleOtherSpecAsset"
                                                    sprLTCG_Sheet1.Cells(59, LTCGCol).Text = CStr(ndLTCG126.InnerText)
                                                Case "DednOtherSpecAssetus115"
                                                    sprLTCG_Sheet1.Cells(60, LTCGCol).Text = CStr(ndLTCG126.InnerText)
                                                Case "BalOtherthanSpecAsset"
                                                    sprLTCG_Sheet1.Cells(61, LTCGCol).Text = CStr(ndLTCG126.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            ' This block fills rows 63 to 71 of column 4 as raw text. Its
                            ' exemption details go to sprDeduct7.
                            Case "SaleofAssetNA"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG127 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG127 = nd.ChildNodes(j)
                                        If Not ndLTCG127 Is Nothing Then
                                            Select Case ndLTCG127.Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprLTCG_Sheet1.Cells(63, LTCGCol).Text = CStr(ndLTCG127.InnerText)
                                                Case "DeductSec48"
                                                    ' Positions 0 to 3 of DeductSec48 go to rows 65 to
                                                    ' 68. Row 64 is never written.
                                                    sprLTCG_Sheet1.Cells(65, LTCGCol).Text = CStr(ndLTCG127.ChildNodes(0).InnerText)
                                                    sprLTCG_Sheet1.Cells(66, LTCGCol).Text = CStr(ndLTCG127.ChildNodes(1).InnerText)
                                                    sprLTCG_Sheet1.Cells(67, LTCGCol).Text = CStr(ndLTCG127.ChildNodes(2).InnerText)
                                                    sprLTCG_Sheet1.Cells(68, LTCGCol).Text = CStr(ndLTCG127.ChildNodes(3).InnerText)
                                                Case "BalanceCG"
                                                    sprLTCG_Sheet1.Cells(69, LTCGCol).Text = CStr(ndLTCG127.InnerText)
                                                Case "ExemptionOrDednUs54"
                                                    If ndLTCG127.HasChildNodes Then
                                                        Dim ndLTCG127E54 As XmlNode
                                                        For k = 0 To ndLTCG127.ChildNodes.Count - 1
                                                            ndLTCG127E54 = ndLTCG127.ChildNodes(k)
                                                            Select Case ndLTCG127E54.Name.Replace(strVar, "")
                                                                Case "ExemptionOrDednUs54Dtls"
                                                                    ImportCGDeduction(sprDeduct7_Sheet1, k, strVar, ndLTCG127E54)


                                                                Case "ExemptionGrandTotal"
                                                                    Dim DeductionCell As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    If ndLTCG127E54.InnerText = "" Then
                                                                        DeductionCell.Text = "Details"
                                                                    Else
                                                                        DeductionCell.Text = CStr(Val(ndLTCG127E54.InnerText))
                                                                    End If
                                                                    sprLTCG_Sheet1.Cells(70, LTCGCol).Value = Val(ndLTCG127E54.InnerText)
                                                                    sprLTCG_Sheet1.Cells(70, LTCGCol).CellType = DeductionCell
                                                            End Select
                                                        Next
                                                    End If
                                                Case "CapgainonAssets"
                                                    ' Row 70 is zero-filled when no exemption total came
                                                    ' before this element. The gain itself then goes to
                                                    ' row 71.
                                                    If sprLTCG_Sheet1.Cells(70, LTCGCol).Text = "" Then
                                                        sprLTCG_Sheet1.Cells(70, LTCGCol).Value = CInt(0)
                                                    End If
                                                    sprLTCG_Sheet1.Cells(71, LTCGCol).Text = CStr(ndLTCG127.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "UnutilizedLtcgFlag"
                                ' The flag element's whole text goes into row 72 unchanged. This
                                ' element has no children to walk.
                                sprLTCG_Sheet1.Cells(72, LTCGCol).Text = CStr(nd.InnerText)
                            ' Each child of UnutilizedCg is one row of sprDeduct8 with five values
                            ' taken by position. Rows start at the current value of i, which
                            ' begins at 0 on each call.
                            Case "UnutilizedCg"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG1271 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG1271 = nd.ChildNodes(j)
                                        ' Positions 0 to 2 are copied as text into columns 0 to 2.
                                        ' An entry with fewer than five children leaves the
                                        ' missing columns unset, because the failing read is
                                        ' skipped.
                                        sprDeduct8_Sheet1.Cells(i, 0).Text = CStr(ndLTCG1271.ChildNodes(0).InnerText)
                                        sprDeduct8_Sheet1.Cells(i, 1).Text = CStr(ndLTCG1271.ChildNodes(1).InnerText)
                                        sprDeduct8_Sheet1.Cells(i, 2).Text = CStr(ndLTCG1271.ChildNodes(2).InnerText)
                                        ' Columns 3 and 4 receive numeric Double values. Text that
                                        ' Val cannot read becomes 0.
                                        sprDeduct8_Sheet1.Cells(i, 3).Value = CDbl(Val(ndLTCG1271.ChildNodes(3).InnerText))
                                        sprDeduct8_Sheet1.Cells(i, 4).Value = CDbl(Val(ndLTCG1271.ChildNodes(4).InnerText))
                                        ' For example, two UnutilizedCg entries fill rows 0 and 1
                                        ' and leave i at 2.
                                        i = CShort(i + 1)
                                    Next
                                End If
                            ' These entries continue on the same sheet from where UnutilizedCg
                            ' stopped. For example, after two UnutilizedCg rows, the first
                            ' UnutilizedCgConst entry goes to row 2.
                            Case "UnutilizedCgConst"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG1272 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG1272 = nd.ChildNodes(j)
                                        sprDeduct8_Sheet1.Cells(i, 0).Text = CStr(ndLTCG1272.ChildNodes(0).InnerText)
                                        sprDeduct8_Sheet1.Cells(i, 1).Text = CStr(ndLTCG1272.ChildNodes(1).InnerText)
                                        sprDeduct8_Sheet1.Cells(i, 2).Text = CStr(ndLTCG1272.ChildNodes(2).InnerText)
                                        sprDeduct8_Sheet1.Cells(i, 3).Value = CDbl(Val(ndLTCG1272.ChildNodes(3).InnerText))
                                        sprDeduct8_Sheet1.Cells(i, 4).Value = CDbl(Val(ndLTCG1272.ChildNodes(4).InnerText))
                                        i = CShort(i + 1)
                                    Next
                                End If
                            Case "AmtDeemedLtcg"
                                ' The btnLTCG8 handler is invoked before row 74 is written, with
                                ' Nothing as both sender and arguments. It is invoked again after
                                ' the loop, once every element has been read.
                                btnLTCG8_Click(Nothing, Nothing)
                                ' The deemed amount is written as raw text into row 74 of column
                                ' 4.
                                sprLTCG_Sheet1.Cells(74, LTCGCol).Text = CStr(nd.InnerText)

                            Case "TotalAmtDeemedLtcg"
                                ' The total deemed amount goes verbatim into row 75.
                                sprLTCG_Sheet1.Cells(75, LTCGCol).Text = CStr(nd.InnerText)

                            ' Each child of NRICgDTAA is one row of sprDeduct9 with six values
                            ' taken by position. Rows are counted by Row, starting at 0.
                            Case "NRICgDTAA"
                                If nd.HasChildNodes Then
                                    Dim ndLTCG1291 As XmlNode
                                    For j = 0 To nd.ChildNodes.Count - 1
                                        ndLTCG1291 = nd.ChildNodes(j)
                                        ' Positions 0 to 4 are copied as text into columns 0 to 4.
                                        sprDeduct9_Sheet1.Cells(Row, 0).Text = CStr(ndLTCG1291.ChildNodes(0).InnerText)
                                        sprDeduct9_Sheet1.Cells(Row, 1).Text = CStr(ndLTCG1291.ChildNodes(1).InnerText)
                                        sprDeduct9_Sheet1.Cells(Row, 2).Text = CStr(ndLTCG1291.ChildNodes(2).InnerText)
                                        sprDeduct9_Sheet1.Cells(Row, 3).Text = CStr(ndLTCG1291.ChildNodes(3).InnerText)
                                        sprDeduct9_Sheet1.Cells(Row, 4).Text = CStr(ndLTCG1291.ChildNodes(4).InnerText)
                                        ' Only the sixth value, in column 5, is converted to a
                                        ' number. For example, "3400" becomes 3400.0.
                                        sprDeduct9_Sheet1.Cells(Row, 5).Value = CDbl(Val(ndLTCG1291.ChildNodes(5).InnerText))
                                        Row = CShort(Row + 1)
                                    Next
                                End If
                            Case "TotalAmtTaxUsDTAALtcg"
                                ' The total is written verbatim into row 77 of column 4.
                                sprLTCG_Sheet1.Cells(77, LTCGCol).Text = CStr(nd.InnerText)

                            Case "TotalLTCG"
                                ' If no AmtDeemedLtcg element came before this one, row 74 is
                                ' still blank and is set to 0 here.
                                If sprLTCG_Sheet1.Cells(74, LTCGCol).Text = "" Then
                                    sprLTCG_Sheet1.Cells(74, LTCGCol).Value = CInt(0)
                                End If
                                ' The total is written to row 77. Whichever of
                                ' TotalAmtTaxUsDTAALtcg and TotalLTCG comes later in the XML
                                ' leaves its text in that cell.
                                sprLTCG_Sheet1.Cells(77, LTCGCol).Text = CStr(nd.InnerText)
                                ' The same total is also shown in the form's txtTotalLTCG text
                                ' box, outside the grids.
                                txtTotalLTCG.Text = CStr(nd.InnerText)
                        End Select
                    End If

                Next
            End With
        End If
        ' The click handlers are invoked in a fixed order after the loop, so each one runs with
        ' the whole section already in the sheets. They run even when the section node has no
        ' children, but not when the node was not found, because of the early Exit Sub above.
        btnLTCG1_Click(New Object, New EventArgs)
        btnLTCG2_Click(New Object, New EventArgs)
        btnLTCG31_Click(New Object, New EventArgs)
        btnLTCG32_Click(New Object, New EventArgs)
        btnLTCG4_Click(New Object, New EventArgs)
        btnLTCG51_Click(New Object, New EventArgs)
        btnLTCG52_Click(New Object, New EventArgs)
        btnLTCG6_Click(New Object, New EventArgs)
        btnLTCG7_Click(New Object, New EventArgs)
        ' This is the second invocation of the btnLTCG8 handler when AmtDeemedLtcg was present.
        ' This time it is passed new sender and argument objects instead of Nothing.
        btnLTCG8_Click(New Object, New EventArgs)
        btnLTCG9_Click(New Object, New EventArgs)
    End Sub
#End Region

End Class
