' Reads a capital-gains section of an XML return into the form's spread grids. The method finds
' one root element and walks its children, matching each name after removing the prefix text
' strVar. Most values go into column 4 of sprSTCG_Sheet1 at fixed row numbers. Deduction detail
' lines go to sprSTCG1 or sprSTCG2 through ImportCGDeduction, and carried-forward and treaty lists
' go to sprSTCG3 and sprSTCG4. After the walk, the change handlers of those two sheets run so the
' grids update from the rows just written.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Partial Public Class frmITR4
	Inherits System.Windows.Forms.Form
	Private Sub ImportShortTermCapGainFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any error goes to the next statement. A child that a positional read expects but cannot
        ' find (for example ChildNodes(3) on a node with three children) makes InnerText fail, so
        ' only that cell is skipped and the import goes on.
        On Error Resume Next
        ' Column that receives every single-value field in the main sheet.
        Dim CellCount As Integer = 4
        ' Separate column counter for the EquityMFonSTT blocks. It moves one column right after
        ' each details block, so repeated blocks fill columns 4, 5, 6 and so on.
        Dim CellCount1 As Integer = CellCount
        Dim p As XmlNode, ch As XmlNode
        ' RowNo is shared by the UnutilizedCg and UnutilizedCgConst branches, so rows from the
        ' second list are added below rows from the first and do not overwrite them.
        Dim RowNo As Integer = 0
        Dim cgRow As Integer = 0
        ' Next free row in sprSTCG4_Sheet1 for NRICgDTAA entries.
        Dim cgRow2 As Integer = 0
        ' The XPath "//" finds the first element with this prefixed name anywhere in the document.
        ' nsmgr must define the prefix that strVar carries, or the query cannot resolve it.
        p = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If p Is Nothing Then Exit Sub
        If p.HasChildNodes = True Then
            For i As Integer = 0 To p.ChildNodes.Count - 1
                ch = p.ChildNodes(i)
                If ch Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar in the name, not only the leading
                ' one. With strVar "p:", the name "p:BalanceCG" is matched as "BalanceCG".
                Select Case ch.Name.Replace(strVar, "")
                    Case "SaleofLandBuild"
                        If ch.HasChildNodes = True Then
                            For chParent As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim chCh As XmlNode = ch.ChildNodes(chParent)
                                If chCh Is Nothing Then Continue For
                                Select Case chCh.Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(2, CellCount).Text = chCh.InnerText
                                    Case "PropertyValuation"
                                        sprSTCG_Sheet1.Cells(3, CellCount).Text = chCh.InnerText
                                    Case "FullConsideration50C"
                                        sprSTCG_Sheet1.Cells(4, CellCount).Text = chCh.InnerText
                                    Case "DeductSec48"
                                        ' The children are read by position, not by name, so the
                                        ' first four children of DeductSec48 must come in the
                                        ' order of rows 6 to 9. Row 5 is never written here.
                                        sprSTCG_Sheet1.Cells(6, CellCount).Text = chCh.ChildNodes(0).InnerText
                                        sprSTCG_Sheet1.Cells(7, CellCount).Text = chCh.ChildNodes(1).InnerText
                                        sprSTCG_Sheet1.Cells(8, CellCount).Text = chCh.ChildNodes(2).InnerText
                                        sprSTCG_Sheet1.Cells(9, CellCount).Text = chCh.ChildNodes(3).InnerText
                                    Case "BalanceCG"
                                        sprSTCG_Sheet1.Cells(10, CellCount).Text = chCh.InnerText
                                    Case "ExemptionOrDednUs54"
                                        ' Each details child goes to ImportCGDeduction with its
                                        ' own index as the target row. The index counts every
                                        ' child, including ExemptionGrandTotal, so each row number
                                        ' matches the child's position in the XML.
                                        If chCh.HasChildNodes = True Then
                                            For exEm54Child As Integer = 0 To chCh.ChildNodes.Count - 1
                                                Dim ex54Ch As XmlNode = chCh.ChildNodes(exEm54Child)
                                                Select Case ex54Ch.Name.Replace(strVar, "")
                                                    Case "ExemptionOrDednUs54Dtls"
                                                        ImportCGDeduction(sprSTCG1_Sheet1, exEm54Child, strVar, ex54Ch)
                                                    Case "ExemptionGrandTotal"
                                                        ' The total cell becomes a button. Its caption is
                                                        ' the total, or "Details" when the element is empty,
                                                        ' while its stored value is always numeric (Val of
                                                        ' an empty string gives 0).
                                                        Dim btncell1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                        If ex54Ch.InnerText = "" Then
                                                            btncell1.Text = "Details"
                                                        Else
                                                            ' Val returns a Double, which Option Strict Off lets
                                                            ' convert to the Text string. For example, "1500.50"
                                                            ' shows as "1500.5".
                                                            btncell1.Text = Val(ex54Ch.InnerText)
                                                        End If
                                                        sprSTCG_Sheet1.Cells(11, CellCount).Value = Val(ex54Ch.InnerText)
                                                        sprSTCG_Sheet1.Cells(11, CellCount).CellType = btncell1
                                                End Select
                                            Next
                                        End If
                                    Case "CapgainonAssets"
                                        ' If no ExemptionGrandTotal has filled row 11 by the time
                                        ' CapgainonAssets is read, row 11 is set to 0. This
                                        ' depends on CapgainonAssets coming after
                                        ' ExemptionOrDednUs54 in the XML.
                                        If sprSTCG_Sheet1.Cells(11, CellCount).Text = "" Then
                                            sprSTCG_Sheet1.Cells(11, CellCount).Value = 0
                                        End If
                                        sprSTCG_Sheet1.Cells(12, CellCount).Text = chCh.InnerText
                                End Select
                            Next
                        End If
                    Case "SlumpSaleInStcg"
                        ' The three children are read by position into rows 14 to 16 and stored as
                        ' numbers. A non-numeric text becomes 0.
                        sprSTCG_Sheet1.Cells(14, CellCount).Value = Val(ch.ChildNodes(0).InnerText)
                        sprSTCG_Sheet1.Cells(15, CellCount).Value = Val(ch.ChildNodes(1).InnerText)
                        sprSTCG_Sheet1.Cells(16, CellCount).Value = Val(ch.ChildNodes(2).InnerText)
                    Case "EquityMFonSTT"
                        If ch.HasChildNodes = True Then
                            For eqCh As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim equityMFonSTT As XmlNode = ch.ChildNodes(eqCh)
                                If equityMFonSTT Is Nothing Then Continue For
                                Select Case equityMFonSTT.Name.Replace(strVar, "")
                                    Case "MFSectionCode"
                                        ' Only two section codes are mapped to display labels. Any
                                        ' other code clears row 17 in the current column.
                                        Select Case equityMFonSTT.InnerText
                                            Case "1A"
                                                sprSTCG_Sheet1.Cells(17, CellCount1).Text = "111A (For Others)"
                                            Case "5AD1biip"
                                                sprSTCG_Sheet1.Cells(17, CellCount1).Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)"
                                            Case Else
                                                sprSTCG_Sheet1.Cells(17, CellCount1).Text = ""
                                        End Select
                                    Case "EquityMFonSTTDtls"
                                        If equityMFonSTT.HasChildNodes = True Then
                                            ' The children of each details block are matched by
                                            ' name, but the DeductSec48 rows again depend on the
                                            ' order of its four children.
                                            For eqChd As Integer = 0 To equityMFonSTT.ChildNodes.Count - 1
                                                Dim eqMFonCh As XmlNode = equityMFonSTT.ChildNodes(eqChd)
                                                Select Case eqMFonCh.Name.Replace(strVar, "")
                                                    Case "FullConsideration"
                                                        sprSTCG_Sheet1.Cells(18, CellCount1).Text = eqMFonCh.InnerText
                                                    Case "DeductSec48"
                                                        sprSTCG_Sheet1.Cells(20, CellCount1).Text = eqMFonCh.ChildNodes(0).InnerText
                                                        sprSTCG_Sheet1.Cells(21, CellCount1).Text = eqMFonCh.ChildNodes(1).InnerText
                                                        sprSTCG_Sheet1.Cells(22, CellCount1).Text = eqMFonCh.ChildNodes(2).InnerText
                                                        sprSTCG_Sheet1.Cells(23, CellCount1).Text = eqMFonCh.ChildNodes(3).InnerText
                                                    Case "BalanceCG"
                                                        sprSTCG_Sheet1.Cells(24, CellCount1).Text = eqMFonCh.InnerText
                                                    Case "LossSec94of7Or94of8"
                                                        ' Only the first child of LossSec94of7Or94of8 and of
                                                        ' CapgainonAssets is used here. The NRI and
                                                        ' other-asset branches below read InnerText of the
                                                        ' whole element instead.
                                                        sprSTCG_Sheet1.Cells(25, CellCount1).Text = eqMFonCh.ChildNodes(0).InnerText
                                                    Case "CapgainonAssets"
                                                        sprSTCG_Sheet1.Cells(26, CellCount1).Text = eqMFonCh.ChildNodes(0).InnerText
                                                End Select
                                            Next
                                            ' The column moves on only after a details block. Its
                                            ' MFSectionCode must therefore come before it to land
                                            ' in the same column. For code, details, code,
                                            ' details, both pairs go to columns 4 then 5.
                                            CellCount1 = CellCount1 + 1
                                        End If
                                End Select
                            Next
                        End If
                    Case "NRITransacSec48Dtl"
                        ' The two children are read by position into rows 29 and 30 as text, not
                        ' through Val.
                        sprSTCG_Sheet1.Cells(29, CellCount).Value = ch.ChildNodes(0).InnerText
                        sprSTCG_Sheet1.Cells(30, CellCount).Value = ch.ChildNodes(1).InnerText
                    Case "NRISecur115AD"
                        ' The same layout as the land and building block, placed lower in the
                        ' sheet: rows 32 to 40, with row 33 left unwritten.
                        If ch.HasChildNodes = True Then
                            For nri115 As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim nriChCh As XmlNode = ch.ChildNodes(nri115)
                                If nriChCh Is Nothing Then Continue For
                                Select Case nriChCh.Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(32, CellCount).Text = nriChCh.InnerText
                                    Case "DeductSec48"
                                        sprSTCG_Sheet1.Cells(34, CellCount).Text = nriChCh.ChildNodes(0).InnerText
                                        sprSTCG_Sheet1.Cells(35, CellCount).Text = nriChCh.ChildNodes(1).InnerText
                                        sprSTCG_Sheet1.Cells(36, CellCount).Text = nriChCh.ChildNodes(2).InnerText
                                        sprSTCG_Sheet1.Cells(37, CellCount).Text = nriChCh.ChildNodes(3).InnerText
                                    Case "BalanceCG"
                                        sprSTCG_Sheet1.Cells(38, CellCount).Text = nriChCh.InnerText
                                    Case "LossSec94of7Or94of8"
                                        sprSTCG_Sheet1.Cells(39, CellCount).Text = nriChCh.InnerText
                                    Case "CapgainonAssets"
                                        sprSTCG_Sheet1.Cells(40, CellCount).Text = nriChCh.InnerText
                                End Select
                            Next
                        End If
                    ' Fills rows 42 to 51. Its deduction details go to sprSTCG2_Sheet1 rather than
                    ' sprSTCG1_Sheet1.
                    Case "SaleOnOtherAssets"
                        If ch.HasChildNodes = True Then
                            For nri115 As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim nriChCh As XmlNode = ch.ChildNodes(nri115)
                                If nriChCh Is Nothing Then Continue For
                                Select Case nriChCh.Name.Replace(strVar, "")
                                    Case "FullConsideration"
                                        sprSTCG_Sheet1.Cells(42, CellCount).Text = nriChCh.InnerText
                                    Case "DeductSec48"
                                        sprSTCG_Sheet1.Cells(44, CellCount).Text = nriChCh.ChildNodes(0).InnerText
                                        sprSTCG_Sheet1.Cells(45, CellCount).Text = nriChCh.ChildNodes(1).InnerText
                                        sprSTCG_Sheet1.Cells(46, CellCount).Text = nriChCh.ChildNodes(2).InnerText
                                        sprSTCG_Sheet1.Cells(47, CellCount).Text = nriChCh.ChildNodes(3).InnerText
                                    Case "BalanceCG"
                                        sprSTCG_Sheet1.Cells(48, CellCount).Text = nriChCh.InnerText
                                    Case "LossSec94of7Or94of8"
                                        sprSTCG_Sheet1.Cells(49, CellCount).Text = nriChCh.InnerText
                                    Case "ExemptionOrDednUs54"
                                        If nriChCh.HasChildNodes = True Then
                                            For nri54Child As Integer = 0 To nriChCh.ChildNodes.Count - 1
                                                Dim nri54Ch As XmlNode = nriChCh.ChildNodes(nri54Child)
                                                Select Case nri54Ch.Name.Replace(strVar, "")
                                                    Case "ExemptionOrDednUs54Dtls"
                                                        ImportCGDeduction(sprSTCG2_Sheet1, nri54Child, strVar, nri54Ch)
                                                    Case "ExemptionGrandTotal"
                                                        Dim btncell1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                        If nri54Ch.InnerText = "" Then
                                                            btncell1.Text = "Details"
                                                        Else
                                                            btncell1.Text = Val(nri54Ch.InnerText)
                                                        End If
                                                        ' The total is stored as a number in row 50, and the
                                                        ' caption follows the same "Details" rule used for
                                                        ' row 11.
                                                        sprSTCG_Sheet1.Cells(50, CellCount).Value = Val(nri54Ch.InnerText)
                                                        sprSTCG_Sheet1.Cells(50, CellCount).CellType = btncell1
                                                End Select
                                            Next
                                        End If
                                    Case "CapgainonAssets"
                                        ' Row 50 gets the same zero default as row 11 when no
                                        ' grand total arrived before CapgainonAssets.
                                        If sprSTCG_Sheet1.Cells(50, CellCount).Text = "" Then
                                            sprSTCG_Sheet1.Cells(50, CellCount).Value = 0
                                        End If
                                        sprSTCG_Sheet1.Cells(51, CellCount).Text = nriChCh.InnerText
                                End Select
                            Next
                        End If
                    Case "UnutilizedStcgFlag"
                        ' The flag letters map to the words shown in the grid. Anything other than
                        ' "Y" or "N", including an empty value, becomes "NA".
                        If ch.InnerText = "Y" Then
                            sprSTCG_Sheet1.Cells(52, CellCount).Text = "Yes"
                        ElseIf ch.InnerText = "N" Then
                            sprSTCG_Sheet1.Cells(52, CellCount).Text = "No"
                        Else
                            sprSTCG_Sheet1.Cells(52, CellCount).Text = "NA"
                        End If
                    Case "UnutilizedCg"
                        If ch.HasChildNodes = True Then
                            For ChNo As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim eachCh As XmlNode = ch.ChildNodes(ChNo)
                                ' Each entry must have at least five children in a fixed order.
                                ' The first three are copied as text and the last two are
                                ' converted with Val.
                                sprSTCG3_Sheet1.Cells(RowNo, 0).Text = eachCh.ChildNodes(0).InnerText
                                sprSTCG3_Sheet1.Cells(RowNo, 1).Text = eachCh.ChildNodes(1).InnerText
                                sprSTCG3_Sheet1.Cells(RowNo, 2).Text = eachCh.ChildNodes(2).InnerText
                                sprSTCG3_Sheet1.Cells(RowNo, 3).Value = Val(eachCh.ChildNodes(3).InnerText)
                                sprSTCG3_Sheet1.Cells(RowNo, 4).Value = Val(eachCh.ChildNodes(4).InnerText)
                                RowNo = RowNo + 1
                            Next
                        End If
                    Case "UnutilizedCgConst"
                        If ch.HasChildNodes = True Then
                            For ChNo As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim eachCh As XmlNode = ch.ChildNodes(ChNo)
                                ' The sheet grows by one row only when the next row index reaches
                                ' RowCount, so rows that already exist are reused before any are
                                ' added.
                                If RowNo >= sprSTCG3_Sheet1.RowCount Then sprSTCG3_Sheet1.RowCount += 1
                                sprSTCG3_Sheet1.Cells(RowNo, 0).Text = eachCh.ChildNodes(0).InnerText
                                sprSTCG3_Sheet1.Cells(RowNo, 1).Text = eachCh.ChildNodes(1).InnerText
                                sprSTCG3_Sheet1.Cells(RowNo, 2).Text = eachCh.ChildNodes(2).InnerText
                                sprSTCG3_Sheet1.Cells(RowNo, 3).Value = Val(eachCh.ChildNodes(3).InnerText)
                                sprSTCG3_Sheet1.Cells(RowNo, 4).Value = Val(eachCh.ChildNodes(4).InnerText)
                                RowNo = RowNo + 1
                            Next
                        End If
                    Case "AmtDeemedStcg"
                        ' The sprSTCG3 change handler is called directly with Nothing as sender
                        ' and arguments. It runs here after the unutilized rows above have been
                        ' written, as long as those elements come before AmtDeemedStcg in the XML.
                        sprSTCG3_Change(Nothing, Nothing)
                        sprSTCG_Sheet1.Cells(54, CellCount).Text = ch.InnerText
                    Case "TotalAmtDeemedStcg"
                        sprSTCG_Sheet1.Cells(55, CellCount).Text = ch.InnerText
                    Case "DeemedStcgOnAssets"
                        sprSTCG_Sheet1.Cells(56, CellCount).Text = ch.InnerText
                    Case "NRICgDTAA"
                        If ch.HasChildNodes = True Then
                            For ChNo As Integer = 0 To ch.ChildNodes.Count - 1
                                Dim eachCh As XmlNode = ch.ChildNodes(ChNo)
                                ' The treaty sheet grows the same way, one row at a time, as
                                ' entries arrive.
                                If cgRow2 >= sprSTCG4_Sheet1.RowCount Then sprSTCG4_Sheet1.RowCount += 1
                                sprSTCG4_Sheet1.Cells(cgRow2, 0).Text = eachCh.ChildNodes(0).InnerText
                                sprSTCG4_Sheet1.Cells(cgRow2, 1).Text = eachCh.ChildNodes(1).InnerText
                                sprSTCG4_Sheet1.Cells(cgRow2, 2).Text = eachCh.ChildNodes(2).InnerText
                                sprSTCG4_Sheet1.Cells(cgRow2, 3).Text = eachCh.ChildNodes(3).InnerText
                                sprSTCG4_Sheet1.Cells(cgRow2, 4).Text = eachCh.ChildNodes(4).InnerText
                                ' Only the sixth child is converted to a number. The first five
                                ' are copied as text.
                                sprSTCG4_Sheet1.Cells(cgRow2, 5).Value = Val(eachCh.ChildNodes(5).InnerText)
                                cgRow2 = cgRow2 + 1
                            Next
                        End If
                    Case "TotalSTCG"
                        ' The total appears both in the text box and in row 58 of the main sheet.
                        txtTotalSTCG.Text = ch.InnerText
                        sprSTCG_Sheet1.Cells(58, CellCount).Text = ch.InnerText
                End Select
            Next
        End If
        ' Both handlers run again after the walk, and also when the root element has no children,
        ' so the grids update once every element has been written.
        Call sprSTCG3_Change(Nothing, Nothing)
        Call sprSTCG4_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Writes one deduction detail line into the given sheet. The section code goes to column 0 and
    ''' the amount to column 1 of the given row. Children with other names are ignored, and the
    ''' amount is kept as text, not converted with Val.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        ' A row index outside the sheet, or any other error, only skips the failing statement.
        On Error Resume Next
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            For ex54Child As Integer = 0 To RootNode.ChildNodes.Count - 1
                Dim ex54Ch As XmlNode = RootNode.ChildNodes(ex54Child)
                If ex54Ch Is Nothing Then Continue For
                Select Case ex54Ch.Name.Replace(strVar, "")
                    Case "ExemptionSecCode"
                        spread.Cells(Row, 0).Text = ex54Ch.InnerText
                    Case "ExemptionAmount"
                        spread.Cells(Row, 1).Text = ex54Ch.InnerText
                End Select
            Next
        End If
    End Sub
End Class
