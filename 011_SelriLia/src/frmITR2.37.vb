' Fills the long-term capital gains grid of the form from an imported XML return. The method finds
' the first element anywhere in the document named by the prefix plus the root name. It walks that
' element's children and branches on each child's name after the prefix is stripped. Each
' recognised block writes its leaf values into fixed rows of sprLTCG_Sheet1, while repeating
' detail lists go to separate deduction sheets, either through ImportCGDeduction or row by row.
' Single-entry blocks all use column 4, and two repeatable blocks keep their own column counters
' so that each entry gets its own column. After all children are processed, the form's LTCG button
' click handlers are called in a fixed order so that they act on the freshly written cells.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the element-name prefix: it builds the XPath query and is also removed from every
    ''' child name before matching. RootNodeName is the block's element name without that prefix,
    ''' and nsmgr resolves the prefix during the query.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim NodeName As XmlNode
        ' Row counters for the list-style blocks start at 0 on every call. rowNo is shared by
        ' UnutilizedCg and UnutilizedCgConst, so both append into sprDeduct7, and RowPropNo
        ' numbers the NRICgDTAA rows in sprDeduct8. As Int16 values they can index at most 32767
        ' rows.
        Dim rowNo, RowPropNo, RowGoldNo As Int16
        rowNo = 0
        RowPropNo = 0
        RowGoldNo = 0
        ' Column 4 is the first data column written in sprLTCG_Sheet1. IntColNo stays 4 for every
        ' single-entry block, while IntColNo1 and IntColNo2 also start at 4 but move right once
        ' per repeated entry of Proviso112Applicable and NRIOnSec112and115 respectively.
        Dim IntColNo, IntColNo1, IntColNo2 As Integer
        IntColNo = 4
        IntColNo1 = IntColNo
        IntColNo2 = IntColNo
        Dim SubNodeName As XmlNode
        ' The "//" axis searches the whole document and SelectSingleNode returns only the first
        ' match, so any later element with the same name is ignored. For example, strVar "p:" and
        ' RootNodeName "LTCG" give the query //p:LTCG, and nsmgr must map that prefix.
        NodeName = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Leaving here also skips the click-handler calls at the end, so no cell is touched and no
        ' handler runs.
        If NodeName Is Nothing Then
            Exit Sub
        End If
        ' A root that exists but has no children still reaches the click-handler calls below.
        If NodeName.HasChildNodes Then
            For i As Integer = 0 To NodeName.ChildNodes.Count - 1
                SubNodeName = NodeName.ChildNodes(i)
                If Not SubNodeName Is Nothing Then
                    ' String.Replace removes every occurrence of the prefix, not only the leading
                    ' one; "p:BalanceCG" becomes "BalanceCG". Child names that match no Case are
                    ' passed over without error.
                    Select Case SubNodeName.Name.Replace(strVar, "")
                        ' Land and building sale block: its leaves fill rows 2 to 12 of column 4,
                        ' and row 5 is not written by this import.
                        Case "SaleofLandBuild"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                Me.sprLTCG_Sheet1.Cells(2, IntColNo).Text = subSubNode.InnerText
                                            Case "PropertyValuation"
                                                Me.sprLTCG_Sheet1.Cells(3, IntColNo).Text = subSubNode.InnerText
                                            Case "FullConsideration50C"
                                                Me.sprLTCG_Sheet1.Cells(4, IntColNo).Text = subSubNode.InnerText
                                            Case "DeductSec48"
                                                ' The four children of DeductSec48 are taken by
                                                ' position, not by element name, so the first child
                                                ' goes to row 6 and the fourth to row 9. Reordering
                                                ' them in the XML moves values between rows.
                                                Me.sprLTCG_Sheet1.Cells(6, IntColNo).Text = IIf(subSubNode.ChildNodes(0) Is Nothing, 0, subSubNode.ChildNodes(0).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(7, IntColNo).Text = IIf(subSubNode.ChildNodes(1) Is Nothing, 0, subSubNode.ChildNodes(1).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(8, IntColNo).Text = IIf(subSubNode.ChildNodes(2) Is Nothing, 0, subSubNode.ChildNodes(2).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(9, IntColNo).Text = IIf(subSubNode.ChildNodes(3) Is Nothing, 0, subSubNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                Me.sprLTCG_Sheet1.Cells(10, IntColNo).Text = subSubNode.InnerText
                                            ' Exemption section: each details child is passed to
                                            ' ImportCGDeduction for sprDeduct1, and the grand
                                            ' total is written to row 11.
                                            Case "ExemptionOrDednUs54"
                                                If subSubNode.HasChildNodes Then
                                                    Dim lastsubNode As XmlNode
                                                    For lastsubchild As Integer = 0 To subSubNode.ChildNodes.Count - 1
                                                        lastsubNode = subSubNode.ChildNodes(lastsubchild)
                                                        Select Case lastsubNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' lastsubchild is the child's position among all
                                                                ' children of ExemptionOrDednUs54, not a count of
                                                                ' details nodes alone. With details at positions 0
                                                                ' and 1 and the grand total at position 2,
                                                                ' ImportCGDeduction receives 0 and then 1.
                                                                ImportCGDeduction(Me.sprDeduct1_Sheet1, lastsubchild, strVar, lastsubNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn_11 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If lastsubNode.InnerText = "" Then
                                                                    btn_11.Text = "Details"
                                                                Else
                                                                    btn_11.Text = Val(lastsubNode.InnerText)
                                                                End If
                                                                ' Val keeps only the leading number of the text, so
                                                                ' "2500" is written as 2500, an empty total as 0 and
                                                                ' "12abc" as 12. The cell then shows the number
                                                                ' converted back to a string.
                                                                Me.sprLTCG_Sheet1.Cells(11, IntColNo).Text = Val(lastsubNode.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            ' Net gain for the land block goes to row 12 as raw
                                            ' text, without Val.
                                            Case "CapgainonAssets"
                                                Me.sprLTCG_Sheet1.Cells(12, IntColNo).Text = subSubNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If


                        ' Bond and debenture sale block, laid out like the land block:
                        ' consideration in row 14, the positional DeductSec48 values in rows 16 to
                        ' 19, balance in 20, exemption total in 21 and net gain in 22. Row 15 is
                        ' not written.
                        Case "SaleofBondsDebntr"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                Me.sprLTCG_Sheet1.Cells(14, IntColNo).Text = subSubNode.InnerText
                                            Case "DeductSec48"
                                                Me.sprLTCG_Sheet1.Cells(16, IntColNo).Text = IIf(subSubNode.ChildNodes(0) Is Nothing, 0, subSubNode.ChildNodes(0).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(17, IntColNo).Text = IIf(subSubNode.ChildNodes(1) Is Nothing, 0, subSubNode.ChildNodes(1).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(18, IntColNo).Text = IIf(subSubNode.ChildNodes(2) Is Nothing, 0, subSubNode.ChildNodes(2).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(19, IntColNo).Text = IIf(subSubNode.ChildNodes(3) Is Nothing, 0, subSubNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                Me.sprLTCG_Sheet1.Cells(20, IntColNo).Text = subSubNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If subSubNode.HasChildNodes Then
                                                    Dim lastsubNode As XmlNode
                                                    For lastsubchild As Integer = 0 To subSubNode.ChildNodes.Count - 1
                                                        lastsubNode = subSubNode.ChildNodes(lastsubchild)
                                                        Select Case lastsubNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Exemption details for this block go to sprDeduct2
                                                                ' instead of sprDeduct1, again indexed by position
                                                                ' among the exemption's children.
                                                                ImportCGDeduction(Me.sprDeduct2_Sheet1, lastsubchild, strVar, lastsubNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn_11 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If lastsubNode.InnerText = "" Then
                                                                    btn_11.Text = "Details"
                                                                Else
                                                                    btn_11.Text = Val(lastsubNode.InnerText)
                                                                End If
                                                                ' Row 21 holds this block's exemption total after
                                                                ' Val conversion, so an empty total shows as 0.
                                                                Me.sprLTCG_Sheet1.Cells(21, IntColNo).Text = Val(lastsubNode.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                Me.sprLTCG_Sheet1.Cells(22, IntColNo).Text = subSubNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If


                        ' Proviso112Applicable may hold several entries, each placed one column to
                        ' the right of the last through IntColNo1. A section-code node writes its
                        ' label into whichever column is current when it is read, so it must come
                        ' before its matching details node for both to share a column.
                        Case "Proviso112Applicable"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            Case "Proviso112SectionCode"
                                                ' Only these two codes are recognised. Any other
                                                ' value leaves row 23 unchanged.
                                                If subSubNode.InnerText = "5ACA1b" Then
                                                    Me.sprLTCG_Sheet1.Cells(23, IntColNo1).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                ElseIf subSubNode.InnerText = "22" Then
                                                    Me.sprLTCG_Sheet1.Cells(23, IntColNo1).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
                                                End If

                                            ' One details node is one entry, and its leaves fill
                                            ' rows 24 to 32 of the current column. IntColNo1
                                            ' advances only when the entry has children, so an
                                            ' empty details element does not take up a column.
                                            Case "Proviso112Applicabledtls"
                                                If subSubNode.HasChildNodes Then
                                                    Dim lastsubNode As XmlNode
                                                    For lastsubchild As Integer = 0 To subSubNode.ChildNodes.Count - 1
                                                        lastsubNode = subSubNode.ChildNodes(lastsubchild)
                                                        Select Case lastsubNode.Name.Replace(strVar, "")
                                                            Case "FullConsideration"
                                                                ' This consideration row is set through Value with
                                                                ' the raw string, unlike the other blocks, which set
                                                                ' Text.
                                                                Me.sprLTCG_Sheet1.Cells(24, IntColNo1).Value = lastsubNode.InnerText
                                                            Case "DeductSec48"
                                                                ' Rows 26 to 29 take the four DeductSec48 children
                                                                ' by position; row 25 is not written here.
                                                                Me.sprLTCG_Sheet1.Cells(26, IntColNo1).Text = IIf(lastsubNode.ChildNodes(0) Is Nothing, 0, lastsubNode.ChildNodes(0).InnerText)
                                                                Me.sprLTCG_Sheet1.Cells(27, IntColNo1).Text = IIf(lastsubNode.ChildNodes(1) Is Nothing, 0, lastsubNode.ChildNodes(1).InnerText)
                                                                Me.sprLTCG_Sheet1.Cells(28, IntColNo1).Text = IIf(lastsubNode.ChildNodes(2) Is Nothing, 0, lastsubNode.ChildNodes(2).InnerText)
                                                                Me.sprLTCG_Sheet1.Cells(29, IntColNo1).Text = IIf(lastsubNode.ChildNodes(3) Is Nothing, 0, lastsubNode.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                Me.sprLTCG_Sheet1.Cells(30, IntColNo1).Text = lastsubNode.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If lastsubNode.HasChildNodes Then
                                                                    Dim lastsubNode1 As XmlNode
                                                                    For lastsubchild1 As Integer = 0 To lastsubNode.ChildNodes.Count - 1
                                                                        lastsubNode1 = lastsubNode.ChildNodes(lastsubchild1)
                                                                        Select Case lastsubNode1.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Only columns 4 and 5 map to a deduction sheet: the
                                                                                ' first entry's details go to sprDeduct31 and the
                                                                                ' second's to sprDeduct32. Details of an entry in
                                                                                ' any other column match no Case and are not
                                                                                ' imported.
                                                                                Select Case IntColNo1
                                                                                    Case 4
                                                                                        ImportCGDeduction(Me.sprDeduct31_Sheet1, lastsubchild1, strVar, lastsubNode1)
                                                                                    Case 5
                                                                                        ImportCGDeduction(Me.sprDeduct32_Sheet1, lastsubchild1, strVar, lastsubNode1)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim btn_11 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If lastsubNode1.InnerText = "" Then
                                                                                    btn_11.Text = "Details"
                                                                                Else
                                                                                    btn_11.Text = Val(lastsubNode1.InnerText)
                                                                                End If
                                                                                ' The exemption total is written to row 31 of the
                                                                                ' same column as the entry it belongs to.
                                                                                Me.sprLTCG_Sheet1.Cells(31, IntColNo1).Text = Val(lastsubNode1.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                Me.sprLTCG_Sheet1.Cells(32, IntColNo1).Text = lastsubNode.InnerText
                                                        End Select
                                                    Next
                                                    ' For example, two details entries write into
                                                    ' columns 4 and 5, which leaves IntColNo1 at 6 after
                                                    ' the loop.
                                                    IntColNo1 = IntColNo1 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If


                        ' Non-resident proviso block: it does not repeat and always uses column 4.
                        ' Its rows are 35 for the gain, 36 for the exemption total and 37 for the
                        ' balance.
                        Case "NRIProvisoSec48"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            Case "LTCGWithoutBenefit"
                                                ' Stored as a number through Val, so an empty or
                                                ' non-numeric value becomes 0.
                                                Me.sprLTCG_Sheet1.Cells(35, IntColNo).Value = Val(subSubNode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If subSubNode.HasChildNodes Then
                                                    Dim lastsubNode As XmlNode
                                                    For lastsubchild As Integer = 0 To subSubNode.ChildNodes.Count - 1
                                                        lastsubNode = subSubNode.ChildNodes(lastsubchild)
                                                        Select Case lastsubNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Exemption details of this block go to sprDeduct4.
                                                                ImportCGDeduction(Me.sprDeduct4_Sheet1, lastsubchild, strVar, lastsubNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn_11 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If lastsubNode.InnerText = "" Then
                                                                    btn_11.Text = "Details"
                                                                Else
                                                                    btn_11.Text = Val(lastsubNode.InnerText)
                                                                End If
                                                                Me.sprLTCG_Sheet1.Cells(36, IntColNo).Text = Val(lastsubNode.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                ' The balance also passes through Val and is stored
                                                ' as a number, not as display text.
                                                Me.sprLTCG_Sheet1.Cells(37, IntColNo).Value = Val(subSubNode.InnerText())
                                        End Select
                                    End If
                                Next
                            End If

                        ' Like Proviso112Applicable, this block can repeat: IntColNo2 gives each
                        ' NRIOnSec112and115Dtls entry its own column, starting at 4. Here the
                        ' section code sits inside each entry, so the label and the figures always
                        ' share a column.
                        Case "NRIOnSec112and115"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            ' Each details node is one entry; its leaves fill rows
                                            ' 38 to 47 of the current column.
                                            Case "NRIOnSec112and115Dtls"
                                                If subSubNode.HasChildNodes Then
                                                    Dim lastsubNode As XmlNode
                                                    For lastsubchild As Integer = 0 To subSubNode.ChildNodes.Count - 1
                                                        lastsubNode = subSubNode.ChildNodes(lastsubchild)
                                                        Select Case lastsubNode.Name.Replace(strVar, "")
                                                            ' Three codes map to labels in row 38. Any other
                                                            ' code leaves that cell unchanged.
                                                            Case "SectionCode"
                                                                If lastsubNode.InnerText = "21ciii" Then
                                                                    Me.sprLTCG_Sheet1.Cells(38, IntColNo2).Text = "Unlisted securities as per sec 112(1)(c)"

                                                                ElseIf lastsubNode.InnerText = "5AC1c" Then
                                                                    Me.sprLTCG_Sheet1.Cells(38, IntColNo2).Text = "Bond or GDR as referred in sec. 115AC"
                                                                ElseIf lastsubNode.InnerText = "5ADiii" Then
                                                                    Me.sprLTCG_Sheet1.Cells(38, IntColNo2).Text = "Securities by FII as referres to in sec. 115AD"

                                                                End If


                                                            Case "FullConsideration"
                                                                Me.sprLTCG_Sheet1.Cells(39, IntColNo2).Text = lastsubNode.InnerText
                                                            Case "DeductSec48"
                                                                ' Rows 41 to 44 take the four DeductSec48 children
                                                                ' by position, as in the other blocks; row 40 is not
                                                                ' written.
                                                                Me.sprLTCG_Sheet1.Cells(41, IntColNo2).Text = IIf(lastsubNode.ChildNodes(0) Is Nothing, 0, lastsubNode.ChildNodes(0).InnerText)
                                                                Me.sprLTCG_Sheet1.Cells(42, IntColNo2).Text = IIf(lastsubNode.ChildNodes(1) Is Nothing, 0, lastsubNode.ChildNodes(1).InnerText)
                                                                Me.sprLTCG_Sheet1.Cells(43, IntColNo2).Text = IIf(lastsubNode.ChildNodes(2) Is Nothing, 0, lastsubNode.ChildNodes(2).InnerText)
                                                                Me.sprLTCG_Sheet1.Cells(44, IntColNo2).Text = IIf(lastsubNode.ChildNodes(3) Is Nothing, 0, lastsubNode.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                ' The balance is stored through Value as the raw
                                                                ' string, without Val.
                                                                Me.sprLTCG_Sheet1.Cells(45, IntColNo2).Value = lastsubNode.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If lastsubNode.HasChildNodes Then
                                                                    Dim lastsubNode1 As XmlNode
                                                                    For lastsubchild1 As Integer = 0 To lastsubNode.ChildNodes.Count - 1
                                                                        lastsubNode1 = lastsubNode.ChildNodes(lastsubchild1)
                                                                        Select Case lastsubNode1.Name.Replace(strVar, "")
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' As with IntColNo1, only columns 4 and 5 have a
                                                                                ' target sheet here, sprDeduct51 and sprDeduct52.
                                                                                ' Details of any other column are not imported.
                                                                                Select Case IntColNo2
                                                                                    Case 4
                                                                                        ImportCGDeduction(Me.sprDeduct51_Sheet1, lastsubchild1, strVar, lastsubNode1)
                                                                                    Case 5
                                                                                        ImportCGDeduction(Me.sprDeduct52_Sheet1, lastsubchild1, strVar, lastsubNode1)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim btn_11 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                                If lastsubNode1.InnerText = "" Then
                                                                                    btn_11.Text = "Details"
                                                                                Else
                                                                                    btn_11.Text = Val(lastsubNode1.InnerText)
                                                                                End If
                                                                                Me.sprLTCG_Sheet1.Cells(46, IntColNo2).Text = Val(lastsubNode1.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                Me.sprLTCG_Sheet1.Cells(47, IntColNo2).Text = lastsubNode.InnerText
                                                        End Select
                                                    Next

                                                    ' Advances once per entry that had children, after
                                                    ' all of that entry's rows are written.
                                                    IntColNo2 = IntColNo2 + 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' Foreign asset sale block: six leaves fill rows 50 to 55 of column 4.
                        ' Only the deduction in row 51 is converted with Val; the other values are
                        ' copied as raw text.
                        Case "NRISaleofForeignAsset"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            Case "SaleonSpecAsset"
                                                Me.sprLTCG_Sheet1.Cells(50, IntColNo).Text = subSubNode.InnerText
                                            Case "DednSpecAssetus115"
                                                Me.sprLTCG_Sheet1.Cells(51, IntColNo).Text = Val(subSubNode.InnerText)
                                            Case "BalonSpeciAsset"
                                                Me.sprLTCG_Sheet1.Cells(52, IntColNo).Text = subSubNode.InnerText
                                            Case "SaleOtherSpecAsset"
                                                Me.sprLTCG_Sheet1.Cells(53, IntColNo).Text = subSubNode.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                Me.sprLTCG_Sheet1.Cells(54, IntColNo).Text = subSubNode.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                Me.sprLTCG_Sheet1.Cells(55, IntColNo).Text = subSubNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If


                        ' Repeats the land block layout in rows 57 to 65 of column 4. Row 58 is
                        ' not written, and exemption details go to sprDeduct6.
                        Case "SaleofAssetNA"
                            If SubNodeName.HasChildNodes Then
                                Dim subSubNode As XmlNode
                                For subsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    subSubNode = SubNodeName.ChildNodes(subsubchild)
                                    If Not subSubNode Is Nothing Then
                                        Select Case subSubNode.Name.Replace(strVar, "")
                                            Case "FullConsideration"
                                                Me.sprLTCG_Sheet1.Cells(57, IntColNo).Text = subSubNode.InnerText
                                            ' Rows 59 to 62 take the DeductSec48 children by
                                            ' position, so XML order decides the row.
                                            Case "DeductSec48"
                                                Me.sprLTCG_Sheet1.Cells(59, IntColNo).Text = IIf(subSubNode.ChildNodes(0) Is Nothing, 0, subSubNode.ChildNodes(0).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(60, IntColNo).Text = IIf(subSubNode.ChildNodes(1) Is Nothing, 0, subSubNode.ChildNodes(1).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(61, IntColNo).Text = IIf(subSubNode.ChildNodes(2) Is Nothing, 0, subSubNode.ChildNodes(2).InnerText)
                                                Me.sprLTCG_Sheet1.Cells(62, IntColNo).Text = IIf(subSubNode.ChildNodes(3) Is Nothing, 0, subSubNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                Me.sprLTCG_Sheet1.Cells(63, IntColNo).Text = subSubNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If subSubNode.HasChildNodes Then
                                                    Dim lastsubNode As XmlNode
                                                    For lastsubchild As Integer = 0 To subSubNode.ChildNodes.Count - 1
                                                        lastsubNode = subSubNode.ChildNodes(lastsubchild)
                                                        Select Case lastsubNode.Name.Replace(strVar, "")
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ImportCGDeduction(Me.sprDeduct6_Sheet1, lastsubchild, strVar, lastsubNode)
                                                            Case "ExemptionGrandTotal"
                                                                Dim btn_11 As New FarPoint.Win.Spread.CellType.ButtonCellType
                                                                If lastsubNode.InnerText = "" Then
                                                                    btn_11.Text = "Details"
                                                                Else
                                                                    btn_11.Text = Val(lastsubNode.InnerText)
                                                                End If
                                                                Me.sprLTCG_Sheet1.Cells(64, IntColNo).Text = Val(lastsubNode.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                Me.sprLTCG_Sheet1.Cells(65, IntColNo).Text = subSubNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' The flag's text goes straight into row 66; row 67 is not written by this
                        ' import.
                        Case "UnutilizedLtcgFlag"
                            Me.sprLTCG_Sheet1.Cells(66, IntColNo).Text = SubNodeName.InnerText
                        ' Each child is one table row in sprDeduct7. Its five children are read by
                        ' position: the first three go in as text, and the last two go through Val
                        ' as numbers in columns 3 and 4.
                        Case "UnutilizedCg"
                            If SubNodeName.HasChildNodes Then
                                Dim lastsubNode As XmlNode
                                For lastsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    lastsubNode = SubNodeName.ChildNodes(lastsubchild)
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 0).Text = lastsubNode.ChildNodes(0).InnerText
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 1).Text = lastsubNode.ChildNodes(1).InnerText
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 2).Text = lastsubNode.ChildNodes(2).InnerText
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 3).Value = Val(lastsubNode.ChildNodes(3).InnerText)
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 4).Value = Val(lastsubNode.ChildNodes(4).InnerText)
                                    ' rowNo is not reset between blocks. If two UnutilizedCg rows
                                    ' fill rows 0 and 1, the first UnutilizedCgConst row lands in
                                    ' row 2, so the element order in the XML sets the row order.
                                    rowNo = rowNo + 1
                                Next
                            End If

                        ' Same five-column layout and same sheet as UnutilizedCg, continuing from
                        ' wherever rowNo stopped.
                        Case "UnutilizedCgConst"
                            If SubNodeName.HasChildNodes Then
                                Dim lastsubNode As XmlNode
                                For lastsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    lastsubNode = SubNodeName.ChildNodes(lastsubchild)
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 0).Text = lastsubNode.ChildNodes(0).InnerText
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 1).Text = lastsubNode.ChildNodes(1).InnerText
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 2).Text = lastsubNode.ChildNodes(2).InnerText
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 3).Value = Val(lastsubNode.ChildNodes(3).InnerText)
                                    Me.sprDeduct7_Sheet1.Cells(rowNo, 4).Value = Val(lastsubNode.ChildNodes(4).InnerText)
                                    rowNo = rowNo + 1
                                Next
                            End If
                        Case "AmtDeemedLtcg"
                            ' Deemed gains go to rows 68 and 69 as raw text.
                            Me.sprLTCG_Sheet1.Cells(68, IntColNo).Text = SubNodeName.InnerText
                        Case "TotalAmtDeemedLtcg"
                            Me.sprLTCG_Sheet1.Cells(69, IntColNo).Text = SubNodeName.InnerText

                        ' Each child becomes a row of sprDeduct8 at RowPropNo. Its six children
                        ' are read by position: columns 0 to 4 as text and column 5 as a number
                        ' through Val.
                        Case "NRICgDTAA"
                            If SubNodeName.HasChildNodes Then
                                Dim lastsubNode As XmlNode
                                For lastsubchild As Integer = 0 To SubNodeName.ChildNodes.Count - 1
                                    lastsubNode = SubNodeName.ChildNodes(lastsubchild)
                                    Me.sprDeduct8_Sheet1.Cells(RowPropNo, 0).Text = lastsubNode.ChildNodes(0).InnerText
                                    Me.sprDeduct8_Sheet1.Cells(RowPropNo, 1).Text = lastsubNode.ChildNodes(1).InnerText
                                    Me.sprDeduct8_Sheet1.Cells(RowPropNo, 2).Text = lastsubNode.ChildNodes(2).InnerText
                                    Me.sprDeduct8_Sheet1.Cells(RowPropNo, 3).Text = lastsubNode.ChildNodes(3).InnerText
                                    Me.sprDeduct8_Sheet1.Cells(RowPropNo, 4).Text = lastsubNode.ChildNodes(4).InnerText
                                    Me.sprDeduct8_Sheet1.Cells(RowPropNo, 5).Value = Val(lastsubNode.ChildNodes(5).InnerText)
                                    RowPropNo = RowPropNo + 1
                                Next
                            End If

                        ' Row 71; row 70 is not written by this import.
                        Case "TotalAmtTaxUsDTAALtcg"
                            Me.sprLTCG_Sheet1.Cells(71, IntColNo).Text = SubNodeName.InnerText

                        ' The overall total goes to a text box instead of the grid, copied as raw
                        ' text.
                        Case "TotalLTCG"
                            Me.txtTotalLTCG.Text = SubNodeName.InnerText


                    End Select
                End If
            Next
        End If
        ' The handlers are called directly with a new Object as sender and a fresh EventArgs once
        ' every cell has been filled, so they see the imported values. They run in this fixed
        ' order, including when the root element was found but had no children.
        Me.btnLTCG1_Click(New Object, New System.EventArgs)
        Me.btnLTCG2_Click(New Object, New System.EventArgs)
        Me.btnLTCG31_Click(New Object, New System.EventArgs)
        Me.btnLTCG32_Click(New Object, New System.EventArgs)
        Me.btnLTCG4_Click(New Object, New System.EventArgs)
        Me.btnLTCG51_Click(New Object, New System.EventArgs)
        Me.btnLTCG52_Click(New Object, New System.EventArgs)
        Me.btnLTCG6_Click(New Object, New System.EventArgs)
        Me.btnLTCG7_Click(New Object, New System.EventArgs)
        Me.btnLTCG8_Click(New Object, New System.EventArgs)
    End Sub

End Class
