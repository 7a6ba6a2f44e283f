' Copies the short-term capital gains section of an imported ITR6 XML return into the STCG
' spreadsheet on this form and its detail sheets. The single method finds the ShortTermCapGain
' element, walks its children, and dispatches on each element's name with the strVar prefix
' stripped. Most values go into fixed rows of column four of sprSTCG_Sheet1. Repeating detail
' blocks fill the sprSTCG1 to sprSTCG4 sheets, and the matching button-click handlers are then
' called directly so their own processing runs on the filled grids. Errors are suppressed
' throughout, so a missing or malformed node skips that assignment rather than stopping the
' import.
Imports System.Xml
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports SelriLia.clsFillCombo
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the element-name prefix: it is prepended in the XPath query and stripped from
    ''' names before matching. nsmgr resolves that prefix in the query. Cells are written in XML
    ''' document order, so later elements can depend on cells set by earlier ones.
    ''' </summary>
    Private Sub ImportShortTermCapGainForITR6(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i, j, k, l As Integer
        ' A runtime error, such as a DeductSec48 element with fewer than four children, makes
        ' execution continue at the next statement. That cell keeps its previous content, and the
        ' remaining siblings are still imported.
        On Error Resume Next
        ' Column holding every single-valued row of the main sheet.
        Dim colno As Integer = 4
        ' Column cursor for the equity/MF block only: it starts at colno and moves right as
        ' children of EquityMFonSTT are read.
        Dim AssetIdx As Integer = colno
        Dim level6 As XmlNode
        Dim s6 As XmlNode
        ' The leading "//" searches the whole document at any depth, and only the first matching
        ' element is used.
        Dim ShortTermCapGain As XmlNode = XmlDoc.SelectSingleNode(String.Concat("//", strVar, "ShortTermCapGain"), nsmgr)
        ' With no ShortTermCapGain element, the sheets are left exactly as they were.
        If ShortTermCapGain Is Nothing Then Exit Sub
        If ShortTermCapGain.HasChildNodes Then
            For i = 0 To ShortTermCapGain.ChildNodes.Count - 1
                level6 = ShortTermCapGain.ChildNodes(i)
                If Not level6 Is Nothing Then
                    ' Removing strVar lets the Case labels compare bare element names. Names that
                    ' match no label fall through with no effect.
                    Select Case level6.Name.Replace(strVar, "")
                        ' Sale of land or building fills rows 2 to 12 of column colno.
                        Case "SaleofLandBuild"
                            If level6.HasChildNodes Then
                                For j = 0 To level6.ChildNodes.Count - 1
                                    s6 = level6.ChildNodes(j)
                                    If Not s6 Is Nothing Then
                                        Select Case s6.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(2, colno).Value = Val(s6.InnerText)
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, colno).Value = Val(s6.InnerText)
                                            Case "FullConsideration50C"
                                                sprSTCG_Sheet1.Cells(4, colno).Value = Val(s6.InnerText)
                                            Case "DeductSec48"
                                                ' The four deduction parts are read by position, not
                                                ' by name, into rows 6 to 9. Reordered children in
                                                ' the XML would land in the wrong rows.
                                                sprSTCG_Sheet1.Cells(6, colno).Value = Val(s6.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(7, colno).Value = Val(s6.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(8, colno).Value = Val(s6.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(9, colno).Value = Val(s6.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, colno).Value = Val(s6.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                ' l counts every child of the exemption element, the
                                                ' grand total included, so each detail block reaches
                                                ' ImportCGDeduction with its position among all
                                                ' siblings.
                                                If s6.HasChildNodes Then
                                                    For l = 0 To s6.ChildNodes.Count - 1
                                                        Dim s7 As XmlNode = s6.ChildNodes(l)

                                                        Select Case s7.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprSTCG1_Sheet1, l, strVar, s7)
                                                            Case "ExemptionGrandTotal"
                                                                ' The row-11 cell becomes a button whose caption is
                                                                ' the total, or "Details" when the element is empty.
                                                                ' For example, "150000" gives caption and value
                                                                ' 150000, while an empty element gives caption
                                                                ' "Details" and value 0, since Val returns 0 for an
                                                                ' empty string.
                                                                Dim newTextCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If s7.InnerText = String.Empty Then
                                                                    newTextCellType.Text = "Details"
                                                                Else
                                                                    newTextCellType.Text = Val(s7.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(11, colno).CellType = newTextCellType

                                                                sprSTCG_Sheet1.Cells(11, colno).Value = Val(s7.InnerText)
                                                                ' The handler is called with Nothing as sender and
                                                                ' event arguments, after the total cell is set, so
                                                                ' it sees the imported figure.
                                                                btnSTCG1_Click(Nothing, Nothing)
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Row 11 is zero-filled only if no
                                                ' ExemptionGrandTotal was written earlier in this
                                                ' block. This relies on the exemption element
                                                ' preceding CapgainonAssets in the XML.
                                                If sprSTCG_Sheet1.Cells(11, colno).Text = "" Then sprSTCG_Sheet1.Cells(11, colno).Value = 0
                                                sprSTCG_Sheet1.Cells(12, colno).Value = Val(s6.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Slump sale takes its three children by position into rows 14 to 16.
                        Case "SlumpSaleInStcg"
                            sprSTCG_Sheet1.Cells(14, colno).Value = Val(level6.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, colno).Value = Val(level6.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, colno).Value = Val(level6.ChildNodes(2).InnerText)
                        ' Unlike the other branches, equity/MF data is spread across columns by
                        ' AssetIdx instead of being fixed at colno.
                        Case "EquityMFonSTT"
                            If level6.HasChildNodes Then
                                For j = 0 To level6.ChildNodes.Count - 1
                                    s6 = level6.ChildNodes(j)
                                    If Not s6 Is Nothing Then
                                        Select Case s6.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' Only this exact section code is shown as it
                                                ' stands. Any other value, including an empty one,
                                                ' is shown as "111A (For Others)".
                                                If s6.InnerText = "5AD1biip" Then
                                                    sprSTCG_Sheet1.Cells(17, AssetIdx).Text = s6.InnerText
                                                Else
                                                    sprSTCG_Sheet1.Cells(17, AssetIdx).Text = "111A (For Others)"
                                                End If
                                            ' Each detail block fills rows 18 to 26 of the current
                                            ' AssetIdx column.
                                            Case "EquityMFonSTTDtls"
                                                If s6.HasChildNodes Then
                                                    For k = 0 To s6.ChildNodes.Count - 1
                                                        Dim s7 As XmlNode = s6.ChildNodes(k)
                                                        Select Case s7.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(18, AssetIdx).Value = Val(s7.InnerText)
                                                            Case "DeductSec48"
                                                                sprSTCG_Sheet1.Cells(20, AssetIdx).Value = Val(s7.ChildNodes(0).InnerText)
                                                                sprSTCG_Sheet1.Cells(21, AssetIdx).Value = Val(s7.ChildNodes(1).InnerText)
                                                                sprSTCG_Sheet1.Cells(22, AssetIdx).Value = Val(s7.ChildNodes(2).InnerText)
                                                                sprSTCG_Sheet1.Cells(23, AssetIdx).Value = Val(s7.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(24, AssetIdx).Value = Val(s7.InnerText)
                                                            Case "LossSec94of7Or94of8"
                                                                ' Here the loss and capital gain values come from
                                                                ' the element's first child, whereas the NRI and
                                                                ' other-asset branches read the element's own text.
                                                                sprSTCG_Sheet1.Cells(25, AssetIdx).Value = Val(s7.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(26, AssetIdx).Value = Val(s7.ChildNodes(0).InnerText)
                                                        End Select

                                                    Next
                                                End If
                                        End Select
                                        ' AssetIdx advances after every non-null child, whatever
                                        ' its name. For example, MFSectionCode followed by
                                        ' EquityMFonSTTDtls puts the code in column 4 and the
                                        ' details in column 5. The cursor is never reset, so a
                                        ' second EquityMFonSTT element continues from where the
                                        ' first stopped.
                                        AssetIdx += 1
                                    End If
                                Next
                            End If
                        ' Two positional children fill rows 29 and 30.
                        Case "NRITransacSec48Dtl"
                            sprSTCG_Sheet1.Cells(29, colno).Value = Val(level6.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(30, colno).Value = Val(level6.ChildNodes(1).InnerText)
                        ' This branch uses the same layout as land and building, shifted to rows
                        ' 32 to 40, but has no exemption handling.
                        Case "NRISecur115AD"
                            If level6.HasChildNodes Then
                                For j = 0 To level6.ChildNodes.Count - 1
                                    s6 = level6.ChildNodes(j)
                                    If Not s6 Is Nothing Then
                                        Select Case s6.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(32, colno).Value = Val(s6.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(34, colno).Value = Val(s6.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(35, colno).Value = Val(s6.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(36, colno).Value = Val(s6.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(37, colno).Value = Val(s6.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(38, colno).Value = Val(s6.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(39, colno).Value = Val(s6.InnerText)
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(40, colno).Value = Val(s6.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Other assets mirror the land-and-building branch in rows 42 to 51. Their
                        ' exemption details go to sprSTCG2_Sheet1, and the grand total goes to row
                        ' 50.
                        Case "SaleOnOtherAssets"
                            If level6.HasChildNodes Then
                                For j = 0 To level6.ChildNodes.Count - 1
                                    s6 = level6.ChildNodes(j)
                                    If Not s6 Is Nothing Then
                                        Select Case s6.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(42, colno).Value = Val(s6.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(44, colno).Value = Val(s6.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(45, colno).Value = Val(s6.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(46, colno).Value = Val(s6.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(47, colno).Value = Val(s6.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(48, colno).Value = Val(s6.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(49, colno).Value = Val(s6.InnerText)
                                            ' Uses the same index-passing and button-cell handling
                                            ' as the row-11 exemption above, with btnSTCG2 as the
                                            ' follow-up handler.
                                            Case "ExemptionOrDednUs54"
                                                If s6.HasChildNodes Then
                                                    For l = 0 To s6.ChildNodes.Count - 1
                                                        Dim s7 As XmlNode = s6.ChildNodes(l)

                                                        Select Case s7.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprSTCG2_Sheet1, l, strVar, s7)
                                                            Case "ExemptionGrandTotal"
                                                                Dim newTextCellType As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If s7.InnerText = String.Empty Then
                                                                    newTextCellType.Text = "Details"
                                                                Else
                                                                    newTextCellType.Text = Val(s7.InnerText)
                                                                End If
                                                                sprSTCG_Sheet1.Cells(50, colno).CellType = newTextCellType

                                                                sprSTCG_Sheet1.Cells(50, colno).Value = Val(s7.InnerText)
                                                                btnSTCG2_Click(Nothing, Nothing)
                                                        End Select

                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' Same zero-fill rule as row 11: it applies only if
                                                ' no grand total was written earlier.
                                                If sprSTCG_Sheet1.Cells(50, colno).Text = "" Then sprSTCG_Sheet1.Cells(50, colno).Value = 0
                                                sprSTCG_Sheet1.Cells(51, colno).Value = Val(s6.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The flag is mapped to display text: "Y" becomes Yes, "N" becomes No, and
                        ' anything else, including empty, becomes NA.
                        Case "UnutilizedStcgFlag"
                            If level6.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(52, colno).Text = "Yes"
                            ElseIf level6.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(52, colno).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(52, colno).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            If level6.HasChildNodes Then
                                Dim t As XmlNode
                                Dim idx As Integer = 0
                                For j = 0 To level6.ChildNodes.Count - 1
                                    ' The sheet grows so that one row always stays beyond the last
                                    ' written row. With RowCount 3, rows 0 and 1 are written
                                    ' without growth, and at idx 2 RowCount becomes 4. Writing
                                    ' restarts at row 0, so existing rows beyond the imported
                                    ' count keep their old content.
                                    If idx >= sprSTCG3_Sheet1.RowCount - 1 Then sprSTCG3_Sheet1.RowCount += 1
                                    t = level6.ChildNodes(j)
                                    ' Each entry's five children are positional: the first three
                                    ' are copied as text and the last two as numbers.
                                    sprSTCG3_Sheet1.Cells(idx, 0).Text = t.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(idx, 1).Text = t.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(idx, 2).Text = t.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(idx, 3).Value = Val(t.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(idx, 4).Value = Val(t.ChildNodes(4).InnerText)
                                    idx += 1
                                Next
                                ' The handler runs once, after all unutilized-gain rows are in
                                ' place.
                                btnSTCG3_Click(Nothing, Nothing)
                            End If
                        Case "AmtDeemedStcg"
                            ' The sheet's change handler runs before row 54 is set. Row 54 is then
                            ' written from the XML, so the imported amount is what remains in that
                            ' cell.
                            sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(54, colno).Value = Val(level6.InnerText)
                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(55, colno).Value = Val(level6.InnerText)
                        Case "NRICgDTAA"
                            If level6.HasChildNodes Then
                                Dim t As XmlNode
                                Dim idx As Integer = 0
                                For j = 0 To level6.ChildNodes.Count - 1
                                    t = level6.ChildNodes(j)
                                    ' This sheet grows only when idx reaches RowCount, so unlike
                                    ' sprSTCG3 no spare row is kept after the last entry.
                                    If idx >= sprSTCG4_Sheet1.RowCount Then sprSTCG4_Sheet1.RowCount += 1
                                    ' Six positional children are read: the first five are copied
                                    ' as text, and only the sixth is converted to a number.
                                    sprSTCG4_Sheet1.Cells(idx, 0).Text = t.ChildNodes(0).InnerText
                                    sprSTCG4_Sheet1.Cells(idx, 1).Text = t.ChildNodes(1).InnerText
                                    sprSTCG4_Sheet1.Cells(idx, 2).Text = t.ChildNodes(2).InnerText
                                    sprSTCG4_Sheet1.Cells(idx, 3).Text = t.ChildNodes(3).InnerText
                                    sprSTCG4_Sheet1.Cells(idx, 4).Text = t.ChildNodes(4).InnerText
                                    sprSTCG4_Sheet1.Cells(idx, 5).Value = Val(t.ChildNodes(5).InnerText)
                                    idx += 1
                                Next
                                btnSTCG4_Click(Nothing, Nothing)
                            End If
                        Case "DeemedSTCGDeprAsset"
                            sprSTCG_Sheet1.Cells(56, colno).Value = Val(level6.InnerText)
                        ' The total is taken as stated in the XML into row 58. This method does
                        ' not recompute it from the rows above.
                        Case "TotalSTCG"
                            sprSTCG_Sheet1.Cells(58, colno).Value = Val(level6.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub

End Class
