' Reads the long-term capital gain section of a loaded XML document and copies its values into
' fixed rows of the sprLTCG_Sheet1 grid, into the sprDeduct sheets and into three text boxes. The
' routine finds the first LongTermCapGain element and walks its direct children in document order.
' For each child it strips the strVar prefix from the element name and dispatches on the rest, so
' each recognised name maps to a fixed grid row. Exemption detail entries go to ImportCGDeduction
' with one sprDeduct sheet per section, and repeating blocks advance column or row counters that
' live only for the call. Once every child is placed, six change handlers run on the imported
' data.
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the text that precedes every element name, both in the XPath lookup and in each
    ''' Select Case. When it carries a namespace prefix, nsmgr must map that prefix, or the lookup
    ''' fails. The form's grids are overwritten cell by cell; cells whose elements are absent keep
    ''' whatever they held before the call.
    ''' </summary>
    Private Sub ImportLongTermCapGainITR6(ByVal xmldoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer
        ' With this in effect, any statement that raises an error is skipped and execution goes on
        ' at the next statement. A bad value, a failed cell write or an exception thrown by a
        ' called handler drops only that one step, and the rest of the import still runs.
        On Error Resume Next
        ' Column 4 is used by every section that can occur only once. Those sections never share a
        ' row, so they can all live in this one column and differ only by row number.
        Dim LtcgSaleLand_col As Integer
        ' These are separate column cursors for the two repeating blocks: Proviso112Applicabledtls
        ' (rows 30–38) and NRIOnSec112and115Dtls (rows 44–58). Both start at column 4 and move one
        ' column right per block, so the second block of a kind lands in column 5 and the third in
        ' column 6. Keeping them apart lets each kind start at column 4 no matter how many blocks
        ' of the other kind came first.
        Dim Fouth_col, Fouth_col1 As Integer
        ' cnt is the next free row in sprDeduct8_Sheet1 for UnutilizedCg entries, and cnt54 is the
        ' next free row in sprDeduct9_Sheet1 for NRICgDTAA entries. Both restart at zero on every
        ' call, so a second import writes over rows 0, 1, … again instead of appending below
        ' earlier data.
        Dim cnt As Short
        Dim cnt54 As Short

        LtcgSaleLand_col = 4
        Fouth_col = LtcgSaleLand_col
        Fouth_col1 = LtcgSaleLand_col

        cnt = 0
        cnt54 = 0

        Dim objNodelist, objNode As XmlNode
        ' The "//" axis searches the whole document, and SelectSingleNode returns only the first
        ' match, so any later LongTermCapGain element is ignored. For example, with strVar "p:"
        ' the query is "//p:LongTermCapGain". objNodelist holds that one element, not a list.
        objNodelist = xmldoc.SelectSingleNode("//" & strVar & "LongTermCapGain", nsmgr)
        ' If the section is absent, the import stops here and the change handlers at the end do
        ' not run. The same happens when the query itself failed: On Error Resume Next skipped the
        ' assignment and left objNodelist as Nothing.
        If (objNodelist Is Nothing) Then
            Exit Sub
        End If
        If (objNodelist.HasChildNodes) Then
            ' Children are processed in document order, and that order matters. CapgainonAssets
            ' and BalanceCG check whether an earlier ExemptionGrandTotal has already filled the
            ' exemption row.
            For i = 0 To objNodelist.ChildNodes.Count - 1
                objNode = objNodelist.ChildNodes(i)
                If IsNothing(objNode) = False Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one. With strVar "p:", the element "p:BalanceCG" is matched as "BalanceCG".
                    ' Names that match no Case are skipped without any message.
                    Select Case (objNode.Name.Replace(strVar, ""))
                        ' This block fills rows 2–12 of column 4: consideration values, the four
                        ' cost rows of DeductSec48, the balance, the exemption total and the gain.
                        Case "SaleofLandBuild"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode54B As XmlNode

                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode54B = objNode.ChildNodes(l)
                                    If IsNothing(objNode54B) = False Then
                                        Select Case (objNode54B.Name.Replace(strVar, ""))
                                            Case "FullConsideration"
                                                ' Val parses the leading numeric part of the text
                                                ' and returns 0 for empty or non-numeric text, so an
                                                ' empty element shows 0 here, while rows copied
                                                ' straight from InnerText stay blank. Val stops at
                                                ' the first character it cannot read: "1,500" gives
                                                ' 1, and "2500.50" gives 2500.5.
                                                sprLTCG_Sheet1.Cells(2, LtcgSaleLand_col).Text = Val(objNode54B.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, LtcgSaleLand_col).Text = Val(objNode54B.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, LtcgSaleLand_col).Text = Val(objNode54B.InnerText)
                                            Case "DeductSec48"
                                                ' Each recognised child of DeductSec48 goes to one
                                                ' of rows 6–9 as raw text, without Val. The loop
                                                ' runs zero times when the element has no children,
                                                ' which leaves those rows unchanged.
                                                For ss As Integer = 0 To objNode54B.ChildNodes.Count - 1
                                                    Select Case objNode54B.ChildNodes.Item(ss).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(6, LtcgSaleLand_col).Text = objNode54B.ChildNodes.Item(ss).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(7, LtcgSaleLand_col).Text = objNode54B.ChildNodes.Item(ss).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(8, LtcgSaleLand_col).Text = objNode54B.ChildNodes.Item(ss).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(9, LtcgSaleLand_col).Text = objNode54B.ChildNodes.Item(ss).InnerText

                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                ' The balance goes through Val here, unlike the
                                                ' raw-text BalanceCG rows in the bonds, proviso and
                                                ' other-asset blocks.
                                                sprLTCG_Sheet1.Cells(10, LtcgSaleLand_col).Text = Val(objNode54B.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                ' An ExemptionOrDednUs54 element without children
                                                ' writes nothing, so row 11 stays as it was until
                                                ' CapgainonAssets fills in its default.
                                                If objNode54B.HasChildNodes Then
                                                    Dim ii As Integer
                                                    Dim objNod_54 As XmlNode
                                                    For ii = 0 To objNode54B.ChildNodes.Count - 1
                                                        objNod_54 = objNode54B.ChildNodes(ii)
                                                        Select Case (objNod_54.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' ImportCGDeduction receives ii, the child's
                                                                ' position among all children of
                                                                ' ExemptionOrDednUs54, including the grand-total
                                                                ' element. For example, two detail entries followed
                                                                ' by ExemptionGrandTotal pass 0 and 1. Land-sale
                                                                ' details always go to sprDeduct1_Sheet1.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, ii, strVar, objNod_54)
                                                            Case "ExemptionGrandTotal"
                                                                ' A new button cell type is created for each grand
                                                                ' total, so setting its caption does not affect the
                                                                ' button cells in other rows.
                                                                Dim btn54 As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                ' The caption reads "Details" when the element is
                                                                ' empty and shows the number otherwise. The cell
                                                                ' value is Val of the text in both cases, so an
                                                                ' empty total has value 0 under a "Details" caption,
                                                                ' while "45000" gives both caption and value 45000.
                                                                If objNod_54.InnerText = "" Then
                                                                    btn54.Text = "Details"
                                                                Else
                                                                    btn54.Text = Val(objNod_54.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(11, LtcgSaleLand_col).Value = Val(objNod_54.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, LtcgSaleLand_col).CellType = btn54
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 11 defaults to 0 when no ExemptionGrandTotal
                                                ' came before this element, so a block without
                                                ' exemptions shows zero instead of a blank. A grand
                                                ' total that appears after CapgainonAssets simply
                                                ' overwrites this default.
                                                If sprLTCG_Sheet1.Cells(11, LtcgSaleLand_col).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(11, LtcgSaleLand_col).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(12, LtcgSaleLand_col).Text = Val(objNode54B.InnerText)
                                        End Select
                                    End If
                                Next

                            End If
                        ' This block fills rows 14–18 of column 4. Unlike the other blocks, it
                        ' sets no zero default for the exemption row 17 when no grand total is
                        ' present, and it copies SlumpBalance and CapgainonAssets as raw text.
                        Case "SlumpSaleInLtcg"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode54EC As XmlNode

                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode54EC = objNode.ChildNodes(l)
                                    If IsNothing(objNode54EC) = False Then
                                        Select Case (objNode54EC.Name.Replace(strVar, ""))
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, LtcgSaleLand_col).Text = Val(objNode54EC.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, LtcgSaleLand_col).Text = Val(objNode54EC.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(16, LtcgSaleLand_col).Text = objNode54EC.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objNode54EC.HasChildNodes Then
                                                    Dim ii As Integer
                                                    Dim objNod_54EC As XmlNode
                                                    For ii = 0 To objNode54EC.ChildNodes.Count - 1
                                                        objNod_54EC = objNode54EC.ChildNodes(ii)
                                                        Select Case (objNod_54EC.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Slump-sale exemption details go to
                                                                ' sprDeduct2_Sheet1. The position is counted the
                                                                ' same way as for land sales.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, ii, strVar, objNod_54EC)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn54EC As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                If objNod_54EC.InnerText = "" Then
                                                                    btn54EC.Text = "Details"
                                                                Else
                                                                    btn54EC.Text = Val(objNod_54EC.InnerText)
                                                                End If
                                                                ' The value is Val of the text, so the exemption row
                                                                ' 17 holds 0 for an empty grand total even though
                                                                ' the caption reads "Details".
                                                                sprLTCG_Sheet1.Cells(17, LtcgSaleLand_col).Value = Val(objNod_54EC.InnerText)
                                                                sprLTCG_Sheet1.Cells(17, LtcgSaleLand_col).CellType = btn54EC
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, LtcgSaleLand_col).Text = objNode54EC.InnerText

                                        End Select
                                    End If
                                Next

                            End If
                        ' This block fills rows 20–28 of column 4. The consideration, cost,
                        ' balance and gain values are copied as raw text; only the exemption total
                        ' goes through Val.
                        Case "SaleofBondsDebntr"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode54EE As XmlNode
                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode54EE = objNode.ChildNodes(l)
                                    If IsNothing(objNode54EE) = False Then
                                        Select Case (objNode54EE.Name.Replace(strVar, ""))
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(20, LtcgSaleLand_col).Text = objNode54EE.InnerText
                                            Case "DeductSec48"
                                                ' The cost rows 22–25 mirror the land-sale rows 6–9,
                                                ' sixteen rows lower.
                                                For ss As Integer = 0 To objNode54EE.ChildNodes.Count - 1
                                                    Select Case objNode54EE.ChildNodes.Item(ss).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(22, LtcgSaleLand_col).Text = objNode54EE.ChildNodes.Item(ss).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(23, LtcgSaleLand_col).Text = objNode54EE.ChildNodes.Item(ss).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(24, LtcgSaleLand_col).Text = objNode54EE.ChildNodes.Item(ss).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(25, LtcgSaleLand_col).Text = objNode54EE.ChildNodes.Item(ss).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, LtcgSaleLand_col).Text = objNode54EE.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objNode54EE.HasChildNodes Then
                                                    Dim ii As Integer
                                                    Dim objNode_54EE As XmlNode
                                                    For ii = 0 To objNode54EE.ChildNodes.Count - 1
                                                        objNode_54EE = objNode54EE.ChildNodes(ii)
                                                        Select Case (objNode_54EE.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Bond-sale exemption details go to
                                                                ' sprDeduct3_Sheet1.
                                                                ImportCGDeduction(sprDeduct3_Sheet1, ii, strVar, objNode_54EE)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn54EE As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                If objNode_54EE.InnerText = "" Then
                                                                    btn54EE.Text = "Details"
                                                                Else
                                                                    btn54EE.Text = Val(objNode_54EE.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(27, LtcgSaleLand_col).Value = Val(objNode_54EE.InnerText)
                                                                sprLTCG_Sheet1.Cells(27, LtcgSaleLand_col).CellType = btn54EE
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' When no grand total came first, row 27 defaults to
                                                ' 0, the same rule as row 11 in the land-sale block.
                                                If sprLTCG_Sheet1.Cells(27, LtcgSaleLand_col).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(27, LtcgSaleLand_col).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(28, LtcgSaleLand_col).Text = objNode54EE.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Proviso112Applicable can hold several Proviso112Applicabledtls blocks.
                        ' Each block fills rows 30–38 in the current Fouth_col and then moves the
                        ' cursor one column right.
                        Case "Proviso112Applicable"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode112 As XmlNode
                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode112 = objNode.ChildNodes(l)
                                    If IsNothing(objNode112) = False Then
                                        Select Case (objNode112.Name.Replace(strVar, ""))
                                            Case "Proviso112Applicabledtls"
                                                If objNode112.HasChildNodes Then
                                                    Dim m As Integer
                                                    Dim objNode112Det As XmlNode
                                                    For m = 0 To objNode112.ChildNodes.Count - 1
                                                        objNode112Det = objNode112.ChildNodes(m)
                                                        Select Case (objNode112Det.Name.Replace(strVar, ""))
                                                            Case "FullConsideration"
                                                                ' Every row of this block is written to column
                                                                ' Fouth_col, so all fields of one detail block share
                                                                ' a column.
                                                                sprLTCG_Sheet1.Cells(30, Fouth_col).Value = objNode112Det.InnerText
                                                            Case "DeductSec48"
                                                                For iss As Integer = 0 To objNode112Det.ChildNodes.Count - 1
                                                                    Select Case objNode112Det.ChildNodes.Item(iss).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(32, Fouth_col).Text = objNode112Det.ChildNodes.Item(iss).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(33, Fouth_col).Text = objNode112Det.ChildNodes.Item(iss).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(34, Fouth_col).Text = objNode112Det.ChildNodes.Item(iss).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(35, Fouth_col).Text = objNode112Det.ChildNodes.Item(iss).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, Fouth_col).Text = objNode112Det.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If objNode112Det.HasChildNodes Then
                                                                    Dim ij As Integer
                                                                    Dim objNode_112Det As XmlNode
                                                                    For ij = 0 To objNode112Det.ChildNodes.Count - 1
                                                                        objNode_112Det = objNode112Det.ChildNodes(ij)
                                                                        Select Case (objNode_112Det.Name.Replace(strVar, ""))
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Proviso detail exemptions all go to
                                                                                ' sprDeduct4_Sheet1, and ij restarts at zero in
                                                                                ' every block. A second block therefore passes the
                                                                                ' same positions as the first, and the data in the
                                                                                ' grid does not record which column a detail belongs
                                                                                ' to.
                                                                                ImportCGDeduction(sprDeduct4_Sheet1, ij, strVar, objNode_112Det)
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim btn112Det As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                                If objNode_112Det.InnerText = "" Then
                                                                                    btn112Det.Text = "Details"
                                                                                Else
                                                                                    btn112Det.Text = Val(objNode_112Det.InnerText)
                                                                                End If
                                                                                sprLTCG_Sheet1.Cells(37, Fouth_col).Value = Val(objNode_112Det.InnerText)
                                                                                sprLTCG_Sheet1.Cells(37, Fouth_col).CellType = btn112Det
                                                                        End Select

                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                ' Row 37 in the current column defaults to 0 when
                                                                ' that block had no earlier grand total.
                                                                If sprLTCG_Sheet1.Cells(37, Fouth_col).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(37, Fouth_col).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(38, Fouth_col).Text = objNode112Det.InnerText
                                                        End Select
                                                    Next
                                                    ' The cursor moves only after a block that has
                                                    ' children. An empty block takes no column, so
                                                    ' blocks that are filled, empty, then filled use
                                                    ' columns 4 and 5.
                                                    Fouth_col = Fouth_col + 1
                                                End If

                                        End Select
                                    End If
                                Next
                            End If
                        ' This block fills rows 41–43 of column 4. Here the zero default for the
                        ' exemption row 42 is applied when BalanceCG arrives, because there is no
                        ' CapgainonAssets element in this block.
                        Case "NRIProvisoSec48"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode112 As XmlNode
                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode112 = objNode.ChildNodes(l)
                                    If IsNothing(objNode112) = False Then
                                        Select Case (objNode112.Name.Replace(strVar, ""))
                                            Case "LTCGWithoutBenefit"
                                                sprLTCG_Sheet1.Cells(41, LtcgSaleLand_col).Value = objNode112.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objNode112.HasChildNodes Then
                                                    Dim ij As Integer
                                                    Dim objNode_112 As XmlNode
                                                    For ij = 0 To objNode112.ChildNodes.Count - 1
                                                        objNode_112 = objNode112.ChildNodes(ij)
                                                        Select Case (objNode_112.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Exemption details for this block go to
                                                                ' sprDeduct5_Sheet1.
                                                                ImportCGDeduction(sprDeduct5_Sheet1, ij, strVar, objNode_112)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn112 As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                If objNode_112.InnerText = "" Then
                                                                    btn112.Text = "Details"
                                                                Else
                                                                    btn112.Text = Val(objNode_112.InnerText)
                                                                End If
                                                                ' As in the other blocks, the value is Val of the
                                                                ' text, while the caption falls back to "Details"
                                                                ' for empty text.
                                                                sprLTCG_Sheet1.Cells(42, LtcgSaleLand_col).Value = Val(objNode_112.InnerText)
                                                                sprLTCG_Sheet1.Cells(42, LtcgSaleLand_col).CellType = btn112
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                If sprLTCG_Sheet1.Cells(42, LtcgSaleLand_col).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(42, LtcgSaleLand_col).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(43, LtcgSaleLand_col).Text = objNode112.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        ' NRIOnSec112and115 repeats like the proviso block, but it uses its own
                        ' cursor Fouth_col1 and fills rows 44–58. The rows include a SectionCode
                        ' text row and four consideration rows before FullConsideration.
                        Case "NRIOnSec112and115"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode5 As XmlNode
                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode5 = objNode.ChildNodes(l)
                                    If IsNothing(objNode5) = False Then
                                        Select Case (objNode5.Name.Replace(strVar, ""))
                                            Case "NRIOnSec112and115Dtls"
                                                If objNode5.HasChildNodes Then
                                                    Dim m As Integer
                                                    Dim objNode5Det As XmlNode
                                                    For m = 0 To objNode5.ChildNodes.Count - 1
                                                        objNode5Det = objNode5.ChildNodes(m)
                                                        Select Case (objNode5Det.Name.Replace(strVar, ""))
                                                            Case "SectionCode"
                                                                sprLTCG_Sheet1.Cells(44, Fouth_col1).Text = objNode5Det.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                sprLTCG_Sheet1.Cells(46, Fouth_col1).Text = objNode5Det.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(47, Fouth_col1).Text = objNode5Det.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(48, Fouth_col1).Text = objNode5Det.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(49, Fouth_col1).Text = objNode5Det.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(50, Fouth_col1).Text = objNode5Det.InnerText
                                                            Case "DeductSec48"
                                                                ' The cost rows 52–55 are copied as raw text into
                                                                ' the current Fouth_col1 column.
                                                                For j As Integer = 0 To objNode5Det.ChildNodes.Count - 1
                                                                    Select Case objNode5Det.ChildNodes.Item(j).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprLTCG_Sheet1.Cells(52, Fouth_col1).Text = objNode5Det.ChildNodes.Item(j).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(53, Fouth_col1).Text = objNode5Det.ChildNodes.Item(j).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(54, Fouth_col1).Text = objNode5Det.ChildNodes.Item(j).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(55, Fouth_col1).Text = objNode5Det.ChildNodes.Item(j).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(56, Fouth_col1).Value = objNode5Det.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If objNode5Det.HasChildNodes Then
                                                                    Dim ij As Integer
                                                                    Dim objNode_5Det As XmlNode
                                                                    For ij = 0 To objNode5Det.ChildNodes.Count - 1
                                                                        objNode_5Det = objNode5Det.ChildNodes(ij)
                                                                        Select Case (objNode_5Det.Name.Replace(strVar, ""))
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Every detail block of this kind sends its
                                                                                ' exemption entries to sprDeduct6_Sheet1, with
                                                                                ' positions starting again at zero.
                                                                                ImportCGDeduction(sprDeduct6_Sheet1, ij, strVar, objNode_5Det)
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim btn5Det As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                                If objNode_5Det.InnerText = "" Then
                                                                                    btn5Det.Text = "Details"
                                                                                Else
                                                                                    btn5Det.Text = Val(objNode_5Det.InnerText)
                                                                                End If
                                                                                sprLTCG_Sheet1.Cells(57, Fouth_col1).Value = Val(objNode_5Det.InnerText)
                                                                                sprLTCG_Sheet1.Cells(57, Fouth_col1).CellType = btn5Det
                                                                        End Select

                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                ' Row 57 in the current column defaults to 0 when
                                                                ' this block had no earlier grand total.
                                                                If sprLTCG_Sheet1.Cells(57, Fouth_col1).Text = "" Then
                                                                    sprLTCG_Sheet1.Cells(57, Fouth_col1).Value = 0
                                                                End If
                                                                sprLTCG_Sheet1.Cells(58, Fouth_col1).Text = objNode5Det.InnerText
                                                        End Select
                                                    Next
                                                    ' The move right happens only for blocks with
                                                    ' children, so an empty NRIOnSec112and115Dtls block
                                                    ' takes no column, just like the proviso cursor.
                                                    Fouth_col1 = Fouth_col1 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' This block fills rows 61–73 of column 4 with the same field layout as a
                        ' single NRIOnSec112and115Dtls block, but it never repeats into further
                        ' columns.
                        Case "SaleofAssetNA"
                            If objNode.HasChildNodes Then
                                Dim l As Integer
                                Dim objNode12 As XmlNode
                                For l = 0 To objNode.ChildNodes.Count - 1
                                    objNode12 = objNode.ChildNodes(l)
                                    If IsNothing(objNode12) = False Then
                                        Select Case (objNode12.Name.Replace(strVar, ""))
                                            Case "FullValueConsdRecvUnqshr"
                                                sprLTCG_Sheet1.Cells(61, LtcgSaleLand_col).Text = objNode12.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(62, LtcgSaleLand_col).Text = objNode12.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(63, LtcgSaleLand_col).Text = objNode12.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(64, LtcgSaleLand_col).Text = objNode12.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(65, LtcgSaleLand_col).Text = objNode12.InnerText
                                            Case "DeductSec48"
                                                For iss As Integer = 0 To objNode12.ChildNodes.Count - 1
                                                    Select Case objNode12.ChildNodes.Item(iss).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(67, LtcgSaleLand_col).Text = objNode12.ChildNodes.Item(iss).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(68, LtcgSaleLand_col).Text = objNode12.ChildNodes.Item(iss).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(69, LtcgSaleLand_col).Text = objNode12.ChildNodes.Item(iss).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(70, LtcgSaleLand_col).Text = objNode12.ChildNodes.Item(iss).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(71, LtcgSaleLand_col).Text = objNode12.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If objNode12.HasChildNodes Then
                                                    Dim ii As Integer
                                                    Dim objNod_12 As XmlNode
                                                    For ii = 0 To objNode12.ChildNodes.Count - 1
                                                        objNod_12 = objNode12.ChildNodes(ii)
                                                        Select Case (objNod_12.Name.Replace(strVar, ""))
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Exemption details for this block go to
                                                                ' sprDeduct7_Sheet1.
                                                                ImportCGDeduction(sprDeduct7_Sheet1, ii, strVar, objNod_12)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn12Det As New FarPoint.Win.Spread.CellType.ButtonCellType()

                                                                If objNod_12.InnerText = "" Then
                                                                    btn12Det.Text = "Details"
                                                                Else
                                                                    btn12Det.Text = Val(objNod_12.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(72, LtcgSaleLand_col).Value = Val(objNod_12.InnerText)
                                                                sprLTCG_Sheet1.Cells(72, LtcgSaleLand_col).CellType = btn12Det
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 72 defaults to 0 when no grand total came
                                                ' first.
                                                If sprLTCG_Sheet1.Cells(72, LtcgSaleLand_col).Text = "" Then
                                                    sprLTCG_Sheet1.Cells(72, LtcgSaleLand_col).Value = 0
                                                End If
                                                sprLTCG_Sheet1.Cells(73, LtcgSaleLand_col).Text = objNode12.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedLtcgFlag"
                            ' The flag is copied as raw text into row 74, with no mapping to
                            ' Yes/No. In contrast, TaxRescertifiedFlag is mapped in the DTAA grid.
                            sprLTCG_Sheet1.Cells(74, LtcgSaleLand_col).Text = objNode.InnerText
                        Case "UnutilizedCg"
                            ' Each child of UnutilizedCg becomes one row of sprDeduct8_Sheet1,
                            ' columns 0–4. The two amounts go through Val, so empty amounts show
                            ' 0, while years and the section stay as text.
                            If objNode.HasChildNodes Then
                                Dim objNode12 As XmlNode
                                Dim j As Integer
                                For j = 0 To objNode.ChildNodes.Count - 1
                                    objNode12 = objNode.ChildNodes(j)
                                    Dim m As Integer
                                    Dim objChildNode12 As XmlNode
                                    For m = 0 To objNode12.ChildNodes.Count - 1
                                        objChildNode12 = objNode12.ChildNodes(m)
                                        Select Case objChildNode12.Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                ' objNode12.ChildNodes.Item(m) is the same node as
                                                ' objChildNode12, so each value comes from the
                                                ' element that matched the Case.
                                                sprDeduct8_Sheet1.Cells(cnt, 0).Text = objNode12.ChildNodes.Item(m).InnerText
                                            Case "SectionClmd"
                                                sprDeduct8_Sheet1.Cells(cnt, 1).Text = objNode12.ChildNodes.Item(m).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprDeduct8_Sheet1.Cells(cnt, 2).Text = objNode12.ChildNodes.Item(m).InnerText
                                            Case "AmtUtilized"
                                                sprDeduct8_Sheet1.Cells(cnt, 3).Value = Val(objNode12.ChildNodes.Item(m).InnerText)
                                            Case "AmtUnutilized"
                                                sprDeduct8_Sheet1.Cells(cnt, 4).Value = Val(objNode12.ChildNodes.Item(m).InnerText)
                                        End Select
                                    Next

                                    ' cnt advances once per child whether or not any of its fields
                                    ' matched. A child with no recognised fields therefore leaves
                                    ' an empty row, and the next entry goes one row further down.
                                    cnt = cnt + 1
                                Next

                            End If

                        Case "AmtDeemedLtcg"
                            ' The click handler runs with Nothing for sender and event arguments
                            ' before row 76 is written. The imported amount is therefore what
                            ' stays in that cell, whatever the handler does to it. An error inside
                            ' the handler is absorbed here and the import carries on.
                            btnLTCG8_Click(Nothing, Nothing)
                            sprLTCG_Sheet1.Cells(76, LtcgSaleLand_col).Text = objNode.InnerText
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(77, LtcgSaleLand_col).Text = objNode.InnerText
                        Case "NRICgDTAA"
                            ' Each child of NRICgDTAA becomes one row of sprDeduct9_Sheet1,
                            ' columns 0–9. cnt54 advances per child, even when none of its fields
                            ' match, so such a child leaves a blank row.
                            If objNode.HasChildNodes Then
                                Dim objNodeDTAA As XmlNode
                                Dim j As Integer
                                For j = 0 To objNode.ChildNodes.Count - 1
                                    objNodeDTAA = objNode.ChildNodes(j)
                                    Dim m As Integer
                                    Dim objChildNodeDtls As XmlNode
                                    For m = 0 To objNodeDTAA.ChildNodes.Count - 1
                                        objChildNodeDtls = objNodeDTAA.ChildNodes(m)
                                        Select Case objChildNodeDtls.Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprDeduct9_Sheet1.Cells(cnt54, 0).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "ItemNoincl"
                                                sprDeduct9_Sheet1.Cells(cnt54, 1).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "CountryName"
                                                sprDeduct9_Sheet1.Cells(cnt54, 2).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "CountryCode"
                                                sprDeduct9_Sheet1.Cells(cnt54, 3).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct9_Sheet1.Cells(cnt54, 4).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct9_Sheet1.Cells(cnt54, 5).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only the exact text "Y" shows "Yes". Lowercase
                                                ' "y", "N", an empty element and any other text all
                                                ' show "No".
                                                sprDeduct9_Sheet1.Cells(cnt54, 6).Text = IIf(objNodeDTAA.ChildNodes.Item(m).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprDeduct9_Sheet1.Cells(cnt54, 7).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "RateAsPerITAct"
                                                sprDeduct9_Sheet1.Cells(cnt54, 8).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                            Case "ApplicableRate"
                                                sprDeduct9_Sheet1.Cells(cnt54, 9).Text = objNodeDTAA.ChildNodes.Item(m).InnerText
                                        End Select
                                    Next

                                    cnt54 = cnt54 + 1
                                Next

                            End If
                        Case "TotalAmtNotTaxUsDTAALtcg"
                            ' The two DTAA totals go only to their text boxes, not into the grid.
                            txtTotalAmtNotTaxUsDTAALtcg.Text = objNode.InnerText
                        Case "TotalAmtTaxUsDTAALtcg"
                            txtTotalAmtTaxUsDTAALtcg.Text = objNode.InnerText
                        Case "TotalLTCG"
                            ' The total is written both to grid row 79 and to txtTotalLTCG, so the
                            ' two hold the same text right after import.
                            sprLTCG_Sheet1.Cells(79, LtcgSaleLand_col).Text = objNode.InnerText
                            txtTotalLTCG.Text = objNode.InnerText

                    End Select
                End If
            Next
        End If
        ' These handlers run with Nothing arguments after every child has been placed, so whatever
        ' they compute from the deduction grids sees the imported values. They run even when
        ' LongTermCapGain has no children, but not when it is missing, because the routine
        ' returned earlier. An error in any one of them is skipped and the next one still runs.
        sprCGDeduction54B_Change(Nothing, Nothing)
        sprCGDeduction54EC_Change(Nothing, Nothing)
        sprCGDeduction54EE_Change(Nothing, Nothing)
        sprCGDeduction54G_Change(Nothing, Nothing)
        sprCGDeduction54GA_Change(Nothing, Nothing)
        sprCGDeduction54D_Change(Nothing, Nothing)
    End Sub

End Class
