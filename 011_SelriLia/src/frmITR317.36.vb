' Loads the long-term capital gains part of an XML return into this form's spreadsheet controls.
' It finds the section's root element, walks its direct children by name, and writes each value
' into a fixed row of sprLTCG_Sheet1. Single-instance sections use column 4. Repeated detail
' blocks move across columns using their own counters. Nested exemption detail lists go to
' separate deduction sheets through ImportCGDeduction, and tabular lists fill sprDeduct8 and
' sprDeduct9 row by row using running row counters. After the walk, eleven LTCG button click
' handlers are run in a fixed order against the filled grid.
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the element named strVar &amp; RootNodeName and copies its values into the grid.
    ''' strVar is both put in front of the XPath name and stripped from every element name before
    ''' matching, so the Case labels are written without it. XmlDoc and nsmgr are passed ByRef but
    ''' are only read here. nsmgr must resolve whatever prefix strVar carries, or the lookup finds
    ''' nothing and the method returns at once.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' With On Error Resume Next, any failing statement is skipped and execution continues with
        ' the next one. A missing positional child or a bad cell index only leaves that one cell
        ' untouched, and the rest of the import goes on. Errors raised inside called handlers and
        ' ImportCGDeduction are also swallowed once control returns here.
        On Error Resume Next
        ' l is the fixed grid column used by every section that appears once per return; it never
        ' changes in this method.
        Dim l As Integer = 4
        ' p is the column for the current Proviso112Applicabledtls block. It starts at 4 and moves
        ' one column right after each block with children, so a second block lands in column 5.
        Dim p As Integer = l
        ' m plays the same role for NRIOnSec112and115Dtls blocks: it starts at column 4 and
        ' advances by one after each block that has children.
        Dim m As Integer = l
        ' j is the next free row in sprDeduct8_Sheet1. UnutilizedCg and UnutilizedCgConst both use
        ' it, so their entries are appended one after the other instead of overwriting each other.
        Dim j As Int16 = 0
        ' i is the next free row in sprDeduct9_Sheet1, advanced once for each NRICgDTAA entry.
        Dim i As Int16 = 0

        Dim objxmlnode As Xml.XmlNode = Nothing
        ' Builds a descendant XPath such as "//p:LongTermCapGain" when strVar is "p:".
        ' SelectSingleNode returns only the first match in document order, so any later element
        ' with the same name is ignored.
        objxmlnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Without the root element nothing is written and the button handlers at the end are not
        ' run either.
        If objxmlnode Is Nothing Then Exit Sub

        If objxmlnode.HasChildNodes Then
            Dim objChildxmlnode As Xml.XmlNode
            ' Children are handled strictly in document order. Several sections fill a default
            ' cell that an earlier sibling may already have set, so that order decides the result.
            For k = 0 To objxmlnode.ChildNodes.Count - 1
                objChildxmlnode = objxmlnode.ChildNodes(k)
                If Not objChildxmlnode Is Nothing Then

                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' prefix. Names that match no Case label fall through without any effect.
                    Select Case objChildxmlnode.Name.Replace(strVar, "")
                        ' Land and building sale: fills rows 2 to 12 of column l. Amounts pass
                        ' through Val, so blank elements become 0 here, unlike the sections
                        ' further down that copy raw text.
                        Case "SaleofLandBuild"
                            If objChildxmlnode.HasChildNodes Then
                                For g = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(g)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' Val keeps only the leading number: "250000" gives
                                                ' 250000, "" gives 0, and "12abc" gives 12. The
                                                ' Double is then shown as text in the cell.
                                                sprLTCG_Sheet1.Cells(2, l).Text = Val(objChildxmlnode1.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, l).Text = Val(objChildxmlnode1.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, l).Text = Val(objChildxmlnode1.InnerText)
                                            Case "DeductSec48"
                                                ' The four DeductSec48 values are taken by position
                                                ' (0 to 3), not by name, into rows 6 to 9. Only the
                                                ' first keeps its raw text; the other three pass
                                                ' through Val. If the children are reordered, the
                                                ' values land in the wrong rows.
                                                sprLTCG_Sheet1.Cells(6, l).Text = objChildxmlnode1.ChildNodes(0).InnerText
                                                sprLTCG_Sheet1.Cells(7, l).Text = Val(objChildxmlnode1.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, l).Text = Val(objChildxmlnode1.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, l).Text = Val(objChildxmlnode1.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, l).Text = Val(objChildxmlnode1.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    ' Walks the children of ExemptionOrDednUs54. Each
                                                    ' detail child is passed on with its own position,
                                                    ' and the grand total becomes a button cell in row
                                                    ' 11.
                                                    For m2 = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(m2)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' ImportCGDeduction receives the child's position
                                                                ' among all children of ExemptionOrDednUs54,
                                                                ' including non-detail ones. If ExemptionGrandTotal
                                                                ' came first, the first detail entry would be passed
                                                                ' index 1 rather than 0.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, m2, strVar, objChildxmlnode2)
                                                            Case "ExemptionGrandTotal"
                                                                ' A new ButtonCellType is made for each total, so
                                                                ' each button cell shows its own caption.
                                                                Dim btn1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                ' An empty total gives the caption "Details".
                                                                ' Otherwise the caption is the parsed number, for
                                                                ' example "1200" for an element holding 1200.
                                                                If objChildxmlnode2.InnerText = "" Then
                                                                    btn1.Text = "Details"
                                                                Else
                                                                    btn1.Text = Val(objChildxmlnode2.InnerText)
                                                                End If
                                                                ' The cell keeps Val of the total as its numeric
                                                                ' Value (0 when the element is empty), while the
                                                                ' caption set above is only what the button shows.
                                                                sprLTCG_Sheet1.Cells(11, l).Value = Val(objChildxmlnode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, l).CellType = btn1
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no ExemptionGrandTotal came before this
                                                ' element, row 11 is still blank, so it is set to 0
                                                ' to leave a number for later use. If the total
                                                ' comes after CapgainonAssets in the document, it
                                                ' overwrites this 0.
                                                If sprLTCG_Sheet1.Cells(11, l).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(11, l).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(12, l).Text = Val(objChildxmlnode1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Slump sale: fills rows 14 to 18 of column l and sends exemption details
                        ' to sprDeduct2_Sheet1. The first two amounts pass through Val;
                        ' SlumpBalance and the gain are copied as raw text.
                        Case "SlumpSaleInLtcg"
                            If objChildxmlnode.HasChildNodes Then
                                For n = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(n)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, l).Text = Val(objChildxmlnode1.InnerText)

                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, l).Text = Val(objChildxmlnode1.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(16, l).Text = objChildxmlnode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    For o = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(o)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Same positional indexing as in the land section: o
                                                                ' counts every child of ExemptionOrDednUs54, not
                                                                ' only the detail entries.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, o, strVar, objChildxmlnode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If objChildxmlnode2.InnerText = "" Then
                                                                    btn2.Text = "Details"
                                                                Else
                                                                    btn2.Text = Val(objChildxmlnode2.InnerText)
                                                                End If
                                                                ' Row 17 holds this section's exemption total as a
                                                                ' number behind a button cell. Unlike the other
                                                                ' sections, CapgainonAssets here does not set the
                                                                ' blank-to-zero default for row 17.
                                                                sprLTCG_Sheet1.Cells(17, l).Value = Val(objChildxmlnode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(17, l).CellType = btn2
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, l).Text = objChildxmlnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Bonds and debentures: rows 20 to 28 of column l. All amounts are copied
                        ' as raw text, so an empty element leaves an empty cell rather than 0.
                        Case "SaleofBondsDebntr"
                            If objChildxmlnode.HasChildNodes Then
                                For q = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(q)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(20, l).Text = objChildxmlnode1.InnerText
                                            Case "DeductSec48"
                                                ' Rows 22 to 25 take the DeductSec48 children by
                                                ' position 0 to 3, the same layout as rows 6 to 9 in
                                                ' the land section.
                                                sprLTCG_Sheet1.Cells(22, l).Text = objChildxmlnode1.ChildNodes(0).InnerText
                                                sprLTCG_Sheet1.Cells(23, l).Text = objChildxmlnode1.ChildNodes(1).InnerText
                                                sprLTCG_Sheet1.Cells(24, l).Text = objChildxmlnode1.ChildNodes(2).InnerText
                                                sprLTCG_Sheet1.Cells(25, l).Text = objChildxmlnode1.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, l).Text = objChildxmlnode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    For r = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(r)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If objChildxmlnode2.InnerText = "" Then
                                                                    btn3.Text = "Details"
                                                                Else
                                                                    btn3.Text = Val(objChildxmlnode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(27, l).Value = Val(objChildxmlnode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(27, l).CellType = btn3
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Writes 0 into row 27 when no exemption total has
                                                ' been seen yet for this section, before the gain is
                                                ' stored in row 28.
                                                If sprLTCG_Sheet1.Cells(27, l).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(27, l).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(28, l).Text = objChildxmlnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Proviso under section 112: may hold several coded blocks. Each block's
                        ' rows 29 to 38 go into column p, so side-by-side blocks fill columns 4, 5
                        ' and onward.
                        Case "Proviso112Applicable"
                            If objChildxmlnode.HasChildNodes Then
                                For s As Integer = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(s)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' Known codes are turned into a readable label in
                                                ' row 29; any other code clears the cell. The label
                                                ' goes into the current column p, so a code read
                                                ' before its detail block shares that block's
                                                ' column. For example, code, details, code, details
                                                ' fill columns 4, 4, 5, 5.
                                                Select Case objChildxmlnode1.InnerText
                                                    Case "22"
                                                        sprLTCG_Sheet1.Cells(29, p).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(29, p).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(29, p).Text = ""
                                                End Select
                                            Case "Proviso112Applicabledtls"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    For t = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(t)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' FullConsideration is stored as the raw string
                                                                ' through Value, not through Text or Val, so the
                                                                ' cell receives the element text unchanged.
                                                                sprLTCG_Sheet1.Cells(30, p).Value = objChildxmlnode2.InnerText
                                                            Case "DeductSec48"
                                                                ' Rows 32 to 35 come from the DeductSec48 children
                                                                ' by position 0 to 3, all as raw text.
                                                                sprLTCG_Sheet1.Cells(32, p).Text = objChildxmlnode2.ChildNodes(0).InnerText
                                                                sprLTCG_Sheet1.Cells(33, p).Text = objChildxmlnode2.ChildNodes(1).InnerText
                                                                sprLTCG_Sheet1.Cells(34, p).Text = objChildxmlnode2.ChildNodes(2).InnerText
                                                                sprLTCG_Sheet1.Cells(35, p).Text = objChildxmlnode2.ChildNodes(3).InnerText
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, p).Text = objChildxmlnode2.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If objChildxmlnode2.HasChildNodes Then
                                                                    Dim objChildxmlnode3 As Xml.XmlNode
                                                                    For u = 0 To objChildxmlnode2.ChildNodes.Count - 1
                                                                        objChildxmlnode3 = objChildxmlnode2.ChildNodes(u)
                                                                        Select Case objChildxmlnode3.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Only the first two blocks have deduction sheets. p
                                                                                ' = 4 goes to sprDeduct31_Sheet1 and p = 5 to
                                                                                ' sprDeduct32_Sheet1. For a third block (p = 6), no
                                                                                ' detail sheet is filled, although its grid column
                                                                                ' is still written.
                                                                                Select Case p
                                                                                    Case 4
                                                                                        ImportCGDeduction(sprDeduct31_Sheet1, u, strVar, objChildxmlnode3)
                                                                                    Case 5
                                                                                        ImportCGDeduction(sprDeduct32_Sheet1, u, strVar, objChildxmlnode3)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim btn4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If objChildxmlnode3.InnerText = "" Then
                                                                                    btn4.Text = "Details"
                                                                                Else
                                                                                    btn4.Text = Val(objChildxmlnode3.InnerText)
                                                                                End If
                                                                                ' Row 37 of column p gets the numeric total behind a
                                                                                ' button cell, following the same caption rule as
                                                                                ' the other sections.
                                                                                sprLTCG_Sheet1.Cells(37, p).Value = Val(objChildxmlnode3.InnerText)
                                                                                sprLTCG_Sheet1.Cells(37, p).CellType = btn4
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                ' Gives row 37 of this block's column a 0 when no
                                                                ' grand total was read for it before its gain.
                                                                If sprLTCG_Sheet1.Cells(37, p).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(37, p).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(38, p).Text = objChildxmlnode2.InnerText
                                                        End Select
                                                    Next
                                                    ' The column moves on only after a details block
                                                    ' that had children. An empty details element leaves
                                                    ' p unchanged, so the next block reuses the same
                                                    ' column.
                                                    p = p + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Non-resident proviso to section 48: rows 41 to 45 of column l, with
                        ' exemption details sent to sprDeduct4_Sheet1 and the total placed behind
                        ' a button in row 42.
                        Case "NRIProvisoSec48"
                            If objChildxmlnode.HasChildNodes Then
                                For v = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(v)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(41, l).Value = objChildxmlnode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    For w = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(w)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' w is the child's position among all children of
                                                                ' ExemptionOrDednUs54, and it is passed as the
                                                                ' starting index for sprDeduct4_Sheet1.
                                                                ImportCGDeduction(sprDeduct4_Sheet1, w, strVar, objChildxmlnode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If objChildxmlnode2.InnerText = "" Then
                                                                    btn5.Text = "Details"
                                                                Else
                                                                    btn5.Text = Val(objChildxmlnode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(42, l).Value = Val(objChildxmlnode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(42, l).CellType = btn5
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                ' Here it is BalanceCG, not CapgainonAssets, that
                                                ' sets the row 42 default of 0 when no exemption
                                                ' total came first.
                                                If sprLTCG_Sheet1.Cells(42, l).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(42, l).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(43, l).Text = objChildxmlnode1.InnerText
                                            Case "LTCGOnListedSecurity"
                                                ' Listed and unlisted security gains go into rows 44
                                                ' and 45 of column l as raw text.
                                                sprLTCG_Sheet1.Cells(44, l).Text = objChildxmlnode1.InnerText
                                            Case "LTCGOnUnlistedSecurity"
                                                sprLTCG_Sheet1.Cells(45, l).Text = objChildxmlnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Non-resident gains under sections 112 and 115: each details block fills
                        ' rows 44 to 54 of column m, which starts at 4 and advances per block.
                        Case "NRIOnSec112and115"
                            If objChildxmlnode.HasChildNodes Then
                                For x = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(x)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "NRIOnSec112and115Dtls"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    For y = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(y)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' With m at 4, these rows share column 4 with the
                                                                ' values written by the NRIProvisoSec48 section, so
                                                                ' whichever section comes later in the document sets
                                                                ' rows 44 and 45 there.
                                                                sprLTCG_Sheet1.Cells(44, m).Text = objChildxmlnode2.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(45, m).Text = objChildxmlnode2.InnerText
                                                            Case "DeductSec48"
                                                                ' Rows 47 to 50 take DeductSec48 children by
                                                                ' position 0 to 3.
                                                                sprLTCG_Sheet1.Cells(47, m).Text = objChildxmlnode2.ChildNodes(0).InnerText
                                                                sprLTCG_Sheet1.Cells(48, m).Text = objChildxmlnode2.ChildNodes(1).InnerText
                                                                sprLTCG_Sheet1.Cells(49, m).Text = objChildxmlnode2.ChildNodes(2).InnerText
                                                                sprLTCG_Sheet1.Cells(50, m).Text = objChildxmlnode2.ChildNodes(3).InnerText
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(51, m).Value = objChildxmlnode2.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If objChildxmlnode2.HasChildNodes Then
                                                                    Dim objChildxmlnode3 As Xml.XmlNode
                                                                    For z = 0 To objChildxmlnode2.ChildNodes.Count - 1
                                                                        objChildxmlnode3 = objChildxmlnode2.ChildNodes(z)
                                                                        Select Case objChildxmlnode3.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' As with the proviso blocks, only m = 4 and m = 5
                                                                                ' have detail sheets: sprDeduct51_Sheet1 and
                                                                                ' sprDeduct52_Sheet1. Any later block gets no detail
                                                                                ' rows.
                                                                                Select Case m
                                                                                    Case 4
                                                                                        ImportCGDeduction(sprDeduct51_Sheet1, z, strVar, objChildxmlnode3)
                                                                                    Case 5
                                                                                        ImportCGDeduction(sprDeduct52_Sheet1, z, strVar, objChildxmlnode3)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim btn6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If objChildxmlnode3.InnerText = "" Then
                                                                                    btn6.Text = "Details"
                                                                                Else
                                                                                    btn6.Text = Val(objChildxmlnode3.InnerText)
                                                                                End If
                                                                                ' Row 52 of column m receives the numeric exemption
                                                                                ' total and a button showing either the amount or
                                                                                ' "Details".
                                                                                sprLTCG_Sheet1.Cells(52, m).Value = Val(objChildxmlnode3.InnerText)
                                                                                sprLTCG_Sheet1.Cells(52, m).CellType = btn6
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                If sprLTCG_Sheet1.Cells(53, m).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(53, m).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(54, m).Text = objChildxmlnode2.InnerText
                                                        End Select
                                                    Next
                                                    ' Advances to the next column only when the details
                                                    ' block had children. Two filled blocks therefore
                                                    ' use columns 4 and 5.
                                                    m = m + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Sale of foreign assets by a non-resident: six plain values copied as raw
                        ' text into rows 56 to 61 of column l. There are no nested structures
                        ' here.
                        Case "NRISaleofForeignAsset"
                            If objChildxmlnode.HasChildNodes Then
                                For f = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(f)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(56, l).Text = objChildxmlnode1.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(57, l).Text = objChildxmlnode1.InnerText
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(58, l).Text = objChildxmlnode1.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(59, l).Text = objChildxmlnode1.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(60, l).Text = objChildxmlnode1.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(61, l).Text = objChildxmlnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Sale of other assets: rows 63 to 71 of column l, exemption details to
                        ' sprDeduct7_Sheet1, and the exemption total as a button in row 70.
                        Case "SaleofAssetNA"
                            If objChildxmlnode.HasChildNodes Then
                                For d = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(d)
                                    If Not objChildxmlnode1 Is Nothing Then
                                        Select Case objChildxmlnode1.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(63, l).Text = objChildxmlnode1.InnerText
                                            Case "DeductSec48"
                                                ' DeductSec48 children by position 0 to 3 go into
                                                ' rows 65 to 68.
                                                sprLTCG_Sheet1.Cells(65, l).Text = objChildxmlnode1.ChildNodes(0).InnerText
                                                sprLTCG_Sheet1.Cells(66, l).Text = objChildxmlnode1.ChildNodes(1).InnerText
                                                sprLTCG_Sheet1.Cells(67, l).Text = objChildxmlnode1.ChildNodes(2).InnerText
                                                sprLTCG_Sheet1.Cells(68, l).Text = objChildxmlnode1.ChildNodes(3).InnerText
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(69, l).Text = objChildxmlnode1.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objChildxmlnode1.HasChildNodes Then
                                                    Dim objChildxmlnode2 As Xml.XmlNode
                                                    For e = 0 To objChildxmlnode1.ChildNodes.Count - 1
                                                        objChildxmlnode2 = objChildxmlnode1.ChildNodes(e)
                                                        Select Case objChildxmlnode2.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' e is the child's position inside
                                                                ' ExemptionOrDednUs54, used as the starting index
                                                                ' for sprDeduct7_Sheet1.
                                                                ImportCGDeduction(sprDeduct7_Sheet1, e, strVar, objChildxmlnode2)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If objChildxmlnode2.InnerText = "" Then
                                                                    btn7.Text = "Details"
                                                                Else
                                                                    btn7.Text = Val(objChildxmlnode2.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(70, l).Value = Val(objChildxmlnode2.InnerText)
                                                                sprLTCG_Sheet1.Cells(70, l).CellType = btn7
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Sets row 70 to 0 when no exemption total has been
                                                ' read yet, before the gain goes into row 71.
                                                If sprLTCG_Sheet1.Cells(70, l).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(70, l).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(71, l).Text = objChildxmlnode1.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedLtcgFlag"
                            ' The flag element's text is copied as-is into row 72.
                            sprLTCG_Sheet1.Cells(72, l).Text = objChildxmlnode.InnerText

                        ' Each child is one row of sprDeduct8_Sheet1. Its five sub-elements are
                        ' taken by position into columns 0 to 4, with the last two passed through
                        ' Val so they hold numbers.
                        Case "UnutilizedCg"
                            If objChildxmlnode.HasChildNodes Then
                                For h = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(h)
                                    ' There is no null check on the entry here. A child with fewer
                                    ' than five sub-elements fails on the missing index, and
                                    ' Resume Next leaves those cells empty while j still advances.
                                    sprDeduct8_Sheet1.Cells(j, 0).Text = objChildxmlnode1.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 1).Text = objChildxmlnode1.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 2).Text = objChildxmlnode1.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 3).Value = Val(objChildxmlnode1.ChildNodes(3).InnerText)
                                    sprDeduct8_Sheet1.Cells(j, 4).Value = Val(objChildxmlnode1.ChildNodes(4).InnerText)
                                    ' Moves to the next row. For example, two UnutilizedCg entries
                                    ' fill rows 0 and 1 and leave j at 2.
                                    j = j + 1
                                Next
                            End If
                        ' Uses the same j, so these entries continue below the UnutilizedCg rows.
                        ' After the two entries in the example above, the first entry here lands
                        ' in row 2.
                        Case "UnutilizedCgConst"
                            If objChildxmlnode.HasChildNodes Then
                                For n = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(n)
                                    sprDeduct8_Sheet1.Cells(j, 0).Text = objChildxmlnode1.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 1).Text = objChildxmlnode1.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 2).Text = objChildxmlnode1.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(j, 3).Value = Val(objChildxmlnode1.ChildNodes(3).InnerText)
                                    sprDeduct8_Sheet1.Cells(j, 4).Value = Val(objChildxmlnode1.ChildNodes(4).InnerText)
                                    j = j + 1
                                Next
                            End If

                        Case "AmtDeemedLtcg"
                            ' The LTCG8 handler runs with Nothing arguments before row 74 is
                            ' written, so at that moment it sees row 74 as it was before this
                            ' element. It is run again with the others after the loop.
                            btnLTCG8_Click(Nothing, Nothing)
                            sprLTCG_Sheet1.Cells(74, l).Text = objChildxmlnode.InnerText

                        Case "TotalAmtDeemedLtcg"
                            ' Total deemed gain goes into row 75 as raw text.
                            sprLTCG_Sheet1.Cells(75, l).Text = objChildxmlnode.InnerText

                        ' Each entry becomes one row of sprDeduct9_Sheet1 at row i. Columns 0 to 4
                        ' hold raw text and column 5 holds Val of the sixth sub-element, taken by
                        ' position.
                        Case "NRICgDTAA"
                            If objChildxmlnode.HasChildNodes Then
                                For n = 0 To objChildxmlnode.ChildNodes.Count - 1
                                    Dim objChildxmlnode1 As Xml.XmlNode = Nothing
                                    objChildxmlnode1 = objChildxmlnode.ChildNodes(n)
                                    sprDeduct9_Sheet1.Cells(i, 0).Text = objChildxmlnode1.ChildNodes(0).InnerText
                                    sprDeduct9_Sheet1.Cells(i, 1).Text = objChildxmlnode1.ChildNodes(1).InnerText
                                    sprDeduct9_Sheet1.Cells(i, 2).Text = objChildxmlnode1.ChildNodes(2).InnerText
                                    sprDeduct9_Sheet1.Cells(i, 3).Text = objChildxmlnode1.ChildNodes(3).InnerText
                                    sprDeduct9_Sheet1.Cells(i, 4).Text = objChildxmlnode1.ChildNodes(4).InnerText
                                    sprDeduct9_Sheet1.Cells(i, 5).Value = Val(objChildxmlnode1.ChildNodes(5).InnerText)
                                    ' i advances once per entry, so three entries fill rows 0 to
                                    ' 2.
                                    i = i + 1
                                Next
                            End If

                        Case "TotalAmtTaxUsDTAALtcg"
                            ' The DTAA tax total is copied as raw text into row 77.
                            sprLTCG_Sheet1.Cells(77, l).Text = objChildxmlnode.InnerText

                        Case "TotalLTCG"
                            ' Sets row 74 to 0 when no AmtDeemedLtcg element came before the
                            ' total.
                            If sprLTCG_Sheet1.Cells(74, l).Text = "" Then
                                sprLTCG_Sheet1.Cells(74, l).Value = 0
                            End If
                            ' The total is written both to row 77 of the grid and to txtTotalLTCG,
                            ' with the same raw text.
                            sprLTCG_Sheet1.Cells(77, l).Text = objChildxmlnode.InnerText
                            txtTotalLTCG.Text = objChildxmlnode.InnerText
                    End Select
                End If
            Next
        End If

        ' Once the walk finishes, the eleven section button handlers run in a fixed order: 1, 2,
        ' 31, 32, 4, 51, 52, 6, 7, 8 and 9. Each gets a new Object and an empty EventArgs. They
        ' run whenever the root element was found, even if it had no children.
        Call btnLTCG1_Click(New Object, New System.EventArgs)
        Call btnLTCG2_Click(New Object, New System.EventArgs)
        Call btnLTCG31_Click(New Object, New System.EventArgs)
        Call btnLTCG32_Click(New Object, New System.EventArgs)
        Call btnLTCG4_Click(New Object, New System.EventArgs)
        Call btnLTCG51_Click(New Object, New System.EventArgs)
        Call btnLTCG52_Click(New Object, New System.EventArgs)
        Call btnLTCG6_Click(New Object, New System.EventArgs)
        Call btnLTCG7_Click(New Object, New System.EventArgs)
        Call btnLTCG8_Click(New Object, New System.EventArgs)
        Call btnLTCG9_Click(New Object, New System.EventArgs)
    End Sub


End Class
