' Loads one section of a parsed return XML into this form's grids, DataTables and text boxes.
' ImportSTCGFor23 finds the first element matching the given prefix and root name, then walks its
' direct children and matches each one by its name with the prefix removed. Each child of
' SaleofLandBuild gets its own column of sprSTCGLand_Sheet1, starting at column 4. Most other
' sections fill fixed rows of column 4 in sprSTCG_Sheet1, each NRICgDTAA entry becomes a row of
' sprSTCG4_Sheet1, and some totals go to text boxes. Repeating detail records become DataTable
' rows keyed by intAssesseeNo and strAY and labelled from the Tag of a summary cell, which then
' becomes a button showing a total or 'Details'. The grids, tables, their columns and the cell
' Tags must exist before the call, and nothing here clears earlier contents.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar has two jobs: it is part of the XPath query, and it is removed from every element
    ''' name before matching. nsmgr must resolve any prefix that the XPath uses. The sheets, tables
    ''' and text boxes are only added to or overwritten.
    ''' </summary>
    Private Sub ImportSTCGFor23(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'STCG
        On Error Resume Next
        ' c is the sprSTCG_Sheet1 column that every single-value section writes to. d holds the
        ' same column 4 and is used only for the equity FullConsideration cell.
        Dim c As Integer = 4
        Dim d As Integer = c
        Dim xmlNode As XmlNode, ch1Node As XmlNode
        ' k is the next sprSTCG4_Sheet1 row to fill. It is declared at method level, so a second
        ' NRICgDTAA element continues below the rows of the first instead of starting again at row
        ' 0.
        Dim LandCounter As Integer = 0, k As Integer = 0, pCtrl As Integer = 0


        ' The XPath searches the whole document for the first element whose qualified name is
        ' strVar followed by RootNodeName; for example, 'p:' and 'Root' give '//p:Root'. If the
        ' query throws, the error handler skips the assignment, xmlNode keeps its initial Nothing,
        ' and the next line exits.
        xmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlNode Is Nothing Then Exit Sub
        If (xmlNode.HasChildNodes = True) Then
            ' Only the root's direct children are examined at this level; each case below walks
            ' its own deeper levels.
            For i As Integer = 0 To xmlNode.ChildNodes.Count - 1 Step 1
                ch1Node = xmlNode.ChildNodes(i)
                If ch1Node IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, so
                    ' 'p:TotalSTCG' becomes 'TotalSTCG' and the cases can compare bare names. Any
                    ' name that matches no case, including text or comment nodes, is passed over.
                    Select Case ch1Node.Name.Replace(strVar, "")
                        ' Each child of SaleofLandBuild is one sale, shown in its own column j + 4
                        ' of sprSTCGLand_Sheet1. The first sale (j = 0) goes to column 4, the
                        ' second to column 5, and so on.
                        Case "SaleofLandBuild"
                            If ch1Node.HasChildNodes = True Then
                                For j As Integer = 0 To ch1Node.ChildNodes.Count - 1 Step 1
                                    Dim ch2Node As XmlNode
                                    ch2Node = ch1Node.ChildNodes(j)
                                    ' The sheet grows by one column just before that column is
                                    ' needed. With ColumnCount 5, j = 0 writes column 4 with no
                                    ' change, while j = 1 finds 5 >= 5 and raises ColumnCount to
                                    ' 6. SprLandWidth is called each time the sheet grows.
                                    If (j + 4) >= sprSTCGLand_Sheet1.ColumnCount Then
                                        With sprSTCGLand_Sheet1
                                            .ColumnCount = .ColumnCount + 1
                                            SprLandWidth(sprSTCGLand_Sheet1)
                                        End With
                                    End If
                                    If ch2Node IsNot Nothing Then
                                        ' Plain fields are written as text to fixed rows 2 to 4, 6
                                        ' to 10 and 12 of the sale's column. The two nested groups
                                        ' add DataTable rows labelled from the Tags of rows 11 and
                                        ' 13.
                                        For k1 As Int16 = 0 To (ch2Node.ChildNodes.Count - 1)
                                            Select Case ch2Node.ChildNodes(k1).Name.Replace(strVar, "")
                                                Case "FullConsideration"
                                                    sprSTCGLand_Sheet1.Cells(2, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "PropertyValuation"
                                                    sprSTCGLand_Sheet1.Cells(3, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "FullConsideration50C"
                                                    sprSTCGLand_Sheet1.Cells(4, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "AquisitCost"
                                                    sprSTCGLand_Sheet1.Cells(6, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "ImproveCost"
                                                    sprSTCGLand_Sheet1.Cells(7, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "ExpOnTrans"
                                                    sprSTCGLand_Sheet1.Cells(8, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "TotalDedn"
                                                    sprSTCGLand_Sheet1.Cells(9, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                Case "Balance"
                                                    sprSTCGLand_Sheet1.Cells(10, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                ' Each ExemptionOrDednUs54Dtls child becomes its own
                                                ' dtSTCG_LandDed row. The ExemptionGrandTotal child
                                                ' sets the row 11 summary cell of the same sale
                                                ' column.
                                                Case "ExemptionOrDednUs54"
                                                    Dim exempnode1 As XmlNode
                                                    exempnode1 = ch2Node.ChildNodes(k1)
                                                    For k11 As Int16 = 0 To exempnode1.ChildNodes.Count - 1
                                                        Select Case exempnode1.ChildNodes(k11).Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                Dim exemp1 As XmlNode
                                                                exemp1 = exempnode1.ChildNodes(k11)
                                                                Dim dtrow As DataRow
                                                                ' The row is labelled with the Tag of this sale's
                                                                ' row 11 cell. Col1 stores the one-based sale number
                                                                ' j + 1, so the first sale's exemptions carry Col1 =
                                                                ' 1 and map back to column 4.
                                                                dtrow = dtSTCG_LandDed.NewRow
                                                                dtrow("AssesseeNo") = intAssesseeNo
                                                                dtrow("AY") = strAY
                                                                dtrow("Description") = sprSTCGLand_Sheet1.Cells(11, j + 4).Tag
                                                                dtrow("Col1") = j + 1
                                                                ' Col2 and Col3 receive the section code and the
                                                                ' amount as raw text. A detail element with neither
                                                                ' field still adds a row with those columns unset.
                                                                For k12 As Integer = 0 To exemp1.ChildNodes.Count - 1
                                                                    Select Case exemp1.ChildNodes(k12).Name.Replace(strVar, "")
                                                                        Case "ExemptionSecCode"
                                                                            dtrow("Col2") = exemp1.ChildNodes(k12).InnerText
                                                                        Case "ExemptionAmount"
                                                                            dtrow("Col3") = exemp1.ChildNodes(k12).InnerText
                                                                    End Select
                                                                Next
                                                                dtrow("ITRType") = "ITR-3"
                                                                ' The row joins the table only after all of its
                                                                ' fields have been read.
                                                                dtSTCG_LandDed.Rows.Add(dtrow)
                                                            ' The summary cell becomes a button. An empty total
                                                            ' shows 'Details'; otherwise the button shows the
                                                            ' number parsed by Val, so '125000' shows 125000.
                                                            ' Val of an empty text is 0, so the cell's Value is
                                                            ' 0 in that case.
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCell3 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If exempnode1.ChildNodes(k11).InnerText = "" Then
                                                                    btnCell3.Text = "Details"
                                                                Else
                                                                    btnCell3.Text = Val(exempnode1.ChildNodes(k11).InnerText)
                                                                End If

                                                                ' Value is set before CellType. A new ButtonCellType
                                                                ' is created for each total, so no two cells are
                                                                ' given the same instance here.
                                                                sprSTCGLand_Sheet1.Cells(11, j + 4).Value = Val(exempnode1.ChildNodes(k11).InnerText)
                                                                sprSTCGLand_Sheet1.Cells(11, j + 4).CellType = btnCell3

                                                        End Select
                                                    Next
                                                Case "CapgainonAssets"
                                                    sprSTCGLand_Sheet1.Cells(12, j + 4).Text = ch2Node.ChildNodes(k1).InnerText
                                                ' Here one dtSTCG_Land row is made per
                                                ' TrnsfImmblPrprty element, before its details are
                                                ' read. Col1 = j + 1 links it to the sale column and
                                                ' Description comes from the row 13 Tag. Every
                                                ' TrnsfImmblPrprtyDtls child writes its fields into
                                                ' this same row, which is added once after the scan.
                                                Case "TrnsfImmblPrprty"
                                                    Dim CGNode_Land As XmlNode
                                                    Dim dtrow As DataRow
                                                    CGNode_Land = ch2Node.ChildNodes(k1)
                                                    dtrow = dtSTCG_Land.NewRow
                                                    dtrow("AssesseeNo") = intAssesseeNo
                                                    dtrow("AY") = strAY
                                                    dtrow("Description") = sprSTCGLand_Sheet1.Cells(13, j + 4).Tag
                                                    dtrow("Col1") = j + 1

                                                    For k9 As Int16 = 0 To CGNode_Land.ChildNodes.Count - 1
                                                        Select Case CGNode_Land.ChildNodes(k9).Name.Replace(strVar, "")
                                                            Case "TrnsfImmblPrprtyDtls"
                                                                Dim CGDtls_Land As XmlNode
                                                                CGDtls_Land = CGNode_Land.ChildNodes(k9)
                                                                ' NameOfBuyer, PANofBuyer, PercentageShare, Amount,
                                                                ' AddressOfProperty and PinCode go to Col2 to Col7
                                                                ' as raw text, without Val. The table's column types
                                                                ' decide the conversion, and a value that fails to
                                                                ' convert is skipped by the error handler.
                                                                For k10 As Integer = 0 To CGDtls_Land.ChildNodes.Count - 1
                                                                    Select Case CGDtls_Land.ChildNodes(k10).Name.Replace(strVar, "")
                                                                        Case "NameOfBuyer"
                                                                            dtrow("Col2") = CGDtls_Land.ChildNodes(k10).InnerText
                                                                        Case "PANofBuyer"
                                                                            dtrow("Col3") = CGDtls_Land.ChildNodes(k10).InnerText
                                                                        Case "PercentageShare"
                                                                            dtrow("Col4") = CGDtls_Land.ChildNodes(k10).InnerText
                                                                        Case "Amount"
                                                                            dtrow("Col5") = CGDtls_Land.ChildNodes(k10).InnerText
                                                                        Case "AddressOfProperty"
                                                                            dtrow("Col6") = CGDtls_Land.ChildNodes(k10).InnerText
                                                                        Case "PinCode"
                                                                            dtrow("Col7") = CGDtls_Land.ChildNodes(k10).InnerText
                                                                    End Select
                                                                Next
                                                        End Select
                                                    Next
                                                    dtrow("ITRType") = "ITR-3"
                                                    dtSTCG_Land.Rows.Add(dtrow)
                                            End Select
                                        Next

                                    End If

                                Next
                            End If
                        ' These three values pass through Val and are stored as numbers in rows 1
                        ' to 3 of column c. Empty or non-numeric text becomes 0, and Val stops at
                        ' the first character it cannot read, so '12,500' gives 12.
                        Case "SlumpSaleInStcg"
                            For k1 As Integer = 0 To (ch1Node.ChildNodes.Count - 1)
                                Select Case ch1Node.ChildNodes(k1).Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(1, c).Value = Val(ch1Node.ChildNodes(k1).InnerText)
                                    Case "NetWorthOfDivision"
                                        sprSTCG_Sheet1.Cells(2, c).Value = Val(ch1Node.ChildNodes(k1).InnerText)
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(3, c).Value = Val(ch1Node.ChildNodes(k1).InnerText)
                                End Select
                            Next
                        ' Each EquityMFonSTT child is either the section code or a details block.
                        ' All of them write to the single column c of sprSTCG_Sheet1, in rows 4 to
                        ' 13.
                        Case "EquityMFonSTT"
                            If ch1Node.HasChildNodes = True Then
                                For k2 As Integer = 0 To ch1Node.ChildNodes.Count - 1 Step 1
                                    Dim ch2Node As XmlNode
                                    ch2Node = ch1Node.ChildNodes(k2)
                                    If ch2Node IsNot Nothing Then
                                        Select Case ch2Node.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Row 4 shows a readable label for the code: '1A'
                                                ' and '5AD1biip' map to fixed texts, and any other
                                                ' code, including an empty one, blanks the cell.
                                                Select Case ch2Node.InnerText
                                                    Case "1A"
                                                        sprSTCG_Sheet1.Cells(4, c).Text = "111A (For Others)"
                                                    Case "5AD1biip"
                                                        sprSTCG_Sheet1.Cells(4, c).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                    Case Else
                                                        sprSTCG_Sheet1.Cells(4, c).Text = ""
                                                End Select
                                            Case "EquityMFonSTTDtls"
                                                If ch2Node.HasChildNodes = True Then
                                                    For l As Integer = 0 To ch2Node.ChildNodes.Count - 1 Step 1
                                                        Dim ch3Node As XmlNode
                                                        ch3Node = ch2Node.ChildNodes(l)
                                                        Select Case ch3Node.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' FullConsideration uses column d, which equals c,
                                                                ' so it lands in the same column as the rest of this
                                                                ' block.
                                                                sprSTCG_Sheet1.Cells(5, d).Text = ch3Node.InnerText
                                                            Case "DeductSec48"
                                                                ' DeductSec48 is a group whose four children fill
                                                                ' rows 7 to 10.
                                                                For m As Integer = 0 To ch3Node.ChildNodes.Count - 1 Step 1
                                                                    Select Case ch3Node.ChildNodes(m).Name.Replace(strVar, "")
                                                                        Case "AquisitCost"
                                                                            sprSTCG_Sheet1.Cells(7, c).Text = ch3Node.ChildNodes(m).InnerText
                                                                        Case "ImproveCost"
                                                                            sprSTCG_Sheet1.Cells(8, c).Text = ch3Node.ChildNodes(m).InnerText
                                                                        Case "ExpOnTrans"
                                                                            sprSTCG_Sheet1.Cells(9, c).Text = ch3Node.ChildNodes(m).InnerText
                                                                        Case "TotalDedn"
                                                                            sprSTCG_Sheet1.Cells(10, c).Text = ch3Node.ChildNodes(m).InnerText
                                                                    End Select
                                                                Next
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(11, c).Text = ch3Node.InnerText
                                                            Case "LossSec94of7Or94of8"
                                                                ' This reads the first child's InnerText. For an
                                                                ' element holding only text, that first child is the
                                                                ' text node, so the result equals the element's own
                                                                ' text.
                                                                sprSTCG_Sheet1.Cells(12, c).Text = ch3Node.ChildNodes(0).InnerText
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(13, c).Text = ch3Node.ChildNodes(0).InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRITransacSec48Dtl"
                            For k2 As Integer = 0 To ch1Node.ChildNodes.Count - 1 Step 1
                                Select Case ch1Node.ChildNodes(k2).Name.Replace(strVar, "")
                                    Case "NRItaxSTTPaid"
                                        ' Both NRI amounts are stored as raw strings through Value
                                        ' in rows 15 and 16. The slump sale values, by contrast,
                                        ' are converted with Val first.
                                        sprSTCG_Sheet1.Cells(15, c).Value = ch1Node.ChildNodes(k2).InnerText
                                    Case "NRItaxSTTNotPaid"
                                        sprSTCG_Sheet1.Cells(16, c).Value = ch1Node.ChildNodes(k2).InnerText
                                End Select
                            Next
                        ' NRISecur115AD and SaleOnOtherAssets share one layout, offset by 15 rows.
                        ' For example, FullValueConsdRecvUnqshr goes to row 19 here and row 34
                        ' below, and AquisitCost to row 25 here and row 40 below.
                        Case "NRISecur115AD"
                            If ch1Node.HasChildNodes = True Then
                                For k2 As Integer = 0 To ch1Node.ChildNodes.Count - 1 Step 1
                                    Dim ch2Node As XmlNode
                                    ch2Node = ch1Node.ChildNodes(k2)
                                    If ch2Node IsNot Nothing Then
                                        Select Case ch2Node.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(19, c).Text = ch2Node.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(20, c).Text = ch2Node.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(21, c).Text = ch2Node.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(22, c).Text = ch2Node.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(23, c).Text = ch2Node.InnerText
                                            Case "DeductSec48"
                                                ' The nested DeductSec48 children fill rows 25 to
                                                ' 28.
                                                For m As Integer = 0 To ch2Node.ChildNodes.Count - 1 Step 1
                                                    Select Case ch2Node.ChildNodes(m).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(25, c).Text = ch2Node.ChildNodes(m).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(26, c).Text = ch2Node.ChildNodes(m).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(27, c).Text = ch2Node.ChildNodes(m).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(28, c).Text = ch2Node.ChildNodes(m).InnerText
                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(29, c).Text = ch2Node.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(30, c).Text = ch2Node.InnerText
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(31, c).Text = ch2Node.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' This block repeats the NRISecur115AD layout 15 rows lower, in rows 34 to
                        ' 45. It adds rows 46 to 48 for DeemedStcgOnAssets, the exemption button
                        ' and CapgainonAssets.
                        Case "SaleOnOtherAssets"
                            If ch1Node.HasChildNodes = True Then
                                For k2 As Integer = 0 To ch1Node.ChildNodes.Count - 1 Step 1
                                    Dim ch2Node As XmlNode
                                    ch2Node = ch1Node.ChildNodes(k2)
                                    If ch2Node IsNot Nothing Then
                                        Select Case ch2Node.Name.Replace(strVar, "")
                                            Case "FullValueConsdRecvUnqshr"
                                                sprSTCG_Sheet1.Cells(34, c).Text = ch2Node.InnerText
                                            Case "FairMrktValueUnqshr"
                                                sprSTCG_Sheet1.Cells(35, c).Text = ch2Node.InnerText
                                            Case "FullValueConsdSec50CA"
                                                sprSTCG_Sheet1.Cells(36, c).Text = ch2Node.InnerText
                                            Case "FullValueConsdOthUnqshr"
                                                sprSTCG_Sheet1.Cells(37, c).Text = ch2Node.InnerText
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(38, c).Text = ch2Node.InnerText
                                            Case "DeductSec48"
                                                For m As Integer = 0 To ch2Node.ChildNodes.Count - 1 Step 1
                                                    Select Case ch2Node.ChildNodes(m).Name.Replace(strVar, "")
                                                        Case "AquisitCost"
                                                            sprSTCG_Sheet1.Cells(40, c).Text = ch2Node.ChildNodes(m).InnerText
                                                        Case "ImproveCost"
                                                            sprSTCG_Sheet1.Cells(41, c).Text = ch2Node.ChildNodes(m).InnerText
                                                        Case "ExpOnTrans"
                                                            sprSTCG_Sheet1.Cells(42, c).Text = ch2Node.ChildNodes(m).InnerText
                                                        Case "TotalDedn"
                                                            sprSTCG_Sheet1.Cells(43, c).Text = ch2Node.ChildNodes(m).InnerText

                                                    End Select
                                                Next
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(44, c).Text = ch2Node.InnerText
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(45, c).Text = ch2Node.InnerText
                                            Case "DeemedStcgOnAssets"
                                                sprSTCG_Sheet1.Cells(46, c).Text = ch2Node.InnerText
                                            ' Each ExemptionOrDednUs54Dtls child that has content
                                            ' becomes a dtSTCG_6FDed row labelled from the row 47
                                            ' Tag. No sale number is stored, so the section code
                                            ' and amount sit in Col1 and Col2. An empty details
                                            ' element adds no row.
                                            Case "ExemptionOrDednUs54"
                                                If ch2Node.HasChildNodes = True Then
                                                    Dim exemp1 As XmlNode
                                                    For k11 As Integer = 0 To ch2Node.ChildNodes.Count - 1
                                                        exemp1 = ch2Node.ChildNodes(k11)
                                                        Select Case exemp1.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                If exemp1.HasChildNodes = True Then
                                                                    Dim dtrow As DataRow
                                                                    dtrow = dtSTCG_6FDed.NewRow
                                                                    dtrow("AssesseeNo") = intAssesseeNo
                                                                    dtrow("AY") = strAY
                                                                    dtrow("Description") = sprSTCG_Sheet1.Cells(47, c).Tag
                                                                    For k12 As Int16 = 0 To exemp1.ChildNodes.Count - 1
                                                                        Select Case exemp1.ChildNodes(k12).Name.Replace(strVar, "")
                                                                            Case "ExemptionSecCode"
                                                                                dtrow("Col1") = exemp1.ChildNodes(k12).InnerText
                                                                            Case "ExemptionAmount"
                                                                                dtrow("Col2") = exemp1.ChildNodes(k12).InnerText
                                                                        End Select
                                                                    Next
                                                                    dtrow("ITRType") = "ITR-3"
                                                                    dtSTCG_6FDed.Rows.Add(dtrow)
                                                                End If
                                                            Case "ExemptionGrandTotal"
                                                                Dim btnCell3 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                ' Row 47 becomes a button in the same way as the
                                                                ' land sale total: an empty total shows 'Details'
                                                                ' and stores a Value of 0.
                                                                If exemp1.InnerText = "" Then
                                                                    btnCell3.Text = "Details"
                                                                Else
                                                                    btnCell3.Text = Val(exemp1.InnerText)
                                                                End If

                                                                sprSTCG_Sheet1.Cells(47, c).Value = Val(exemp1.InnerText)
                                                                sprSTCG_Sheet1.Cells(47, c).CellType = btnCell3

                                                        End Select
                                                    Next
                                                End If

                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(48, c).Text = ch2Node.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' Row 49 shows the flag as text: 'Y' gives Yes, 'N' gives No, and any
                            ' other value, including an empty element, gives NA.
                            If ch1Node.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(49, c).Text = "Yes"
                            ElseIf ch1Node.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(49, c).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(49, c).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            If ch1Node.HasChildNodes = True Then
                                Dim montotal As Double = 0
                                Dim nodeStcg As XmlNode
                                ' Each child becomes one dtSTCG_DeemedCG row, even if none of its
                                ' fields match. montotal adds up the Val of each AmtUnutilized, so
                                ' entries of '5000' and '2500' give 7500.
                                For k2 As Integer = 0 To ch1Node.ChildNodes.Count - 1 Step 1
                                    nodeStcg = ch1Node.ChildNodes(k2)
                                    Dim dtrow As DataRow
                                    dtrow = dtSTCG_DeemedCG.NewRow
                                    dtrow("AssesseeNo") = intAssesseeNo
                                    dtrow("AY") = strAY
                                    ' Description comes from the row 50 Tag, the same cell that
                                    ' later shows the total as a button.
                                    dtrow("Description") = sprSTCG_Sheet1.Cells(50, c).Tag
                                    For l As Integer = 0 To nodeStcg.ChildNodes.Count - 1 Step 1
                                        Select Case nodeStcg.ChildNodes(l).Name.Replace(strVar, "")
                                            Case "PrvYrInWhichAsstTrnsfrd"
                                                dtrow("Col1") = nodeStcg.ChildNodes(l).InnerText
                                            Case "SectionClmd"
                                                dtrow("Col2") = nodeStcg.ChildNodes(l).InnerText
                                            Case "YrInWhichAssetAcq"
                                                dtrow("Col3") = nodeStcg.ChildNodes(l).InnerText
                                            Case "AmtUtilized"
                                                dtrow("Col4") = nodeStcg.ChildNodes(l).InnerText
                                            Case "AmtUnutilized"
                                                dtrow("Col5") = nodeStcg.ChildNodes(l).InnerText
                                                montotal = montotal + Val(nodeStcg.ChildNodes(l).InnerText)
                                        End Select
                                    Next
                                    dtrow("ITRType") = "ITR-3"
                                    dtSTCG_DeemedCG.Rows.Add(dtrow)
                                Next
                                Dim btnCell3 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                ' A zero total shows a 'Details' button and leaves row 50's Value
                                ' as it was. Otherwise both the button text and the Value become
                                ' the total, for example 7500. Entries whose AmtUnutilized values
                                ' are all empty or zero also take the 'Details' branch, although
                                ' their rows were still added above.
                                If montotal = 0 Then
                                    btnCell3.Text = "Details"
                                    sprSTCG_Sheet1.Cells(50, c).CellType = btnCell3
                                Else
                                    btnCell3.Text = montotal
                                    sprSTCG_Sheet1.Cells(50, c).Value = montotal
                                    sprSTCG_Sheet1.Cells(50, c).CellType = btnCell3
                                End If
                            End If
                        ' The two deemed gain amounts and the four pass-through amounts are copied
                        ' as text to rows 51 to 56.
                        Case "AmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(51, c).Text = ch1Node.InnerText
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(52, c).Text = ch1Node.InnerText
                        Case "PassThrIncNatureSTCG"
                            sprSTCG_Sheet1.Cells(53, c).Text = ch1Node.InnerText
                        Case "PassThrIncNatureSTCG15Per"
                            sprSTCG_Sheet1.Cells(54, c).Text = ch1Node.InnerText
                        Case "PassThrIncNatureSTCG30Per"
                            sprSTCG_Sheet1.Cells(55, c).Text = ch1Node.InnerText
                        Case "PassThrIncNatureSTCGAppRate"
                            sprSTCG_Sheet1.Cells(56, c).Text = ch1Node.InnerText
                        ' Each child of NRICgDTAA is one sprSTCG4_Sheet1 row at index k.
                        Case "NRICgDTAA"
                            If ch1Node.HasChildNodes = True Then
                                For k11 As Integer = 0 To (ch1Node.ChildNodes.Count - 1)
                                    Dim ch3Node As XmlNode
                                    ch3Node = (ch1Node.ChildNodes(k11))
                                    ' A row is added only when k reaches RowCount, so existing
                                    ' rows are filled first. With RowCount 1, the first entry uses
                                    ' row 0, and the second raises RowCount to 2 before writing
                                    ' row 1.
                                    If k >= sprSTCG4_Sheet1.RowCount Then
                                        With sprSTCG4_Sheet1
                                            .RowCount = .RowCount + 1
                                        End With
                                    End If
                                    For l As Integer = 0 To (ch3Node.ChildNodes.Count - 1)
                                        Dim ch2Node As XmlNode
                                        ch2Node = (ch3Node.ChildNodes(l))

                                        ' ch2Node is the same node as ch3Node.ChildNodes(l), so
                                        ' each cell reads the current field. DTAAamt goes to
                                        ' column 0 and the other fields to columns 1 to 9.
                                        Select Case ch2Node.Name.Replace(strVar, "")
                                            Case "ItemNoincl"
                                                sprSTCG4_Sheet1.Cells(k, 1).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "CountryName"
                                                sprSTCG4_Sheet1.Cells(k, 2).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "CountryCode"
                                                sprSTCG4_Sheet1.Cells(k, 3).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "DTAAarticle"
                                                sprSTCG4_Sheet1.Cells(k, 4).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "RateAsPerTreaty"
                                                sprSTCG4_Sheet1.Cells(k, 5).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "TaxRescertifiedFlag"
                                                ' Only 'Y' maps to Yes; any other value, including
                                                ' an empty one, shows No.
                                                sprSTCG4_Sheet1.Cells(k, 6).Text = IIf(ch3Node.ChildNodes(l).InnerText = "Y", "Yes", "No")
                                            Case "SecITAct"
                                                sprSTCG4_Sheet1.Cells(k, 7).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "RateAsPerITAct"
                                                sprSTCG4_Sheet1.Cells(k, 8).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "DTAAamt"
                                                sprSTCG4_Sheet1.Cells(k, 0).Text = ch3Node.ChildNodes(l).InnerText
                                            Case "ApplicableRate"
                                                sprSTCG4_Sheet1.Cells(k, 9).Text = ch3Node.ChildNodes(l).InnerText
                                        End Select
                                    Next
                                    ' k advances once per child even when no field matched, which
                                    ' keeps one grid row per entry.
                                    k = k + 1
                                Next
                            End If
                        ' These totals go to form text boxes. TotalSTCG is also copied into row 58
                        ' of column c, so the grid and the text box show the same figure.
                        Case "TotalAmtNotTaxUsDTAAStcg"
                            txtSTCGNotChargeableToTaxDTAA.Text = ch1Node.InnerText
                        Case "TotalAmtTaxUsDTAAStcg"
                            txtSTCGSpecialRateIndiaDTAA.Text = ch1Node.InnerText
                        Case "TotalSTCG"
                            txtTotalSTCG.Text = ch1Node.InnerText
                            sprSTCG_Sheet1.Cells(58, c).Text = ch1Node.InnerText
                    End Select

                End If
            Next
        End If

        'END STCG

    End Sub
End Class
