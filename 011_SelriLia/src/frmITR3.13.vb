' Reads the long-term capital gains section of an imported return XML into the form's grids and
' one text box. A single routine finds the section root, walks its child elements, strips the
' namespace prefix from each name and writes each value to a fixed row of sprLTCG_Sheet1.
' Repeating items go to columns or to separate sprDeduct detail sheets, tracked by local counters.
' After parsing, it calls ten of the form's button handlers in a fixed order so they run against
' the filled grids.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports Microsoft.Win32

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Import"

    ''' <summary>
    ''' strVar is used twice: prefixed to RootNodeName to find the section, then removed from every
    ''' child name so the cases below can match bare local names. Element names not listed in a
    ''' Select Case have no Case Else and are skipped. Only the counters below make the order of
    ''' elements in the XML matter.
    ''' </summary>
    Private Sub ImportLongTermCapGain23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Int16 locals start at zero and are never reset. intAstCount is the next free row of
        ' sprDeduct7, and intSaleBondDebntrCount is the next free row of sprDeduct8, so rows keep
        ' climbing for as long as the loop runs.
        Dim intSaleLandCount, intSaleBondDebntrCount, intAstCount As Int16

        ' Column 4 is the data column for every single-entry block. Both repeating-block counters
        ' also start at column 4, so the first repeated entry shares that column and the second
        ' moves to column 5.
        Dim intSrNo As Int16 = 4
        Dim JCounter_AY As Int16 = intSrNo
        Dim JCounter_PY As Int16 = intSrNo

        ' The "//" prefix searches the whole document, not just the top level, and
        ' SelectSingleNode keeps only the first match, so a second element with the same name is
        ' never read.
        Dim node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Returning here also skips the handler calls at the end, so the grids stay as they were
        ' when the section is absent. An element that is present but empty falls through to those
        ' calls instead.
        If node Is Nothing Then Return
        If node.HasChildNodes Then
            Dim ComNode As XmlNode
            For Each ComNode In node.ChildNodes
                If ComNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, not only
                    ' a leading one. Non-element children such as comments have names like
                    ' "#comment" that match no case and are ignored.
                    Dim RootName As String = ComNode.Name.Replace(strVar, "")
                    Select Case RootName
                        ' Fills rows 2 to 12 in column intSrNo. Children are matched by name, so
                        ' their order does not matter, except inside DeductSec48.
                        Case "SaleofLandBuild"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(2, intSrNo).Text = SubComNode.InnerText
                                            Case "PropertyValuation"
                                                sprLTCG_Sheet1.Cells(3, intSrNo).Text = SubComNode.InnerText
                                            Case "FullConsideration50C"
                                                sprLTCG_Sheet1.Cells(4, intSrNo).Text = SubComNode.InnerText
                                            Case "DeductSec48"
                                                ' The four children of DeductSec48 are taken by
                                                ' position into rows 6 to 9, whatever their element
                                                ' names. The first child goes to row 6 and the
                                                ' fourth to row 9, and any fifth child is ignored.
                                                ' Reordering them in the XML moves values between
                                                ' rows.
                                                sprLTCG_Sheet1.Cells(6, intSrNo).Text = IIf(SubComNode.ChildNodes(0) Is Nothing, 0, SubComNode.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(7, intSrNo).Text = IIf(SubComNode.ChildNodes(1) Is Nothing, 0, SubComNode.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(8, intSrNo).Text = IIf(SubComNode.ChildNodes(2) Is Nothing, 0, SubComNode.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(9, intSrNo).Text = IIf(SubComNode.ChildNodes(3) Is Nothing, 0, SubComNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(10, intSrNo).Text = SubComNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If SubComNode.HasChildNodes Then
                                                    Dim SubComNode1 As XmlNode
                                                    ' An indexed loop is used instead of For Each
                                                    ' because the child's index is passed to
                                                    ' ImportCGDeduction. That index counts every child,
                                                    ' including ExemptionGrandTotal. Children [Dtls,
                                                    ' Dtls, GrandTotal] pass 0 and 1, but [GrandTotal,
                                                    ' Dtls] passes 1 for the only detail.
                                                    For intBuildCount As Integer = 0 To SubComNode.ChildNodes.Count - 1
                                                        SubComNode1 = SubComNode.ChildNodes(intBuildCount)
                                                        Dim RootName1 As String = SubComNode1.Name.Replace(strVar, "")
                                                        Select Case RootName1
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Each block with exemption details hands them to
                                                                ' its own detail sheet. This block uses
                                                                ' sprDeduct1_Sheet1, while later blocks use sheets
                                                                ' 2, 31/32, 4, 51/52 and 6.
                                                                ImportCGDeduction(sprDeduct1_Sheet1, intBuildCount, strVar, SubComNode1)
                                                            Case "ExemptionGrandTotal"
                                                                Dim BtnCell As New ButtonCellType
                                                                If SubComNode1.InnerText = "" Then
                                                                    BtnCell.Text = "Details"
                                                                Else
                                                                    BtnCell.Text = Val(SubComNode1.InnerText)
                                                                End If
                                                                ' Val reads the leading numeric part of the text, so
                                                                ' the row receives a number rather than the raw
                                                                ' string. Empty text becomes 0, "1500.50" becomes
                                                                ' 1500.5 and "12ab" becomes 12.
                                                                sprLTCG_Sheet1.Cells(11, intSrNo).Text = Val(SubComNode1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(12, intSrNo).Text = SubComNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Same shape as the land block but without the valuation rows. Rows run 14
                        ' to 22, so the four positional deductions land in rows 16 to 19.
                        Case "SaleofBondsDebntr"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(14, intSrNo).Text = SubComNode.InnerText
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(16, intSrNo).Text = IIf(SubComNode.ChildNodes(0) Is Nothing, 0, SubComNode.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(17, intSrNo).Text = IIf(SubComNode.ChildNodes(1) Is Nothing, 0, SubComNode.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(18, intSrNo).Text = IIf(SubComNode.ChildNodes(2) Is Nothing, 0, SubComNode.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(19, intSrNo).Text = IIf(SubComNode.ChildNodes(3) Is Nothing, 0, SubComNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(20, intSrNo).Text = SubComNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If SubComNode.HasChildNodes Then
                                                    Dim SubComNode1 As XmlNode
                                                    For intBuildCount As Integer = 0 To SubComNode.ChildNodes.Count - 1
                                                        SubComNode1 = SubComNode.ChildNodes(intBuildCount)
                                                        Dim RootName1 As String = SubComNode1.Name.Replace(strVar, "")
                                                        Select Case RootName1
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Bond exemption details go to sprDeduct2_Sheet1,
                                                                ' indexed the same way as in the land block.
                                                                ImportCGDeduction(sprDeduct2_Sheet1, intBuildCount, strVar, SubComNode1)
                                                            Case "ExemptionGrandTotal"
                                                                Dim BtnCell As New ButtonCellType
                                                                If SubComNode1.InnerText = "" Then
                                                                    BtnCell.Text = "Details"
                                                                Else
                                                                    BtnCell.Text = Val(SubComNode1.InnerText)
                                                                End If
                                                                ' Row 21 holds the bond exemption total, converted
                                                                ' with Val as in the land block.
                                                                sprLTCG_Sheet1.Cells(21, intSrNo).Text = Val(SubComNode1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(22, intSrNo).Text = SubComNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' A repeating block: each Proviso112Applicabledtls element with children
                        ' fills one column, starting at JCounter_AY's initial value of 4, in rows
                        ' 23 to 32.
                        Case "Proviso112Applicable"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "Proviso112SectionCode"
                                                ' Only these two codes are turned into text in row
                                                ' 23, and any other code leaves the cell as it was.
                                                ' The text goes into the current JCounter_AY column,
                                                ' which advances only after a details element. A
                                                ' code must therefore come before its details:
                                                ' [code, dtls, code, dtls] fills columns 4 and 5,
                                                ' while [dtls, code] puts the text in column 5, next
                                                ' to details in column 4.
                                                If SubComNode.InnerText = "5ACA1b" Then
                                                    sprLTCG_Sheet1.Cells(23, JCounter_AY).Text = "GDR of an Indian company reffered in sec.115ACA"
                                                ElseIf SubComNode.InnerText = "22" Then
                                                    sprLTCG_Sheet1.Cells(23, JCounter_AY).Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without"
                                                End If
                                            Case "Proviso112Applicabledtls"
                                                If SubComNode.HasChildNodes Then
                                                    Dim SubComNode1 As XmlNode
                                                    For Each SubComNode1 In SubComNode.ChildNodes
                                                        Dim strSubRoot1 As String = SubComNode1.Name.Replace(strVar, "")
                                                        Select Case strSubRoot1
                                                            Case "FullConsideration"
                                                                ' Unlike most rows, this one sets Value to the raw
                                                                ' string rather than Text. It is not passed through
                                                                ' Val either, so non-numeric text is stored as it
                                                                ' is.
                                                                sprLTCG_Sheet1.Cells(24, JCounter_AY).Value = SubComNode1.InnerText
                                                            Case "DeductSec48"
                                                                ' The same positional rule applies as in the other
                                                                ' blocks: the first to fourth children of
                                                                ' DeductSec48 fill rows 26 to 29 of the current
                                                                ' column.
                                                                sprLTCG_Sheet1.Cells(26, JCounter_AY).Text = IIf(SubComNode1.ChildNodes(0) Is Nothing, 0, SubComNode1.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(27, JCounter_AY).Text = IIf(SubComNode1.ChildNodes(1) Is Nothing, 0, SubComNode1.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(28, JCounter_AY).Text = IIf(SubComNode1.ChildNodes(2) Is Nothing, 0, SubComNode1.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(29, JCounter_AY).Text = IIf(SubComNode1.ChildNodes(3) Is Nothing, 0, SubComNode1.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                sprLTCG_Sheet1.Cells(30, JCounter_AY).Text = SubComNode1.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If SubComNode1.HasChildNodes Then
                                                                    Dim SubComNode2 As XmlNode
                                                                    For intBuildCount As Integer = 0 To SubComNode1.ChildNodes.Count - 1
                                                                        SubComNode2 = SubComNode1.ChildNodes(intBuildCount)
                                                                        Dim strSubRoot As String = SubComNode2.Name.Replace(strVar, "")
                                                                        Select Case strSubRoot
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Only columns 4 and 5 have a detail sheet. A third
                                                                                ' details element, in column 6, still fills rows 24
                                                                                ' to 32, but its exemption details are not imported
                                                                                ' anywhere.
                                                                                Select Case JCounter_AY
                                                                                    Case 4
                                                                                        ImportCGDeduction(sprDeduct31_Sheet1, intBuildCount, strVar, SubComNode2)
                                                                                    Case 5
                                                                                        ImportCGDeduction(sprDeduct32_Sheet1, intBuildCount, strVar, SubComNode2)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim BtnCell As New ButtonCellType
                                                                                If SubComNode2.InnerText = "" Then
                                                                                    BtnCell.Text = "Details"
                                                                                Else
                                                                                    BtnCell.Text = Val(SubComNode2.InnerText)
                                                                                End If
                                                                                ' Row 31 of the current column receives the
                                                                                ' Val-converted grand total, so each repeated entry
                                                                                ' keeps its own total.
                                                                                sprLTCG_Sheet1.Cells(31, JCounter_AY).Text = Val(SubComNode2.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(32, JCounter_AY).Text = SubComNode1.InnerText
                                                        End Select
                                                    Next
                                                    ' The column advances only when the details element
                                                    ' has children. An empty details element does not
                                                    ' use up a column, so the next entry reuses the same
                                                    ' one.
                                                    JCounter_AY += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' Rows 35 to 37 in column intSrNo. Two of these rows are set through Value
                        ' with Val, so they hold numbers rather than text.
                        Case "NRIProvisoSec48"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "LTCGWithoutBenefit"
                                                ' Val turns empty text into 0, so this cell always
                                                ' ends up numeric even when the element is blank.
                                                sprLTCG_Sheet1.Cells(35, intSrNo).Value = Val(SubComNode.InnerText)
                                            Case "ExemptionOrDednUs54"
                                                If SubComNode.HasChildNodes Then
                                                    Dim SubComNode1 As XmlNode
                                                    For intBuildCount As Integer = 0 To SubComNode.ChildNodes.Count - 1
                                                        SubComNode1 = SubComNode.ChildNodes(intBuildCount)
                                                        Dim RootName1 As String = SubComNode1.Name.Replace(strVar, "")
                                                        Select Case RootName1
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' Exemption details for this block go to
                                                                ' sprDeduct4_Sheet1, with row numbers taken from the
                                                                ' child index as in the other blocks.
                                                                ImportCGDeduction(sprDeduct4_Sheet1, intBuildCount, strVar, SubComNode1)
                                                            Case "ExemptionGrandTotal"
                                                                Dim BtnCell As New ButtonCellType
                                                                If SubComNode1.InnerText = "" Then
                                                                    BtnCell.Text = "Details"
                                                                Else
                                                                    BtnCell.Text = Val(SubComNode1.InnerText)
                                                                End If
                                                                sprLTCG_Sheet1.Cells(36, intSrNo).Text = Val(SubComNode1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(37, intSrNo).Value = Val(SubComNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' A repeating block with its own counter, JCounter_PY, independent of
                        ' JCounter_AY. Each NRIOnSec112and115Dtls element with children fills one
                        ' column of rows 38 to 47. SectionCode sits inside each details element
                        ' here, so no cross-element order is needed, and it is stored as raw text
                        ' with no mapping.
                        Case "NRIOnSec112and115"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "NRIOnSec112and115Dtls"
                                                If SubComNode.HasChildNodes Then
                                                    Dim SubComNode1 As XmlNode
                                                    For Each SubComNode1 In SubComNode.ChildNodes
                                                        Dim strRoot1 As String = SubComNode1.Name.Replace(strVar, "")
                                                        Select Case strRoot1
                                                            Case "SectionCode"
                                                                sprLTCG_Sheet1.Cells(38, JCounter_PY).Text = SubComNode1.InnerText
                                                            Case "FullConsideration"
                                                                sprLTCG_Sheet1.Cells(39, JCounter_PY).Text = SubComNode1.InnerText
                                                            Case "DeductSec48"
                                                                sprLTCG_Sheet1.Cells(41, JCounter_PY).Text = IIf(SubComNode1.ChildNodes(0) Is Nothing, 0, SubComNode1.ChildNodes(0).InnerText)
                                                                sprLTCG_Sheet1.Cells(42, JCounter_PY).Text = IIf(SubComNode1.ChildNodes(1) Is Nothing, 0, SubComNode1.ChildNodes(1).InnerText)
                                                                sprLTCG_Sheet1.Cells(43, JCounter_PY).Text = IIf(SubComNode1.ChildNodes(2) Is Nothing, 0, SubComNode1.ChildNodes(2).InnerText)
                                                                sprLTCG_Sheet1.Cells(44, JCounter_PY).Text = IIf(SubComNode1.ChildNodes(3) Is Nothing, 0, SubComNode1.ChildNodes(3).InnerText)
                                                            Case "BalanceCG"
                                                                ' BalanceCG is stored via Value as the raw string,
                                                                ' unlike the Text writes on the rows around it.
                                                                sprLTCG_Sheet1.Cells(45, JCounter_PY).Value = SubComNode1.InnerText
                                                            Case "ExemptionOrDednUs54"
                                                                If SubComNode1.HasChildNodes Then
                                                                    Dim SubComNode2 As XmlNode
                                                                    For intBuildCount As Integer = 0 To SubComNode1.ChildNodes.Count - 1
                                                                        SubComNode2 = SubComNode1.ChildNodes(intBuildCount)
                                                                        Dim strSubRoot As String = SubComNode2.Name.Replace(strVar, "")
                                                                        Select Case strSubRoot
                                                                            Case "ExemptionOrDednUs54Dtls"
                                                                                ' Mirrors the proviso block: columns 4 and 5 send
                                                                                ' details to sprDeduct51 and sprDeduct52, and any
                                                                                ' later column gets none.
                                                                                Select Case JCounter_PY
                                                                                    Case 4
                                                                                        ImportCGDeduction(sprDeduct51_Sheet1, intBuildCount, strVar, SubComNode2)
                                                                                    Case 5
                                                                                        ImportCGDeduction(sprDeduct52_Sheet1, intBuildCount, strVar, SubComNode2)
                                                                                End Select
                                                                            Case "ExemptionGrandTotal"
                                                                                Dim BtnCell As New ButtonCellType
                                                                                If SubComNode2.InnerText = "" Then
                                                                                    BtnCell.Text = "Details"
                                                                                Else
                                                                                    BtnCell.Text = Val(SubComNode2.InnerText)
                                                                                End If
                                                                                ' Row 46 takes the Val-converted grand total of the
                                                                                ' current JCounter_PY column.
                                                                                sprLTCG_Sheet1.Cells(46, JCounter_PY).Text = Val(SubComNode2.InnerText)
                                                                        End Select
                                                                    Next
                                                                End If
                                                            Case "CapgainonAssets"
                                                                sprLTCG_Sheet1.Cells(47, JCounter_PY).Text = SubComNode1.InnerText
                                                        End Select
                                                    Next
                                                    ' This follows the same rule as JCounter_AY: an
                                                    ' empty details element does not move to a new
                                                    ' column.
                                                    JCounter_PY += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' Rows 50 to 55 have no nested elements. Only DednSpecAssetus115 passes
                        ' through Val, and the other five keep the element text unchanged.
                        Case "NRISaleofForeignAsset"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "SaleonSpecAsset"
                                                sprLTCG_Sheet1.Cells(50, intSrNo).Text = SubComNode.InnerText
                                            Case "DednSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(51, intSrNo).Text = Val(SubComNode.InnerText)
                                            Case "BalonSpeciAsset"
                                                sprLTCG_Sheet1.Cells(52, intSrNo).Text = SubComNode.InnerText
                                            Case "SaleOtherSpecAsset"
                                                sprLTCG_Sheet1.Cells(53, intSrNo).Text = SubComNode.InnerText
                                            Case "DednOtherSpecAssetus115"
                                                sprLTCG_Sheet1.Cells(54, intSrNo).Text = SubComNode.InnerText
                                            Case "BalOtherthanSpecAsset"
                                                sprLTCG_Sheet1.Cells(55, intSrNo).Text = SubComNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Same shape as the bond block, shifted to rows 57 to 65. The four
                        ' positional deductions land in rows 59 to 62, and the exemption details
                        ' go to sprDeduct6_Sheet1.
                        Case "SaleofAssetNA"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    If SubComNode IsNot Nothing Then
                                        Dim SubRootName As String = SubComNode.Name.Replace(strVar, "")
                                        Select Case SubRootName
                                            Case "FullConsideration"
                                                sprLTCG_Sheet1.Cells(57, intSrNo).Text = SubComNode.InnerText
                                            Case "DeductSec48"
                                                sprLTCG_Sheet1.Cells(59, intSrNo).Text = IIf(SubComNode.ChildNodes(0) Is Nothing, 0, SubComNode.ChildNodes(0).InnerText)
                                                sprLTCG_Sheet1.Cells(60, intSrNo).Text = IIf(SubComNode.ChildNodes(1) Is Nothing, 0, SubComNode.ChildNodes(1).InnerText)
                                                sprLTCG_Sheet1.Cells(61, intSrNo).Text = IIf(SubComNode.ChildNodes(2) Is Nothing, 0, SubComNode.ChildNodes(2).InnerText)
                                                sprLTCG_Sheet1.Cells(62, intSrNo).Text = IIf(SubComNode.ChildNodes(3) Is Nothing, 0, SubComNode.ChildNodes(3).InnerText)
                                            Case "BalanceCG"
                                                sprLTCG_Sheet1.Cells(63, intSrNo).Text = SubComNode.InnerText
                                            Case "ExemptionOrDednUs54"
                                                If SubComNode.HasChildNodes Then
                                                    Dim SubComNode1 As XmlNode
                                                    For intBuildCount As Integer = 0 To SubComNode.ChildNodes.Count - 1
                                                        SubComNode1 = SubComNode.ChildNodes(intBuildCount)
                                                        Dim RootName1 As String = SubComNode1.Name.Replace(strVar, "")
                                                        Select Case RootName1
                                                            Case "ExemptionOrDednUs54Dtls"
                                                                ' The child index again serves as the detail row, so
                                                                ' a grand total placed before the details shifts
                                                                ' them down one row.
                                                                ImportCGDeduction(sprDeduct6_Sheet1, intBuildCount, strVar, SubComNode1)
                                                            Case "ExemptionGrandTotal"
                                                                Dim BtnCell As New ButtonCellType
                                                                If SubComNode1.InnerText = "" Then
                                                                    BtnCell.Text = "Details"
                                                                Else
                                                                    BtnCell.Text = Val(SubComNode1.InnerText)
                                                                End If
                                                                ' Row 64 holds this block's exemption total after
                                                                ' Val conversion.
                                                                sprLTCG_Sheet1.Cells(64, intSrNo).Text = Val(SubComNode1.InnerText)
                                                        End Select
                                                    Next
                                                End If
                                            Case "CapgainonAssets"
                                                sprLTCG_Sheet1.Cells(65, intSrNo).Text = SubComNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        Case "UnutilizedLtcgFlag"
                            ' The element's whole text goes into row 66 as it is, with no
                            ' conversion.
                            sprLTCG_Sheet1.Cells(66, intSrNo).Text = ComNode.InnerText

                        ' Each child becomes one row of sprDeduct7 at intAstCount. Its first five
                        ' children are read by position: columns 0 to 2 get raw text, and columns
                        ' 3 and 4 get numbers through Val. Unlike the named blocks, there is no
                        ' null check on the child.
                        Case "UnutilizedCg"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    sprDeduct7_Sheet1.Cells(intAstCount, 0).Text = SubComNode.ChildNodes(0).InnerText
                                    sprDeduct7_Sheet1.Cells(intAstCount, 1).Text = SubComNode.ChildNodes(1).InnerText
                                    sprDeduct7_Sheet1.Cells(intAstCount, 2).Text = SubComNode.ChildNodes(2).InnerText
                                    sprDeduct7_Sheet1.Cells(intAstCount, 3).Value = Val(SubComNode.ChildNodes(3).InnerText)
                                    sprDeduct7_Sheet1.Cells(intAstCount, 4).Value = Val(SubComNode.ChildNodes(4).InnerText)
                                    intAstCount += 1
                                Next
                            End If

                        ' This block shares intAstCount with UnutilizedCg, so its rows are
                        ' appended rather than starting at 0. With two UnutilizedCg entries first,
                        ' this block's three entries fill rows 2, 3 and 4. If this element comes
                        ' first in the XML, its rows come first instead.
                        Case "UnutilizedCgConst"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    sprDeduct7_Sheet1.Cells(intAstCount, 0).Text = SubComNode.ChildNodes(0).InnerText
                                    sprDeduct7_Sheet1.Cells(intAstCount, 1).Text = SubComNode.ChildNodes(1).InnerText
                                    sprDeduct7_Sheet1.Cells(intAstCount, 2).Text = SubComNode.ChildNodes(2).InnerText
                                    sprDeduct7_Sheet1.Cells(intAstCount, 3).Value = Val(SubComNode.ChildNodes(3).InnerText)
                                    sprDeduct7_Sheet1.Cells(intAstCount, 4).Value = Val(SubComNode.ChildNodes(4).InnerText)
                                    intAstCount += 1
                                Next
                            End If

                        Case "AmtDeemedLtcg"
                            ' Row 68 takes the element text directly.
                            sprLTCG_Sheet1.Cells(68, intSrNo).Text = ComNode.InnerText

                        Case "TotalAmtDeemedLtcg"
                            ' Row 69 takes the element text directly, with no check against row
                            ' 68.
                            sprLTCG_Sheet1.Cells(69, intSrNo).Text = ComNode.InnerText

                        ' Each child fills one row of sprDeduct8 at intSaleBondDebntrCount. Its
                        ' six children are taken by position: columns 0 to 4 get text, and column
                        ' 5 gets a number through Val.
                        Case "NRICgDTAA"
                            If ComNode.HasChildNodes Then
                                Dim SubComNode As XmlNode
                                For Each SubComNode In ComNode.ChildNodes
                                    sprDeduct8_Sheet1.Cells(intSaleBondDebntrCount, 0).Text = SubComNode.ChildNodes(0).InnerText
                                    sprDeduct8_Sheet1.Cells(intSaleBondDebntrCount, 1).Text = SubComNode.ChildNodes(1).InnerText
                                    sprDeduct8_Sheet1.Cells(intSaleBondDebntrCount, 2).Text = SubComNode.ChildNodes(2).InnerText
                                    sprDeduct8_Sheet1.Cells(intSaleBondDebntrCount, 3).Text = SubComNode.ChildNodes(3).InnerText
                                    sprDeduct8_Sheet1.Cells(intSaleBondDebntrCount, 4).Text = SubComNode.ChildNodes(4).InnerText
                                    sprDeduct8_Sheet1.Cells(intSaleBondDebntrCount, 5).Value = Val(SubComNode.ChildNodes(5).InnerText)
                                    intSaleBondDebntrCount += 1
                                Next
                            End If

                        Case "TotalAmtTaxUsDTAALtcg"
                            ' Row 71 takes the element text directly.
                            sprLTCG_Sheet1.Cells(71, intSrNo).Text = ComNode.InnerText

                        Case "TotalLTCG"
                            ' The total goes to the text box exactly as it appears in the XML. It
                            ' is not recomputed from the grid values written above.
                            txtTotalLTCG.Text = ComNode.InnerText

                    End Select
                End If
            Next
        End If

        ' These ten handlers are called directly with new sender and event-argument objects, in
        ' this fixed order, once every element has been read. Whatever they do therefore sees all
        ' the imported values. They run whenever the section root exists, even if it had no
        ' children.
        btnLTCG1_Click(New System.Object, New System.EventArgs)
        btnLTCG2_Click(New System.Object, New System.EventArgs)
        btnLTCG31_Click(New System.Object, New System.EventArgs)
        btnLTCG32_Click(New System.Object, New System.EventArgs)
        btnLTCG4_Click(New System.Object, New System.EventArgs)
        btnLTCG51_Click(New System.Object, New System.EventArgs)
        btnLTCG52_Click(New System.Object, New System.EventArgs)
        btnLTCG6_Click(New System.Object, New System.EventArgs)
        btnLTCG7_Click(New System.Object, New System.EventArgs)
        btnLTCG8_Click(New System.Object, New System.EventArgs)

    End Sub

#End Region

End Class
