' Copies the short-term capital gain section of an imported XML return into the short-term capital
' gain grids on this form. The section node is located by XPath, and each child element is matched
' by its name with the strVar text removed. Scalar amounts go into fixed rows of column 4 of
' sprSTCG_Sheet1. Repeating detail blocks fill sprSTCG1 through sprSTCG4_Sheet1 and then call the
' matching btnSTCGn_Click or sprSTCG3_Change handler directly, so those handlers run only after
' their rows are written. Children are handled in document order, so the defaults for rows 11 and
' 51 depend on which siblings come first.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Import Short Term Capital Gain"
    ''' <summary>
    ''' Reads the first ShortTermCapGain element in XmlDoc and writes its figures into the grids.
    ''' strVar is prepended to the XPath and removed from every child name before matching, and
    ''' nsmgr must resolve whatever prefix strVar adds to the query. Every number goes through Val,
    ''' which reads only the leading numeric characters: Val("12500") gives 12500, Val("12,500")
    ''' gives 12 because the comma ends the parse, and Val("") gives 0.
    ''' </summary>
    Private Sub ImportShortTermCapGainForITR6(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that throws is skipped, and the import carries on with the next statement.
        ' For example, a DeductSec48 element with only two children makes the reads of
        ' ChildNodes(2) and ChildNodes(3) fail on a Nothing node, so rows 8 and 9 keep their
        ' earlier contents and no error is reported.
        On Error Resume Next
        Dim lngCol As Integer
        Dim RowCntFor111A As Integer

        ' Every single-valued amount goes into column 4. RowCntFor111A starts at the same column
        ' but moves right once per EquityMFonSTTDtls block, so repeated equity/MF blocks fill
        ' columns 4, 5, 6 and so on.
        lngCol = 4
        RowCntFor111A = lngCol

        Dim ShortTermCapGainNode As XmlNode
        Dim ShortTermCapGainChildNode As XmlNode

        ' The leading "//" searches the whole document, so the section is found at any depth, and
        ' only the first match is imported.
        ShortTermCapGainNode = XmlDoc.SelectSingleNode("//" & strVar & "ShortTermCapGain", nsmgr)
        ' With no such section, no cell on any grid is touched.
        If ShortTermCapGainNode Is Nothing Then
            Exit Sub
        End If

        If ShortTermCapGainNode.HasChildNodes = True Then
            For k As Integer = 0 To ShortTermCapGainNode.ChildNodes.Count - 1
                ShortTermCapGainChildNode = ShortTermCapGainNode.ChildNodes(k)
                If ShortTermCapGainChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, so the
                    ' Case labels below compare against bare element names whatever prefix the
                    ' file used.
                    Select Case ShortTermCapGainChildNode.Name.Replace(strVar, "")
                        Case "SaleofLandBuild"
                            Dim SaleofLandBuildChildNode As XmlNode
                            If ShortTermCapGainChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ShortTermCapGainChildNode.ChildNodes.Count - 1
                                    SaleofLandBuildChildNode = ShortTermCapGainChildNode.ChildNodes(i)
                                    If SaleofLandBuildChildNode IsNot Nothing Then
                                        Select Case SaleofLandBuildChildNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' The land and building figures take rows 2 to 12,
                                                ' with row 5 left unwritten.
                                                sprSTCG_Sheet1.Cells(2, lngCol).Value = Val(SaleofLandBuildChildNode.InnerText)
                                            Case "PropertyValuation"
                                                sprSTCG_Sheet1.Cells(3, lngCol).Value = Val(SaleofLandBuildChildNode.InnerText)
                                            Case "FullConsideration50C"
                                                sprSTCG_Sheet1.Cells(4, lngCol).Value = Val(SaleofLandBuildChildNode.InnerText)
                                            Case "DeductSec48"
                                                ' The four DeductSec48 children are read by
                                                ' position, not by name, into rows 6 to 9 in
                                                ' document order.
                                                sprSTCG_Sheet1.Cells(6, lngCol).Value = Val(SaleofLandBuildChildNode.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(7, lngCol).Value = Val(SaleofLandBuildChildNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(8, lngCol).Value = Val(SaleofLandBuildChildNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(9, lngCol).Value = Val(SaleofLandBuildChildNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(10, lngCol).Value = Val(SaleofLandBuildChildNode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                Dim ExemptionOrDednUs54Node As XmlNode
                                                If SaleofLandBuildChildNode.HasChildNodes = True Then
                                                    ' m is the child's position among all siblings,
                                                    ' counting ExemptionGrandTotal, and it is handed to
                                                    ' ImportCGDeduction together with the target detail
                                                    ' sheet sprSTCG1_Sheet1.
                                                    For m As Integer = 0 To SaleofLandBuildChildNode.ChildNodes.Count - 1
                                                        ExemptionOrDednUs54Node = SaleofLandBuildChildNode.ChildNodes(m)
                                                        Select Case ExemptionOrDednUs54Node.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(sprSTCG1_Sheet1, m, strVar, ExemptionOrDednUs54Node)
                                                            Case "ExemptionGrandTotal"
                                                                ' An empty total gives a button captioned "Details"
                                                                ' holding 0. Otherwise the caption is the number
                                                                ' converted back to text, so "1500" gives caption
                                                                ' "1500" and value 1500. In both branches the
                                                                ' handler is called only after the detail rows for
                                                                ' earlier siblings are in place.
                                                                If (ExemptionOrDednUs54Node.InnerText = String.Empty) Then
                                                                    Dim CellType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    CellType1.Text = "Details"
                                                                    sprSTCG_Sheet1.Cells(11, lngCol).CellType = CellType1
                                                                    sprSTCG_Sheet1.Cells(11, lngCol).Value = Val(ExemptionOrDednUs54Node.InnerText)
                                                                    Call btnSTCG1_Click(Nothing, Nothing)
                                                                Else
                                                                    Dim CellType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    CellType1.Text = Val(ExemptionOrDednUs54Node.InnerText)
                                                                    sprSTCG_Sheet1.Cells(11, lngCol).CellType = CellType1
                                                                    sprSTCG_Sheet1.Cells(11, lngCol).Value = Val(ExemptionOrDednUs54Node.InnerText)
                                                                    Call btnSTCG1_Click(Nothing, Nothing)
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' If no ExemptionGrandTotal came before this
                                                ' element, row 11 is still blank and is set to 0, so
                                                ' the row holds a number before the capital gain in
                                                ' row 12 is written.
                                                If sprSTCG_Sheet1.Cells(11, lngCol).Text = "" Then
                                                    sprSTCG_Sheet1.Cells(11, lngCol).Value = 0
                                                End If
                                                sprSTCG_Sheet1.Cells(12, lngCol).Value = Val(SaleofLandBuildChildNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "SlumpSaleInStcg"
                            ' A slump sale takes its first three children by position into rows
                            ' 14, 15 and 16.
                            sprSTCG_Sheet1.Cells(14, lngCol).Value = Val(ShortTermCapGainChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(15, lngCol).Value = Val(ShortTermCapGainChildNode.ChildNodes(1).InnerText)
                            sprSTCG_Sheet1.Cells(16, lngCol).Value = Val(ShortTermCapGainChildNode.ChildNodes(2).InnerText)
                        Case "EquityMFonSTT"
                            Dim EquityMFonSTTNode As XmlNode
                            If ShortTermCapGainChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ShortTermCapGainChildNode.ChildNodes.Count - 1
                                    EquityMFonSTTNode = ShortTermCapGainChildNode.ChildNodes(i)
                                    If EquityMFonSTTNode IsNot Nothing Then
                                        Select Case EquityMFonSTTNode.Name.Replace(strVar, "")
                                            Case "MFSectionCode"
                                                ' The section code "5AD1biip" is copied into row 17
                                                ' as it stands. Any other code, including an empty
                                                ' one, is shown as "111A (For Others)".
                                                If EquityMFonSTTNode.InnerText = "5AD1biip" Then
                                                    sprSTCG_Sheet1.Cells(17, RowCntFor111A).Text = EquityMFonSTTNode.InnerText
                                                Else
                                                    sprSTCG_Sheet1.Cells(17, RowCntFor111A).Text = "111A (For Others)"
                                                End If
                                            Case "EquityMFonSTTDtls"
                                                Dim EquityMFonSTTDtlsNode As XmlNode
                                                ' The detail fields fill rows 18 to 26 of the
                                                ' current RowCntFor111A column, with row 19 left
                                                ' unwritten.
                                                If EquityMFonSTTNode.HasChildNodes = True Then
                                                    For m As Integer = 0 To EquityMFonSTTNode.ChildNodes.Count - 1
                                                        EquityMFonSTTDtlsNode = EquityMFonSTTNode.ChildNodes(m)
                                                        Select Case EquityMFonSTTDtlsNode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                sprSTCG_Sheet1.Cells(18, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.InnerText)
                                                            Case "DeductSec48"
                                                                sprSTCG_Sheet1.Cells(20, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.ChildNodes(0).InnerText)
                                                                sprSTCG_Sheet1.Cells(21, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.ChildNodes(1).InnerText)
                                                                sprSTCG_Sheet1.Cells(22, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.ChildNodes(2).InnerText)
                                                                sprSTCG_Sheet1.Cells(23, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprSTCG_Sheet1.Cells(24, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.InnerText)
                                                            Case "LossSec94of7Or94of8"
                                                                ' For a text-only element the first child is its
                                                                ' text node, so ChildNodes(0).InnerText yields the
                                                                ' same string as the element's own InnerText.
                                                                sprSTCG_Sheet1.Cells(25, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.ChildNodes(0).InnerText)
                                                            Case "CapgainonAssets"
                                                                sprSTCG_Sheet1.Cells(26, RowCntFor111A).Value = Val(EquityMFonSTTDtlsNode.ChildNodes(0).InnerText)
                                                        End Select
                                                    Next
                                                End If
                                                ' The column advances after each details block, even
                                                ' an empty one. Within one EquityMFonSTT element,
                                                ' MFSectionCode must precede EquityMFonSTTDtls to
                                                ' land in the same column. For example, code,
                                                ' details, code, details fills column 4 and then
                                                ' column 5, while details followed by code puts the
                                                ' code in column 5.
                                                RowCntFor111A += 1
                                        End Select
                                    End If
                                Next
                            End If
                        Case "NRITransacSec48Dtl"
                            ' The two NRI section 48 children go by position into rows 29 and 30.
                            sprSTCG_Sheet1.Cells(29, lngCol).Value = Val(ShortTermCapGainChildNode.ChildNodes(0).InnerText)
                            sprSTCG_Sheet1.Cells(30, lngCol).Value = Val(ShortTermCapGainChildNode.ChildNodes(1).InnerText)
                        Case "NRISecur115AD"
                            Dim NRISecur115ADNode As XmlNode
                            If ShortTermCapGainChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ShortTermCapGainChildNode.ChildNodes.Count - 1
                                    NRISecur115ADNode = ShortTermCapGainChildNode.ChildNodes(i)
                                    If NRISecur115ADNode IsNot Nothing Then
                                        Select Case NRISecur115ADNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                ' The NRI securities block fills rows 32 to 40, with
                                                ' row 33 left unwritten. Unlike the equity block, it
                                                ' always stays in column 4, so a second such element
                                                ' overwrites the first.
                                                sprSTCG_Sheet1.Cells(32, lngCol).Value = Val(NRISecur115ADNode.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(34, lngCol).Value = Val(NRISecur115ADNode.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(35, lngCol).Value = Val(NRISecur115ADNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(36, lngCol).Value = Val(NRISecur115ADNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(37, lngCol).Value = Val(NRISecur115ADNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(38, lngCol).Value = Val(NRISecur115ADNode.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(39, lngCol).Value = Val(NRISecur115ADNode.InnerText)
                                            Case "CapgainonAssets"
                                                sprSTCG_Sheet1.Cells(40, lngCol).Value = Val(NRISecur115ADNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The other-assets block mirrors the land and building layout in rows 42
                        ' to 52. Its exemption details go to sprSTCG2_Sheet1, and its total and
                        ' button go in row 51.
                        Case "SaleOnOtherAssets"
                            Dim SaleOnOtherAssetsNode As XmlNode
                            If ShortTermCapGainChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ShortTermCapGainChildNode.ChildNodes.Count - 1
                                    SaleOnOtherAssetsNode = ShortTermCapGainChildNode.ChildNodes(i)
                                    If SaleOnOtherAssetsNode IsNot Nothing Then
                                        Select Case SaleOnOtherAssetsNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                sprSTCG_Sheet1.Cells(42, lngCol).Value = Val(SaleOnOtherAssetsNode.InnerText)
                                            Case "DeductSec48"
                                                sprSTCG_Sheet1.Cells(44, lngCol).Value = Val(SaleOnOtherAssetsNode.ChildNodes(0).InnerText)
                                                sprSTCG_Sheet1.Cells(45, lngCol).Value = Val(SaleOnOtherAssetsNode.ChildNodes(1).InnerText)
                                                sprSTCG_Sheet1.Cells(46, lngCol).Value = Val(SaleOnOtherAssetsNode.ChildNodes(2).InnerText)
                                                sprSTCG_Sheet1.Cells(47, lngCol).Value = Val(SaleOnOtherAssetsNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprSTCG_Sheet1.Cells(48, lngCol).Value = Val(SaleOnOtherAssetsNode.InnerText)
                                            Case "LossSec94of7Or94of8"
                                                sprSTCG_Sheet1.Cells(49, lngCol).Value = Val(SaleOnOtherAssetsNode.InnerText)
                                            Case "DeemedSTCGDeprAsset"
                                                sprSTCG_Sheet1.Cells(50, lngCol).Value = Val(SaleOnOtherAssetsNode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                Dim ExemptionOrDednUs54Node As XmlNode
                                                If SaleOnOtherAssetsNode.HasChildNodes = True Then
                                                    For m As Integer = 0 To SaleOnOtherAssetsNode.ChildNodes.Count - 1
                                                        ExemptionOrDednUs54Node = SaleOnOtherAssetsNode.ChildNodes(m)
                                                        Select Case ExemptionOrDednUs54Node.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The same position-based call as for land and
                                                                ' building, but the target is the second detail
                                                                ' sheet.
                                                                ImportCGDeduction(sprSTCG2_Sheet1, m, strVar, ExemptionOrDednUs54Node)
                                                            Case "ExemptionGrandTotal"
                                                                ' Same caption rule as row 11: "Details" with 0 when
                                                                ' empty, otherwise the amount as both caption and
                                                                ' value. Then btnSTCG2_Click runs.
                                                                If (ExemptionOrDednUs54Node.InnerText = String.Empty) Then
                                                                    Dim CellType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    CellType1.Text = "Details"
                                                                    sprSTCG_Sheet1.Cells(51, lngCol).CellType = CellType1
                                                                    sprSTCG_Sheet1.Cells(51, lngCol).Value = Val(ExemptionOrDednUs54Node.InnerText)
                                                                    Call btnSTCG2_Click(Nothing, Nothing)
                                                                Else
                                                                    Dim CellType1 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                    CellType1.Text = Val(ExemptionOrDednUs54Node.InnerText)
                                                                    sprSTCG_Sheet1.Cells(51, lngCol).CellType = CellType1
                                                                    sprSTCG_Sheet1.Cells(51, lngCol).Value = Val(ExemptionOrDednUs54Node.InnerText)
                                                                    Call btnSTCG2_Click(Nothing, Nothing)
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                ' This gives row 51 a 0 when no exemption total
                                                ' preceded this element, matching the handling of
                                                ' row 11.
                                                If sprSTCG_Sheet1.Cells(51, lngCol).Text = "" Then
                                                    sprSTCG_Sheet1.Cells(51, lngCol).Value = 0
                                                End If
                                                sprSTCG_Sheet1.Cells(52, lngCol).Value = Val(SaleOnOtherAssetsNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "UnutilizedStcgFlag"
                            ' Only the exact strings "Y" and "N" map to Yes and No. Anything else,
                            ' including lowercase or an empty flag, shows "NA".
                            If ShortTermCapGainChildNode.InnerText = "Y" Then
                                sprSTCG_Sheet1.Cells(53, lngCol).Text = "Yes"
                            ElseIf ShortTermCapGainChildNode.InnerText = "N" Then
                                sprSTCG_Sheet1.Cells(53, lngCol).Text = "No"
                            Else
                                sprSTCG_Sheet1.Cells(53, lngCol).Text = "NA"
                            End If
                        Case "UnutilizedCg"
                            Dim UnutilizedCgNode As XmlNode
                            If ShortTermCapGainChildNode.HasChildNodes = True Then
                                ' row2 counts the unutilized-gain entries written so far, starting
                                ' from the first grid row, so earlier rows of sprSTCG3_Sheet1 are
                                ' overwritten rather than appended to.
                                Dim row2 As Integer = 0
                                For i As Integer = 0 To ShortTermCapGainChildNode.ChildNodes.Count - 1
                                    ' A row is added whenever row2 reaches the last row, which
                                    ' keeps one spare row after the data. For example, with
                                    ' RowCount 2, row 0 is written as is, and before row 1 the
                                    ' count grows to 3.
                                    If row2 >= sprSTCG3_Sheet1.RowCount - 1 Then
                                        sprSTCG3_Sheet1.RowCount += 1
                                    End If
                                    UnutilizedCgNode = ShortTermCapGainChildNode.ChildNodes(i)
                                    ' Each entry's five children are read by position: the first
                                    ' three as text and the last two as numbers in columns 3 and
                                    ' 4.
                                    sprSTCG3_Sheet1.Cells(row2, 0).Text = UnutilizedCgNode.ChildNodes(0).InnerText
                                    sprSTCG3_Sheet1.Cells(row2, 1).Text = UnutilizedCgNode.ChildNodes(1).InnerText
                                    sprSTCG3_Sheet1.Cells(row2, 2).Text = UnutilizedCgNode.ChildNodes(2).InnerText
                                    sprSTCG3_Sheet1.Cells(row2, 3).Value = Val(UnutilizedCgNode.ChildNodes(3).InnerText)
                                    sprSTCG3_Sheet1.Cells(row2, 4).Value = Val(UnutilizedCgNode.ChildNodes(4).InnerText)
                                    row2 += 1
                                Next
                                ' The handler runs once, after every entry has been written.
                                Call btnSTCG3_Click(Nothing, Nothing)
                            End If
                        Case "AmtDeemedStcg"
                            ' The change handler runs before row 55 is set, so the imported deemed
                            ' amount is written after whatever the handler does.
                            Call sprSTCG3_Change(Nothing, Nothing)
                            sprSTCG_Sheet1.Cells(55, lngCol).Value = Val(ShortTermCapGainChildNode.InnerText)
                        Case "TotalAmtDeemedStcg"
                            ' The total is stored as read and is not recomputed from rows 53 to 55
                            ' here.
                            sprSTCG_Sheet1.Cells(56, lngCol).Value = Val(ShortTermCapGainChildNode.InnerText)
                        Case "NRICgDTAA"
                            Dim NRICgDTAANode As XmlNode
                            If ShortTermCapGainChildNode.HasChildNodes = True Then
                                Dim row As Integer = 0
                                For i As Integer = 0 To ShortTermCapGainChildNode.ChildNodes.Count - 1
                                    NRICgDTAANode = ShortTermCapGainChildNode.ChildNodes(i)
                                    ' Unlike the unutilized-gain grid, sprSTCG4_Sheet1 grows only
                                    ' when row reaches RowCount, so no spare row is kept. For
                                    ' example, with RowCount 1, a second entry raises it to 2.
                                    If row >= sprSTCG4_Sheet1.RowCount Then
                                        sprSTCG4_Sheet1.RowCount += 1
                                    End If
                                    ' Each DTAA entry's six children are read by position: five as
                                    ' text in columns 0 to 4 and the sixth as a number in column
                                    ' 5.
                                    sprSTCG4_Sheet1.Cells(row, 0).Text = NRICgDTAANode.ChildNodes(0).InnerText
                                    sprSTCG4_Sheet1.Cells(row, 1).Text = NRICgDTAANode.ChildNodes(1).InnerText
                                    sprSTCG4_Sheet1.Cells(row, 2).Text = NRICgDTAANode.ChildNodes(2).InnerText
                                    sprSTCG4_Sheet1.Cells(row, 3).Text = NRICgDTAANode.ChildNodes(3).InnerText
                                    sprSTCG4_Sheet1.Cells(row, 4).Text = NRICgDTAANode.ChildNodes(4).InnerText
                                    sprSTCG4_Sheet1.Cells(row, 5).Value = Val(NRICgDTAANode.ChildNodes(5).InnerText)
                                    row += 1
                                Next
                                ' The handler is called once, after all DTAA rows are filled.
                                Call btnSTCG4_Click(Nothing, Nothing)
                            End If
                        Case "TotalSTCG"
                            ' The grand total in row 58 is copied from the file as is, not derived
                            ' from the rows above.
                            sprSTCG_Sheet1.Cells(58, lngCol).Value = Val(ShortTermCapGainChildNode.InnerText)
                    End Select
                End If
            Next
        End If
    End Sub
#End Region

End Class
