' Copies the elements under one root node of an XML document into fixed cells of the form's
' spreadsheet grids and text boxes. ImportLongTermCapGain23 finds that root by XPath and walks its
' children by name with the prefix stripped. Each known group writes its amounts into set rows of
' sprLTCG_Sheet1, passes exemption detail elements to ImportCGDeduction with a deduction sheet for
' that group, and fills row-per-entry tables on sprDeduct8 and sprDeduct9. Single-entry groups use
' column 4, while two repeating groups keep their own column counters. Once every element is
' placed, the btnLTCG click handlers run in a fixed order so they act on the imported cells.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Security.Cryptography.X509Certificates
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.CellType.NumberCellType
Imports System.IO.File

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprLTCG_Sheet1, several sprDeduct sheets and three text boxes from the element named
    ''' strVar &amp; RootNodeName. It writes cells and never clears them, so a cell that the
    ''' document does not mention keeps whatever value it already held. Results are seen only
    ''' through these controls, and neither XmlDoc nor nsmgr is reassigned.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, including one raised inside ImportCGDeduction or a click handler,
        ' moves on to the next statement. A malformed or partial document therefore fills whatever
        ' cells it can, and nothing reports that a value was skipped.
        On Error Resume Next
        Dim i As Integer
        ' Column 4 receives every group that occurs once. colj and colk also start at 4, but each
        ' grows on its own as repeated detail entries are read, so the two repeating groups fill
        ' columns 4, 5, 6 and so on separately.
        Dim coli As Integer = 4
        Dim colj As Integer = coli
        Dim colk As Integer = coli
        ' Next free row in sprDeduct8 and in sprDeduct9. Each starts at 0, and the UnutilizedCg
        ' and NRICgDTAA loops advance them once per child node.
        Dim row1 As Short = 0
        Dim row2 As Short = 0
        Dim ParentNode As XmlNode
        Dim ChildNode As XmlNode
        ' strVar is joined directly in front of RootNodeName, so it must carry its own separator,
        ' such as a prefix with a colon that nsmgr can resolve. The "//" axis matches the first
        ' such element at any depth in the document.
        ParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root element is absent, this jump also skips the closing handler calls. An
        ' import with no matching section leaves the grids and the computed cells exactly as they
        ' were.
        If ParentNode Is Nothing Then GoTo err_Renamed
        If ParentNode.HasChildNodes Then
            ' ChildNodes includes text, whitespace and comment nodes as well as elements. Their
            ' names, such as "#text", match no Case below, so those nodes are passed over.
            For i = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, leaving
                    ' the bare element name that the Select Case compares. A name whose prefix
                    ' differs from strVar keeps that prefix and matches nothing.
                    Dim tempStr = ChildNode.Name.Replace(strVar, "")
                    Select Case tempStr
                        ' One sale group fills rows 2 to 12 of column 4. Row 5 is not written
                        ' here.
                        Case "SaleofLandBuild"
                            Dim SaleofLandBuild As XmlNode
                            Dim i1 As Integer
                            If ChildNode.HasChildNodes Then
                                For i1 = 0 To ChildNode.ChildNodes.Count - 1
                                    SaleofLandBuild = ChildNode.ChildNodes(i1)
                                    If Not SaleofLandBuild Is Nothing Then
                                        Dim tempStr1 = SaleofLandBuild.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "FullConsideration"
                                                ' Val reads only the leading number and gives 0 for
                                                ' empty text. For example, "1,500" becomes 1 because
                                                ' Val stops at the comma, and "2500" stays 2500. The
                                                ' Double is then stored as text.
                                                sprLTCG_Sheet1.Cells(2, coli).Text = Val(SaleofLandBuild.InnerText)
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, coli).Text = Val(SaleofLandBuild.InnerText)
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, coli).Text = Val(SaleofLandBuild.InnerText)
                                            ' The four parts of DeductSec48 go to rows 6 to 9
                                            ' exactly as written, without Val, so empty or
                                            ' non-numeric text reaches the grid unchanged.
                                            Case "DeductSec48"
                                                Dim i2 As Integer
                                                For i2 = 0 To SaleofLandBuild.ChildNodes.Count - 1
                                                    Select Case SaleofLandBuild.ChildNodes(i2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprLTCG_Sheet1.Cells(6, coli).Text = SaleofLandBuild.ChildNodes(i2).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(7, coli).Text = SaleofLandBuild.ChildNodes(i2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(8, coli).Text = SaleofLandBuild.ChildNodes(i2).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(9, coli).Text = SaleofLandBuild.ChildNodes(i2).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, coli).Text = Val(SaleofLandBuild.InnerText)
                                            ' The exemption block may hold detail entries and a
                                            ' grand total. They are told apart by name, so their
                                            ' order inside the block does not matter, except for
                                            ' the index passed to ImportCGDeduction.
                                            Case "ExemptionOrDednUs54"
                                                If SaleofLandBuild.HasChildNodes Then
                                                    Dim DtlsNode As XmlNode
                                                    Dim j As Integer
                                                    For j = 0 To SaleofLandBuild.ChildNodes.Count - 1
                                                        DtlsNode = SaleofLandBuild.ChildNodes(j)
                                                        Select Case DtlsNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' j is the detail element's position among all
                                                                ' children of the exemption block, counting any
                                                                ' grand-total or text nodes that come before it. A
                                                                ' total placed first therefore shifts each detail
                                                                ' index by one.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, j, strVar, DtlsNode)
                                                            Case "ExemptionGrandTotal"
                                                                ' The total cell becomes a button. Its caption is
                                                                ' "Details" when the total is empty and the numeric
                                                                ' amount otherwise, while the cell value is always
                                                                ' Val of the text, so an empty total stores 0 behind
                                                                ' a "Details" caption.
                                                                Dim button1 As New ButtonCellType
                                                                If DtlsNode.InnerText = "" Then
                                                                    button1.Text = "Details"
                                                                Else
                                                                    button1.Text = Val(DtlsNode.InnerText)
                                                                End If
                                                                ' The value is set before the cell type changes, so
                                                                ' the button cell takes over a cell that already
                                                                ' holds the amount.
                                                                sprLTCG_Sheet1.Cells(11, coli).Value = Val(DtlsNode.InnerText)
                                                                sprLTCG_Sheet1.Cells(11, coli).CellType = button1
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no grand total was read before this element,
                                                ' row 11 is set to 0, so the exemption row holds a
                                                ' number. A grand total that comes after this
                                                ' element overwrites that 0.
                                                If sprLTCG_Sheet1.Cells(11, coli).Text = "" Then sprLTCG_Sheet1.Cells(11, coli).Value = 0
                                                sprLTCG_Sheet1.Cells(12, coli).Text = Val(SaleofLandBuild.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' A second sale group fills rows 14 to 18. Exemption details from this
                        ' group go to sprDeduct2_Sheet1.
                        Case "SlumpSaleInLtcg"
                            Dim NetWorthNode As XmlNode
                            Dim i4 As Integer
                            If ChildNode.HasChildNodes Then
                                For i4 = 0 To ChildNode.ChildNodes.Count - 1
                                    NetWorthNode = ChildNode.ChildNodes(i4)
                                    If Not NetWorthNode Is Nothing Then
                                        Dim tempStr1 = NetWorthNode.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "FullConsideration"
                                                ' Only the first two amounts in this group pass
                                                ' through Val. SlumpBalance and CapgainonAssets are
                                                ' copied as raw text.
                                                sprLTCG_Sheet1.Cells(14, coli).Text = Val(NetWorthNode.InnerText)
                                            Case "NetWorthOfDivision"
                                                sprLTCG_Sheet1.Cells(15, coli).Text = Val(NetWorthNode.InnerText)
                                            Case "SlumpBalance"
                                                sprLTCG_Sheet1.Cells(16, coli).Text = NetWorthNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If NetWorthNode.HasChildNodes Then
                                                    Dim TotValNode As XmlNode
                                                    Dim i5 As Integer
                                                    For i5 = 0 To NetWorthNode.ChildNodes.Count - 1
                                                        TotValNode = NetWorthNode.ChildNodes(i5)
                                                        Select Case TotValNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' i5 counts all children of this exemption block, in
                                                                ' the same way j does in the first group.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, i5, strVar, TotValNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim button3 As New ButtonCellType
                                                                If TotValNode.InnerText = "" Then
                                                                    button3.Text = "Details"
                                                                Else
                                                                    button3.Text = Val(TotValNode.InnerText)
                                                                End If
                                                                ' Row 17 holds this group's exemption total, again
                                                                ' behind a button whose caption is either "Details"
                                                                ' or the amount.
                                                                sprLTCG_Sheet1.Cells(17, coli).Value = Val(TotValNode.InnerText)
                                                                sprLTCG_Sheet1.Cells(17, coli).CellType = button3
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(18, coli).Text = NetWorthNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' A third sale group uses rows 20 to 28 and copies every amount as raw
                        ' text. Its exemption details go to sprDeduct6_Sheet1.
                        Case "SaleofBondsDebntr"
                            Dim BondsNode As XmlNode
                            Dim i7 As Integer
                            If ChildNode.HasChildNodes Then
                                For i7 = 0 To ChildNode.ChildNodes.Count - 1
                                    BondsNode = ChildNode.ChildNodes(i7)
                                    If Not BondsNode Is Nothing Then
                                        Dim tempStr1 = BondsNode.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(20, coli).Text = BondsNode.InnerText
                                            Case "DeductSec48"
                                                Dim i2 As Integer
                                                For i2 = 0 To BondsNode.ChildNodes.Count - 1
                                                    Select Case BondsNode.ChildNodes(i2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            ' Acquisition, improvement, transfer expense and
                                                            ' total deduction go to rows 22 to 25, one row
                                                            ' apart, as in the first group.
                                                            sprLTCG_Sheet1.Cells(22, coli).Text = BondsNode.ChildNodes(i2).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(23, coli).Text = BondsNode.ChildNodes(i2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(24, coli).Text = BondsNode.ChildNodes(i2).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(25, coli).Text = BondsNode.ChildNodes(i2).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(26, coli).Text = BondsNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If BondsNode.HasChildNodes Then
                                                    Dim UnitNode As XmlNode
                                                    Dim i8 As Integer
                                                    For i8 = 0 To BondsNode.ChildNodes.Count - 1
                                                        UnitNode = BondsNode.ChildNodes(i8)
                                                        Select Case UnitNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprDeduct6_Sheet1, i8, strVar, UnitNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim button6 As New ButtonCellType
                                                                If UnitNode.InnerText = "" Then
                                                                    button6.Text = "Details"
                                                                Else
                                                                    button6.Text = Val(UnitNode.InnerText)
                                                                End If
                                                                ' Row 27 is this group's exemption total. Its value
                                                                ' comes from Val, so empty text stores 0.
                                                                sprLTCG_Sheet1.Cells(27, coli).Value = Val(UnitNode.InnerText)
                                                                sprLTCG_Sheet1.Cells(27, coli).CellType = button6
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' The row 27 exemption cell defaults to 0 when no
                                                ' total came before this element, and the element's
                                                ' own text goes to row 28.
                                                If sprLTCG_Sheet1.Cells(27, coli).Text = "" Then sprLTCG_Sheet1.Cells(27, coli).Value = 0
                                                sprLTCG_Sheet1.Cells(28, coli).Text = BondsNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This group can repeat. Its entries are written at colj, and colj moves
                        ' one column right after each detail block that has children.
                        Case "Proviso112Applicable"
                            Dim Proviso112ApplicableNode As XmlNode
                            Dim p9 As Integer
                            If ChildNode.HasChildNodes Then
                                For p9 = 0 To ChildNode.ChildNodes.Count - 1
                                    Proviso112ApplicableNode = ChildNode.ChildNodes(p9)
                                    If Not Proviso112ApplicableNode Is Nothing Then
                                        Dim tempStr1 = Proviso112ApplicableNode.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "Proviso112SectionCode"
                                                ' Two section codes are turned into the descriptive
                                                ' labels shown. Any other code, including an empty
                                                ' one, blanks row 29 instead of keeping the raw
                                                ' code.
                                                Select Case Proviso112ApplicableNode.InnerText
                                                    Case "22"
                                                        ' The code is written at the current colj before the
                                                        ' following detail block advances it. In the order
                                                        ' code, details, code, details, both items of the
                                                        ' first pair land in column 4 and both items of the
                                                        ' second pair in column 5.
                                                        sprLTCG_Sheet1.Cells(29, colj).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)"
                                                    Case "5ACA1b"
                                                        sprLTCG_Sheet1.Cells(29, colj).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                    Case Else
                                                        sprLTCG_Sheet1.Cells(29, colj).Text = ""
                                                End Select
                                            Case "Proviso112Applicabledtls"
                                                If Proviso112ApplicableNode.HasChildNodes Then
                                                    Dim SecCodeNode As XmlNode
                                                    Dim p10 As Integer
                                                    For p10 = 0 To Proviso112ApplicableNode.ChildNodes.Count - 1
                                                        SecCodeNode = Proviso112ApplicableNode.ChildNodes(p10)
                                                        Select Case SecCodeNode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' Full consideration is stored through Value as the
                                                                ' raw string rather than Text. This is the only row
                                                                ' of this group written that way.
                                                                sprLTCG_Sheet1.Cells(30, colj).Value = SecCodeNode.InnerText
                                                            Case "DeductSec48"
                                                                Dim p11 As Integer
                                                                For p11 = 0 To SecCodeNode.ChildNodes.Count - 1
                                                                    Select Case SecCodeNode.ChildNodes(p11).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            ' Deduction parts go to rows 32 to 35 of the current
                                                                            ' entry's column.
                                                                            sprLTCG_Sheet1.Cells(32, colj).Text = SecCodeNode.ChildNodes(p11).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(33, colj).Text = SecCodeNode.ChildNodes(p11).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(34, colj).Text = SecCodeNode.ChildNodes(p11).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(35, colj).Text = SecCodeNode.ChildNodes(p11).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(36, colj).Text = SecCodeNode.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If SecCodeNode.HasChildNodes Then
                                                                    Dim DednNode As XmlNode
                                                                    Dim i14 As Integer
                                                                    For i14 = 0 To SecCodeNode.ChildNodes.Count - 1
                                                                        DednNode = SecCodeNode.ChildNodes(i14)
                                                                        Select Case DednNode.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Details from each repeated entry go to
                                                                                ' sprDeduct31_Sheet1, indexed by position within
                                                                                ' that entry's own exemption block. Two entries can
                                                                                ' therefore pass the same index.
                                                                                ImportCGDeduction(sprDeduct31_Sheet1, i14, strVar, DednNode)
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim button8 As New ButtonCellType
                                                                                If DednNode.InnerText = "" Then
                                                                                    button8.Text = "Details"
                                                                                Else
                                                                                    button8.Text = Val(DednNode.InnerText)
                                                                                End If
                                                                                ' Row 37 in the entry's column holds its exemption
                                                                                ' total. That cell becomes a button whose caption is
                                                                                ' either "Details" or the amount.
                                                                                sprLTCG_Sheet1.Cells(37, colj).Value = Val(DednNode.InnerText)
                                                                                sprLTCG_Sheet1.Cells(37, colj).CellType = button8
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                ' When no total was read for this entry, row 37
                                                                ' defaults to 0, and the gain goes to row 38.
                                                                If sprLTCG_Sheet1.Cells(37, colj).Text = "" Then sprLTCG_Sheet1.Cells(37, colj).Value = 0
                                                                sprLTCG_Sheet1.Cells(38, colj).Text = SecCodeNode.InnerText
                                                        End Select
                                                    Next
                                                    ' This runs once per detail block that has children,
                                                    ' and a block with no children does not use up a
                                                    ' column. For example, three filled blocks write
                                                    ' columns 4, 5 and 6 and leave colj at 7.
                                                    colj = colj + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' This group fills rows 41 to 44 of column 4. Its exemption details go to
                        ' sprDeduct4_Sheet1.
                        Case "NRIProvisoSec48"
                            Dim NRIProviso48Node As XmlNode
                            Dim i16 As Integer
                            If ChildNode.HasChildNodes Then
                                For i16 = 0 To ChildNode.ChildNodes.Count - 1
                                    NRIProviso48Node = ChildNode.ChildNodes(i16)
                                    If Not NRIProviso48Node Is Nothing Then
                                        Dim tempStr1 = NRIProviso48Node.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "LTCGWithoutBenefit"
                                                ' Stored through Value as the raw string.
                                                sprLTCG_Sheet1.Cells(41, coli).Value = NRIProviso48Node.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If NRIProviso48Node.HasChildNodes Then
                                                    Dim Proviso48DeptlsNode As XmlNode
                                                    Dim i17 As Integer
                                                    For i17 = 0 To NRIProviso48Node.ChildNodes.Count - 1
                                                        Proviso48DeptlsNode = NRIProviso48Node.ChildNodes(i17)
                                                        Select Case Proviso48DeptlsNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' i17 is the position among all children of this
                                                                ' exemption block.
                                                                ImportCGDeduction(sprDeduct4_Sheet1, i17, strVar, Proviso48DeptlsNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim button9 As New ButtonCellType
                                                                If Proviso48DeptlsNode.InnerText = "" Then
                                                                    button9.Text = "Details"
                                                                Else
                                                                    button9.Text = Val(Proviso48DeptlsNode.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(42, coli).Value = Val(Proviso48DeptlsNode.InnerText)
                                                                sprLTCG_Sheet1.Cells(42, coli).CellType = button9
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                ' The exemption cell in row 42 defaults to 0 when no
                                                ' total came earlier. The balance is then written to
                                                ' both rows 43 and 44.
                                                If sprLTCG_Sheet1.Cells(42, coli).Text = "" Then sprLTCG_Sheet1.Cells(42, coli).Value = 0
                                                sprLTCG_Sheet1.Cells(43, coli).Text = NRIProviso48Node.InnerText
                                                ' Row 44 at column 4 is also written by the
                                                ' SectionCode branch of the NRIOnSec112and115 group
                                                ' when colk is 4. Whichever element comes later in
                                                ' the document leaves its text in that cell.
                                                sprLTCG_Sheet1.Cells(44, coli).Text = NRIProviso48Node.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This group can repeat. Each NRIOnSec112and115Dtls block with children
                        ' fills rows 44 to 58 at colk and then advances colk by one.
                        Case "NRIOnSec112and115"
                            Dim NriSec112and115Node As XmlNode
                            Dim i18 As Integer
                            If ChildNode.HasChildNodes Then
                                For i18 = 0 To ChildNode.ChildNodes.Count - 1
                                    NriSec112and115Node = ChildNode.ChildNodes(i18)
                                    If Not NriSec112and115Node Is Nothing Then
                                        Dim tempStr1 = NriSec112and115Node.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "NRIOnSec112and115Dtls"
                                                Dim NRIDtlsNode As XmlNode
                                                Dim i19 As Integer
                                                If NriSec112and115Node.HasChildNodes Then
                                                    For i19 = 0 To NriSec112and115Node.ChildNodes.Count - 1
                                                        NRIDtlsNode = NriSec112and115Node.ChildNodes(i19)
                                                        Select Case NRIDtlsNode.Name.Replace(strVar, "")
                                                            Case "SectionCode"
                                                                ' SectionCode is copied as raw text, unlike
                                                                ' Proviso112SectionCode above, which is mapped to a
                                                                ' label.
                                                                sprLTCG_Sheet1.Cells(44, colk).Text = NRIDtlsNode.InnerText
                                                            Case "FullValueConsdRecvUnqshr"
                                                                ' Rows 46 to 50 receive the consideration and
                                                                ' fair-value figures as raw text.
                                                                sprLTCG_Sheet1.Cells(46, colk).Text = NRIDtlsNode.InnerText
                                                            Case "FairMrktValueUnqshr"
                                                                sprLTCG_Sheet1.Cells(47, colk).Text = NRIDtlsNode.InnerText
                                                            Case "FullValueConsdSec50CA"
                                                                sprLTCG_Sheet1.Cells(48, colk).Text = NRIDtlsNode.InnerText
                                                            Case "FullValueConsdOthUnqshr"
                                                                sprLTCG_Sheet1.Cells(49, colk).Text = NRIDtlsNode.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(50, colk).Text = NRIDtlsNode.InnerText
                                                            Case "DeductSec48"
                                                                Dim i2 As Integer
                                                                For i2 = 0 To NRIDtlsNode.ChildNodes.Count - 1
                                                                    Select Case NRIDtlsNode.ChildNodes(i2).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            ' Deduction parts go to rows 52 to 55 of the current
                                                                            ' entry's column.
                                                                            sprLTCG_Sheet1.Cells(52, colk).Text = NRIDtlsNode.ChildNodes(i2).InnerText
                                                                        Case "ImproveCost"
                                                                            sprLTCG_Sheet1.Cells(53, colk).Text = NRIDtlsNode.ChildNodes(i2).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprLTCG_Sheet1.Cells(54, colk).Text = NRIDtlsNode.ChildNodes(i2).InnerText
                                                                        Case "TotalDedn"
                                                                            sprLTCG_Sheet1.Cells(55, colk).Text = NRIDtlsNode.ChildNodes(i2).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                ' Stored through Value as the raw string.
                                                                sprLTCG_Sheet1.Cells(56, colk).Value = NRIDtlsNode.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If NRIDtlsNode.HasChildNodes Then
                                                                    Dim ProvisoDtlsNode As XmlNode
                                                                    Dim i21 As Integer
                                                                    For i21 = 0 To NRIDtlsNode.ChildNodes.Count - 1
                                                                        ProvisoDtlsNode = NRIDtlsNode.ChildNodes(i21)
                                                                        Select Case ProvisoDtlsNode.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Details from each repeated entry go to
                                                                                ' sprDeduct51_Sheet1, indexed by position within
                                                                                ' that entry's own exemption block.
                                                                                ImportCGDeduction(sprDeduct51_Sheet1, i21, strVar, ProvisoDtlsNode)
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim button11 As New ButtonCellType
                                                                                If ProvisoDtlsNode.InnerText = "" Then
                                                                                    button11.Text = "Details"
                                                                                Else
                                                                                    button11.Text = Val(ProvisoDtlsNode.InnerText)
                                                                                End If
                                                                                ' Row 57 of the entry's column holds the exemption
                                                                                ' total as a number behind a button.
                                                                                sprLTCG_Sheet1.Cells(57, colk).Value = Val(ProvisoDtlsNode.InnerText)
                                                                                sprLTCG_Sheet1.Cells(57, colk).CellType = button11
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                ' Row 57 defaults to 0 when no total came earlier in
                                                                ' this entry, and the gain goes to row 58.
                                                                If sprLTCG_Sheet1.Cells(57, colk).Text = "" Then sprLTCG_Sheet1.Cells(57, colk).Value = 0
                                                                sprLTCG_Sheet1.Cells(58, colk).Text = NRIDtlsNode.InnerText
                                                        End Select
                                                    Next
                                                    ' The columns for this group and for the Proviso112
                                                    ' group move independently, so the third entry of
                                                    ' one group and the first entry of the other can
                                                    ' both be written at once without sharing a counter.
                                                    colk = colk + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Six flat amounts go to rows 61 to 66 of column 4 as raw text. This group
                        ' has no nested deductions and no exemption block.
                        Case "NRISaleofForeignAsset"
                            Dim NRIForeignAssetNode As XmlNode
                            Dim i22 As Integer
                            If ChildNode.HasChildNodes Then
                                For i22 = 0 To ChildNode.ChildNodes.Count - 1
                                    NRIForeignAssetNode = ChildNode.ChildNodes(i22)
                                    If Not NRIForeignAssetNode Is Nothing Then
                                        Dim tempStr1 = NRIForeignAssetNode.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(61, coli).Text = NRIForeignAssetNode.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(62, coli).Text = NRIForeignAssetNode.InnerText
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(63, coli).Text = NRIForeignAssetNode.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(64, coli).Text = NRIForeignAssetNode.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(65, coli).Text = NRIForeignAssetNode.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(66, coli).Text = NRIForeignAssetNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This group fills rows 69 to 81 with the same layout as the repeating NRI
                        ' entries, but in the fixed column 4. Its exemption details go to
                        ' sprDeduct7_Sheet1.
                        Case "SaleofAssetNA"
                            Dim NRINAtnode As XmlNode
                            Dim i24 As Integer
                            If ChildNode.HasChildNodes Then
                                For i24 = 0 To ChildNode.ChildNodes.Count - 1
                                    NRINAtnode = ChildNode.ChildNodes(i24)
                                    If Not NRINAtnode Is Nothing Then
                                        Dim tempStr1 = NRINAtnode.Name.Replace(strVar, "")
                                        Select Case tempStr1
                                            Case "FullValueConsdRecvUnqshr"
                                                sprLTCG_Sheet1.Cells(69, coli).Text = NRINAtnode.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprLTCG_Sheet1.Cells(70, coli).Text = NRINAtnode.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprLTCG_Sheet1.Cells(71, coli).Text = NRINAtnode.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprLTCG_Sheet1.Cells(72, coli).Text = NRINAtnode.InnerText
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(73, coli).Text = NRINAtnode.InnerText
                                            Case "DeductSec48"
                                                Dim i2 As Integer
                                                For i2 = 0 To NRINAtnode.ChildNodes.Count - 1
                                                    Select Case NRINAtnode.ChildNodes(i2).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            ' Deduction parts go to rows 75 to 78.
                                                            sprLTCG_Sheet1.Cells(75, coli).Text = NRINAtnode.ChildNodes(i2).InnerText
                                                        Case "ImproveCost"
                                                            sprLTCG_Sheet1.Cells(76, coli).Text = NRINAtnode.ChildNodes(i2).InnerText
                                                        Case "ExpOnTrans"
                                                            sprLTCG_Sheet1.Cells(77, coli).Text = NRINAtnode.ChildNodes(i2).InnerText
                                                        Case "TotalDedn"
                                                            sprLTCG_Sheet1.Cells(78, coli).Text = NRINAtnode.ChildNodes(i2).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(79, coli).Text = NRINAtnode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If NRINAtnode.HasChildNodes Then
                                                    Dim ProvisoDtlsNode As XmlNode
                                                    Dim i26 As Integer
                                                    For i26 = 0 To NRINAtnode.ChildNodes.Count - 1
                                                        ProvisoDtlsNode = NRINAtnode.ChildNodes(i26)
                                                        Select Case ProvisoDtlsNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprDeduct7_Sheet1, i26, strVar, ProvisoDtlsNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim button14 As New ButtonCellType
                                                                If ProvisoDtlsNode.InnerText = "" Then
                                                                    button14.Text = "Details"
                                                                Else
                                                                    button14.Text = Val(ProvisoDtlsNode.InnerText)
                                                                End If
                                                                ' Row 80 holds this group's exemption total as a
                                                                ' number behind a button.
                                                                sprLTCG_Sheet1.Cells(80, coli).Value = Val(ProvisoDtlsNode.InnerText)
                                                                sprLTCG_Sheet1.Cells(80, coli).CellType = button14
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 80 defaults to 0 when no total came earlier,
                                                ' and the gain goes to row 81.
                                                If sprLTCG_Sheet1.Cells(80, coli).Text = "" Then sprLTCG_Sheet1.Cells(80, coli).Value = 0
                                                sprLTCG_Sheet1.Cells(81, coli).Text = NRINAtnode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedLtcgFlag"
                            ' The flag text is copied unchanged into row 82.
                            sprLTCG_Sheet1.Cells(82, coli).Text = ChildNode.InnerText
                        ' Each child of UnutilizedCg becomes one row of sprDeduct8_Sheet1,
                        ' starting at row1, with its fields in columns 0 to 4.
                        Case "UnutilizedCg"
                            Dim UnutilizeCapGainNode As XmlNode
                            Dim Unutilize As Integer
                            Dim i27 As Integer
                            If ChildNode.HasChildNodes Then
                                For i27 = 0 To ChildNode.ChildNodes.Count - 1
                                    UnutilizeCapGainNode = ChildNode.ChildNodes(i27)
                                    ' The inner loop matches fields by name, so their order inside
                                    ' an entry does not matter. A field that is missing simply
                                    ' leaves that column as it was.
                                    For Unutilize = 0 To UnutilizeCapGainNode.ChildNodes.Count - 1
                                        Select Case UnutilizeCapGainNode.ChildNodes(Unutilize).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                sprDeduct8_Sheet1.Cells(row1, 0).Text = UnutilizeCapGainNode.ChildNodes(Unutilize).InnerText
                                            Case "SectionClmd"
                                                sprDeduct8_Sheet1.Cells(row1, 1).Text = UnutilizeCapGainNode.ChildNodes(Unutilize).InnerText
                                            Case "YrInWhichAssetAcq"
                                                sprDeduct8_Sheet1.Cells(row1, 2).Text = UnutilizeCapGainNode.ChildNodes(Unutilize).InnerText
                                            Case "AmtUtilized"
                                                ' Both amounts pass through Val and are stored as
                                                ' numbers, so empty text becomes 0. The year and
                                                ' section fields stay as text.
                                                sprDeduct8_Sheet1.Cells(row1, 3).Value = Val(UnutilizeCapGainNode.ChildNodes(Unutilize).InnerText)
                                            Case "AmtUnutilized"
                                                sprDeduct8_Sheet1.Cells(row1, 4).Value = Val(UnutilizeCapGainNode.ChildNodes(Unutilize).InnerText)
                                        End Select
                                    Next
                                    ' row1 advances for every child node, including a text or
                                    ' comment node with no fields. Such a node still uses up one
                                    ' row of the table.
                                    row1 = row1 + 1
                                Next
                            End If
                        Case "AmtDeemedLtcg"
                            ' The handler is called with Nothing for both arguments before row 84
                            ' is written. It therefore runs against the cell content from before
                            ' this element, and it runs again with the other handlers at the end.
                            btnLTCG8_Click(Nothing, Nothing)
                            ' Row 84 and row 85 receive the deemed amount and its total as raw
                            ' text.
                            sprLTCG_Sheet1.Cells(84, coli).Text = ChildNode.InnerText
                        Case "TotalAmtDeemedLtcg"
                            sprLTCG_Sheet1.Cells(85, coli).Text = ChildNode.InnerText
                        ' Each child of NRICgDTAA becomes one row of sprDeduct9_Sheet1, starting
                        ' at row2, with ten fields in columns 0 to 9.
                        Case "NRICgDTAA"
                            Dim NRICapitalDTAAgainNode As XmlNode
                            Dim NRICgDTAaNode As Integer
                            Dim i28 As Integer
                            If ChildNode.HasChildNodes Then
                                For i28 = 0 To ChildNode.ChildNodes.Count - 1
                                    NRICapitalDTAAgainNode = ChildNode.ChildNodes(i28)
                                    For NRICgDTAaNode = 0 To NRICapitalDTAAgainNode.ChildNodes.Count - 1
                                        Select Case NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).Name.Replace(strVar, "")
                                            Case "DTAAamt"
                                                sprDeduct9_Sheet1.Cells(row2, 0).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "ItemNoincl"
                                                sprDeduct9_Sheet1.Cells(row2, 1).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "CountryName"
                                                sprDeduct9_Sheet1.Cells(row2, 2).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "CountryCode"
                                                sprDeduct9_Sheet1.Cells(row2, 3).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "DTAAarticle"
                                                sprDeduct9_Sheet1.Cells(row2, 4).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "RateAsPerTreaty"
                                                sprDeduct9_Sheet1.Cells(row2, 5).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only the exact text "Y" shows as "Yes". Any other
                                                ' value, including an empty one or a lowercase "y",
                                                ' shows as "No".
                                                sprDeduct9_Sheet1.Cells(row2, 6).Text = IIf(NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprDeduct9_Sheet1.Cells(row2, 7).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "RateAsPerITAct"
                                                sprDeduct9_Sheet1.Cells(row2, 8).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                            Case "ApplicableRate"
                                                sprDeduct9_Sheet1.Cells(row2, 9).Text = NRICapitalDTAAgainNode.ChildNodes(NRICgDTAaNode).InnerText
                                        End Select
                                    Next
                                    ' row2 advances once for each child node, whether or not any
                                    ' of that node's fields matched.
                                    row2 = row2 + 1
                                Next
                            End If
                        Case "TotalAmtNotTaxUsDTAALtcg"
                            ' The two treaty totals go straight into text boxes rather than into
                            ' grid cells.
                            txtLTCGNotChargeableTaxDTAA.Text = ChildNode.InnerText
                        Case "TotalAmtTaxUsDTAALtcg"
                            txtLTCGSpecialRateIndiaDTAA.Text = ChildNode.InnerText
                        Case "TotalLTCG"
                            ' The overall total is written both to row 87 of the grid and to
                            ' txtTotalLTCG, so both show the same text.
                            sprLTCG_Sheet1.Cells(87, coli).Text = ChildNode.InnerText
                            txtTotalLTCG.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
        ' The handlers run only after every element has been placed, with a new Object as sender
        ' and empty EventArgs. They see the imported cells, and their fixed order decides which
        ' one acts last. An error inside any of them is passed over, and the next handler still
        ' runs.
        Call btnLTCG1_Click(New Object, New System.EventArgs)
        Call btnLTCG2_Click(New Object, New System.EventArgs)
        Call btnLTCG31_Click(New Object, New System.EventArgs)
        Call btnLTCG4_Click(New Object, New System.EventArgs)
        Call btnLTCG51_Click(New Object, New System.EventArgs)
        Call btnLTCG6_Click(New Object, New System.EventArgs)
        Call btnLTCG7_Click(New Object, New System.EventArgs)
        Call btnLTCG8_Click(New Object, New System.EventArgs)
        Call btnLTCG9_Click(New Object, New System.EventArgs)
' Target of the early jump when the root element is missing. Reaching it that way skips the
' handler calls above it.
err_Renamed:
    End Sub
End Class
