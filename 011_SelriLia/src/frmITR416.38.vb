' Copies a short-term capital gains section from an XML return document into this form's
' spreadsheets. ImportShortTermCapGainFor23 finds the section's root element and walks its direct
' children. For each child it strips the prefix from the element name and writes the value into
' fixed rows of sprSTCG_Sheet1. Exemption detail entries go through ImportCGDeduction into
' sprSTCG1_Sheet1 or sprSTCG2_Sheet1, and list entries are appended to sprSTCG3_Sheet1 and
' sprSTCG4_Sheet1 using row counters that persist across the whole walk. Once the walk is done,
' the change handlers of those two sheets run so they see the rows just loaded.
Imports BLL
Imports DAL
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the element prefix. It is prepended to RootNodeName for the XPath search and
    ''' removed from every element name before matching, so each Select Case below compares bare
    ''' names such as "BalanceCG". XmlDoc and nsmgr are only read here, and the results land in the
    ''' form's controls.
    ''' </summary>
    Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' When a statement fails, for example reading InnerText from ChildNodes(3) of an element
        ' that has only two children, execution moves to the next statement. A malformed entry
        ' therefore leaves only its own cells unset instead of stopping the import.
        On Error Resume Next
        ' Column 4 of sprSTCG_Sheet1 receives every single-valued field, and intCount never
        ' changes in this method. intCount2 starts at the same column but moves one column right
        ' after each equity fund detail block.
        Dim intCount As Integer = 4
        Dim intCount2 As Integer = intCount
        Dim ChildNode As Xml.XmlNode, GrandChildNode As Xml.XmlNode
        ' intSpecialIncomeRow is the next free row on sprSTCG4_Sheet1 for NRICgDTAA entries,
        ' starting at row 0.
        Dim intSpecialIncomeRow As Integer = 0
        Dim intUnAbsorbedRow As Integer = 0
        ' intRow is shared by the UnutilizedCg and UnutilizedCgConst branches. Entries from the
        ' second branch therefore continue below those of the first instead of overwriting them.
        Dim intRow As Integer = 0

        ' The "//" axis matches anywhere in the document and only the first match is used. nsmgr
        ' must map the prefix carried in strVar for the query to resolve.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' If the section is absent the method returns before the change handlers at the end, so
        ' the sheets are left exactly as they were.
        If ChildNode Is Nothing Then Exit Sub

        If ChildNode.HasChildNodes Then

            For i = 0 To ChildNode.ChildNodes.Count - 1
                GrandChildNode = ChildNode.ChildNodes(i)

                If Not GrandChildNode Is Nothing Then
                    ' Children whose names match no case are skipped silently. Only direct
                    ' children of the root are dispatched here; deeper elements are handled inside
                    ' each case.
                    Select Case GrandChildNode.Name.Replace(strVar, "")
                        ' Land and building sale fields fill rows 2 to 12 of the fixed column.
                        Case "SaleofLandBuild"

                            If GrandChildNode.HasChildNodes Then
                                Dim gg As System.Xml.XmlNode
                                For gu = 0 To GrandChildNode.ChildNodes.Count - 1
                                    gg = GrandChildNode.ChildNodes(gu)
                                    If gg Is Nothing Then Continue For

                                    Select Case gg.Name.Replace(strVar, "")
                                        Case "FullConsideration"
                                            sprSTCG_Sheet1.Cells(2, intCount).Text = gg.InnerText
                                        Case "PropertyValuation"
                                            sprSTCG_Sheet1.Cells(3, intCount).Text = gg.InnerText
                                        Case "FullConsideration50C"
                                            sprSTCG_Sheet1.Cells(4, intCount).Text = gg.InnerText
                                        Case "DeductSec48"
                                            ' The four deduction values are read by position, not
                                            ' by name, into rows 6 to 9. Their order in the XML
                                            ' decides which row each value lands in.
                                            sprSTCG_Sheet1.Cells(6, intCount).Text = gg.ChildNodes(0).InnerText
                                            sprSTCG_Sheet1.Cells(7, intCount).Text = gg.ChildNodes(1).InnerText
                                            sprSTCG_Sheet1.Cells(8, intCount).Text = gg.ChildNodes(2).InnerText
                                            sprSTCG_Sheet1.Cells(9, intCount).Text = gg.ChildNodes(3).InnerText
                                        Case "BalanceCG"
                                            sprSTCG_Sheet1.Cells(10, intCount).Text = gg.InnerText
                                        ' Each detail entry's row on sprSTCG1_Sheet1 is its child
                                        ' index r, so sibling elements also use up indices. With
                                        ' details at positions 0 and 1 and the grand total at 2,
                                        ' the details land in rows 0 and 1.
                                        Case "ExemptionOrDednUs54"
                                            If gg.HasChildNodes Then
                                                Dim g3 As System.Xml.XmlNode
                                                For r = 0 To gg.ChildNodes.Count - 1
                                                    g3 = gg.ChildNodes(r)

                                                    Select Case g3.Name.Replace(strVar, "")
                                                        Case "ExemptionOrDednUs54Dtls"
                                                            ImportCGDeduction(sprSTCG1_Sheet1, r, strVar, g3)
                                                        Case "ExemptionGrandTotal"
                                                            ' Row 11 becomes a button cell that shows the total,
                                                            ' or "Details" when the total is empty. Its Value
                                                            ' comes from Val, so "12500" gives the caption
                                                            ' "12500" and the value 12500, while "" gives the
                                                            ' caption "Details" and the value 0.
                                                            Dim cellbtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                            If g3.InnerText = "" Then
                                                                cellbtn.Text = "Details"
                                                            Else
                                                                cellbtn.Text = Val(g3.InnerText)
                                                            End If
                                                            sprSTCG_Sheet1.Cells(11, intCount).Value = Val(g3.InnerText)
                                                            sprSTCG_Sheet1.Cells(11, intCount).CellType = cellbtn

                                                    End Select
                                                Next
                                            End If

                                        Case "CapgainonAssets"
                                            ' This relies on ExemptionOrDednUs54 coming before
                                            ' CapgainonAssets in the XML. If no exemption total
                                            ' was written, row 11 is set to 0 so it is not left
                                            ' blank.
                                            If sprSTCG_Sheet1.Cells(11, intCount).Text = "" Then
                                                sprSTCG_Sheet1.Cells(11, intCount).Value = 0
                                            End If
                                            sprSTCG_Sheet1.Cells(12, intCount).Text = gg.InnerText

                                    End Select
                                Next
                            End If

                        Case "SlumpSaleInStcg"
                            ' The three slump sale values are positional children in rows 14 to
                            ' 16. Val turns text that is not numeric into 0, and it keeps only the
                            ' leading number, so "12abc" becomes 12.
                            sprSTCG_Sheet1.Cells(14, intCount).Value = Val(GrandChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, intCount).Value = Val(GrandChildNode.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, intCount).Value = Val(GrandChildNode.ChildNodes(2).InnerText)

                        ' Equity and mutual fund entries use column intCount2 instead of the fixed
                        ' column. The counter is not reset between separate EquityMFonSTT
                        ' elements, so repeated blocks spread across columns 4, 5 and onward.
                        Case "EquityMFonSTT"
                            If GrandChildNode.HasChildNodes Then
                                Dim g4 As System.Xml.XmlNode
                                For u = 0 To GrandChildNode.ChildNodes.Count - 1
                                    g4 = GrandChildNode.ChildNodes(u)
                                    If g4 Is Nothing Then Continue For

                                    Select Case g4.Name.Replace(strVar, "")
                                        Case "MFSectionCode"
                                            ' Only the two known section codes get a label. Any
                                            ' other code, including an empty one, blanks row 17.
                                            Select Case g4.InnerText
                                                Case "1A"
                                                    sprSTCG_Sheet1.Cells(17, intCount2).Text = "111A (For Others)"
                                                Case "5AD1biip"
                                                    sprSTCG_Sheet1.Cells(17, intCount2).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                                Case Else
                                                    sprSTCG_Sheet1.Cells(17, intCount2).Text = ""
                                            End Select
                                        ' Detail fields fill rows 18 to 26 of the current
                                        ' intCount2 column. The LossSec94of7Or94of8 and
                                        ' CapgainonAssets values come from each element's first
                                        ' child, not from the element's own text.
                                        Case "EquityMFonSTTDtls"
                                            If g4.HasChildNodes Then
                                                Dim g5 As System.Xml.XmlNode
                                                For a = 0 To g4.ChildNodes.Count - 1
                                                    g5 = g4.ChildNodes(a)

                                                    Select Case g5.Name.Replace(strVar, "")
                                                        Case "FullConsideration"
                                                            sprSTCG_Sheet1.Cells(18, intCount2).Text = g5.InnerText
                                                        Case "DeductSec48"
                                                            sprSTCG_Sheet1.Cells(20, intCount2).Text = g5.ChildNodes(0).InnerText
                                                            sprSTCG_Sheet1.Cells(21, intCount2).Text = g5.ChildNodes(1).InnerText
                                                            sprSTCG_Sheet1.Cells(22, intCount2).Text = g5.ChildNodes(2).InnerText
                                                            sprSTCG_Sheet1.Cells(23, intCount2).Text = g5.ChildNodes(3).InnerText
                                                        Case "BalanceCG"
                                                            sprSTCG_Sheet1.Cells(24, intCount2).Text = g5.InnerText
                                                        Case "LossSec94of7Or94of8"
                                                            sprSTCG_Sheet1.Cells(25, intCount2).Text = g5.ChildNodes(0).InnerText

                                                        Case "CapgainonAssets"
                                                            sprSTCG_Sheet1.Cells(26, intCount2).Text = g5.ChildNodes(0).InnerText


                                                    End Select

                                                Next
                                                ' Advancing only after a detail block that has
                                                ' children means a section code that comes before
                                                ' its details shares their column. For example, code
                                                ' and details both go to column 4, and the next
                                                ' block's code and details go to column 5.
                                                intCount2 = intCount2 + 1
                                            End If

                                    End Select
                                Next
                            End If

                        Case "NRITransacSec48Dtl"
                            ' Both NRI transaction values are positional children, stored as text
                            ' values in rows 29 and 30.
                            sprSTCG_Sheet1.Cells(29, intCount).Value = GrandChildNode.ChildNodes(0).InnerText
                            sprSTCG_Sheet1.Cells(30, intCount).Value = GrandChildNode.ChildNodes(1).InnerText

                        Case "NRISecur115AD"
                            ' Non-resident securities fields fill rows 32 to 40, using the same
                            ' layout as the other asset blocks: consideration, then four deduction
                            ' rows, balance, loss and gain.
                            If GrandChildNode.HasChildNodes Then
                                Dim g6 As System.Xml.XmlNode
                                For s As Integer = 0 To GrandChildNode.ChildNodes.Count - 1
                                    g6 = GrandChildNode.ChildNodes(s)

                                    If g6 Is Nothing Then Continue For

                                    Select Case g6.Name.Replace(strVar, "")
                                        Case "FullConsideration"
                                            sprSTCG_Sheet1.Cells(32, intCount).Text = g6.InnerText
                                        Case "DeductSec48"
                                            sprSTCG_Sheet1.Cells(34, intCount).Text = g6.ChildNodes(0).InnerText
                                            sprSTCG_Sheet1.Cells(35, intCount).Text = g6.ChildNodes(1).InnerText
                                            sprSTCG_Sheet1.Cells(36, intCount).Text = g6.ChildNodes(2).InnerText
                                            sprSTCG_Sheet1.Cells(37, intCount).Text = g6.ChildNodes(3).InnerText

                                        Case "BalanceCG"
                                            sprSTCG_Sheet1.Cells(38, intCount).Text = g6.InnerText
                                        Case "LossSec94of7Or94of8"
                                            sprSTCG_Sheet1.Cells(39, intCount).Text = g6.InnerText
                                        Case "CapgainonAssets"
                                            sprSTCG_Sheet1.Cells(40, intCount).Text = g6.InnerText
                                    End Select
                                Next
                            End If

                        Case "SaleOnOtherAssets"
                            ' Other asset sales fill rows 42 to 52. Their exemption detail entries
                            ' go to sprSTCG2_Sheet1 instead of sprSTCG1_Sheet1.
                            If GrandChildNode.HasChildNodes Then
                                Dim g7 As System.Xml.XmlNode
                                For v = 0 To GrandChildNode.ChildNodes.Count - 1
                                    g7 = GrandChildNode.ChildNodes(v)

                                    If g7 Is Nothing Then Continue For

                                    Select Case g7.Name.Replace(strVar, "")
                                        Case "FullConsideration"
                                            sprSTCG_Sheet1.Cells(42, intCount).Text = g7.InnerText
                                        Case "DeductSec48"
                                            sprSTCG_Sheet1.Cells(44, intCount).Text = g7.ChildNodes(0).InnerText
                                            sprSTCG_Sheet1.Cells(45, intCount).Text = g7.ChildNodes(1).InnerText
                                            sprSTCG_Sheet1.Cells(46, intCount).Text = g7.ChildNodes(2).InnerText
                                            sprSTCG_Sheet1.Cells(47, intCount).Text = g7.ChildNodes(3).InnerText

                                        Case "BalanceCG"
                                            sprSTCG_Sheet1.Cells(48, intCount).Text = g7.InnerText
                                        Case "LossSec94of7Or94of8"
                                            sprSTCG_Sheet1.Cells(49, intCount).Text = g7.InnerText
                                        Case "DeemedStcgOnAssets"
                                            sprSTCG_Sheet1.Cells(50, intCount).Text = g7.InnerText

                                        Case "ExemptionOrDednUs54"
                                            If g7.HasChildNodes Then
                                                Dim g8 As System.Xml.XmlNode
                                                For m = 0 To g7.ChildNodes.Count - 1
                                                    g8 = g7.ChildNodes(m)

                                                    Select Case g8.Name.Replace(strVar, "")
                                                        Case "ExemptionOrDednUs54Dtls"
                                                            ImportCGDeduction(sprSTCG2_Sheet1, m, strVar, g8)

                                                        Case "ExemptionGrandTotal"
                                                            Dim cellbtn As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                            If g8.InnerText = "" Then
                                                                cellbtn.Text = "Details"
                                                            Else
                                                                cellbtn.Text = Val(g8.InnerText)
                                                            End If
                                                            sprSTCG_Sheet1.Cells(51, intCount).Value = Val(g8.InnerText)
                                                            sprSTCG_Sheet1.Cells(51, intCount).CellType = cellbtn

                                                    End Select
                                                Next
                                            End If

                                        Case "CapgainonAssets"
                                            ' As with land and buildings, a blank exemption total
                                            ' in row 51 is replaced with 0 when the gain value
                                            ' arrives after it.
                                            If sprSTCG_Sheet1.Cells(51, intCount).Text = "" Then
                                                sprSTCG_Sheet1.Cells(51, intCount).Value = 0
                                            End If
                                            sprSTCG_Sheet1.Cells(52, intCount).Text = g7.InnerText

                                    End Select
                                Next
                            End If

                        Case "UnutilizedStcgFlag"
                            ' Only "Y" and "N" map to Yes and No. Any other text, including an
                            ' empty element, shows "NA".
                            If GrandChildNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(53, intCount).Text = "Yes"
                            ElseIf GrandChildNode.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(53, intCount).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(53, intCount).Text = "NA"
                            End If

                        Case "UnutilizedCg"
                            ' Each child is one five-field entry written to row intRow. The first
                            ' three fields are copied as text and the last two are converted with
                            ' Val.
                            If GrandChildNode.HasChildNodes Then
                                Dim g9 As System.Xml.XmlNode
                                For w = 0 To GrandChildNode.ChildNodes.Count - 1
                                    g9 = GrandChildNode.ChildNodes(w)

                                    sprSTCG3_Sheet1.Cells(intRow, 0).Text = g9.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(intRow, 1).Text = g9.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(intRow, 2).Text = g9.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(intRow, 3).Value = Val(g9.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(intRow, 4).Value = Val(g9.ChildNodes(4).InnerText)
                                    intRow += 1

                                Next
                            End If
                        Case "UnutilizedCgConst"
                            If GrandChildNode.HasChildNodes Then
                                Dim g9 As System.Xml.XmlNode
                                For x = 0 To GrandChildNode.ChildNodes.Count - 1
                                    g9 = GrandChildNode.ChildNodes(x)

                                    ' The sheet grows one row at a time, just before a write would
                                    ' fall past the last row. For example, with RowCount 3 and
                                    ' intRow 3, RowCount becomes 4 and the entry goes into row 3.
                                    If intRow >= sprSTCG3_Sheet1.RowCount Then
                                        sprSTCG3_Sheet1.RowCount += 1
                                    End If
                                    sprSTCG3_Sheet1.Cells(intRow, 0).Text = g9.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(intRow, 1).Text = g9.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(intRow, 2).Text = g9.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(intRow, 3).Value = Val(g9.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(intRow, 4).Value = Val(g9.ChildNodes(4).InnerText)
                                    intRow += 1

                                Next
                            End If
                        Case "AmtDeemedStcg"
                            ' The sprSTCG3_Change handler runs on the entries loaded so far, and
                            ' afterwards row 55 is set from the XML. The XML value is therefore
                            ' what stays in row 55 at this point.
                            sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(55, intCount).Text = GrandChildNode.InnerText

                        Case "TotalAmtDeemedStcg"
                            sprSTCG_Sheet1.Cells(56, intCount).Text = GrandChildNode.InnerText

                        Case "NRICgDTAA"
                            ' Each child is a six-field entry appended at intSpecialIncomeRow,
                            ' growing sprSTCG4_Sheet1 as needed. Only the last field is converted
                            ' with Val, and the first five are kept as text.
                            If GrandChildNode.HasChildNodes Then
                                Dim g10 As System.Xml.XmlNode
                                For z = 0 To GrandChildNode.ChildNodes.Count - 1
                                    g10 = GrandChildNode.ChildNodes(z)
                                    If intSpecialIncomeRow >= sprSTCG4_Sheet1.RowCount Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    sprSTCG4_Sheet1.Cells(intSpecialIncomeRow, 0).Text = g10.ChildNodes(0).InnerText
                                    sprSTCG4_Sheet1.Cells(intSpecialIncomeRow, 1).Text = g10.ChildNodes(1).InnerText
                                    sprSTCG4_Sheet1.Cells(intSpecialIncomeRow, 2).Text = g10.ChildNodes(2).InnerText
                                    sprSTCG4_Sheet1.Cells(intSpecialIncomeRow, 3).Text = g10.ChildNodes(3).InnerText
                                    sprSTCG4_Sheet1.Cells(intSpecialIncomeRow, 4).Text = g10.ChildNodes(4).InnerText
                                    sprSTCG4_Sheet1.Cells(intSpecialIncomeRow, 5).Value = Val(g10.ChildNodes(5).InnerText)
                                    intSpecialIncomeRow += 1

                                Next
                            End If
                        Case "TotalSTCG"
                            ' The total is shown both in the form's text box and in row 58 of the
                            ' fixed column, copied as text without conversion.
                            Me.txtTotalSTCG.Text = GrandChildNode.InnerText
                            sprSTCG_Sheet1.Cells(58, intCount).Text = GrandChildNode.InnerText
                    End Select
                End If
            Next
        End If
        ' These run once, after every child has been processed, with no sender or event arguments,
        ' so the two sheets' handlers see the complete set of loaded rows.
        sprSTCG3_Change(Nothing, Nothing)
        sprSTCG4_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Writes one exemption detail entry into row Row of the given sheet: the section code goes to
    ''' column 0 and the amount to column 1. Children are matched by name with the prefix removed,
    ''' so their order does not matter and unrecognised children are ignored. A Nothing node, or one
    ''' with no children, leaves the row unchanged.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As System.Xml.XmlNode)
        On Error Resume Next
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes Then
            Dim ChildNode As System.Xml.XmlNode
            For i = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)

                If Not ChildNode Is Nothing Then

                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = ChildNode.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = ChildNode.InnerText

                    End Select
                End If
            Next
        End If
    End Sub

End Class
